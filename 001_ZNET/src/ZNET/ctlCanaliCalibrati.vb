' Shows the project's channels that are neither digital nor formula channels in a bound grid,
' where the user can edit tags, mark channels for export, and exchange calibration values (M, Q,
' date) with .calib files. Init must run first: it fills mCanali and binds the grid. The Tag and
' Esporta columns are served through the GetUnboundValue and SetUnboundValue events, and each
' row's export flag lives in that grid row's UserData. enableButtons recomputes what the user may
' do from the project state and these flags, and edits raise TextChanged for the host.
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports C1.Win.C1FlexGrid
Imports Dratefen.Controlli

Namespace ZNET
Public Class ctlCanaliCalibrati
    ''' <summary>
    ''' Values are used directly as grid column indexes, so their order must match the grid's column
    ''' layout; for example, Tag is column 3.
    ''' </summary>
    Private Enum columnName
        IDChannel
        Esporta
        Name
        Tag
        M
        Q
        Data
        Description
    End Enum
    Private mTables As DataRec.DataRecDS
    Private WithEvents mPrj As Project
    ''' <summary>
    ''' Grid row i + 1 corresponds to mCanali(i), because row 0 is the header; CheckDuplicate and
    ''' esportaCalibrazione rely on this mapping.
    ''' </summary>
    Private mCanali As New List(Of DataRec.DataRecDS.ChannelsRow)

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub Init(ByVal tables As DataRec.DataRecDS)
        ' Only the first call filters and binds; later calls just refresh the button states.
        If mTables Is Nothing Then
            mPrj = modMainDR.Progetto
            mTables = tables
            For Each c As DataRec.DataRecDS.ChannelsRow In mTables.Channels
                If Not c.IsDigital AndAlso Not c.ISFormula Then
                    mCanali.Add(c)
                End If
            Next
            With Me.grd
                .SetDataBinding(mCanali, String.Empty, True)
                ' Selects the first data row only when at least one exists beyond the header row.
                If .Rows.Count > 1 Then
                    .Select(1, 1)
                End If
            End With
        End If
        enableButtons()
    End Sub

    Private Sub enableButtons()
        Dim bExportSelectedChannel As Boolean = False

        ' Looks for any row flagged for export; if the grid has no handle yet or the scan throws,
        ' the flag stays False.
        Try
            With grd
                If .IsHandleCreated Then
                    Dim ir As Integer
                    For ir = 1 To .Rows.Count - 1
                        If .Rows(ir).UserData IsNot Nothing AndAlso CBool(.Rows(ir).UserData) Then
                            bExportSelectedChannel = True
                            Exit For
                        End If
                    Next
                End If
            End With
        Catch ex As Exception

        End Try
        ' Import, tag reset and tag editing need an existing project that is disconnected and not
        ' recording; export additionally needs at least one flagged row.
        btnCalibImport.Enabled = (mPrj IsNot Nothing) AndAlso Not mPrj.Recording AndAlso mPrj.Stato = StatoEnum.Disconnesso
        btnCalibExport.Enabled = btnCalibImport.Enabled AndAlso bExportSelectedChannel
        btnReimpostaTag.Enabled = btnCalibImport.Enabled
        Try
            grd.Cols(columnName.Tag).AllowEditing = btnCalibImport.Enabled
        Catch ex As Exception

        End Try

    End Sub

    Private Sub mPrj_StateChanged(sender As Object, e As StateChangedEventArgs) Handles mPrj.StateChanged
        enableButtons()
    End Sub


    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Dispose()
    End Sub

    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The Error and Tag styles added here are the ones CheckDuplicate applies, so Load must
        ' run before it.
        Dim blend As Landador.Controlli.BlendFill = Me.bp.Style.Blend
        blend.Style = Landador.Controlli.BlendStyle.Horizontal
        blend.StartColor = GradientColor2
        blend.FinishColor = GradientColor1
        With Me.grd
            .Styles("Fixed").BackColor = GradientColor1
            .Styles.Add("Error", "Normal").BackColor = Color.Red
            .Styles.Add("Tag", "Normal").BackColor = Color.LemonChiffon
        End With
        setHeaderText()
    End Sub

    Private Sub setHeaderText()
        With Me.grd
            .Cols(columnName.Esporta).Caption = Risorse.Testi.Esporta
            .Cols(columnName.Name).Caption = Risorse.Testi.Name
            .Cols(columnName.Tag).Caption = "Tag"
            .Cols(columnName.M).Caption = "M"
            .Cols(columnName.Q).Caption = "Q"
            .Cols(columnName.Data).Caption = Landador.Testi.TestiComuni.Data
            .Cols(columnName.Description).Caption = Landador.Testi.TestiComuni.Descrizione
        End With
    End Sub

    Private Sub grd_SetUnboundValue(sender As Object, e As UnboundValueEventArgs) Handles grd.SetUnboundValue
        ' The new tag is written to the project channel looked up by name, not to the bound row.
        If e.Col = columnName.Tag Then
            Dim ch As DataRec.DataRecDS.ChannelsRow
            ch = CType(grd.Rows(e.Row).DataSource, DataRec.DataRecDS.ChannelsRow)
            ' Accepts 1 to 32 word characters: "T_01" passes, but "T 01" or a 33-character tag
            ' fails, and the cell reverts to the current tag.
            Dim tagPattern As String = "^((\w{1,32}))$"
            Dim reg As New Regex(tagPattern)
            Dim s As String = e.Value.ToString
            If reg.IsMatch(s) Then
                mPrj.Canali.GetChannelFromName(ch.Name).SetTag(e.Value.ToString)
            Else
                e.Value = ch.Tag
            End If
            ' Runs after every tag edit, accepted or not, so duplicate highlighting stays current.
            CheckDuplicate()
            Me.OnTextChanged(EventArgs.Empty)
        End If
        If e.Col = columnName.Esporta Then
            Dim r As Row = grd.Rows(e.Row)
            ' The edited value is ignored and the flag is simply toggled: the first edit sets
            ' True, and each later edit flips it.
            If r.UserData Is Nothing Then
                r.UserData = True
            Else
                r.UserData = Not CBool(r.UserData)
            End If
            enableButtons()
        End If
    End Sub

    Private Sub grd_GetUnboundValue(sender As Object, e As UnboundValueEventArgs) Handles grd.GetUnboundValue
        ' Row 0 is the header and has no bound channel.
        If e.Row > 0 Then
            If e.Col = columnName.Tag Then
                Dim ch As DataRec.DataRecDS.ChannelsRow
                ch = CType(grd.Rows(e.Row).DataSource, DataRec.DataRecDS.ChannelsRow)
                ' Shows the tag, or the name where TagOrName falls back to it.
                e.Value = ch.TagOrName
            End If
            If e.Col = columnName.Esporta Then
                Dim r As Row = grd.Rows(e.Row)
                If r.UserData Is Nothing Then
                    e.Value = False
                Else
                    e.Value = CBool(r.UserData)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Compares each listed channel against every channel in the dataset, including digital and
    ''' formula ones, and colours its Tag cell red on a duplicate.
    ''' </summary>
    Public Sub CheckDuplicate()
        For i As Integer = 0 To mCanali.Count - 1
            If FunzioniDB.IsTagDuplicate(mCanali(i), mTables.Channels) Then
                grd.SetCellStyle(i + 1, columnName.Tag, "Error")
            Else
                grd.SetCellStyle(i + 1, columnName.Tag, "Tag")
            End If
        Next

    End Sub

    Private Sub btnCalibExport_Click(sender As Object, e As EventArgs) Handles btnCalibExport.Click
        Dim dlg As New SaveFileDialog
        dlg.Filter = "File Calibrazione (*.calib)|*.calib"
        dlg.FilterIndex = 1
        dlg.RestoreDirectory = True
        dlg.CheckFileExists = False
        ' No overwrite prompt: an existing file is loaded and updated rather than replaced.
        dlg.OverwritePrompt = False
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            esportaCalibrazione(dlg.FileName)
        End If
    End Sub

    Private Sub esportaCalibrazione(file As String)
        ' Tags already in the file are updated in place; missing ones are appended.
        Dim ft As Calib.FileTags = Calib.FileTags.RestoreOrEmpty(file)

        Dim c As DataRec.DataRecDS.ChannelsRow
        Dim tag As Calib.Tag
        For i As Integer = 0 To mCanali.Count - 1
            c = mCanali(i)
            Dim r As Row = grd.Rows(i + 1)
            Dim daEsportare As Boolean
            If r.UserData Is Nothing Then
                daEsportare = False
            Else
                daEsportare = CBool(r.UserData)
            End If
            If daEsportare Then
                ' Matches by TagOrName, so a channel with a tag updates that tag's entry, while an
                ' untagged one uses its name.
                tag = ft.GetTagFromName(c.TagOrName)
                Dim daCreare As Boolean = tag Is Nothing
                If tag Is Nothing Then
                    tag = New Calib.Tag With {.Name = c.TagOrName}
                End If
                tag.M = c.CalibM
                tag.Q = c.CalibQ
                ' A channel with no calibration date is stamped with the current time.
                If c.IsDataCalibrazioneNull Then
                    tag.Data = Now
                Else
                    tag.Data = c.DataCalibrazione
                End If
                If daCreare Then
                    ft.Tags.Add(tag)
                End If
            End If
        Next
        ' Unflagged channels leave their file entries untouched; flagged ones overwrite M, Q and
        ' Data.
        ft.Save()
        Logger.WriteInfo("Creato/aggiornato file calibrazione: " & file)
    End Sub

    Private Sub btnCalibImport_Click(sender As Object, e As EventArgs) Handles btnCalibImport.Click
        Dim dlg As New OpenFileDialog
        dlg.Filter = "File Calibrazione (*.calib)|*.calib"
        dlg.FilterIndex = 1
        dlg.RestoreDirectory = True
        dlg.CheckFileExists = True
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim ft As Calib.FileTags = Calib.FileTags.RestoreOrEmpty(dlg.FileName)
            'ordino tag.Name
            Calib.ComparaTag.Default.OrdinaPer(Calib.ComparaTag.TipoComparazione.Nome)
            ft.Tags.Sort(Calib.ComparaTag.Default)
            Logger.WriteInfo("Letto file calibrazione: " & dlg.FileName)
            Dim f As New frmImportCalib(mCanali, ft)
            If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Unbinding and then rebinding makes the grid reread values the dialog changed in
                ' mCanali; the captions are then set again, as in the Load handler.
                grd.SetDataBinding(Nothing, String.Empty, True)
                grd.SetDataBinding(mCanali, String.Empty, True)
                setHeaderText()
                Me.OnTextChanged(EventArgs.Empty)
                ' Tags may have changed, so duplicates are checked again before the buttons are
                ' refreshed.
                CheckDuplicate()
                enableButtons()
            End If
        End If
    End Sub

    Private Sub btnReimpostaTag_Click(sender As Object, e As EventArgs) Handles btnReimpostaTag.Click
        With grd
            If .Selection.IsValid Then
                Dim r As Integer
                ' Only selected data rows are affected; the tag is cleared on the project channel,
                ' so the cell shows TagOrName again after Refresh.
                For r = .Rows.Fixed To .Rows.Count - 1
                    If .Rows(r).Selected Then
                        Dim ch As DataRec.DataRecDS.ChannelsRow
                        ch = CType(.Rows(r).DataSource, DataRec.DataRecDS.ChannelsRow)
                        mPrj.Canali.GetChannelFromName(ch.Name).SetTag(String.Empty)
                    End If
                Next
                .Refresh()
                Me.OnTextChanged(EventArgs.Empty)
            End If
        End With
    End Sub


    ''' <summary>
    ''' Applies to selected data rows, writing M = 1 and Q = 0 directly into the bound rows.
    ''' </summary>
    Private Sub btnAzzeraCalibrazione_Click(sender As Object, e As EventArgs) Handles btnAzzeraCalibrazione.Click
        With grd
            If .Selection.IsValid Then
                Dim r As Integer
                For r = .Rows.Fixed To .Rows.Count - 1
                    If .Rows(r).Selected Then
                        Dim ch As DataRec.DataRecDS.ChannelsRow
                        ch = CType(.Rows(r).DataSource, DataRec.DataRecDS.ChannelsRow)
                        ch.CalibM = 1
                        ch.CalibQ = 0
                    End If
                Next
                .Refresh()
                Me.OnTextChanged(EventArgs.Empty)
            End If
        End With
    End Sub

    Private Sub chkExportSelectAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkExportSelectAll.CheckedChanged
        With grd
            Dim value As Boolean = Me.chkExportSelectAll.Checked
            Dim r As Integer
            For r = .Rows.Fixed To .Rows.Count - 1
                ' Overrides any individual toggles: every data row gets the same flag.
                .Rows(r).UserData = value
            Next
            .Refresh()
        End With
        ' Export availability depends on the flags just written.
        enableButtons()
    End Sub
End Class
End Namespace
