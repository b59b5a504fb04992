' Edits one Modbus module: its scan rates, address, maximum block and inverted flag, and its list
' of variables, which can also be exported to and imported from a semicolon CSV file. frm_Load
' fills the combos and the ListView, and each item's Tag holds its Variable. Selecting an item
' copies that variable into the detail fields through toFrm, and applica writes the fields back
' before any change of selection or command. Two sets of dirty/valid flags are kept: one for the
' current variable and one for the module settings, which only frmToModulo writes. Constructing
' with a module links module.Control to this control, and Disposed clears that link.
Option Strict On
Imports System.Text
Imports Landador.Utils
Imports Landador.Controlli
Imports Landador.Testi
Imports Landador.Extensions

Namespace Finestre
Public Class ctlUSERpre
    Implements ZNET.IChiusura

#Region "     Declarations"

    ''' <summary>
    ''' The Variables collection of this module is changed directly by add, delete and import, but
    ''' its scalar settings are only written in frmToModulo.
    ''' </summary>
    Private mModulo As ZNET.Moduli.Modulo
    ''' <summary>
    ''' mModificato and mIsOK track the module settings; mVarModificata and mVarOK track the
    ''' variable detail fields.
    ''' </summary>
    Private mModificato As Boolean
    Private mIsOK As Boolean
    Private mVarModificata As Boolean
    Private mVarOK As Boolean
    ''' <summary>
    ''' Item whose variable is bound to the detail fields; Nothing while a new variable is being
    ''' composed.
    ''' </summary>
    Private mLviCorrente As ListViewItem
    ''' <summary>
    ''' While mNuova is True, the fields describe mNuovaVar, which is not yet in the list; applica
    ''' adds it on the first valid commit.
    ''' </summary>
    Private mNuova As Boolean
    Private mNuovaVar As Variabili.Variable
    Protected mTWS As TWS
    ''' <summary>
    ''' One ErrorProvider is shared by every validated field.
    ''' </summary>
    Private mEP As New ErrorProvider(Me)

    Private Const FilterCSV As String = "File CSV (*.csv)|*.csv"
    ''' <summary>
    ''' The first line of an imported file must equal this header exactly, and its six fields set
    ''' the required column count for each row.
    ''' </summary>
    Private Const IMP_EXP_INTESTAZIONE As String = "Name;Description;RegisterType;Address;DataType;TipoIO"
    Private Const IMP_EXP_SEP As String = ";"

#End Region

#Region "Costruttori-Distruttori"

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Me.New runs InitializeComponent before the fields are set; the module is pointed back at
    ''' this control until Disposed.
    ''' </summary>
    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo)
        Me.New()
        mTWS = t
        mModulo = m
        m.Control = Me
    End Sub

    ''' <summary>
    ''' Runs on every disposal path (OK, cancel or owner), so the module never keeps a reference to
    ''' a dead control.
    ''' </summary>
    Protected Sub ctlDisposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Config.IsJack = False
        mModulo.Control = Nothing
    End Sub

#End Region

#Region "     Eventi"

    Public ReadOnly Property Modulo() As ZNET.Moduli.Modulo
        Get
            Return mModulo
        End Get
    End Property

    ''' <summary>
    ''' The combos are filled before any values are assigned, so the SelectedIndex and Text
    ''' assignments in toFrm find their items.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim lvi As ListViewItem

        With cmbTipoRegistro.Items
            For Each t As DS.TabelleDS.ModbusTypeRow In Config.Tabelle.ModbusType
                .Add(t.Nome)
            Next
        End With
        ' The item order must line up with the TypeIO values, since toFrm and applica convert
        ' directly between SelectedIndex and TypeIO.
        With cmbTipoIO.Items
            .Add(Variabili.TypeIO.Out.ToString)
            .Add(Variabili.TypeIO.In.ToString)
            .Add(Variabili.TypeIO.InOut.ToString)
        End With

        Variabili.Functions.AddDataType(cmbTipoDato, False)

        Me.Text = mModulo.ToString
        lblNomeModulo.Text = Me.Text

        txtScanRate.Text = mModulo.ScanRate.ToString()
        txtScanRateOnError.Text = mModulo.ScanRateOnError.ToString
        txtIndirizzoModulo.Text = mModulo.Indirizzo.ToString()
        txtBloccoMassimo.Text = mModulo.BloccoMax.ToString
        chkInverted.Checked = mModulo.Inverted

        ' The collection is sorted before filling, so list positions follow collection order.
        mModulo.Variables.SortDefault()
        For i = 0 To mModulo.Variables.Count - 1
            lvi = LVI_Vuoto()
            varToLVI(mModulo.Variables(i), lvi)
            lv.Items.Add(lvi)
        Next
        ' Assigning the text boxes above fires modifica, which sets mModificato; this reset keeps
        ' loading alone from counting as a change.
        mModificato = False
        btnApplica.Enabled = mModificato

        TC.SelectedIndex = 1
        If lv.Items.Count > 0 Then
            lv.Items(0).Selected = True
            lv_Click(Nothing, Nothing)
        Else
            ' An empty module starts a blank variable, so the detail fields always have a target.
            miAggiungiVariabile.PerformClick()
        End If
        TC.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Pending edits are committed first. The fields then show a fresh udint variable.
    ''' mVarModificata is set so that the first valid commit adds the variable, and mLviCorrente is
    ''' cleared because no list item is bound.
    ''' </summary>
    Private Sub miAggiungiVariabile_Click(sender As Object, e As EventArgs) Handles miAggiungiVariabile.Click
        applica(mLviCorrente)
        mNuovaVar = New Variabili.Variable
        mNuovaVar.TipoDato = Variabili.TipiDatoVar.udint
        toFrm(mNuovaVar)
        mNuova = True
        mVarModificata = True
        txtNome.Focus()
        mLviCorrente = Nothing
        btnAggiornaVar.Enabled = mVarModificata AndAlso mVarOK
    End Sub

    ''' <summary>
    ''' Removing an item shifts the SelectedItems collection, so deletion runs from last to first.
    ''' indx ends as the lowest removed position and is then clamped. Example: of 5 items, selecting
    ''' 1 and 3 leaves 3 items, and position 1 (the item formerly at 2) becomes selected.
    ''' </summary>
    Private Sub miEliminaVariabile_Click(sender As Object, e As EventArgs) Handles miEliminaVariabile.Click
        applica(mLviCorrente)

        If lv.SelectedItems.Count > 0 Then
            Dim indx As Integer
            For j As Integer = lv.SelectedItems.Count - 1 To 0 Step -1
                Dim toRemove = lv.SelectedItems(j)
                indx = toRemove.Index
                Dim var As Variabili.Variable = DirectCast(toRemove.Tag, Variabili.Variable)
                mModulo.Variables.Remove(var)
                lv.Items.Remove(toRemove)
                mTWS.Modificato = True
            Next
            If lv.Items.Count = 0 Then
                ' When the list is emptied, a new variable is started.
                miAggiungiVariabile.PerformClick()
            Else
                If indx > lv.Items.Count - 1 Then indx = lv.Items.Count - 1
                lv.Items(indx).Selected = True
                lv_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts as "save as new". The bound item is released before applica, so the current field
    ''' values become a new variable and list item, and the original variable is left unchanged.
    ''' applica still requires the fields to be changed and valid.
    ''' </summary>
    Private Sub btnAggiungiVar_Click(sender As Object, e As EventArgs) Handles btnAggiungiVar.Click
        mNuovaVar = New Variabili.Variable
        mNuova = True
        mLviCorrente = Nothing
        applica(mLviCorrente)
        If mLviCorrente IsNot Nothing Then mLviCorrente.Selected = True
        btnAggiungiVar.Enabled = False
    End Sub

    Private Sub btnAggiornaVar_Click(sender As Object, e As EventArgs) Handles btnAggiornaVar.Click
        applica(mLviCorrente)
    End Sub

    Private Sub btnNuova_Click(sender As Object, e As EventArgs) Handles btnNuova.Click
        miAggiungiVariabile.PerformClick()
    End Sub

    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        miEliminaVariabile.PerformClick()
    End Sub

    ''' <summary>
    ''' The data-type list is rebuilt with the flag set for the first two register-type indexes.
    ''' Input-only register types force TypeIO In and lock the combo; output types unlock it.
    ''' </summary>
    Private Sub cmbTipoRegistro_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoRegistro.SelectedIndexChanged
        Variabili.Functions.AddDataType(cmbTipoDato, cmbTipoRegistro.SelectedIndex <= 1)
        With cmbTipoIO
            Select Case Modbus.DriverModbus.IndexToTipoVarModbus(cmbTipoRegistro.SelectedIndex)
                Case Modbus.TipoVariabiliModbus.DiscreteInput, Modbus.TipoVariabiliModbus.InputRegister
                    .SelectedIndex = Variabili.TypeIO.In
                    .Enabled = False
                Case Modbus.TipoVariabiliModbus.modbusOutputCoil, Modbus.TipoVariabiliModbus.modbusOutputRegister
                    .Enabled = True
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Any field change marks the variable dirty, but Update also needs every field to be valid.
    ''' </summary>
    Private Sub modificaVar(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbTipoDato.SelectedIndexChanged, _
                cmbTipoRegistro.SelectedIndexChanged, _
                txtIndirizzo.TextChanged, _
                cmbTipoIO.SelectedIndexChanged, _
                txtNome.TextChanged, _
                txtDescrizione.TextChanged
        mVarModificata = True
        btnAggiornaVar.Enabled = mVarModificata And mVarOK
    End Sub


    ''' <summary>
    ''' "Add" is enabled only when the name differs from the bound variable's name, so a copy cannot
    ''' reuse the same name from this form.
    ''' </summary>
    Private Sub modificaVarAggiungi(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtNome.TextChanged
        If mLviCorrente Is Nothing Then
            btnAggiungiVar.Enabled = False
        Else
            btnAggiungiVar.Enabled = (DirectCast(mLviCorrente.Tag, Variabili.Variable).Nome <> txtNome.Text)
        End If
    End Sub


    Private Sub cmbTipoDato_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoDato.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Also called directly with Nothing arguments after load, delete and import. Edits to the
    ''' previous item are committed before rebinding. toFrm fires the change handlers, so the dirty
    ''' flag is reset afterwards.
    ''' </summary>
    Private Sub lv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.Click
        Dim var As Variabili.Variable

        applica(mLviCorrente)

        If lv.SelectedItems.Count > 0 Then
            mNuova = False
            mLviCorrente = lv.SelectedItems(0)
            var = DirectCast(mLviCorrente.Tag, Variabili.Variable)
            toFrm(var)
            mVarModificata = False
            btnAggiornaVar.Enabled = mVarModificata And mVarOK
        End If
    End Sub

#End Region

#Region "     Metodi"

    ''' <summary>
    ''' Does nothing unless the fields are changed and valid. The target is mNuovaVar when mNuova is
    ''' set, otherwise the Variable in lvi.Tag, so lvi may be Nothing only in the new case.
    ''' Integer.Parse relies on txtIndirizzo having passed validation. A new variable gets its own
    ''' list item, joins the module and becomes the bound item. mNuova is cleared so the next commit
    ''' updates it in place. Only mTWS.Modificato is raised, not mModificato.
    ''' </summary>
    Private Sub applica(ByVal lvi As ListViewItem)
        Dim var As Variabili.Variable
        If mVarModificata And mVarOK Then
            If mNuova Then
                var = mNuovaVar
            Else
                var = DirectCast(lvi.Tag, Variabili.Variable)
            End If
            var.Nome = txtNome.Text
            var.Descrizione = txtDescrizione.Text
            var.TipoRegistro = Modbus.DriverModbus.IndexToTipoVarModbus(cmbTipoRegistro.SelectedIndex)
            var.NumRegistro = Integer.Parse(txtIndirizzo.Text)
            var.TipoDato = CType(CInt(cmbTipoDato.SelectedItem), Variabili.TipiDatoVar)
            var.TipoIO = CType(cmbTipoIO.SelectedIndex, Variabili.TypeIO)
            var.Enabled = True

            If mNuova Then
                lvi = LVI_Vuoto()
                lv.Items.Add(lvi)
                mModulo.Variables.Add(var)
                var.Modulo = mModulo
                mLviCorrente = lvi
                mNuova = False
            End If
            varToLVI(var, lvi)

            mVarModificata = False
            btnAggiornaVar.Enabled = mVarModificata And mVarOK
            mTWS.Modificato = True
        End If
    End Sub


    ''' <summary>
    ''' The register type goes through an index mapping, the data type is matched by enum name on
    ''' the combo text, and TypeIO is used directly as an index. Each assignment fires the change
    ''' handlers.
    ''' </summary>
    Private Sub toFrm(ByVal var As Variabili.Variable)
        txtNome.Text = var.Nome
        txtDescrizione.Text = var.Descrizione
        cmbTipoRegistro.SelectedIndex = Modbus.DriverModbus.TipoVarModbusToIndex(CType(var.TipoRegistro, Modbus.TipoVariabiliModbus))
        txtIndirizzo.Text = var.NumRegistro.ToString
        cmbTipoDato.Text = var.TipoDato.ToString
        cmbTipoIO.SelectedIndex = var.TipoIO
    End Sub

    ''' <summary>
    ''' Builds the text cell plus one empty subitem per further column, so varToLVI can address any
    ''' column by index. For example, 6 columns give 6 cells.
    ''' </summary>
    Private Function LVI_Vuoto() As ListViewItem
        LVI_Vuoto = New ListViewItem(String.Empty)
        For i As Integer = 1 To lv.Columns.Count - 1
            LVI_Vuoto.SubItems.Add(String.Empty)
        Next
    End Function


    ''' <summary>
    ''' Every sender must be a RegExTextBox2. mVarOK is recomputed over all three boxes, not only
    ''' the sender.
    ''' </summary>
    Private Sub EventiValidazioneVar(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles txtNome.TextChanged, _
             txtIndirizzo.TextChanged, _
             txtDescrizione.TextChanged
        Dim txt As RegExTextBox2 = DirectCast(sender, RegExTextBox2)
        If txt.IsValid Then
            mEP.SetError(txt, String.Empty)
        Else
            mEP.SetError(txt, txt.GetErrorMessage)
        End If
        mVarModificata = True
        mVarOK = txtIndirizzo.IsValid And txtNome.IsValid And txtDescrizione.IsValid
        btnAggiornaVar.Enabled = mVarModificata And mVarOK
    End Sub

    ''' <summary>
    ''' The Tag is how lv_Click, delete and export get the Variable back from a row.
    ''' </summary>
    Private Sub varToLVI(ByVal var As Variabili.Variable, ByVal lvi As ListViewItem)
        lvi.Tag = var
        lvi.SubItems(chName.Index).Text = var.Nome
        lvi.SubItems(chDescription.Index).Text = var.Descrizione
        lvi.SubItems(chRegisterType.Index).Text = var.TipoRegistroToString
        lvi.SubItems(chAddress.Index).Text = var.NumRegistro.ToString
        lvi.SubItems(chDataType.Index).Text = var.TipoDato.ToString
        lvi.SubItems(chIOType.Index).Text = var.TipoIO.ToString
    End Sub

    ''' <summary>
    ''' Commits the variable, applies the module settings, then disposes, which also unlinks the
    ''' module.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        applica(mLviCorrente)
        btnApplica.PerformClick()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Variable edits are committed in every case; module settings are written only when they
    ''' changed.
    ''' </summary>
    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        applica(mLviCorrente)
        If mModificato Then
            frmToModulo()
            mModificato = False
            statoPulsanti()
        End If
    End Sub

    ''' <summary>
    ''' Integer.Parse relies on the module fields being valid. The main form is told to refresh its
    ''' module list afterwards.
    ''' </summary>
    Protected Sub frmToModulo()
        Dim i As Integer = mModulo.Indirizzo
        Dim ii As Integer
        Integer.TryParse(txtIndirizzo.Text, ii)

        mModulo.ScanRate = Integer.Parse(txtScanRate.Text)
        mModulo.ScanRateOnError = Integer.Parse(txtScanRateOnError.Text)
        mModulo.Indirizzo = Integer.Parse(txtIndirizzoModulo.Text)
        mModulo.BloccoMax = Integer.Parse(txtBloccoMassimo.Text)
        mModulo.Inverted = chkInverted.Checked
        mTWS.Modificato = True

        modMain.FormMain.AggiornaModuli()
    End Sub

    ''' <summary>
    ''' Only the flags are dropped: variable and list edits already committed through applica remain
    ''' in mModulo.Variables.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        mModificato = False
        mVarModificata = False
        Me.Dispose()
    End Sub

    Protected Sub statoPulsanti()
        btnOK.Enabled = mIsOK
        btnApplica.Enabled = mIsOK And mModificato
    End Sub

    ''' <summary>
    ''' The module address is checked through its numeric Value rather than its text.
    ''' </summary>
    Private Sub modifica(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIndirizzoModulo.TextChanged, _
                                                                                             txtScanRate.TextChanged, _
                                                                                             txtScanRateOnError.TextChanged, _
                                                                                             txtBloccoMassimo.TextChanged, _
                                                                                             chkInverted.CheckedChanged
        mModificato = True
        ' mIsOK is assigned only here, so DatiOK stays False until a module field changes.
        mIsOK = txtScanRate.IsValid AndAlso txtScanRateOnError.IsValid AndAlso _
                checkIndirizzo(Decimal.ToInt32(txtIndirizzoModulo.Value))
        statoPulsanti()
    End Sub


    Private Sub EventiValidazione(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtScanRate.TextChanged, _
                                                                                               txtScanRateOnError.TextChanged
        Dim txt As RegExTextBox2 = DirectCast(sender, RegExTextBox2)
        If txt.IsValid Then
            mEP.SetError(txt, String.Empty)
        Else
            mEP.SetError(txt, txt.GetErrorMessage)
        End If
    End Sub

#End Region

#Region "Proprieta' IChiusura"

    Public ReadOnly Property DatiOK() As Boolean Implements ZNET.IChiusura.DatiOK
        Get
            Return mIsOK
        End Get
    End Property

    Public Property Modificato() As Boolean Implements ZNET.IChiusura.Modificato
        Get
            Return mModificato
        End Get
        Set(ByVal Value As Boolean)
            mModificato = Value
        End Set
    End Property

    ''' <summary>
    ''' Same as OK without disposing, for callers that save through IChiusura.
    ''' </summary>
    Public Sub Salva() Implements ZNET.IChiusura.Salva
        applica(mLviCorrente)
        btnApplica.PerformClick()
    End Sub

#End Region

    ''' <summary>
    ''' New variables are appended to the module and the list without sorting. applica is not used,
    ''' so the current binding stays as it is.
    ''' </summary>
    Private Sub btnAggiungiVars_Click(sender As Object, e As EventArgs) Handles btnAggiungiVars.Click
        Dim frmAddVarUser As New frmAddVarUser(mTWS)
        If frmAddVarUser.ShowDialog() = DialogResult.OK Then
            For Each var In frmAddVarUser.VariabiliNuove
                mModulo.Variables.Add(var)
                Dim lvi As ListViewItem = Me.LVI_Vuoto()
                varToLVI(var, lvi)
                lv.Items.Add(lvi)
            Next
            mTWS.Modificato = True
        End If
    End Sub


    ''' <summary>
    ''' Keeping the module's own address is always accepted, and other addresses are refused if mTWS
    ''' reports them. Example: for a module at 3, entering 3 passes; entering 5 when another module
    ''' uses 5 fails and shows the error. With no module (designer constructor) it returns True
    ''' without touching errors.
    ''' </summary>
    Private Function checkIndirizzo(ByVal indirizzo As Integer) As Boolean
        Dim result As Boolean = True
        If mModulo Is Nothing Then Return True

        If indirizzo <> mModulo.Indirizzo Then result = Not mTWS.IsIndirizzoPresente(indirizzo)
        If result Then
            mEP.SetError(txtIndirizzoModulo, String.Empty)
        Else
            mEP.SetError(txtIndirizzoModulo, TestiNs.TestiLoc.frmModuli.AddressAlreadyPresent)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Write failures go to the TWS log and are not shown in a dialog.
    ''' </summary>
    Private Sub miEsporta_Click(sender As Object, e As EventArgs) Handles miEsporta.Click
        Dim ssd As New SaveFileDialog
        ssd.Filter = FilterCSV
        ssd.FilterIndex = 1
        ssd.RestoreDirectory = True

        If ssd.ShowDialog() = DialogResult.OK Then
            Try
                FileUtils.WriteToFile(getExportStr(), ssd.FileName, True)
            Catch ex As Exception
                mTWS.Log.WriteError(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes one line per list item in list order. The register type is written as its enum name,
    ''' which Enum.Parse in tryGetVarFromRow reads back.
    ''' </summary>
    Private Function getExportStr() As String
        Dim sb As New StringBuilder
        sb.AppendLine(IMP_EXP_INTESTAZIONE)
        For Each li As ListViewItem In lv.Items
            Dim var As Variabili.Variable = DirectCast(li.Tag, Variabili.Variable)
            'Name;Description;RegisterType;Address;DataType;TipoIO
            sb.Append(var.Nome)
            sb.Append(IMP_EXP_SEP)
            sb.Append(var.Descrizione)
            sb.Append(IMP_EXP_SEP)
            sb.Append(CType(var.TipoRegistro, Modbus.TipoVariabiliModbus).ToString)
            sb.Append(IMP_EXP_SEP)
            sb.Append(var.NumRegistro)
            sb.Append(IMP_EXP_SEP)
            sb.Append(var.TipoDato.ToString)
            sb.Append(IMP_EXP_SEP)
            sb.Append(var.TipoIO.ToString)
            sb.AppendLine()
        Next
        Return sb.ToString
    End Function

    Private Sub miImporta_Click(sender As Object, e As EventArgs) Handles miImporta.Click
        Dim dlg As New OpenFileDialog
        dlg.Filter = FilterCSV
        dlg.FilterIndex = 1
        dlg.RestoreDirectory = True
        dlg.CheckFileExists = True
        dlg.Multiselect = False

        If dlg.ShowDialog() = DialogResult.OK Then
            Try
                Dim s As String = FileUtils.ReadFromFile(dlg.FileName)
                doImport(s)
            Catch ex As Exception
                mTWS.Log.WriteError(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Splits on CRLF and drops empty lines, so a file with only a header does nothing. A bad
    ''' header, a wrong column count or a bad row stops the import before anything changes. The
    ''' reported row number counts from 1 at the first data line after the header, not counting
    ''' dropped empty lines.
    ''' </summary>
    Private Sub doImport(s As String)
        Dim splits() As String = {vbCrLf}
        Dim seps() As String = {IMP_EXP_SEP}
        Dim arr = s.Split(splits, StringSplitOptions.RemoveEmptyEntries)
        If arr.Length < 2 Then Exit Sub
        If arr(0).Trim <> IMP_EXP_INTESTAZIONE Then
            mTWS.Log.WriteError(TestiNs.TestiLoc.Common.ImportErrorCSV)
            Exit Sub
        End If

        Dim VariabiliImportate As New List(Of Variabili.Variable)
        Dim colsCount = IMP_EXP_INTESTAZIONE.Split(seps, StringSplitOptions.None).Length

        For i As Integer = 1 To arr.Length - 1
            Dim cols() As String = arr(i).Trim.Split(seps, StringSplitOptions.None)
            If cols.Length <> colsCount Then
                mTWS.Log.WriteError(TestiNs.TestiLoc.Common.ImportErrorCSV)
                Exit Sub
            End If
            Dim errStr As String = String.Empty
            Dim var As Variabili.Variable = Nothing
            If Not tryGetVarFromRow(cols, var, errStr) Then
                mTWS.Log.WriteError("{0}: {1} {2} - {3} {4}".FormatWith(TestiNs.TestiLoc.Common.ImportErrorCSV, TestiNs.TestiLoc.Common.Riga, i, TestiNs.TestiLoc.Common.Campo, errStr))
                Exit Sub
            End If
            VariabiliImportate.Add(var)
        Next

        ' Only after every row parses are the existing variables replaced entirely, so a failed
        ' import leaves the module untouched.
        If (VariabiliImportate.Count > 0) Then
            mModulo.Variables.Clear()
            lv.Items.Clear()
            mModulo.Variables.AddRange(VariabiliImportate)
            For i As Integer = 0 To mModulo.Variables.Count - 1
                Dim lvi As ListViewItem = LVI_Vuoto()
                varToLVI(mModulo.Variables(i), lvi)
                lv.Items.Add(lvi)
            Next
            ' Marking the module changed enables Apply, although the variable list has already
            ' been replaced.
            mModificato = True
            btnApplica.Enabled = mModificato
            If lv.Items.Count > 0 Then
                lv.Items(0).Selected = True
                lv_Click(Nothing, Nothing)
            Else
                miAggiungiVariabile.PerformClick()
            End If
            mTWS.Modificato = True
        End If
    End Sub

    ''' <summary>
    ''' Columns are read by position in header order. var is assigned only on success, and errorStr
    ''' names the failing field.
    ''' </summary>
    Private Function tryGetVarFromRow(cols() As String, ByRef var As Variabili.Variable, ByRef errorStr As String) As Boolean
        Dim varTemp As New Variabili.Variable
        With varTemp
            .Enabled = True
            .Modulo = mModulo
        End With

        ' Names must match the same pattern the name text box enforces.
        Dim rgx As New Text.RegularExpressions.Regex(txtNome.Pattern)
        Dim tempStr = cols(0).Trim
        If rgx.IsMatch(tempStr) Then
            varTemp.Nome = tempStr
        Else
            errorStr = TestiComuni.Nome
            Return False
        End If

        varTemp.Descrizione = cols(1).Trim

        Dim regType As Modbus.TipoVariabiliModbus
        Try
            ' Enum.Parse is case-sensitive and also accepts numeric strings; an exception here is
            ' reported as a register-type error.
            regType = CType([Enum].Parse(GetType(Modbus.TipoVariabiliModbus), cols(2).Trim), Modbus.TipoVariabiliModbus)
        Catch ex As Exception
            errorStr = "Register Type"
            Return False
        End Try
        varTemp.TipoRegistro = regType

        ' The address must be within 1 to 65535. For example, "0" fails with "< 1" and "70000"
        ' fails with "> 65535".
        Dim addr As Integer = -1
        If Integer.TryParse(cols(3).Trim, addr) Then
            If addr <= 0 Then
                errorStr = TestiComuni.Indirizzo & " < 1"
                Return False
            ElseIf addr > &HFFFF Then
                errorStr = TestiComuni.Indirizzo & " > " & &HFFFF
                Return False
            Else
                varTemp.NumRegistro = addr
            End If
        Else
            errorStr = TestiComuni.Indirizzo
            Return False
        End If

        Dim tipoDato As Variabili.TipiDatoVar
        If [Enum].TryParse(cols(4).Trim, tipoDato) Then
            varTemp.TipoDato = tipoDato
        Else
            errorStr = "Datatype"
            Return False
        End If

        Dim tipoIO As Variabili.TypeIO
        If [Enum].TryParse(cols(5).Trim, tipoIO) Then
            varTemp.TipoIO = tipoIO
        Else
            errorStr = "IO Type"
            Return False
        End If

        ' Input-only register types force TypeIO In whatever the column says, matching the lock
        ' applied in cmbTipoRegistro_SelectedIndexChanged.
        If varTemp.TipoRegistro = Modbus.TipoVariabiliModbus.DiscreteInput OrElse _
           varTemp.TipoRegistro = Modbus.TipoVariabiliModbus.InputRegister Then
            varTemp.TipoIO = Variabili.TypeIO.In
        End If


        var = varTemp
        Return True
    End Function
End Class
End Namespace
