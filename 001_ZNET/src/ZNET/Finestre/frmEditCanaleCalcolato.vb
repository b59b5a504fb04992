' Lets the user edit a calculated channel, a Channels row whose value comes from a typed formula.
' The constructor builds an Evaluator that accepts any existing channel name as a variable. The
' Load handler fills missing defaults, binds the lists and copies the row into the controls with
' row2Form. Edits pass through the shared changed handler, which refreshes control enabling and
' the OK button once mStarted is set; OK copies the controls back with form2Row. The scale and
' threshold handlers keep ISTec ≤ LowLow ≤ Low ≤ High ≤ HighHigh ≤ FSTec by moving neighbouring
' values when one changes.
Imports System.ComponentModel
Imports ZNET.DataRec
Imports Landador.Parser
Imports Landador.Extensions

Namespace Global.ZNET.Finestre
Public Class frmEditCanaleCalcolato
    ''' <summary>
    ''' True when the constructor got no row; form2Row adds the row to Channels on the first OK and
    ''' then clears it.
    ''' </summary>
    Private mNuovo As Boolean = False
    Private mRow As DataRecDS.ChannelsRow
    Private mModificato As Boolean
    ''' <summary>
    ''' Stays False while Load fills the controls, so the change events raised by row2Form do not
    ''' run changed.
    ''' </summary>
    Private mStarted As Boolean = False
    ''' <summary>
    ''' Used both for live validation of txtEspressione and by isOK to decide whether OK is enabled.
    ''' </summary>
    Private mEval As Evaluator
    Private mEP As New ErrorProvider(Me)
    ''' <summary>
    ''' Minimum gap kept between ISTec and FSTec; for example, setting FSTec to 5 while ISTec is 5
    ''' moves ISTec to 4.99.
    ''' </summary>
    Private Const DIFF_SCALA As Double = 0.01F

    Public Sub New(ByVal dataRecDS As DataRecDS, ByVal row As DataRecDS.ChannelsRow)

        '
        ' Richiamata per la procedura Windows Form Designer.
        '
        InitializeComponent()
        '
        ' Aggiungere tutto il codice di inizializzazione dopo la chiamata a InitializeComponent
        '
        Me.mDS = dataRecDS
        ' getVariable is the variable lookup, so validation only checks that each name used is a
        ' channel.
        Me.mEval = New Evaluator(AddressOf getVariable)
        ' A formula that calls a function outside these two sets fails IsValid.
        Me.mEval.AddFunctions(Landador.Parser.Functions.MathFunctions.Default)
        Me.mEval.AddFunctions(ZNET.Parser.Functions.ZnetFunctions.Default)
        Me.mRow = row

        ' A Nothing row means creating a channel, and form2Row then adds it to the table.
        Me.mNuovo = (row Is Nothing)

    End Sub
    ''' <summary>
    ''' Replaces nulls on every channel in the dataset, not only the edited one, because row2Form
    ''' reads these columns through typed properties, and typed DataSet properties throw on DBNull.
    ''' </summary>
    Private Sub checkValues()
        For Each row As DataRecDS.ChannelsRow In mDS.Channels
            If row.IsAlarmEnabledNull() Then row.AlarmEnabled = False
            If row.IsInvertedNull() Then row.Inverted = False
            If row.IsHighHighNull Then row.HighHigh = 0R
            If row.IsHighNull Then row.High = 0R
            If row.IsLowLowNull Then row.LowLow = 0R
            If row.IsLowNull Then row.Low = 0R
            If row.IsColorNull Then row.Color = Color.Black.ToArgb()
        Next
    End Sub
    ''' <summary>
    ''' Offers digital channels that are not formulas and are not the channel being edited. A row
    ''' that throws while being checked, for example on the DataTypeRow lookup, is left out
    ''' silently.
    ''' </summary>
    Private Sub fillOutputChannel()
        cmbOutputChannel.Items.Clear()
        For Each item As DataRecDS.ChannelsRow In mDS.Channels
            Try
                If Not item.IsIDDataTypeNull AndAlso item.DataTypeRow.IDDataType = DataRecDS.DataTypeEnum.digitale _
                AndAlso Not item.ISFormula AndAlso Not item.IDChannel = Me.mRow.IDChannel Then cmbOutputChannel.Items.Add(item.Name)
            Catch ex As Exception

            End Try

        Next
    End Sub
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = Res.CommonRes.IconEVLETIX
        checkValues()
        Landador.Utils.ControlUtils.LoadComboBox(cmbTipoAllarme, ZNET.DataRec.Configuration.TipiAllarme)
        ' dw lists the formula channels and dwReali the real ones, both over the same Channels
        ' table.
        dw.Table = Me.mDS.Channels
        dw.RowFilter = "ISFormula = True"
        dwReali.Table = Me.mDS.Channels
        dwReali.RowFilter = "ISFormula = False"
        ' The label shows IDChannel of dw's current row, not of mRow.
        Me.lblID.DataBindings.Add("Text", Me.dw, ChannelsFields.IDChannel.ToString)
        With Me.cmbUdM
            .HoldFields()
            .DataMember = "UdM"
            .DataSource = Me.mDS
            .DisplayMember = "UdM.Name"
        End With

        ' A new row is created detached and is only added to the table by form2Row on OK.
        If Me.mRow Is Nothing Then
            Me.mRow = Me.mDS.Channels.NewChannelsRow
            Me.mRow.ConnectionRow = Nothing
            Me.row2Form()
            Me.Show()
            ' A new channel starts as modified; OK still stays disabled until isOK accepts the
            ' name and formula.
            Me.setModificato(True)
        Else
            Me.row2Form()
            Me.setModificato(False)
        End If
        ' From here on, control changes count as user edits.
        Me.mStarted = True
    End Sub
    Private Sub row2Form()
        ' Fills the output list first so that setting cmbOutputChannel.Text below can match one of
        ' its items.
        fillOutputChannel()
        With Me.mRow

            Me.txtNome.Enabled = True
            Me.txtDescrizione.Enabled = True
            Me.cmbUdM.Enabled = True
            txtEspressione.Text = .Formula
            If .IsNull("Name") Then
                Me.txtNome.Text = String.Empty
            Else
                Me.txtNome.Text = .Name
            End If

            If .IsDescriptionNull Then
                Me.txtDescrizione.Text = String.Empty
            Else
                Me.txtDescrizione.Text = .Description
            End If

            Me.chkEnabled.Checked = .Enabled

            Me.txtISTec.Value = .ISTec
            Me.txtFSTec.Value = .FSTec

            Me.chkAlarmEnabled.Checked = .AlarmEnabled

            Me.txtHighHigh.Value = .HighHigh
            Me.txtHigh.Value = .High
            Me.txtLow.Value = .Low
            Me.txtLowLow.Value = .LowLow
            If .IsIDUdMNull Then
                Me.cmbUdM.SelectedIndex = -1
            Else
                Me.cmbUdM.SelectedValue = .IDUdM
            End If
            ' Any data type other than numeric or digital is written back to the row as numeric
            ' before the radio buttons are set.
            If .IsIDDataTypeNull() OrElse Not (.IDDataType = DataRecDS.DataTypeEnum.numerico OrElse .IDDataType = DataRecDS.DataTypeEnum.digitale) Then .IDDataType = DataRecDS.DataTypeEnum.numerico
            rbAnalog.Checked = .IDDataType = DataRecDS.DataTypeEnum.numerico
            rbDigital.Checked = Not rbAnalog.Checked

            Me.chkInverted.Checked = .Inverted

            Me.chkOutputEnable.Checked = .OutputEnable
            Me.chkOutputRetain.Checked = .OutputRetain
            Me.txtOutputDelay.SetValue(.OutputDelay)
            Me.cmbOutputChannel.Text = .OutputChannel
            ' OutputAlarmType is used directly as an index, so it must follow the order of
            ' TipiAllarme loaded in frm_Load.
            Me.cmbTipoAllarme.SelectedIndex = .OutputAlarmType
        End With
        ' Called here because changed does nothing while mStarted is False.
        Me.abilitazioneControlli()
    End Sub
    ''' <summary>
    ''' Digital channels have no scaling and no alarm type. The threshold panels also need the alarm
    ''' to be enabled.
    ''' </summary>
    Private Sub abilitazioneControlli()
        gbScalamento.Enabled = Not rbDigital.Checked
        pnlDigital.Enabled = rbDigital.Checked AndAlso chkAlarmEnabled.Checked
        pnlAnalog.Enabled = Not rbDigital.Checked AndAlso chkAlarmEnabled.Checked
        pnlOutputAlarm.Enabled = chkAlarmEnabled.Checked
        cmbTipoAllarme.Enabled = Not rbDigital.Checked
    End Sub
    ''' <summary>
    ''' Writes every control into mRow. ISFormula is set to True, which is what the dw filter
    ''' selects.
    ''' </summary>
    Private Sub form2Row()
        With Me.mRow
            .Name = Me.txtNome.Text
            .Description = Me.txtDescrizione.Text
            .Enabled = Me.chkEnabled.Checked
            .Formula = txtEspressione.Text
            .ISFormula = True
            If rbAnalog.Checked Then
                .IDDataType = DataRecDS.DataTypeEnum.numerico
            Else
                .IDDataType = DataRecDS.DataTypeEnum.digitale
            End If

            ' With no unit selected the column is set to null rather than to a number.
            If cmbUdM.SelectedValue Is Nothing Then
                .SetIDUdMNull()
            Else
                .IDUdM = CType(cmbUdM.SelectedValue, Integer)
            End If

            .ISTec = CDbl(Me.txtISTec.Value)
            .FSTec = CDbl(Me.txtFSTec.Value)

            .AlarmEnabled = Me.chkAlarmEnabled.Checked
            .Inverted = chkInverted.Checked

            .HighHigh = CDbl(Me.txtHighHigh.Value)
            .High = CDbl(Me.txtHigh.Value)
            .Low = CDbl(Me.txtLow.Value)
            .LowLow = CDbl(Me.txtLowLow.Value)

            .OutputEnable = Me.chkOutputEnable.Checked
            .OutputRetain = Me.chkOutputRetain.Checked
            ' Decimal.ToInt32 drops the fraction and throws on values outside Int32; btnOK_Click
            ' catches and shows the error.
            .OutputDelay = Decimal.ToInt32(Me.txtOutputDelay.Value)
            .OutputChannel = Me.cmbOutputChannel.Text
            .OutputAlarmType = Me.cmbTipoAllarme.SelectedIndex
        End With

        '	Aggiunge il ChannelsRow al DataSet se è nuovo.
        If mNuovo Then
            ' This is cleared once the row is added, so that a second OK in the same session does
            ' not add it again, and an OK whose add failed adds it on the next OK.
            mDS.Channels.AddChannelsRow(mRow)
            mNuovo = False
        End If
    End Sub
    ''' <summary>
    ''' Both the name and the expression must be non-empty, and the expression must pass the
    ''' evaluator.
    ''' </summary>
    Private Function isOK() As Boolean
        ' OK is allowed only with a name and a non-empty valid expression.
        Return Me.txtNome.Text.Length > 0 AndAlso mEval.IsValid(Me.txtEspressione.Text) AndAlso Me.txtEspressione.Text.Length > 0
    End Function
    ''' <summary>
    ''' Reloads the controls from mRow, so edits never confirmed with OK are dropped from the form;
    ''' the row keeps what the last OK wrote.
    ''' </summary>
    Private Sub frmEditCanale_Closing(ByVal sender As System.Object, ByVal e As CancelEventArgs) Handles Me.Closing
        Me.row2Form()
        Me.setModificato(False)
    End Sub

    Private Sub setModificato(ByVal modificato As Boolean)
        Me.mModificato = modificato
        ' OK's enabled state depends only on isOK, not on the modified flag.
        Me.btnOK.Enabled = Me.isOK()
    End Sub

    ''' <summary>
    ''' One handler for every editable control. It refreshes the panels and the OK button only after
    ''' Load has finished.
    ''' </summary>
    Private Sub changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNome.TextChanged, txtDescrizione.TextChanged _
            , chkEnabled.CheckedChanged, chkAlarmEnabled.CheckedChanged, cmbUdM.SelectedValueChanged _
            , txtLowLow.ValueChanged, txtLow.ValueChanged, txtHighHigh.ValueChanged, txtHigh.ValueChanged _
            , txtISTec.ValueChanged, txtFSTec.ValueChanged, chkInverted.CheckedChanged, txtEspressione.TextChanged _
            , rbAnalog.CheckedChanged, rbDigital.CheckedChanged _
            , cmbOutputChannel.TextChanged, cmbOutputChannel.TextChanged, txtOutputDelay.ValueChanged _
            , chkOutputRetain.CheckedChanged, chkOutputEnable.CheckedChanged, cmbTipoAllarme.SelectedIndexChanged

        If Me.mStarted Then
            Me.abilitazioneControlli()
            Me.setModificato(True)
        End If
    End Sub
    'Imposta in automatico Esce come allarme se il canale alla abilitazione uscita
    Private Sub chkOutputEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOutputEnable.CheckedChanged
        ' Enabling the output while the first alarm type is selected switches to the second one.
        ' This does not apply to digital channels, where the alarm type combo is disabled.
        If cmbTipoAllarme.Enabled AndAlso chkOutputEnable.Checked AndAlso cmbTipoAllarme.SelectedIndex = 0 Then
            cmbTipoAllarme.SelectedIndex = 1
        End If
    End Sub
    'Se il canale non è collegato ad una uscita disabilita in automatico l'uscita
    Private Sub cmbTipoAllarme_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipoAllarme.SelectedIndexChanged
        ' Picking the first alarm type while the output is on turns the output off. The
        ' chkOutputEnable handler then sees it unchecked and does nothing, so the two handlers do
        ' not loop.
        If cmbTipoAllarme.Enabled AndAlso chkOutputEnable.Checked AndAlso cmbTipoAllarme.SelectedIndex = 0 Then
            chkOutputEnable.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' If form2Row throws, the message is shown and the modified state is left as it was.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Try
            Me.form2Row()
            Me.setModificato(False)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Lowering FSTec pushes ISTec down to keep the DIFF_SCALA gap and caps HighHigh. Each
    ''' assignment raises that control's own handler, which passes the change on down the chain.
    ''' Conversion errors are ignored.
    ''' </summary>
    Private Sub txtFSTec_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFSTec.ValueChanged
        Try
            If CDbl(Me.txtFSTec.Value) - CDbl(Me.txtISTec.Value) < DIFF_SCALA Then
                Me.txtISTec.Value = CDbl(Me.txtFSTec.Value) - DIFF_SCALA
            End If
            'highhigh
            If CDbl(Me.txtFSTec.Value) < CDbl(Me.txtHighHigh.Value) Then Me.txtHighHigh.Value = Me.txtFSTec.Value
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Mirror of the FSTec handler: raising ISTec pushes FSTec up by DIFF_SCALA if needed and lifts
    ''' LowLow to ISTec.
    ''' </summary>
    Private Sub txtISTec_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtISTec.ValueChanged
        Try
            If CDbl(Me.txtFSTec.Value) - CDbl(Me.txtISTec.Value) < DIFF_SCALA Then
                Me.txtFSTec.Value = CDbl(Me.txtISTec.Value) + DIFF_SCALA
            End If
            'lowLow
            If CDbl(Me.txtISTec.Value) > CDbl(Me.txtLowLow.Value) Then Me.txtLowLow.Value = Me.txtISTec.Value
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' First clamps LowLow into [ISTec, FSTec]. The clamp re-enters this handler with an in-range
    ''' value, which then takes the else branch. Example: ISTec 0, FSTec 100, Low 10, LowLow set to
    ''' 20 raises Low, High and HighHigh to 20 where they are below it.
    ''' </summary>
    Private Sub txtLowLow_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtLowLow.ValueChanged
        Try
            Dim value As Double = CDbl(Me.txtLowLow.Value)
            If CDbl(Me.txtISTec.Value) > value Then
                Me.txtLowLow.Value = Me.txtISTec.Value
            ElseIf CDbl(Me.txtFSTec.Value) < value Then
                Me.txtLowLow.Value = Me.txtFSTec.Value
            Else
                If CDbl(Me.txtLow.Value) < value Then
                    Me.txtLow.Value = Me.txtLowLow.Value
                End If
                If CDbl(Me.txtHigh.Value) < value Then
                    Me.txtHigh.Value = Me.txtLowLow.Value
                End If
                If CDbl(Me.txtHighHigh.Value) < value Then
                    Me.txtHighHigh.Value = Me.txtLowLow.Value
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Clamps Low into the scale, then raises High or lowers LowLow so that Low stays between them.
    ''' </summary>
    Private Sub txtLow_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtLow.ValueChanged
        Try
            Dim value As Double = CDbl(Me.txtLow.Value)
            If CDbl(Me.txtFSTec.Value) < value Then
                Me.txtLow.Value = Me.txtFSTec.Value
            ElseIf CDbl(Me.txtISTec.Value) > value Then
                Me.txtLow.Value = Me.txtISTec.Value
            Else
                If value > CDbl(Me.txtHigh.Value) Then
                    Me.txtHigh.Value = Me.txtLow.Value
                End If
                If value < CDbl(Me.txtLowLow.Value) Then
                    Me.txtLowLow.Value = Me.txtLow.Value
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clamps HighHigh into the scale, then lowers High, Low and LowLow down to it where they are
    ''' above.
    ''' </summary>
    Private Sub txtHighHigh_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtHighHigh.ValueChanged
        Try
            Dim value As Double = CDbl(Me.txtHighHigh.Value)
            If CDbl(Me.txtFSTec.Value) < value Then
                Me.txtHighHigh.Value = Me.txtFSTec.Value
            ElseIf CDbl(Me.txtISTec.Value) > value Then
                Me.txtHighHigh.Value = Me.txtISTec.Value
            Else
                If CDbl(Me.txtHigh.Value) > value Then
                    Me.txtHigh.Value = Me.txtHighHigh.Value
                End If
                If CDbl(Me.txtLow.Value) > value Then
                    Me.txtLow.Value = Me.txtHighHigh.Value
                End If
                If CDbl(Me.txtLowLow.Value) > value Then
                    Me.txtLowLow.Value = Me.txtHighHigh.Value
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Clamps High into the scale, then lowers Low or raises HighHigh so that High stays between
    ''' them.
    ''' </summary>
    Private Sub txtHigh_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtHigh.ValueChanged
        Try
            Dim value As Double = CDbl(Me.txtHigh.Value)
            If CDbl(Me.txtFSTec.Value) < value Then
                Me.txtHigh.Value = Me.txtFSTec.Value
            ElseIf CDbl(Me.txtISTec.Value) > value Then
                Me.txtHigh.Value = Me.txtISTec.Value
            Else
                If CDbl(Me.txtLow.Value) > value Then
                    Me.txtLow.Value = Me.txtHigh.Value
                End If
                If value > CDbl(Me.txtHighHigh.Value) Then
                    Me.txtHighHigh.Value = Me.txtHigh.Value
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub btnAddFunzione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFunzione.Click
        Dim frm As New frmAddFunzione
        '	Seleziona la funzione e l'aggiunge nella posizione del cursore.
        If frm.ShowDialog() <> DialogResult.Cancel Then
            ' The caret is saved before Text is replaced, because assigning Text resets the
            ' selection.
            Dim selStart As Integer = Me.txtEspressione.SelectionStart
            Me.txtEspressione.Text = Me.txtEspressione.Text.Insert(selStart, frm.Funzione)
            Select Case frm.Tipo
                Case frmAddFunzione.TipoFunzione.digitale, frmAddFunzione.TipoFunzione.aritmetica
                    Me.txtEspressione.SelectionStart = selStart + frm.Funzione.Length
                Case frmAddFunzione.TipoFunzione.analogica
                    ' Analog functions leave the caret one character before the end of the
                    ' inserted text, while digital and arithmetic ones leave it after.
                    Me.txtEspressione.SelectionStart = selStart + frm.Funzione.Length - 1
            End Select
            Me.txtEspressione.SelectionLength = 0
            Me.txtEspressione.Focus()
        End If
    End Sub

    ''' <summary>
    ''' An invalid expression is flagged with the evaluator's ErrorString and a tinted background. A
    ''' ParserException is shown the same way; other exceptions are not caught here.
    ''' </summary>
    Private Sub txtEspressione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEspressione.TextChanged
        Try
            If mEval.IsValid(Me.txtEspressione.Text) Then
                Me.mEP.SetError(Me.txtEspressione, String.Empty)
                Me.txtEspressione.BackColor = SystemColors.Window
            Else
                Me.mEP.SetError(Me.txtEspressione, mEval.ErrorString)
                Me.txtEspressione.BackColor = Color.LemonChiffon
            End If

        Catch ex As ParserException
            Me.mEP.SetError(Me.txtEspressione, ex.Message)
            Me.txtEspressione.BackColor = Color.LemonChiffon
        End Try

    End Sub

    ''' <summary>
    ''' Returns 1.0 for the first channel whose Name matches and Nothing otherwise. For example,
    ''' "Temp1 + 2" validates only if a channel named Temp1 exists.
    ''' </summary>
    Private Function getVariable(ByVal name As String) As Object
        For Each c As DataRecDS.ChannelsRow In Me.mDS.Channels
            If c.Name = name Then
                Return 1.0
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Inserts the chosen channel name at the caret and then clears the selection, so the same
    ''' channel can be picked again. Clearing it raises this event again with Nothing, which only
    ''' restores focus.
    ''' </summary>
    Private Sub cmbCanali_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbCanali.SelectedValueChanged
        If Me.cmbCanali.SelectedValue IsNot Nothing Then
            Dim selStart As Integer = Me.txtEspressione.SelectionStart
            Dim canale As String = Me.cmbCanali.SelectedValue.ToString()
            Me.txtEspressione.Text = Me.txtEspressione.Text.Insert(selStart, canale)
            Me.txtEspressione.SelectionStart = selStart + canale.Length
            Me.txtEspressione.SelectionLength = 0
            Me.cmbCanali.SelectedIndex = -1
        End If
        Me.txtEspressione.Focus()
    End Sub


End Class
End Namespace
