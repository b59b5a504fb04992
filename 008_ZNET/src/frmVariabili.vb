' Edits the Variabile collection of one TWS. The list view lv shows every variable; varToFrm
' copies the selected one into the edit controls, and applica writes the controls back into it.
' When a new or copied variable is being entered, applica writes into mNuovaVar instead and
' appends it to both the list and mPlcTWS.Variabili. mModificato tracks unsaved edits, and
' statoPulsanti derives the button states from it and from name and address validation. Switching
' items, leaving the form, OK and Salva all go through applica, so valid pending edits are stored
' before the current item changes.
Imports ZNET.Variabili
Imports ZNET.Registri
Imports ZNET.Moduli
Imports ZNET.Modbus.TipoVariabiliModbus
Imports Landador.Controlli
Imports Landador.RegularExpressions
Imports ZNET.TestiNs
Imports Landador.Utility


Public Class frmVariabili
    Implements IChiusura

    ''' <summary>
    ''' Set by any control change; Modificato reports it only while Apply is also enabled. Handlers
    ''' that load values into the controls reset it afterwards.
    ''' </summary>
    Private mModificato As Boolean
    Private mPlcTWS As TWS
    ''' <summary>
    ''' List item whose Variabile is being edited. It is Nothing while a new or copied variable is
    ''' being entered, which disables Copy and Delete.
    ''' </summary>
    Private mLviCorrente As ListViewItem
    ''' <summary>
    ''' True only when txtNome matches its pattern and checkNome finds the name unique.
    ''' </summary>
    Private mNomeValido As Boolean
    ''' <summary>
    ''' When True, applica stores the form into mNuovaVar and appends it rather than updating
    ''' mLviCorrente's Tag.
    ''' </summary>
    Private mNuova As Boolean
    Private mNuovaVar As Variabile
    Private EP As New ErrorProvider(Me)
    Public Sub New(ByVal PlcTWS As TWS)

        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        mPlcTWS = PlcTWS

    End Sub


    ''' <summary>
    ''' Entry 0 is the PLC name added by aggiornaIndirizzoModulo. Choosing the PLC restricts the
    ''' data types to Long/Float and locks the register type to index 2, the holding-register entry.
    ''' </summary>
    Private Sub cmbIndirizzoModulo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbIndirizzoModulo.SelectedIndexChanged
        If cmbIndirizzoModulo.SelectedIndex = 0 Then
            'caso plc
            caricaTipoDato(True)
            cmbTipoRegistro.SelectedIndex = 2
            cmbTipoRegistro.Enabled = False
        Else
            ' The full type list is loaded only when a type is already selected. The check inside
            ' caricaTipoDato keeps it from reloading if that list is already present.
            If Not cmbTipoDato.SelectedItem Is Nothing Then caricaTipoDato(False)
            cmbTipoRegistro.Enabled = True
        End If

    End Sub


    Private Sub frmVariabili_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        aggiornaIndirizzoModulo()
    End Sub

    ''' <summary>
    ''' The handler ignores sender and e, so other methods call it with Nothing to reload the
    ''' selected item into the form.
    ''' </summary>
    Private Sub lv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.Click

        Dim var As Variabile

        ' quando si clicca nella listbox se clc è true è stato fatto un click
        'sul pulsante "applica" per cui bisogna verificare che le modifiche
        'di un item siano stafe salvate prima di muoversi
        If mModificato And btnApplica.Enabled Then
            applica(mLviCorrente)
        End If

        If lv.SelectedItems.Count > 0 Then
            mNuova = False
            ' recupera la variabile selezionata
            mLviCorrente = lv.SelectedItems(0)
            var = mLviCorrente.Tag
            varToFrm(var)
            ' Loading the variable fires many change handlers that set mModificato. This call
            ' recomputes mNomeValido, with mNuova already False so the variable's own name is
            ' accepted, and the next line clears the modified flag again.
            validazioneNome(txtNome, Nothing)
            mModificato = False
        End If

        statoPulsanti()

    End Sub

    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        applica(mLviCorrente)
    End Sub

    Private Sub cmbTipoDato_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoDato.SelectedIndexChanged

        ' Only Bit uses a bit index, and a bit cannot be inverted. Other types reset the index to
        ' 0.
        If cmbTipoDato.Text = "Bit" Then
            txtIndiceBit.Enabled = True
            chkInvertito.Enabled = False
            chkInvertito.Checked = False
        Else
            txtIndiceBit.Enabled = False
            txtIndiceBit.Value = 0
            chkInvertito.Enabled = True
        End If

        If cmbTipoDato.Text = "Array" Then
            txtElementiArray.Enabled = True
        Else
            txtElementiArray.Enabled = False
            txtElementiArray.Value = 1
        End If

        ' Long and Float are forced to the first write mode, single.
        If cmbTipoDato.Text = "Long" Or cmbTipoDato.Text = "Float" Then
            cmbScritturaMultipla.SelectedIndex = 0
            cmbScritturaMultipla.Enabled = False
        Else
            cmbScritturaMultipla.Enabled = True
        End If
    End Sub

    Private Sub cmbTipoRegistro_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoRegistro.SelectedIndexChanged
        ' Indexes 0 and 1 are the coil and input status registers, which hold single bits. Setting
        ' the data type to index 2 selects Bit in the five-item list. That fires
        ' cmbTipoDato_SelectedIndexChanged first, and the lines after it then override the
        ' enabling that handler did.
        If cmbTipoRegistro.SelectedIndex < 2 Then
            'è un bit che non può essere associato ad un tipo

            cmbTipoDato.Enabled = False
            cmbTipoDato.SelectedIndex = 2
            cmbScritturaMultipla.Enabled = False
            cmbScritturaMultipla.SelectedIndex = 0
            txtElementiArray.Enabled = False
            txtElementiArray.Value = 1
            txtIndiceBit.Enabled = False
            txtIndiceBit.Value = 0
            chkInvertito.Enabled = False
            chkInvertito.Checked = False

        Else
            cmbTipoDato.Enabled = True
            cmbScritturaMultipla.Enabled = True
            ' For word registers, the dependent controls are re-enabled according to the data type
            ' currently shown.
            txtElementiArray.Enabled = (cmbTipoDato.Text = "Array")
            txtIndiceBit.Enabled = (cmbTipoDato.Text = "Bit")
            chkInvertito.Enabled = (cmbTipoDato.Text <> "Bit")
        End If
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' Clearing the flag makes Modificato return False, so closing does not report unsaved
        ' changes.
        mModificato = False
        statoPulsanti()
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        applica(mLviCorrente)
        Me.Close()
    End Sub

    ''' <summary>
    ''' TWS True loads the two PLC types, False the five module types. The list is rebuilt only when
    ''' it is empty or holds the other set (2 versus 5 items), so repeated calls keep the user's
    ''' current choice.
    ''' </summary>
    Private Sub caricaTipoDato(ByVal TWS As Boolean)

        If TWS Then
            If cmbTipoDato.Items.Count = 0 Or cmbTipoDato.Items.Count = 5 Then
                cmbTipoDato.Items.Clear()
                cmbTipoDato.Items.Add("Long")
                cmbTipoDato.Items.Add("Float")
                cmbTipoDato.Text = "Long"
            End If
        Else
            If cmbTipoDato.Items.Count = 0 Or cmbTipoDato.Items.Count = 2 Then
                cmbTipoDato.Items.Clear()
                cmbTipoDato.Items.Add("Signed")
                cmbTipoDato.Items.Add("Unsigned")
                cmbTipoDato.Items.Add("Bit")
                cmbTipoDato.Items.Add("Float")
                cmbTipoDato.Items.Add("Array")
                cmbTipoDato.Text = "Signed"
            End If
        End If

        ' Write mode is selectable only for module variables.
        cmbScritturaMultipla.Enabled = Not TWS

    End Sub

    ''' <summary>
    ''' Called on load and whenever the form is entered, so modules added or removed elsewhere
    ''' appear in the combo. Index 0 is always the PLC, and the rest are module addresses in
    ''' collection order.
    ''' </summary>
    Private Sub aggiornaIndirizzoModulo()

        ' aggiorna le combo degli indirizzi dei moduli e dei registri
        Dim modulo As Modulo
        Dim text As String = cmbIndirizzoModulo.Text
        Dim Old_mModificato As Boolean = mModificato

        cmbIndirizzoModulo.Items.Clear()

        ' riempe le combo con indirizzi moduli del plc corrente
        cmbIndirizzoModulo.Items.Add(Res.CommonRes.PLCName)
        For Each modulo In mPlcTWS.Moduli
            cmbIndirizzoModulo.Items.Add(modulo.Indirizzo)
        Next

        ' Restoring the text can change the selection and fire modifica, so the earlier flag value
        ' is put back.
        cmbIndirizzoModulo.Text = text
        ' mModificato che potrebbe essere diventato true a causa 
        'della impostazione al valore corretto della combo degli indirizzi 
        mModificato = Old_mModificato
        statoPulsanti()

    End Sub

    ''' <summary>
    ''' Fills the 12 columns (subitems 0 to 11) created by lVI_Vuoto. Module address 0 is shown as
    ''' the PLC name, and booleans are shown as Sì/No.
    ''' </summary>
    Private Sub varToLVI(ByVal var As Variabile, ByVal lvi As ListViewItem)
        lvi.Tag = var
        lvi.SubItems(0).Text = var.Nome
        If var.IndirizzoModulo = 0 Then
            lvi.SubItems(1).Text = Res.CommonRes.PLCName
        Else
            lvi.SubItems(1).Text = var.IndirizzoModulo.ToString
        End If
        lvi.SubItems(2).Text = var.TipoRegistroToString
        lvi.SubItems(3).Text = var.NumRegistro.ToString
        lvi.SubItems(4).Text = var.ScritturaMultiplaToString
        lvi.SubItems(5).Text = var.TipoDato
        lvi.SubItems(6).Text = var.ElementiArrayToString
        lvi.SubItems(7).Text = var.BitIndex.ToString
        lvi.SubItems(8).Text = IIf(var.Inverted, "Sì", "No").ToString
        lvi.SubItems(9).Text = IIf(var.IsTrend, "Sì", "No").ToString
        lvi.SubItems(10).Text = var.GruppoLetturaOPC.ToString
        lvi.SubItems(11).Text = IIf(var.IsOPC, "Sì", "No").ToString

    End Sub


    Private Function lVI_Vuoto() As ListViewItem
        ' The item's own text is subitem 0, so 11 more give the 12 columns varToLVI writes.
        Dim lVI As New ListViewItem(String.Empty)
        Dim i As Integer

        For i = 1 To 11
            lVI.SubItems.Add(String.Empty)
        Next i

        Return lVI
    End Function

    Private Sub varToFrm(ByVal var As Variabile)
        Me.txtNome.Text = var.Nome

        ' The module is set before the data type so that the cmbIndirizzoModulo handler loads the
        ' matching type list before cmbTipoDato.Text is assigned.
        If var.IndirizzoModulo = 0 Then
            Me.cmbIndirizzoModulo.Text = Res.CommonRes.PLCName
        Else
            Me.cmbIndirizzoModulo.Text = var.IndirizzoModulo.ToString
        End If

        ' TipoRegistro is 1-based, matching the "01" to "04" entries, so 3 (holding register)
        ' becomes index 2.
        Me.cmbTipoRegistro.SelectedIndex = var.TipoRegistro - 1

        ' If ScritturaMultipla holds a Boolean, CInt(True) is -1 in Visual Basic; Abs turns it
        ' into index 1, the Multipla entry, and False gives index 0.
        Me.cmbScritturaMultipla.SelectedIndex = Math.Abs(CInt(var.ScritturaMultipla))

        Me.txtIndirizzo.Text = var.NumRegistro.ToString
        cmbScritturaMultipla.SelectedIndex = Math.Abs(CInt(var.ScritturaMultipla))

        Landador.Extensions.SetValue(txtIndiceBit, var.BitIndex)
        Landador.Extensions.SetValue(txtElementiArray, var.ElementiArray)
        chkInvertito.Checked = var.Inverted
        chkIsTrend.Checked = var.IsTrend
        ' Assigned after the register type, because a bit register type forces the data type and
        ' this line restores the stored one.
        Me.cmbTipoDato.Text = var.TipoDato
        ' cmbGruppoOPC holds 0 to 3 in order, so the group number is also its index.
        cmbGruppoOPC.SelectedIndex = var.GruppoLetturaOPC
        chkOPC.Checked = var.IsOPC
    End Sub

    ''' <summary>
    ''' The lvi argument is ignored for new variables, so it may be Nothing then. Integer.Parse
    ''' expects a numeric module address whenever entry 0 is not selected.
    ''' </summary>
    Private Sub applica(ByVal lvi As ListViewItem)
        Dim var As Variabile

        If mNuova Then
            var = mNuovaVar
        Else
            var = lvi.Tag
        End If

        var.Nome = txtNome.Text
        If Me.cmbIndirizzoModulo.SelectedIndex = 0 Then
            var.IndirizzoModulo = 0
        Else
            var.IndirizzoModulo = Integer.Parse(Me.cmbIndirizzoModulo.Text)
        End If
        ' Reverses varToFrm: index 2 is stored as register type 3.
        var.TipoRegistro = Me.cmbTipoRegistro.SelectedIndex + 1
        var.ScritturaMultipla = cmbScritturaMultipla.SelectedIndex
        var.NumRegistro = Integer.Parse(Me.txtIndirizzo.Text)
        var.ScritturaMultipla = cmbScritturaMultipla.SelectedIndex
        var.TipoDato = cmbTipoDato.Text
        var.BitIndex = txtIndiceBit.Value
        var.ElementiArray = txtElementiArray.Value
        var.Inverted = chkInvertito.Checked
        var.IsTrend = chkIsTrend.Checked
        var.IsOPC = chkOPC.Checked
        var.GruppoLetturaOPC = cmbGruppoOPC.SelectedIndex
        ' A new variable gets its list row only on its first apply. It becomes the current item,
        ' so later applies update it in place.
        If mNuova Then
            lvi = lVI_Vuoto()
            lv.Items.Add(lvi)
            mPlcTWS.Variabili.Add(var)
            mLviCorrente = lvi
            mNuova = False
        End If
        varToLVI(var, lvi)
        mModificato = False
        statoPulsanti()
    End Sub

    ''' <summary>
    ''' One handler for every edit control except the name and address boxes, which have their own
    ''' validators. Each change marks the form as modified.
    ''' </summary>
    Private Sub modifica(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIndiceBit.TextChanged, _
    txtElementiArray.TextChanged, _
    cmbIndirizzoModulo.SelectedIndexChanged, _
    cmbTipoRegistro.SelectedIndexChanged, _
    cmbTipoDato.SelectedIndexChanged, _
    cmbScritturaMultipla.SelectedIndexChanged, _
    chkOPC.CheckedChanged, _
    chkInvertito.CheckedChanged, _
    chkIsTrend.CheckedChanged, _
    cmbGruppoOPC.SelectedIndexChanged
        mModificato = True
        statoPulsanti()
    End Sub

    ''' <summary>
    ''' Pattern validation comes first. The uniqueness check runs only on a pattern-valid name, and
    ''' checkNome then sets or clears the error itself.
    ''' </summary>
    Private Sub validazioneNome(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNome.TextChanged
        Dim EditBox As RegExTextBox2 = CType(sender, RegExTextBox2)

        If EditBox.IsValid Then
            EP.SetError(EditBox, String.Empty)
            mNomeValido = checkNome(EditBox.Text)
        Else
            EP.SetError(EditBox, EditBox.GetErrorMessage())
            mNomeValido = False
        End If

        mModificato = True
        statoPulsanti()

    End Sub

    Private Function isOK() As Boolean

        ' All three must hold for OK, and therefore Apply, to be enabled.
        Return (txtNome.IsValid AndAlso mNomeValido AndAlso txtIndirizzo.IsValid)

    End Function

    Private Sub statoPulsanti()
        btnOK.Enabled = isOK()
        ' Apply needs both valid data and a pending change.
        btnApplica.Enabled = btnOK.Enabled And mModificato
        btnCopia.Enabled = (Not mLviCorrente Is Nothing)
        btnElimina.Enabled = btnCopia.Enabled
    End Sub

    Private Sub CM_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CM.Popup
        mnuProgettoCopiaVar.Enabled = btnCopia.Enabled
        mnuProgettoEliminaVar.Enabled = btnCopia.Enabled
    End Sub

    Private Function checkNome(ByVal nome As String) As Boolean

        Dim var As Variabile

        Dim Result As Boolean = True

        ' Any variable in the collection with the same name rejects it, including the one being
        ' edited.
        For Each var In mPlcTWS.Variabili
            If var.Nome = nome Then
                Result = False
                Exit For
            End If
        Next

        ' While editing an existing item, its own unchanged name is accepted. For example, if
        ' "Temp1" is kept as "Temp1", the loop fails the check but this restores True. A new
        ' variable has no such exception.
        If Not mNuova AndAlso nome = CType(mLviCorrente.Tag, Variabile).Nome Then
            Result = True
        End If


        If Result Then
            EP.SetError(txtNome, String.Empty)
        Else
            EP.SetError(txtNome, "Nome Variabile già presente!")
        End If

        Return Result

    End Function


    Private Sub validazioneIndirizzo(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzo.TextChanged
        Dim EditBox As RegExTextBox2 = CType(sender, RegExTextBox2)
        If EditBox.IsValid Then
            EP.SetError(EditBox, String.Empty)
        Else
            EP.SetError(EditBox, EditBox.GetErrorMessage())
        End If
        mModificato = True
        statoPulsanti()
    End Sub

    ''' <summary>
    ''' aggiornaIndirizzoModulo runs before the type list is filled, so its module change handler
    ''' finds no selected type and loads nothing. The explicit caricaTipoDato(False) below then
    ''' fills it.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim var As Variabile
        aggiornaIndirizzoModulo()
        ' Listed in Modbus function-code order, so index + 1 gives the TipoRegistro value.
        cmbTipoRegistro.Items.Add("01 - Coil Status")
        cmbTipoRegistro.Items.Add("02 - Input Status")
        cmbTipoRegistro.Items.Add("03 - Holding Register")
        cmbTipoRegistro.Items.Add("04 - Status Register")

        ' caricamento combo Scrittura multipla
        cmbScritturaMultipla.Items.Add(TestiLoc.Common.Singola)
        cmbScritturaMultipla.Items.Add(TestiLoc.Common.Multipla)

        ' carica i valori per il gruppo di lettura OPC
        Dim j As Integer
        For j = 0 To 3
            cmbGruppoOPC.Items.Add(j)
        Next

        caricaTipoDato(False)

        ' nel caso della creazione/modifica delle variabili vi è sempre
        ' almeno una variabile associata al plc, si deve caricare almeno
        ' quella
        Dim lvi As ListViewItem
        For Each var In mPlcTWS.Variabili
            lvi = lVI_Vuoto()
            varToLVI(var, lvi)
            lv.Items.Add(lvi)
        Next

        ' Filling the combos fired change handlers, so the flag is cleared before the first item
        ' is loaded.
        mModificato = False

        ' seleziona la prima variabile
        If lv.Items.Count > 0 Then
            lv.Items(0).Selected = True
            lv_Click(Nothing, Nothing)
        Else
            'aggiunge una variabile
            mnuProgettoAggiungiVar_Click(Nothing, Nothing)
        End If

        statoPulsanti()

    End Sub


    ' In certi casi il messaggio tra una operazione e l'altra non viene correttamente aggiornata
    Private Sub frm_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        ' Valid edits are saved. Otherwise lv_Click reloads the selected item, which discards the
        ' invalid edits.
        If mModificato Then
            If btnApplica.Enabled Then
                ' potrebbero esserci delle modifiche non salvate
                applica(mLviCorrente)
            Else
                lv_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Also bound to btnNuova. The form shows the default values of a new Variabile, and nothing is
    ''' added to the list or collection until applica runs.
    ''' </summary>
    Private Sub mnuProgettoAggiungiVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProgettoAggiungiVar.Click, btnNuova.Click
        mNuovaVar = New Variabile
        varToFrm(mNuovaVar)
        mNuova = True
        mModificato = True
        txtNome.Focus()
        ' Clearing the current item disables Copy and Delete and makes the next applica append a
        ' new row.
        mLviCorrente = Nothing
        statoPulsanti()
    End Sub

    ''' <summary>
    ''' Every field except Nome is copied, so the form shows a new Variabile's default name and the
    ''' user must enter a unique one before OK or Apply is enabled.
    ''' </summary>
    Private Sub mnuProgettoCopiaVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProgettoCopiaVar.Click, btnCopia.Click
        ' ricopia una variabile
        If mLviCorrente Is Nothing Then Exit Sub

        Dim varOrigine As Variabile = mLviCorrente.Tag

        mNuovaVar = New Variabile
        With mNuovaVar
            .IndirizzoModulo = varOrigine.IndirizzoModulo
            .TipoRegistro = varOrigine.TipoRegistro
            .NumRegistro = varOrigine.NumRegistro
            .TipoDato = varOrigine.TipoDato
            .ScritturaMultipla = varOrigine.ScritturaMultipla
            .BitIndex = varOrigine.BitIndex
            .ElementiArray = varOrigine.ElementiArray
            .Inverted = varOrigine.Inverted
            .IsTrend = varOrigine.IsTrend
            .IsOPC = varOrigine.IsOPC
            .GruppoLetturaOPC = varOrigine.GruppoLetturaOPC
        End With

        varToFrm(mNuovaVar)
        mNuova = True
        mModificato = True
        txtNome.Focus()
        mLviCorrente = Nothing

        statoPulsanti()
    End Sub

    Private Sub mnuProgettoEliminaVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProgettoEliminaVar.Click, btnElimina.Click
        ' elimina una variabile
        Dim indice As Integer

        ' If the selection was lost, for example after a focus change, the item being edited is
        ' selected so it can be deleted.
        If lv.SelectedItems.Count = 0 AndAlso Not mLviCorrente Is Nothing Then
            mLviCorrente.Selected = True
        End If

        ' verifica che ci sia almeno un elemento selezionato
        If lv.SelectedItems.Count > 0 Then
            Dim lvi As ListViewItem = lv.SelectedItems(0)
            Dim var As Variabile

            indice = lvi.Index

            ' legata al listview c'è la variabile che deve essere cancellata
            var = lvi.Tag

            ' Removed from both the TWS collection and the list so the two stay in step.
            mPlcTWS.Variabili.Remove(var)
            lv.Items.Remove(lvi)

            If lv.Items.Count = 0 Then
                'aggiunge una variabile se dopo l'eliminazione, non ci sono variabili da editare
                mnuProgettoAggiungiVar_Click(Nothing, Nothing)
            Else
                ' The item at the same position is selected, or the last one if the deleted item
                ' was last. For example, deleting index 2 of 3 items selects index 1.
                If indice > lv.Items.Count - 1 Then indice = lv.Items.Count - 1
                lv.Items(indice).Selected = True
                lv_Click(Nothing, Nothing)
            End If

            statoPulsanti()
        End If
    End Sub

    Private Sub btnScegliRegistro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScegliRegistro.Click
        ' Forms shown with ShowDialog are not disposed when they close, so Dispose is called after
        ' the result is read.
        Dim frm As New Finestre.frmSceltaRegistro(mPlcTWS)
        Dim risultato As DialogResult = frm.ShowDialog
        If risultato = DialogResult.OK Then
            ' The module address text matches an entry added by aggiornaIndirizzoModulo, which
            ' selects that module and fires its handler.
            Me.cmbIndirizzoModulo.Text = frm.ModuloSelezionato.Indirizzo.ToString
            Me.txtIndirizzo.Text = frm.RegistroSelezionato.Indirizzo.ToString
            ' The Modbus variable kind is mapped onto the register combo in the same order as the
            ' entries added in frm_Load.
            Select Case frm.RegistroSelezionato.Tipo
                Case Modbus.TipoVariabiliModbus.modbusOutputCoil
                    Me.cmbTipoRegistro.SelectedIndex = 0
                Case Modbus.TipoVariabiliModbus.modbusInputCoil
                    Me.cmbTipoRegistro.SelectedIndex = 1
                Case Modbus.TipoVariabiliModbus.modbusOutputRegister
                    Me.cmbTipoRegistro.SelectedIndex = 2
                Case Modbus.TipoVariabiliModbus.modbusInputRegister
                    Me.cmbTipoRegistro.SelectedIndex = 3
            End Select
        End If
        frm.Dispose()
    End Sub

    Private Sub btnScegliVariabile_Click(sender As Object, e As EventArgs) Handles btnScegliVariabile.Click
        With New Finestre.frmSceltaVar(mPlcTWS, True, False, False)
            If .ShowDialog = DialogResult.OK Then
                ' The picked variable's name is used only when no name has been typed yet. Its
                ' module is selected by position rather than by text.
                If String.IsNullOrEmpty(txtNome.Text) Then
                    txtNome.Text = .Variabile.Nome
                End If
                cmbIndirizzoModulo.SelectedIndex = .IndexModulo
                Me.txtIndirizzo.Text = .Variabile.NumRegistro.ToString
                Select Case .Variabile.TipoRegistro
                    Case Modbus.TipoVariabiliModbus.modbusOutputCoil
                        Me.cmbTipoRegistro.SelectedIndex = 0
                    Case Modbus.TipoVariabiliModbus.modbusInputCoil
                        Me.cmbTipoRegistro.SelectedIndex = 1
                    Case Modbus.TipoVariabiliModbus.modbusOutputRegister
                        Me.cmbTipoRegistro.SelectedIndex = 2
                    Case Modbus.TipoVariabiliModbus.modbusInputRegister
                        Me.cmbTipoRegistro.SelectedIndex = 3
                End Select
            End If
            .Dispose()
        End With
    End Sub


#Region " IChiusura "

    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            Return isOK()
        End Get
    End Property

    ''' <summary>
    ''' Reads True only when there are changes that Apply could store. Setting it also refreshes the
    ''' button states.
    ''' </summary>
    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return btnApplica.Enabled AndAlso mModificato
        End Get
        Set(ByVal Value As Boolean)
            mModificato = Value
            statoPulsanti()
        End Set
    End Property

    Public Sub Salva() Implements IChiusura.Salva

        ' Stores the form into the current or new variable, as OK does, without closing.
        applica(mLviCorrente)

    End Sub


#End Region

End Class
