' Lets the user view and edit the digital and analog alarms held in a TWS's Telecontrollo,
' optionally limited to one send group. On Load the matching alarms are cloned into two working
' lists and bound to two grids through toFrm. Edit dialogs, in-grid edits, context-menu deletes
' and CSV imports change only those lists and call modifica, which enables Apply. Apply, OK and
' Salva run fromFrm, which swaps the group's alarms in the model for the working lists. The TWS
' must be set, through the constructor or LoadData, before Load runs, because Load reads
' mTWS.Telecontrollo.
Imports System.ComponentModel
Imports System.IO
Imports System.Text.RegularExpressions
Imports Landador.Extensions
Imports Landador.Utils
Imports ZNET.TestiNs
Imports ZNET.Variabili

Namespace Finestre
''' <summary>
''' Implements IChiusura so a host can ask whether there are pending changes (Modificato), whether
''' the data are acceptable (DatiOK), and can ask the control to save (Salva).
''' </summary>
Public Class ctlAllarmi
    Implements IChiusura

    ''' <summary>
    ''' The TWS is stored after InitializeComponent and only read later, from ctlLoad onward;
    ''' nothing is read from the model here.
    ''' </summary>
    Public Sub New(tws As TWS)
        MyBase.New
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        mTWS = tws

    End Sub
    ''' <summary>
    ''' The older alarm screen (frmAllarmi) places one page per send group in its designer and hands the TWS in
    ''' through LoadData before the page loads.
    ''' </summary>
    Public Sub New()
        ' mTWS stays Nothing here, so ctlLoad would fail on mTWS.Telecontrollo unless LoadData
        ' runs first.
        Me.New(Nothing)
    End Sub
    ''' <summary>
    ''' Only swaps the reference: if Load has already run, the working lists still hold clones from
    ''' the earlier TWS, and fromFrm would write them into this one.
    ''' </summary>
    Public Sub LoadData(ByVal tws As TWS)
        mTWS = tws
    End Sub
    Private mGruppo As Integer
    ''' <summary>
    ''' The send group (1..8) whose alarms the page shows and edits; 0, the default, shows every alarm.
    ''' </summary>
    Public Property Gruppo() As Integer
        Get
            Return mGruppo
        End Get
        Set(ByVal Value As Integer)
            mGruppo = Value
        End Set
    End Property
    ''' <summary>
    ''' Filter shared by load and save, so the same subset is read and later replaced. With mGruppo
    ''' 3, an alarm with InvioGruppo 3 passes and one with 5 does not; with mGruppo 0 every alarm
    ''' passes.
    ''' </summary>
    Private Function delGruppo(ByVal invioGruppo As Integer) As Boolean
        Return mGruppo = 0 OrElse invioGruppo = mGruppo
    End Function
    Private mEP As New ErrorProvider(Me)
    ''' <summary>
    ''' Set by modifica; cleared on load, on Apply and on Cancel; exposed through the Modificato
    ''' property.
    ''' </summary>
    Private mModificato As Boolean
    Private mTWS As TWS

    ''' <summary>
    ''' Hold clones made on Load, so edits reach the model only through fromFrm; from then on the
    ''' model holds these same instances.
    ''' </summary>
    Private mAllarmiDigitali As New List(Of AllarmeDigitale)
    Private mAllarmiAnalogici As New List(Of AllarmeAnalogico)

    Private Const FilterCSV As String = "File CSV (*.csv)|*.csv"
    ''' <summary>
    ''' Column order here must match the order written by getExportStr and read by
    ''' tryGetAlarmDigFromRow; import compares the whole header line exactly, so changing this text
    ''' stops files written with the old header from loading.
    ''' </summary>
    Private Const IMP_EXP_INTESTAZIONE_DIG As String = "Name;NomeVar;Bit;Negato;Enabled;DurataFiltro;InvioSMS;InvioEmail;InvioSuRientro;InvioGruppo;Description"
    ''' <summary>
    ''' Same contract for analog alarms: eleven fields, in the order used by getExportStr and
    ''' tryGetAlarmAnaFromRow.
    ''' </summary>
    Private Const IMP_EXP_INTESTAZIONE_ANA As String = "Name;NomeVar;Enabled;DurataFiltro;SogliaInf;SogliaSup;InvioSMS;InvioEmail;InvioSuRientro;InvioGruppo;Description"
    Private Const IMP_EXP_SEP As String = ";"
    ''' <summary>
    ''' Columns are looked up by key, so each key used here must exist in the designer's grid
    ''' layout, or the lookup fails when the page loads.
    ''' </summary>
    Private Sub intestazioneColonne()


        'Menu Contestuale        
        miCancella.Text = TestiLoc.Common.cmCancella
        miEsporta.Text = TestiLoc.Common.cmEsporta
        miImporta.Text = TestiLoc.Common.cmImporta

        Dim i As Integer
        With grdDigitali
            'allineamento colonne al centro
            For i = 0 To .Splits(0).DisplayColumns.Count - 1
                .Splits(0).DisplayColumns(i).HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
            Next
            .Columns("Enabled").Caption = TestiLoc.IntestazioniTabelle.Enabled
            .Columns("Nome").Caption = TestiLoc.IntestazioniTabelle.Nome
            .Columns("NomeVar").Caption = TestiLoc.IntestazioniTabelle.Variabile
            .Columns("Negato").Caption = TestiLoc.IntestazioniTabelle.Inverted
            .Columns("DurataFiltro").Caption = TestiLoc.IntestazioniTabelle.DurataFiltro
            .Columns("InvioSMS").Caption = TestiLoc.IntestazioniTabelle.InvioSMS
            .Columns("InvioEmail").Caption = TestiLoc.IntestazioniTabelle.InvioEmail
            .Columns("InvioSuRientro").Caption = TestiLoc.IntestazioniTabelle.InvioSuRientro
            .Columns("InvioGruppo").Caption = TestiLoc.IntestazioniTabelle.Gruppo
            .Columns("Descrizione").Caption = TestiLoc.IntestazioniTabelle.Descrizione
        End With

        With grdAnalogici
            'allineamento colonne al centro
            For i = 0 To .Splits(0).DisplayColumns.Count - 1
                .Splits(0).DisplayColumns(i).HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
            Next
            .Columns("Enabled").Caption = TestiLoc.IntestazioniTabelle.Enabled
            .Columns("Nome").Caption = TestiLoc.IntestazioniTabelle.Nome
            .Columns("NomeVar").Caption = TestiLoc.IntestazioniTabelle.Variabile
            .Columns("DurataFiltro").Caption = TestiLoc.IntestazioniTabelle.DurataFiltro
            .Columns("SogliaInf").Caption = TestiLoc.IntestazioniTabelle.SogliaInf
            .Columns("SogliaSup").Caption = TestiLoc.IntestazioniTabelle.SogliaSup
            .Columns("InvioSMS").Caption = TestiLoc.IntestazioniTabelle.InvioSMS
            .Columns("InvioEmail").Caption = TestiLoc.IntestazioniTabelle.InvioEmail
            .Columns("InvioSuRientro").Caption = TestiLoc.IntestazioniTabelle.InvioSuRientro
            .Columns("InvioGruppo").Caption = TestiLoc.IntestazioniTabelle.Gruppo
            .Columns("Descrizione").Caption = TestiLoc.IntestazioniTabelle.Descrizione
        End With
    End Sub

    ''' <summary>
    ''' The grid captions are set before data are bound. Only alarms passing delGruppo are cloned.
    ''' The flag is then cleared so that Apply starts disabled.
    ''' </summary>
    Private Sub ctlLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        intestazioneColonne()

        For Each a In mTWS.Telecontrollo.AllarmiDigitali
            If delGruppo(a.InvioGruppo) Then mAllarmiDigitali.Add(a.Clone())
        Next

        For Each a In mTWS.Telecontrollo.AllarmiAnalogici
            If delGruppo(a.InvioGruppo) Then mAllarmiAnalogici.Add(a.Clone())
        Next

        toFrm()
        mModificato = False
        btnApplica.Enabled = False
    End Sub
    ''' <summary>
    ''' Static locals in an instance method keep their value per instance. The first call with a
    ''' non-empty list assigns the DataSource; later calls only refresh with ResetBindings. An empty
    ''' list stays unbound until the first alarm is added: a page opened with 0 analog alarms binds
    ''' on the first toFrm after one is added or imported.
    ''' </summary>
    Private Sub toFrm()
        Static mToFrmAllAna As Boolean
        Static mToFrmAllDig As Boolean
        If Not mToFrmAllAna Then
            If mAllarmiAnalogici.Count > 0 Then
                bsAllarmeAnalogico.DataSource = mAllarmiAnalogici
                mToFrmAllAna = True
            End If
        Else
            bsAllarmeAnalogico.ResetBindings(False)
        End If
        If Not mToFrmAllDig Then
            If mAllarmiDigitali.Count > 0 Then
                bsAllarmeDigitale.DataSource = mAllarmiDigitali
                mToFrmAllDig = True
            End If
        Else
            bsAllarmeDigitale.ResetBindings(False)
        End If
    End Sub

    ''' <summary>
    ''' Replaces the model's alarms of the page's group (all of them when Gruppo is 0) with the working lists and
    ''' flags the whole TWS as modified.
    ''' </summary>
    Private Sub fromFrm()
        ' RemoveAll uses the same predicate as ctlLoad, so it drops exactly the alarms this page
        ' loaded. The working list is then appended, which moves the group's alarms to the end of
        ' the model's list.
        With mTWS.Telecontrollo
            .AllarmiDigitali.RemoveAll(Function(a) delGruppo(a.InvioGruppo))
            .AllarmiDigitali.AddRange(mAllarmiDigitali)

            .AllarmiAnalogici.RemoveAll(Function(a) delGruppo(a.InvioGruppo))
            .AllarmiAnalogici.AddRange(mAllarmiAnalogici)
        End With
        ' The whole TWS is flagged, not just this page, so the host sees a pending change to save.
        mTWS.Modificato = True
    End Sub
    ''' <summary>
    ''' Fires after an in-grid cell edit is committed to the bound alarm object.
    ''' </summary>
    Private Sub eventiValidazione(sender As Object, e As EventArgs) Handles grdDigitali.AfterUpdate, grdAnalogici.AfterUpdate
        modifica()
    End Sub
    Private Sub modifica()
        mModificato = True
        ' Apply is enabled only while OK is enabled, so pending changes can't be applied when the
        ' data are not acceptable.
        btnApplica.Enabled = btnOK.Enabled AndAlso mModificato
    End Sub
    Private Sub btnApplica_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        fromFrm()
        mModificato = False
        btnApplica.Enabled = False
    End Sub
    ''' <summary>
    ''' PerformClick raises Click only when the button can be selected, so with Apply disabled (no
    ''' pending changes) fromFrm is skipped and the model is left untouched.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        btnApplica.PerformClick()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Discards the working lists. The model keeps whatever an earlier Apply already wrote into it.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        mModificato = False
        btnApplica.Enabled = False
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' The help topic comes from the selected tab's Tag, which must be set; a Nothing Tag makes
    ''' ToString throw.
    ''' </summary>
    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.F1 Then
            Config.HTMLHelp.VisualizzaTopic(tc.SelectedTab.Tag.ToString, Nothing)
        End If
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(tc.SelectedTab.Tag.ToString, Nothing)
    End Sub

    ''' <summary>
    ''' Mirrors btnOK.Enabled, the same condition modifica uses to gate Apply.
    ''' </summary>
    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            Return btnOK.Enabled
        End Get
    End Property
    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return mModificato
        End Get
        Set(ByVal value As Boolean)
            mModificato = value
        End Set
    End Property
    ''' <summary>
    ''' Runs through the Apply button, so it does nothing when Apply is disabled (see btnOK_Click).
    ''' </summary>
    Public Sub Salva() Implements IChiusura.Salva
        btnApplica.PerformClick()
    End Sub

    ''' <summary>
    ''' Decides which list and grid the new, delete, export and import actions use.
    ''' </summary>
    Private Function isTabDigitali() As Boolean
        Return tc.SelectedTab Is tpAllarmiDigitali
    End Function
    ''' <summary>
    ''' The new alarm is added to the working list only when the dialog returns OK; on cancel it is
    ''' discarded.
    ''' </summary>
    Private Sub btnNuovoAllarme_Click(sender As Object, e As EventArgs) Handles btnNuovoAllarme.Click
        If isTabDigitali() Then
            Dim al = New AllarmeDigitale
            ' With a page group set, the alarm starts in that group so it passes delGruppo and is
            ' saved with this page; with mGruppo 0 it keeps its default group.
            If mGruppo > 0 Then al.InvioGruppo = mGruppo
            Dim f = New frmEditAllarmeDigitale(al, mTWS)
            If f.ShowDialog = DialogResult.OK Then
                mAllarmiDigitali.Add(al)
                toFrm()
                modifica()
            End If
            f.Dispose()
        Else
            Dim al = New AllarmeAnalogico
            If mGruppo > 0 Then al.InvioGruppo = mGruppo
            Dim f = New frmEditAllarmeAnalogico(al, mTWS)
            If f.ShowDialog = DialogResult.OK Then
                mAllarmiAnalogici.Add(al)
                toFrm()
                modifica()
            End If
            f.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The dialog edits the bound object in place, so a Rebind is enough to show the changes.
    ''' CellContaining is false over headers or empty grid area, and no dialog opens there.
    ''' </summary>
    Private Sub grd_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles grdDigitali.MouseDoubleClick, grdAnalogici.MouseDoubleClick
        Dim row, col As Integer
        Dim g As C1.Win.C1TrueDBGrid.C1TrueDBGrid = DirectCast(sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid)
        If g.CellContaining(e.X, e.Y, row, col) Then
            If isTabDigitali() Then
                Dim al = DirectCast(grdDigitali(row), AllarmeDigitale)
                Dim f = New frmEditAllarmeDigitale(al, mTWS)
                If f.ShowDialog = DialogResult.OK Then
                    grdDigitali.Rebind(True)
                    modifica()
                End If
                f.Dispose()
            Else
                Dim al = DirectCast(grdAnalogici(row), AllarmeAnalogico)
                Dim f = New frmEditAllarmeAnalogico(al, mTWS)
                If f.ShowDialog = DialogResult.OK Then
                    grdAnalogici.Rebind(True)
                    modifica()
                End If
                f.Dispose()
            End If


        End If
    End Sub
    ''' <summary>
    ''' Right-click moves the current row under the pointer so that miCancella acts on it; outside
    ''' any cell Row becomes -1.
    ''' </summary>
    Private Sub grd_MouseDown(sender As Object, e As MouseEventArgs) Handles grdDigitali.MouseDown, grdAnalogici.MouseDown
        If e.Button = MouseButtons.Right Then
            Dim grid As C1.Win.C1TrueDBGrid.C1TrueDBGrid = DirectCast(sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid)
            grid.Focus()
            Dim row, col As Integer
            If grid.CellContaining(e.X, e.Y, row, col) Then
                grid.Row = row
            Else
                grid.Row = -1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the alarm at the grid's current row, by reference, from the working list; the Rebind
    ''' then shows the shorter list.
    ''' </summary>
    Private Sub miCancella_Click(sender As Object, e As EventArgs) Handles miCancella.Click
        If isTabDigitali() Then
            With grdDigitali
                Dim rec = DirectCast(grdDigitali(.Row), AllarmeDigitale)
                mAllarmiDigitali.Remove(rec)
                .Rebind(True)
            End With
        Else
            With grdAnalogici
                Dim rec = DirectCast(grdAnalogici(.Row), AllarmeAnalogico)
                mAllarmiAnalogici.Remove(rec)
                .Rebind(True)
            End With
        End If

        modifica()
    End Sub

    ''' <summary>
    ''' Delete is enabled when the pointer is over a cell or rows are selected. Export is enabled
    ''' only when the current tab has alarms. Import is always enabled.
    ''' </summary>
    Private Sub cms_Opening(sender As Object, e As CancelEventArgs) Handles cms.Opening
        Dim g As C1.Win.C1TrueDBGrid.C1TrueDBGrid
        If isTabDigitali() Then
            g = grdDigitali
        Else
            g = grdAnalogici
        End If
        Dim row, col As Integer

        Dim p As Point = g.PointToClient(Control.MousePosition)
        miCancella.Enabled = g.CellContaining(p.X, p.Y, row, col) OrElse g.SelectedRows.Count > 0
        If isTabDigitali() Then
            miEsporta.Enabled = mAllarmiDigitali.Count > 0
        Else
            miEsporta.Enabled = mAllarmiAnalogici.Count > 0
        End If

    End Sub

    ''' <summary>
    ''' Both grids are rebound whichever one raised the event.
    ''' </summary>
    Private Sub grd_AfterDelete(sender As Object, e As EventArgs) Handles grdAnalogici.AfterDelete, grdDigitali.AfterDelete
        grdAnalogici.Rebind(True)
        grdDigitali.Rebind(True)

        modifica()
    End Sub

    ''' <summary>
    ''' Exports only the current tab. Failures are written to the TWS log and not shown in a dialog.
    ''' </summary>
    Private Sub miEsporta_Click(sender As Object, e As EventArgs) Handles miEsporta.Click
        Dim fd As New SaveFileDialog
        fd.Filter = FilterCSV
        fd.FilterIndex = 1
        fd.RestoreDirectory = True

        If fd.ShowDialog = DialogResult.OK Then
            Try
                FileUtils.WriteToFile(getExportStr, fd.FileName, True)
                mTWS.Log.WriteInfo("File {0} esportato con successo.".FormatWith(fd.FileName))
            Catch ex As Exception
                mTWS.Log.WriteError(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds a header line, then one CRLF-terminated line per alarm, with fields in header order.
    ''' Booleans become True/False, which Boolean.Parse reads back. Numbers use the current culture,
    ''' so an analog threshold of 1.5 is written as 1,5 under a comma-decimal culture. Fields are
    ''' not quoted, so a description containing ";" gives 12 fields and that row is rejected on
    ''' import.
    ''' </summary>
    Private Function getExportStr() As String
        Dim ret As String
        If isTabDigitali() Then
            ret = IMP_EXP_INTESTAZIONE_DIG & vbCrLf
            For Each al In mAllarmiDigitali
                ret &= al.Nome & IMP_EXP_SEP & al.NomeVar & IMP_EXP_SEP & al.Bit.ToString & IMP_EXP_SEP & al.Negato.ToString & IMP_EXP_SEP & al.Enabled.ToString & IMP_EXP_SEP & al.DurataFiltro.ToString & IMP_EXP_SEP & al.InvioSMS.ToString & IMP_EXP_SEP & al.InvioEmail.ToString & IMP_EXP_SEP & al.InvioSuRientro.ToString & IMP_EXP_SEP & al.InvioGruppo.ToString & IMP_EXP_SEP & al.Descrizione & vbCrLf
            Next
        Else
            ret = IMP_EXP_INTESTAZIONE_ANA & vbCrLf
            For Each al In mAllarmiAnalogici
                ret &= al.Nome & IMP_EXP_SEP & al.NomeVar & IMP_EXP_SEP & al.Enabled.ToString & IMP_EXP_SEP & al.DurataFiltro.ToString & IMP_EXP_SEP & al.SogliaInf.ToString & IMP_EXP_SEP & al.SogliaSup.ToString & IMP_EXP_SEP & al.InvioSMS.ToString & IMP_EXP_SEP & al.InvioEmail.ToString & IMP_EXP_SEP & al.InvioSuRientro.ToString & IMP_EXP_SEP & al.InvioGruppo.ToString & IMP_EXP_SEP & al.Descrizione & vbCrLf
            Next
        End If
        Return ret
    End Function
    ''' <summary>
    ''' toFrm and modifica run even when reading or parsing failed, so the page is marked modified
    ''' after any confirmed import.
    ''' </summary>
    Private Sub miImporta_Click(sender As Object, e As EventArgs) Handles miImporta.Click
        Dim d As New OpenFileDialog
        d.Filter = FilterCSV
        d.FilterIndex = 1
        d.RestoreDirectory = True
        d.CheckFileExists = True
        d.Multiselect = False


        If d.ShowDialog() = DialogResult.OK Then
            Try
                Dim txt As String = FileUtils.ReadFromFile(d.FileName)
                doImport(txt)
            Catch ex As Exception
                mTWS.Log.WriteError(ex.Message)
            End Try
            toFrm()
            modifica()

        End If
    End Sub
    ''' <summary>
    ''' Lines are split on CRLF with empty lines dropped, so a file with LF-only line endings
    ''' becomes one line and nothing is imported. The file needs the exact header plus at least one
    ''' row. Each row must split into exactly 11 fields, for example
    ''' A1;V1;3;False;True;0;True;False;False;2;text. A bad row is logged and skipped, and the other
    ''' rows are still imported.
    ''' </summary>
    Private Sub doImport(s As String)
        Dim sep As String()
        sep = {vbCrLf}

        Dim temp As String() = s.Split(sep, StringSplitOptions.RemoveEmptyEntries)
        Dim sp As String()
        If isTabDigitali() Then
            sep = {";"}

            If temp.Length >= 2 Then

                If Not temp(0).Trim = IMP_EXP_INTESTAZIONE_DIG Then
                    mTWS.Log.WriteError(TestiLoc.Common.ImportErrorCSV)
                Else

                    ' Field count taken from the header itself: 11 for digital alarms.
                    Dim clen As Integer = IMP_EXP_INTESTAZIONE_DIG.Split(sep, StringSplitOptions.None).Length
                    'dalla seconda riga in poi i dati

                    For i = 1 To temp.Length - 1
                        sp = temp(i).Trim.Split(sep, StringSplitOptions.None)
                        If sp.Length = clen Then
                            Dim sError As String = String.Empty

                            If Not tryGetAlarmDigFromRow(sp, sError) Then
                                mTWS.Log.WriteError(TestiLoc.Common.ImportErrorCSV & ": " & sError)
                            End If
                        Else
                            mTWS.Log.WriteError(TestiLoc.Common.ImportErrorCSV)
                        End If
                    Next
                End If


            End If
        Else

            sep = {";"}

            If temp.Length >= 2 Then

                If Not temp(0).Trim = IMP_EXP_INTESTAZIONE_ANA Then
                    mTWS.Log.WriteError(TestiLoc.Common.ImportErrorCSV)
                Else
                    Dim clen As Integer = IMP_EXP_INTESTAZIONE_ANA.Split(sep, StringSplitOptions.None).Length
                    'dalla seconda riga in poi i dati
                    For i = 1 To temp.Length - 1
                        sp = temp(i).Trim.Split(sep, StringSplitOptions.None)
                        If sp.Length = clen Then
                            Dim sError As String = String.Empty
                            If Not tryGetAlarmAnaFromRow(sp, sError) Then
                                mTWS.Log.WriteError(TestiLoc.Common.ImportErrorCSV & ": " & sError)
                            End If
                        Else
                            mTWS.Log.WriteError(TestiLoc.Common.ImportErrorCSV)
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any field that fails to parse returns False with the exception text. Integer.Parse and
    ''' Boolean.Parse tolerate surrounding spaces. An alarm whose name already exists is replaced:
    ''' the first match is removed and the new one appended at the end. InvioGruppo comes from the
    ''' file, even when it differs from the page's group.
    ''' </summary>
    Private Function tryGetAlarmDigFromRow(cols As String(), ByRef errorStr As String) As Boolean
        Dim n As New AllarmeDigitale
        Try
            errorStr = String.Empty
            With n
                .Nome = cols(0).Trim
                .NomeVar = cols(1).Trim
                .Bit = Integer.Parse(cols(2))
                .Negato = Boolean.Parse(cols(3))
                .Enabled = Boolean.Parse(cols(4))
                .DurataFiltro = Integer.Parse(cols(5))
                .InvioSMS = Boolean.Parse(cols(6))
                .InvioEmail = Boolean.Parse(cols(7))
                .InvioSuRientro = Boolean.Parse(cols(8))
                .InvioGruppo = Integer.Parse(cols(9))
                .Descrizione = cols(10).Trim
            End With
        Catch ex As Exception
            errorStr = ex.Message
            Return False
        End Try

        ' Only the name is validated here; an unknown NomeVar is accepted and later shown in red
        ' by OwnerDrawCell.
        If isNomeDigOK(n.Nome) Then

            Dim al As AllarmeDigitale = mAllarmiDigitali.Find(Function(a) a.Nome = n.Nome)
            If al IsNot Nothing Then
                mAllarmiDigitali.Remove(al)
            End If
            mAllarmiDigitali.Add(n)
            Return True
        Else
            errorStr = TestiLoc.Allarme.NomeVariabileErrato.FormatWith(n.Nome)

            Return False
        End If
    End Function
    Private Function isNomeDigOK(nome As String) As Boolean
        ' \w allows letters, digits and underscore, 1 to 32 characters in total: Pump_1 passes,
        ' while Pump 1 and any 33-character name fail.
        Dim r As Regex = New Regex("^(\w{1,32})$")
        If Not r.IsMatch(nome) Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Same flow as the digital version. SogliaInf and SogliaSup are parsed with Single.Parse under
    ''' the current culture, matching how getExportStr writes them on the same machine.
    ''' </summary>
    Private Function tryGetAlarmAnaFromRow(cols As String(), ByRef errorStr As String) As Boolean
        Dim n As New AllarmeAnalogico
        Try
            errorStr = String.Empty
            With n
                .Nome = cols(0).Trim
                .NomeVar = cols(1).Trim
                .Enabled = Boolean.Parse(cols(2))
                .DurataFiltro = Integer.Parse(cols(3))
                .SogliaInf = Single.Parse(cols(4))
                .SogliaSup = Single.Parse(cols(5))
                .InvioSMS = Boolean.Parse(cols(6))
                .InvioEmail = Boolean.Parse(cols(7))
                .InvioSuRientro = Boolean.Parse(cols(8))
                .InvioGruppo = Integer.Parse(cols(9))
                .Descrizione = cols(10).Trim
            End With
        Catch ex As Exception
            errorStr = ex.Message
            Return False
        End Try


        If isNomeAnaOK(n.Nome) Then

            Dim al As AllarmeAnalogico = mAllarmiAnalogici.Find(Function(a) a.Nome = n.Nome)
            If al IsNot Nothing Then
                mAllarmiAnalogici.Remove(al)
            End If
            mAllarmiAnalogici.Add(n)
            Return True
        Else
            errorStr = TestiLoc.Allarme.NomeVariabileErrato.FormatWith(n.Nome)

            Return False
        End If
    End Function
    ''' <summary>
    ''' Same name rule as isNomeDigOK: 1 to 32 word characters.
    ''' </summary>
    Private Function isNomeAnaOK(nome As String) As Boolean
        Dim r As Regex = New Regex("^(\w{1,32})$")
        If Not r.IsMatch(nome) Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Paints red the owner-drawn cells of any row whose NomeVar does not resolve. The null check
    ''' covers rows with no bound alarm.
    ''' </summary>
    Private Sub grdDigitali_OwnerDrawCell(sender As Object, e As C1.Win.C1TrueDBGrid.OwnerDrawCellEventArgs) Handles grdDigitali.OwnerDrawCell
        Dim al = DirectCast(grdDigitali(e.Row), AllarmeDigitale)
        If al IsNot Nothing AndAlso Not isNomeVarOK(al.NomeVar) Then
            e.Style.BackColor = Color.Red
        End If
    End Sub
    Private Sub grdAnalogici_OwnerDrawCell(sender As Object, e As C1.Win.C1TrueDBGrid.OwnerDrawCellEventArgs) Handles grdAnalogici.OwnerDrawCell
        Dim al = DirectCast(grdAnalogici(e.Row), AllarmeAnalogico)
        If al IsNot Nothing AndAlso Not isNomeVarOK(al.NomeVar) Then
            e.Style.BackColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' A name is valid when it resolves to a Variable or a VariableBit whose IsOK is True; the
    ''' plain variable is checked first, then the bit variable.
    ''' </summary>
    Private Function isNomeVarOK(nomeVar As String) As Boolean
        Dim v As Variable = mTWS.GetVariabileFromName(nomeVar)
        Dim vb As VariableBit = mTWS.GetVariabileBitFromName(nomeVar)
        If v IsNot Nothing AndAlso v.IsOK Then
            Return True
        ElseIf vb IsNot Nothing AndAlso vb.IsOK Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
End Namespace
