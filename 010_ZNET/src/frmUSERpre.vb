' Edits one Modulo: its own settings and its list of Variable objects, shown one per list-view row
' with the Variable kept in the row's Tag. The variable fields act as an edit buffer: selecting a
' row loads it with varToFrm, and applica writes the buffer back to that row's Variable or, when
' mNuova is set, to mNuovaVar, which it then appends to the module and the list. Most actions call
' applica first so pending variable edits are kept before the buffer is reloaded. Module settings
' are written only by FrmToModulo, via Apply, OK or Salva when mModificato is set.
Imports ZNET.Moduli
Imports ZNET.Variabili

Public Class frmUSERpre
    Inherits System.Windows.Forms.Form
    Implements IChiusura

    ''' <summary>
    ''' Module being edited; its RefForm points back to this form while the form is open.
    ''' </summary>
    Private mModulo As Modulo
    ''' <summary>
    ''' Set by any change to the module's own fields; btnApplica_Click runs FrmToModulo only while
    ''' it is true.
    ''' </summary>
    Private mModificato As Boolean 'Var campi modulo modificata
    ''' <summary>
    ''' Scan rate and refresh time validity together, recomputed in modifica; drives OK, Apply and
    ''' DatiOK.
    ''' </summary>
    Private mIsOK As Boolean 'Contiene il check di validita' della scan rate
    '-----
    Private mVarModificata As Boolean 'Var variabile modificata
    ''' <summary>
    ''' True when name, description and register number all validate; applica saves only while this
    ''' and mVarModificata are both true.
    ''' </summary>
    Private mVarOK As Boolean 'Var dati variabile OK
    '------
    Private mLviCorrente As ListViewItem
    ''' <summary>
    ''' When true, applica targets mNuovaVar and adds it as a new row instead of updating the
    ''' Variable of mLviCorrente.
    ''' </summary>
    Private mNuova As Boolean 'Se vero nuova
    ''' <summary>
    ''' Joins mModulo.Variables only when applica first saves it.
    ''' </summary>
    Private mNuovaVar As Variable

    'TWS puntato
    Protected mTWS As TWS
    Private EP As New ErrorProvider(Me)

    Public Sub New()
        MyBase.New()
        'Inizializzo le componenti
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Links the module to this form through RefForm; Form_Closed clears the link.
    ''' </summary>
    Public Sub New(ByVal t As TWS, ByVal m As Modulo)
        MyClass.New()
        mTWS = t
        mModulo = m
        m.RefForm = Me
    End Sub

    Protected Sub Form_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        mModulo.RefForm = Nothing
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim lvi As ListViewItem

        Icon = Res.CommonRes.IconZNET

        'CMB tipo registro
        cmbTipoRegistro.Items.Add("01 - Coil Status")
        ' Combo indices 0..3 become register type codes through indexToTipoReg: index 2 gives code
        ' 4 and index 3 gives code 3.
        cmbTipoRegistro.Items.Add("02 - Input Status")
        cmbTipoRegistro.Items.Add("03 - Holding Register")
        cmbTipoRegistro.Items.Add("04 - Status Register")

        'Combo tipi dato variabili
        AddNonBit()

        'Combo gruppo OPC
        For i = 0 To 3
            ' The items are the integers 0..3, so SelectedIndex equals the group number that
            ' applica stores.
            cmbGruppoOPC.Items.Add(i)
        Next

        'Popolo il form
        Text = mModulo.ToString
        lblNomeModulo.Text = Text
        ' Filling these fields fires modifica, which sets mModificato and computes mIsOK from the
        ' loaded values.
        txtScanRate.Text = mModulo.ScanRate
        txtRefreshTime.Text = mModulo.RefreshTime
        txtIndirizzoModulo.Text = mModulo.Indirizzo
        txtBloccoMassimo.Text = mModulo.BloccoMax
        chkInverted.Checked = mModulo.Inverted

        'Aggiungo elementi ListView Variabili
        mModulo.Variables.Sort() 'Ordino per tipoReg,numreg
        For i = 0 To mModulo.Variables.Count - 1
            lvi = LVI_Vuoto()
            VarToLVI(mModulo.Variables(i), lvi)
            lv.Items.Add(lvi)
        Next

        'Stato Pulsanti
        mModificato = False
        ' Reset because the assignments above raised it through modifica; Apply starts disabled
        ' until the user changes something.
        btnApplica.Enabled = mModificato

        'Focus sul primo tab
        TC.SelectedIndex = 1
        ' With rows, the first is selected and loaded as if clicked; with none, the buffer starts
        ' a new variable. This runs while tab 1 is shown, then the form returns to tab 0.
        If lv.Items.Count > 0 Then
            lv.Items(0).Selected = True
            lv_Click(Nothing, Nothing)
        Else
            mnuCMAggiungiVar_Click(Nothing, Nothing)
        End If
        TC.SelectedIndex = 0
    End Sub

    Private Sub mnuCMAggiungiVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCMAggiungiVar.Click
        ' Saves any pending edit of the current row before the buffer is reused for a new
        ' variable.
        applica(mLviCorrente)

        'Var. di tipo bit in primis
        mNuovaVar = New Variable
        mNuovaVar.TipoDato = TipiDatoVar.USINT
        mNuovaVar.GruppoLetturaOPC = 1

        varToFrm(mNuovaVar)
        mNuova = True ' Aggiungi nuova variabile
        ' Marked modified at once so the defaults can be saved as a new variable without further
        ' typing, provided the fields validate.
        mVarModificata = True ' Possibilita' di aggiornare variabile

        txtNome.Focus()
        ' No current row while mNuova is true; applica creates one on save.
        mLviCorrente = Nothing

        btnAggiornaVar.Enabled = mVarModificata And mVarOK
    End Sub

    Private Sub mnuCMEliminaVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCMEliminaVar.Click
        Dim i As Integer
        Dim lvi As ListViewItem
        Dim Varx As Variable

        'Stato corrente
        applica(mLviCorrente)

        'Elimino lista vista e variabili associate
        If lv.SelectedItems.Count > 0 Then
            ' The index is kept so the row now at that position, or the last row, is selected
            ' next: deleting index 4 of 5 rows leaves 4 rows and selects index 3.
            lvi = lv.SelectedItems(0)
            i = lvi.Index
            Varx = lvi.Tag
            mModulo.Variables.Remove(Varx)
            lv.Items.Remove(lvi)
            'Seleco item successivo,a meno che non ci sia
            If lv.Items.Count = 0 Then
                ' An empty list leaves the buffer set up for a new variable.
                mnuCMAggiungiVar_Click(Nothing, Nothing)
            Else
                If i > lv.Items.Count - 1 Then
                    i = lv.Items.Count - 1
                End If
                lv.Items(i).Selected = True
                lv_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub btnAggiungiVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiungiVar.Click
        ' Copies the buffer as a new variable: with mNuova set and no current row, applica appends
        ' it as a new row and the original row's Variable stays as it was. Nothing is added unless
        ' the buffer is modified and valid.
        mNuovaVar = New Variable
        mNuova = True
        mLviCorrente = Nothing

        applica(mLviCorrente)
        If Not mLviCorrente Is Nothing Then
            ' After a save, applica has made the new row current; selecting it keeps the list in
            ' step.
            mLviCorrente.Selected = True
        End If
        btnAggiungiVar.Enabled = False
    End Sub

    Private Sub btnAggiornaVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiornaVar.Click
        applica(mLviCorrente)
    End Sub

    Private Sub btnNuova_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuova.Click
        mnuCMAggiungiVar_Click(Nothing, Nothing)
    End Sub

    Private Sub btnElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnElimina.Click
        mnuCMEliminaVar_Click(Nothing, Nothing)
    End Sub
    Private Sub AddBit()

        ' For the bit-only register types BOOL is inserted ahead of the seven non-bit types,
        ' chosen and locked; the count check stops a second insert.
        With cmbTipoDato
            'Insert del tipo Boolean
            If .Items.Count = 7 Then .Items.Insert(0, TipiDatoVar.BOOL)
            .SelectedIndex = 0
            .Enabled = False
        End With

    End Sub

    Private Sub RemoveBit()

        ' The eight-item check means BOOL sits at index 0; it is dropped and the first remaining
        ' type selected.
        With cmbTipoDato
            'Remove del tipo Boolean
            If .Items.Count = 8 Then
                .Items.RemoveAt(0)
                .SelectedIndex = 0
            End If
            .Enabled = True
        End With

    End Sub

    Private Sub AddNonBit()
        Dim cb As ComboBox
        cb = cmbTipoDato
        With cb
            ' Rebuilds the seven non-bit types; AddBit and RemoveBit rely on this count.
            .Items.Clear()
            .Items.Add(TipiDatoVar.USINT)
            .Items.Add(TipiDatoVar.INT)
            .Items.Add(TipiDatoVar.REAL)
            .Items.Add(TipiDatoVar.STRING)
            .Items.Add(TipiDatoVar.ArrayByte)
            .Items.Add(TipiDatoVar.ArrayInt)
            .Items.Add(TipiDatoVar.ArrayFloat)
            .SelectedIndex = 0
            .Enabled = True
        End With
        cb = Nothing
    End Sub

    Private Sub cmbTipoRegistro_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipoRegistro.SelectedIndexChanged
        'Inser/del BOOLEAN as primo tipo dato
        If cmbTipoRegistro.SelectedIndex < 2 Then
            ' Indices 0 and 1 are the bit register types, which take a single element.
            AddBit()
            txtElementiArray.Enabled = False
            txtElementiArray.Value = 1 'Default
        Else
            RemoveBit()
        End If

        ' Check automatico campi variabile
        Select Case indexToTipoReg(cmbTipoRegistro.SelectedIndex)
            ' Matches on the register code, not the index: choosing "03 - Holding Register" (index
            ' 2) gives code 4, which leaves the input flag free; codes 0, 1 and 3 fix it.
            Case 1
                chkIsInputIsaGraf.Checked = True
                chkIsInputIsaGraf.Enabled = False
            Case 0
                chkIsInputIsaGraf.Checked = False
                chkIsInputIsaGraf.Enabled = False
            Case 3
                chkIsInputIsaGraf.Checked = True
                chkIsInputIsaGraf.Enabled = False
            Case 4
                chkIsInputIsaGraf.Enabled = True
        End Select
    End Sub

    Private Sub Check_IsaGraf(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsaGraf.CheckedChanged
        txtNetworkAddress.Enabled = chkIsaGraf.Checked
    End Sub

    Private Sub Check_Movicon(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMovicon.CheckedChanged
        ' Movicon implies OPC, and Check_OPC clears Movicon when OPC is cleared.
        If chkMovicon.Checked Then chkOPC.Checked = True
    End Sub

    Private Sub Check_OPC(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOPC.CheckedChanged
        If Not chkOPC.Checked Then chkMovicon.Checked = False
        cmbGruppoOPC.Enabled = chkOPC.Checked
    End Sub

    Private Sub ModificaVar(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNome.TextChanged, txtDescrizione.TextChanged, txtIndirizzo.TextChanged, txtElementiArray.TextChanged, chkIsInputIsaGraf.CheckedChanged, chkIsaGraf.CheckedChanged, chkMovicon.CheckedChanged, chkOPC.CheckedChanged, cmbGruppoOPC.SelectedIndexChanged, cmbTipoDato.SelectedIndexChanged, cmbTipoRegistro.SelectedIndexChanged, txtNetworkAddress.TextChanged
        ' Any field change marks the buffer modified; saving still waits for mVarOK.
        mVarModificata = True
        btnAggiornaVar.Enabled = mVarModificata And mVarOK
    End Sub

    Private Sub ModificaVarAggiungi(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNome.TextChanged
        ' Enabled only while an existing row is loaded and its name has been changed, so
        ' btnAggiungiVar_Click makes a copy under a different name.
        If mLviCorrente Is Nothing Then
            btnAggiungiVar.Enabled = False
        Else
            btnAggiungiVar.Enabled = Not CType(mLviCorrente.Tag, Variable).Nome = txtNome.Text
        End If
    End Sub

    Private Sub cmbTipoDato_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipoDato.SelectedIndexChanged
        ' Array types take an element count and cannot be Movicon or IsaGraf; other types are
        ' fixed at one element.
        If cmbTipoDato.SelectedItem.ToString = TipiDatoVar.ArrayByte.ToString Or _
        cmbTipoDato.SelectedItem.ToString = TipiDatoVar.ArrayFloat.ToString Or _
        cmbTipoDato.SelectedItem.ToString = TipiDatoVar.ArrayInt.ToString Then
            txtElementiArray.Enabled = True
            chkMovicon.Enabled = False
            chkMovicon.Checked = False
            chkIsaGraf.Enabled = False
            chkIsaGraf.Checked = False
        Else
            txtElementiArray.Enabled = False
            txtElementiArray.Value = 1
            chkMovicon.Enabled = True
            chkIsaGraf.Enabled = True
        End If
    End Sub

    Private Sub lv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.Click
        Dim Varx As Variable

        'Stato corrente
        applica(mLviCorrente)

        ' The previous row has been saved just above; now the clicked row is loaded.
        If lv.SelectedItems.Count > 0 Then
            'Carica dati
            mNuova = False
            mLviCorrente = lv.SelectedItems(0)
            Varx = mLviCorrente.Tag
            varToFrm(Varx)
            ' Reset after varToFrm, whose assignments fire ModificaVar and would otherwise mark
            ' the freshly loaded row as modified.
            mVarModificata = False
            btnAggiornaVar.Enabled = mVarModificata And mVarOK
        End If
    End Sub

    ''' <summary>
    ''' Does nothing unless the buffer is modified and valid, so lvi may then be Nothing. When
    ''' mNuova is false, lvi must be the row whose Tag holds the Variable to update.
    ''' </summary>
    Private Sub applica(ByVal lvi As ListViewItem)
        Dim Varx As Variable
        'Salvataggio indirizzo variabile
        If mVarModificata And mVarOK Then
            'Assegno Nuova o corrente
            If mNuova Then
                Varx = mNuovaVar
            Else
                Varx = CType(lvi.Tag, Variable)
            End If
            'Assegna valori dal form
            Varx.Nome = txtNome.Text
            Varx.Descrizione = txtDescrizione.Text
            Varx.TipoRegistro = indexToTipoReg(cmbTipoRegistro.SelectedIndex)
            ' Parsing depends on txtIndirizzo having validated, which mVarOK covers.
            Varx.NumRegistro = Integer.Parse(txtIndirizzo.Text)
            Varx.TipoDato = cmbTipoDato.SelectedItem
            Varx.ElementiArray = txtElementiArray.Value
            Varx.GruppoLetturaOPC = cmbGruppoOPC.SelectedIndex
            Varx.IsOPC = chkOPC.Checked
            Varx.IsIsaGraf = chkIsaGraf.Checked
            Varx.IsInputIsaGraf = chkIsInputIsaGraf.Checked
            Varx.IsMovicon = chkMovicon.Checked
            Varx.IsPlcINI = True ' Sempre true
            Varx.NetworkAddress = txtNetworkAddress.Value

            ' Nuova o aggiorna
            If mNuova Then
                'Aggiungi ID a lista
                lvi = LVI_Vuoto()
                ' An empty row is added, the Variable joins the module with a back-reference, and
                ' the row becomes current so later saves update it instead of adding again.
                lv.Items.Add(lvi)
                mModulo.Variables.Add(Varx)
                Varx.Modulo = mModulo
                mLviCorrente = lvi
                mNuova = False
            End If
            ' In both cases the row's text and Tag are refreshed from the Variable.
            VarToLVI(Varx, lvi)
            mVarModificata = False
            btnAggiornaVar.Enabled = mVarModificata And mVarOK
        End If
    End Sub

    ''' <summary>
    ''' Register type is set before data type so BOOL is already added or removed when the type text
    ''' is matched; the flags come last so stored values override what the combo handlers set, such
    ''' as the input flag fixed by register type or Movicon and IsaGraf cleared for arrays.
    ''' </summary>
    Private Sub varToFrm(ByVal Var As Variable)
        txtNome.Text = Var.Nome
        txtDescrizione.Text = Var.Descrizione
        cmbTipoRegistro.SelectedIndex = tipoRegToIndex(Var.TipoRegistro)
        txtIndirizzo.Text = Var.NumRegistro.ToString
        cmbTipoDato.Text = Var.TipoDato.ToString
        Config.SetNumericUpDownValue(txtElementiArray, Var.ElementiArray)
        cmbGruppoOPC.SelectedIndex = Var.GruppoLetturaOPC
        chkOPC.Checked = Var.IsOPC
        chkIsaGraf.Checked = Var.IsIsaGraf
        chkIsInputIsaGraf.Checked = Var.IsInputIsaGraf
        chkMovicon.Checked = Var.IsMovicon
        Config.SetNumericUpDownValue(txtNetworkAddress, Var.NetworkAddress)
    End Sub
    ''' <summary>
    ''' One main item plus 11 subitems gives the 12 columns, indices 0 to 11, that VarToLVI fills.
    ''' </summary>
    Private Function LVI_Vuoto() As ListViewItem
        Dim i As Integer
        Dim lvi As New ListViewItem("")
        For i = 1 To 11
            lvi.SubItems.Add("")
        Next
        Return lvi
    End Function

    Private Sub EventiValidazioneVar(ByVal sender As Object, ByVal e As EventArgs) Handles txtNome.TextChanged, txtDescrizione.TextChanged, txtIndirizzo.TextChanged
        Dim c As Landador.Controlli.RegExTextBox2
        c = sender
        If c.IsValid Then
            EP.SetError(c, "")
        Else
            EP.SetError(c, c.GetErrorMessage)
        End If
        mVarModificata = True
        ' Recomputed from all three boxes, not only the sender, so one valid box cannot hide an
        ' invalid one.
        mVarOK = txtIndirizzo.IsValid And txtNome.IsValid And txtDescrizione.IsValid
        btnAggiornaVar.Enabled = mVarModificata And mVarOK
    End Sub

    ''' <summary>
    ''' Inverse of indexToTipoReg: codes 0, 1, 4, 3 give indices 0, 1, 2, 3; any other code falls
    ''' through and returns 0.
    ''' </summary>
    Private Function tipoRegToIndex(ByVal tr As Integer) As Integer
        Select Case tr
            Case 0 : Return 0
            Case 1 : Return 1
            Case 4 : Return 2
            Case 3 : Return 3
        End Select
    End Function
    Private Function indexToTipoReg(ByVal tr As Integer) As Integer
        Select Case tr
            Case 0 : Return 0
            Case 1 : Return 1
            Case 2 : Return 4
            Case 3 : Return 3
        End Select
    End Function

    Private Sub VarToLVI(ByVal Var As Variable, ByVal lvi As ListViewItem)
        ' The Tag is how lv_Click, applica and the delete handler reach the Variable behind a row.
        lvi.Tag = Var
        lvi.SubItems(0).Text = Var.Nome
        lvi.SubItems(1).Text = Var.Descrizione
        lvi.SubItems(2).Text = Var.TipoRegistroToString
        lvi.SubItems(3).Text = Var.NumRegistro.ToString
        lvi.SubItems(4).Text = Var.TipoDato.ToString
        lvi.SubItems(5).Text = Var.ElementiArrayToString
        lvi.SubItems(6).Text = Var.GruppoLetturaOPC.ToString
        lvi.SubItems(7).Text = IIf(Var.IsOPC, "Sì", "No").ToString
        lvi.SubItems(8).Text = IIf(Var.IsIsaGraf, "Sì", "No").ToString
        lvi.SubItems(9).Text = IIf(Var.IsInputIsaGraf, "Sì", "No").ToString
        lvi.SubItems(10).Text = IIf(Var.IsMovicon, "Sì", "No").ToString
        ' Shown in hexadecimal, e.g. 255 becomes "FF".
        lvi.SubItems(11).Text = Hex(Var.NetworkAddress).ToString
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Pending variable and module edits are saved before closing.
        btnApplica_Click(Nothing, Nothing)
        Me.Close()
    End Sub

    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        applica(mLviCorrente)
        If mModificato Then
            FrmToModulo()
            mModificato = False
            StatoPulsanti()
        End If
    End Sub

    Protected Sub FrmToModulo()
        Dim cambiaIndiriz As Boolean, cambiato As Boolean
        Dim v As Variabile

        ' Compared before Indirizzo is overwritten because the loop matches TWS variables by the
        ' old address: moving from 3 to 5 repoints every TWS variable with IndirizzoModulo 3 to 5.
        cambiaIndiriz = Not mModulo.Indirizzo = Integer.Parse(txtIndirizzoModulo.Text)
        mModulo.ScanRate = Integer.Parse(txtScanRate.Text)

        'Se cambiato il numero della memoria del modulo, l'indirizzo del modulo associato alle variabili del TWS va cambiato
        If cambiaIndiriz Then
            cambiato = False
            For Each v In mTWS.Variabili
                If v.IndirizzoModulo = mModulo.Indirizzo Then
                    v.IndirizzoModulo = Integer.Parse(txtIndirizzoModulo.Text)
                    cambiato = True
                End If
            Next
            ' The variables window is closed only when at least one TWS variable was moved to the
            ' new address. It is a child of the older main window that opens this form (MdiParent).
            If cambiato Then DirectCast(MdiParent, frmMain).ChiudiFinestraVariabili()
        End If
        ' OK ora posso cambiarlo
        mModulo.Indirizzo = Integer.Parse(txtIndirizzoModulo.Text)

        mModulo.BloccoMax = Integer.Parse(txtBloccoMassimo.Text)
        mModulo.RefreshTime = Integer.Parse(txtRefreshTime.Text)
        mModulo.Inverted = chkInverted.Checked
        FormMain.AggiornaModuli()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' With both flags cleared, Modificato reports no pending change when the form closes.
        mModificato = False
        mVarModificata = False
        Me.Close()
    End Sub

    Protected Sub StatoPulsanti()
        ' OK needs only valid fields; Apply also needs an unsaved change.
        btnOK.Enabled = mIsOK
        btnApplica.Enabled = mIsOK And mModificato
    End Sub

    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtScanRate.TextChanged, txtBloccoMassimo.TextChanged, txtIndirizzoModulo.TextChanged, txtRefreshTime.TextChanged, chkInverted.CheckedChanged
        mModificato = True
        ' OK and Apply depend on the scan rate's and the refresh time's validity.
        mIsOK = txtScanRate.IsValid And txtRefreshTime.IsValid
        StatoPulsanti()
    End Sub

    'Validazione codice
    Private Sub EventiValidazione(ByVal sender As Object, ByVal e As EventArgs) Handles txtScanRate.TextChanged, txtRefreshTime.TextChanged
        ' Only shows or clears the error icon; mIsOK is computed in modifica.
        Dim c As Landador.Controlli.RegExTextBox2
        c = sender
        If c.IsValid Then
            EP.SetError(c, "")
        Else
            EP.SetError(c, c.GetErrorMessage)
        End If
    End Sub

#Region " Proprieta' "
    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            Return mIsOK
        End Get
    End Property

    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return mModificato
        End Get
        Set(ByVal Value As Boolean)
            mModificato = Value
        End Set
    End Property

#End Region


    ''' <summary>
    ''' Same as pressing Apply: saves pending variable and module edits.
    ''' </summary>
    Public Sub Salva() Implements IChiusura.Salva
        btnApplica_Click(Nothing, Nothing)
    End Sub
End Class
