' Edits the pump-rotation settings held in a TWS object's RotazionePompe. On load, TWSToForm
' copies the stored values into the controls, the pump-count limit is set, the per-pump pages are
' enabled to match, and the modified flag is cleared. Edits go through SetModificato, which sets
' lModificato and recalculates the buttons from isOK. Apply, OK and Salva all reach FormToTWS
' through btnApplica_Click, and only when lModificato is set. mTWS and lModificato are the state
' shared by every routine here, and IChiusura callers read that state through Modificato and
' DatiOK.
#Region " Imports "

Imports ZNET.Classi.TWSClass

#End Region

Partial Public Class frmRotazionePompe
    Inherits System.Windows.Forms.Form
    Implements IChiusura

#Region " Campi "

    ''' <summary>
    ''' Set once by the constructor and read only in the Load event and later, so a non-null TWS
    ''' must be passed before the form is shown; FormToTWS writes edits into its RotazionePompe.
    ''' </summary>
    Private mTWS As TWS
    Private _risposta As Boolean = False
    Private _tutti As Boolean = False
    ''' <summary>
    ''' True once the user has changed something since the last load or apply; it is cleared on
    ''' load, on apply and on cancel, and it enables the Apply button together with isOK.
    ''' </summary>
    Private lModificato As Boolean
    Private EP As New ErrorProvider(Me)

#End Region

#Region " Proprietà "

    ''' <summary>
    ''' Returns the object given to the constructor, so after an apply it reflects the values
    ''' written by FormToTWS.
    ''' </summary>
    Public ReadOnly Property TWS() As TWS
        Get
            Return mTWS
        End Get
    End Property

#End Region

#Region " Costruttore "

    ''' <summary>
    ''' Only stores the TWS reference; nothing is read from it until the Load event calls TWSToForm.
    ''' </summary>
    Public Sub New(ByVal t As TWS)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        mTWS = t

    End Sub

#End Region

#Region " Routine di gestione della Form "

    ''' <summary>
    ''' Order matters: controls are filled first, then the page layout is set, and only then is
    ''' lModificato cleared, so that values loaded from mTWS are not counted as user edits before
    ''' statoPulsanti computes the buttons.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Carica le configurazione dell'impianto nella form
        TWSToForm(mTWS.RotazionePompe)

        ' Abilità o no i controlli, leggendo lo stato della variabile di abilitazione del TWS
        ' NOTA: PRIMA ANCORA DI FARE QUESTA ASSEGNAZIONE DEVO AGGIORNARE LO STATO
        ' DEI TARGET OPERATING SYSTEM, ALTRIMENTI NON VIENE ABILITATO NULLA
        If IsRTU() Then
            ' RTU configurations allow at most 4 pumps, any other configuration 8, which matches
            ' the eight pump pages and threshold pairs handled below.
            nudNumeroPompe.Maximum = 4
        Else
            nudNumeroPompe.Maximum = 8
        End If
        ' Pump pages are arranged from the count stored in mTWS, not from the control value; when
        ' the function is disabled the pages keep their designer state.
        If (chkAbilitazione.Checked = True) Then
            ' Aggiusto le schede da visualizzare in base al numero di pompe
            NascondiMostraSchede(mTWS.RotazionePompe.NumeroPompe)
        End If

        ' Azzero flag di sistema
        lModificato = False
        ' Chiama la funzione per determinare lo stato iniziale dei pulsanti
        statoPulsanti()
    End Sub

    #Region " Caricamento dati in form / Salvataggio dati su TWS "

    ''' <summary>
    ''' When Abilitazione is false only the checkbox is set and every other control keeps whatever
    ''' it already showed.
    ''' </summary>
    Private Sub TWSToForm(ByVal imp As RotazionePompe)
        With imp
            Me.chkAbilitazione.Checked = .Abilitazione
            If .Abilitazione Then
                Landador.Extensions.SetValue(Me.nudNumeroPompe, .NumeroPompe)
                Me.chkVarFAULT.Checked = .FaultIsBlocking
                Me.chkVarINTRUSIONE.Checked = .InvioSmsIntrusione
                ' Numeric TWS values are shown through VB's implicit conversion to String, and
                ' FormToTWS converts the text back the same way.
                Me.txtVarRitardoON.Text = .RitardoAccensione
                Me.txtVarRitardoOFF.Text = .RitardoSpegnimento
                ' An algorithm value outside these three cases leaves all three radio buttons as
                ' they were.
                Select Case .TipoAlgoritmo
                    Case RotazionePompe.EnumTipoAlgoritmo.TempoFunzionamento
                        Me.rbAlgTempo.Checked = True
                    Case RotazionePompe.EnumTipoAlgoritmo.Priorita
                        Me.rbAlgPriorita.Checked = True
                    Case RotazionePompe.EnumTipoAlgoritmo.AlternanzaSemplice
                        Me.rbAlgAvviamenti.Checked = True
                End Select
                Me.txtVarAUTSTAZ.Text = .VariabileAUTSTAZ
                Me.txtVarBATT.Text = .VariabileBATT
                Me.txtVarFAULT.Text = .VariabileFAULT
                Me.txtVarINTRUSIONE.Text = .VariabileINTRUSIONE
                Me.txtVarNOEE.Text = .VariabileNOEE
                Me.txtVarGallMax.Text = .VariabileGalleggianteLivelloMax
                Me.txtVarGallMin.Text = .VariabileGalleggianteLivelloMin
                Me.txtVarSoglia.Text = .VariabileSogliaAnalogica

                ' Carico nelle proprietà dei PLC i valori delle soglie
                If .TipoAlgoritmo = RotazionePompe.EnumTipoAlgoritmo.AlternanzaSemplice Or _
                    .TipoAlgoritmo = RotazionePompe.EnumTipoAlgoritmo.TempoFunzionamento Then
                    ' Threshold text is loaded only for AlternanzaSemplice and TempoFunzionamento;
                    ' with Priorita the threshold boxes keep their previous contents. ON
                    ' thresholds use indices 1 to 8 and OFF thresholds use 0 to 7, so pump n pairs
                    ' ON(n) with OFF(n-1).
                    Me.txtSogliaAnaON1.Text = .SoglieAnalogicheON(1)
                    Me.txtSogliaAnaON2.Text = .SoglieAnalogicheON(2)
                    Me.txtSogliaAnaON3.Text = .SoglieAnalogicheON(3)
                    Me.txtSogliaAnaON4.Text = .SoglieAnalogicheON(4)
                    Me.txtSogliaAnaON5.Text = .SoglieAnalogicheON(5)
                    Me.txtSogliaAnaON6.Text = .SoglieAnalogicheON(6)
                    Me.txtSogliaAnaON7.Text = .SoglieAnalogicheON(7)
                    Me.txtSogliaAnaON8.Text = .SoglieAnalogicheON(8)
                    Me.txtSogliaDigON1.Text = .SoglieDigitaliON(1)
                    Me.txtSogliaDigON2.Text = .SoglieDigitaliON(2)
                    Me.txtSogliaDigON3.Text = .SoglieDigitaliON(3)
                    Me.txtSogliaDigON4.Text = .SoglieDigitaliON(4)
                    Me.txtSogliaDigON5.Text = .SoglieDigitaliON(5)
                    Me.txtSogliaDigON6.Text = .SoglieDigitaliON(6)
                    Me.txtSogliaDigON7.Text = .SoglieDigitaliON(7)
                    Me.txtSogliaDigON8.Text = .SoglieDigitaliON(8)
                    Me.txtSogliaAnaOFF0.Text = .SoglieAnalogicheOFF(0)
                    Me.txtSogliaAnaOFF1.Text = .SoglieAnalogicheOFF(1)
                    Me.txtSogliaAnaOFF2.Text = .SoglieAnalogicheOFF(2)
                    Me.txtSogliaAnaOFF3.Text = .SoglieAnalogicheOFF(3)
                    Me.txtSogliaAnaOFF4.Text = .SoglieAnalogicheOFF(4)
                    Me.txtSogliaAnaOFF5.Text = .SoglieAnalogicheOFF(5)
                    Me.txtSogliaAnaOFF6.Text = .SoglieAnalogicheOFF(6)
                    Me.txtSogliaAnaOFF7.Text = .SoglieAnalogicheOFF(7)
                    Me.txtSogliaDigOFF0.Text = .SoglieDigitaliOFF(0)
                    Me.txtSogliaDigOFF1.Text = .SoglieDigitaliOFF(1)
                    Me.txtSogliaDigOFF2.Text = .SoglieDigitaliOFF(2)
                    Me.txtSogliaDigOFF3.Text = .SoglieDigitaliOFF(3)
                    Me.txtSogliaDigOFF4.Text = .SoglieDigitaliOFF(4)
                    Me.txtSogliaDigOFF5.Text = .SoglieDigitaliOFF(5)
                    Me.txtSogliaDigOFF6.Text = .SoglieDigitaliOFF(6)
                    Me.txtSogliaDigOFF7.Text = .SoglieDigitaliOFF(7)
                End If

                ' Imposto le informazioni delle pompe
                For i As Integer = 1 To .NumeroPompe
                    ' Pump i lives on tab page i, in a control named "ctlPompa" followed by i, and
                    ' maps to zero-based slot i-1 in the TWS. For example, NumeroPompe = 3 fills
                    ' pages 1 to 3 from slots 0 to 2, and a count of 0 skips the loop.
                    CType(tc.TabPages(i).Controls("ctlPompa" & i), ctlPompa).SetImpostazioniPompa(mTWS, i - 1)
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Mirror of TWSToForm: if the checkbox is clear, only Abilitazione is written and every other
    ''' stored field keeps its previous value.
    ''' </summary>
    Private Sub FormToTWS()
        With mTWS.RotazionePompe
            Dim i As Integer

            .Abilitazione = Me.chkAbilitazione.Checked
            If Me.chkAbilitazione.Checked Then
                .NumeroPompe = Me.nudNumeroPompe.Value
                .FaultIsBlocking = Me.chkVarFAULT.Checked
                .InvioSmsIntrusione = Me.chkVarINTRUSIONE.Checked
                .RitardoAccensione = Me.txtVarRitardoON.Text
                .RitardoSpegnimento = Me.txtVarRitardoOFF.Text
                ' If no radio button is checked, TipoAlgoritmo keeps the value it already had in
                ' the TWS.
                If Me.rbAlgAvviamenti.Checked Then
                    .TipoAlgoritmo = RotazionePompe.EnumTipoAlgoritmo.AlternanzaSemplice
                ElseIf Me.rbAlgPriorita.Checked Then
                    .TipoAlgoritmo = RotazionePompe.EnumTipoAlgoritmo.Priorita
                ElseIf Me.rbAlgTempo.Checked Then
                    .TipoAlgoritmo = RotazionePompe.EnumTipoAlgoritmo.TempoFunzionamento
                End If
                .VariabileAUTSTAZ = Me.txtVarAUTSTAZ.Text
                .VariabileBATT = Me.txtVarBATT.Text
                .VariabileFAULT = Me.txtVarFAULT.Text
                .VariabileINTRUSIONE = Me.txtVarINTRUSIONE.Text
                .VariabileNOEE = Me.txtVarNOEE.Text
                .VariabileGalleggianteLivelloMax = Me.txtVarGallMax.Text
                .VariabileGalleggianteLivelloMin = Me.txtVarGallMin.Text
                .VariabileSogliaAnalogica = Me.txtVarSoglia.Text

                ' Salvo le proprietà dei PLC i valori delle soglie
                If .TipoAlgoritmo = RotazionePompe.EnumTipoAlgoritmo.AlternanzaSemplice Or _
                    .TipoAlgoritmo = RotazionePompe.EnumTipoAlgoritmo.TempoFunzionamento Then
                    .SoglieAnalogicheON(1) = Me.txtSogliaAnaON1.Text
                    .SoglieAnalogicheON(2) = Me.txtSogliaAnaON2.Text
                    .SoglieAnalogicheON(3) = Me.txtSogliaAnaON3.Text
                    .SoglieAnalogicheON(4) = Me.txtSogliaAnaON4.Text
                    .SoglieAnalogicheON(5) = Me.txtSogliaAnaON5.Text
                    .SoglieAnalogicheON(6) = Me.txtSogliaAnaON6.Text
                    .SoglieAnalogicheON(7) = Me.txtSogliaAnaON7.Text
                    .SoglieAnalogicheON(8) = Me.txtSogliaAnaON8.Text
                    .SoglieDigitaliON(1) = Me.txtSogliaDigON1.Text
                    .SoglieDigitaliON(2) = Me.txtSogliaDigON2.Text
                    .SoglieDigitaliON(3) = Me.txtSogliaDigON3.Text
                    .SoglieDigitaliON(4) = Me.txtSogliaDigON4.Text
                    .SoglieDigitaliON(5) = Me.txtSogliaDigON5.Text
                    .SoglieDigitaliON(6) = Me.txtSogliaDigON6.Text
                    .SoglieDigitaliON(7) = Me.txtSogliaDigON7.Text
                    .SoglieDigitaliON(8) = Me.txtSogliaDigON8.Text
                    .SoglieAnalogicheOFF(0) = Me.txtSogliaAnaOFF0.Text
                    .SoglieAnalogicheOFF(1) = Me.txtSogliaAnaOFF1.Text
                    .SoglieAnalogicheOFF(2) = Me.txtSogliaAnaOFF2.Text
                    .SoglieAnalogicheOFF(3) = Me.txtSogliaAnaOFF3.Text
                    .SoglieAnalogicheOFF(4) = Me.txtSogliaAnaOFF4.Text
                    .SoglieAnalogicheOFF(5) = Me.txtSogliaAnaOFF5.Text
                    .SoglieAnalogicheOFF(6) = Me.txtSogliaAnaOFF6.Text
                    .SoglieAnalogicheOFF(7) = Me.txtSogliaAnaOFF7.Text
                    .SoglieDigitaliOFF(0) = Me.txtSogliaDigOFF0.Text
                    .SoglieDigitaliOFF(1) = Me.txtSogliaDigOFF1.Text
                    .SoglieDigitaliOFF(2) = Me.txtSogliaDigOFF2.Text
                    .SoglieDigitaliOFF(3) = Me.txtSogliaDigOFF3.Text
                    .SoglieDigitaliOFF(4) = Me.txtSogliaDigOFF4.Text
                    .SoglieDigitaliOFF(5) = Me.txtSogliaDigOFF5.Text
                    .SoglieDigitaliOFF(6) = Me.txtSogliaDigOFF6.Text
                    .SoglieDigitaliOFF(7) = Me.txtSogliaDigOFF7.Text
                End If

                ' Imposto le informazioni delle pompe
                For i = 1 To Convert.ToInt32(Me.nudNumeroPompe.Value)
                    .Pompe(i - 1) = CType(tc.TabPages(i).Controls("ctlPompa" & i), ctlPompa).GetImpostazioniPompa()
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Currently gives exactly the same answer as IsRTU.
    ''' </summary>
    Private Function IsConfOKxGenerazioneVariabili() As Boolean
        Return mTWS.IsRTU1
    End Function

    Private Function IsRTU() As Boolean
        Return mTWS.IsRTU1
    End Function

    ''' <summary>
    ''' Also called directly with Nothing arguments by btnOK_Click and Salva, so it must not use
    ''' sender or e. Without pending modifications it writes nothing.
    ''' </summary>
    Private Sub btnApplica_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If lModificato Then
            FormToTWS()
            ' Azzero il flag di modificato e abilito il pulsante Applica
            lModificato = False
            btnApplica.Enabled = lModificato
        End If
    End Sub

    ''' <summary>
    ''' Applies pending edits and then closes. It does not test isOK itself; that rests on
    ''' statoPulsanti having left the button enabled only for valid data.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnApplica_Click(Nothing, Nothing)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clearing the flag before closing makes Modificato report false, and FormToTWS is never
    ''' reached, so the edits never get into mTWS.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lModificato = False
        btnApplica.Enabled = False
        Me.Close()
    End Sub

    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F1 Then
            ' The help topic comes from the selected page's Tag, which must be set on every page
            ' or ToString raises an exception.
            Config.HTMLHelp.VisualizzaTopic(Me.tc.SelectedPage.Tag.ToString, Nothing)
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Config.HTMLHelp.VisualizzaTopic(Me.tc.SelectedPage.Tag.ToString, Nothing)
    End Sub

#End Region

#Region " Routine di gestione delle pompe "

    ''' <summary>
    ''' Selects page 0 first, then enables pages 1 to numero and gives their pump control the TWS
    ''' reference, and disables pages numero+1 to 8. With numero = 3, pages 1 to 3 are enabled and
    ''' pages 4 to 8 disabled. TabPages must reach index 8; pages without the named control are
    ''' skipped.
    ''' </summary>
    Private Sub NascondiMostraSchede(ByVal numero As Integer)
        ' Rendo visibile la scheda chiamata "dummy"
        Me.tc.SelectedIndex = 0
        ' Rendo visibili tutte e sole le schede necessarie all'impianto (ovvero le prime tot pompe)
        For i As Integer = 1 To numero
            If tc.TabPages(i).Controls("ctlPompa" & i) IsNot Nothing Then
                CType(tc.TabPages(i).Controls("ctlPompa" & i), ctlPompa).Abilitazione = True
                CType(tc.TabPages(i).Controls("ctlPompa" & i), ctlPompa).TWS = mTWS
            End If
        Next
        ' Nascondo tutte e solo le schede non necessarie all'impianto (ovvero pompe dalla tot in poi)
        For i As Integer = numero + 1 To 8
            If tc.TabPages(i).Controls("ctlPompa" & i) IsNot Nothing Then CType(tc.TabPages(i).Controls("ctlPompa" & i), ctlPompa).Abilitazione = False
        Next
    End Sub

    ''' <summary>
    ''' For n pumps, ON3 to ON(n) and OFF2 to OFF(n-1) are enabled and the rest are disabled. ON1,
    ''' ON2, OFF0 and OFF1 are never changed here because at least two pumps always need them.
    ''' </summary>
    Private Sub AbilitaSoglie(ByVal numPompe As Integer)
        Me.txtSogliaAnaOFF2.Enabled = (numPompe >= 3)
        Me.txtSogliaDigOFF2.Enabled = (numPompe >= 3)
        Me.txtSogliaAnaON3.Enabled = (numPompe >= 3)
        Me.txtSogliaDigON3.Enabled = (numPompe >= 3)
        Me.txtSogliaAnaOFF3.Enabled = (numPompe >= 4)
        Me.txtSogliaDigOFF3.Enabled = (numPompe >= 4)
        Me.txtSogliaAnaON4.Enabled = (numPompe >= 4)
        Me.txtSogliaDigON4.Enabled = (numPompe >= 4)
        Me.txtSogliaAnaOFF4.Enabled = (numPompe >= 5)
        Me.txtSogliaDigOFF4.Enabled = (numPompe >= 5)
        Me.txtSogliaAnaON5.Enabled = (numPompe >= 5)
        Me.txtSogliaDigON5.Enabled = (numPompe >= 5)
        Me.txtSogliaAnaOFF5.Enabled = (numPompe >= 6)
        Me.txtSogliaDigOFF5.Enabled = (numPompe >= 6)
        Me.txtSogliaAnaON6.Enabled = (numPompe >= 6)
        Me.txtSogliaDigON6.Enabled = (numPompe >= 6)
        Me.txtSogliaAnaOFF6.Enabled = (numPompe >= 7)
        Me.txtSogliaDigOFF6.Enabled = (numPompe >= 7)
        Me.txtSogliaAnaON7.Enabled = (numPompe >= 7)
        Me.txtSogliaDigON7.Enabled = (numPompe >= 7)
        Me.txtSogliaAnaOFF7.Enabled = (numPompe >= 8)
        Me.txtSogliaDigOFF7.Enabled = (numPompe >= 8)
        Me.txtSogliaAnaON8.Enabled = (numPompe >= 8)
        Me.txtSogliaDigON8.Enabled = (numPompe >= 8)

        ' Imposto la stringa vuota dove non ho soglie da definire
        If numPompe < 8 Then
            Me.txtSogliaAnaON8.Text = ""
            Me.txtSogliaDigON8.Text = ""
            Me.txtSogliaAnaOFF7.Text = ""
            Me.txtSogliaDigOFF7.Text = ""
        End If
        If numPompe < 7 Then
            Me.txtSogliaAnaON7.Text = ""
            Me.txtSogliaDigON7.Text = ""
            Me.txtSogliaAnaOFF6.Text = ""
            Me.txtSogliaDigOFF6.Text = ""
        End If
        If numPompe < 6 Then
            Me.txtSogliaAnaON6.Text = ""
            Me.txtSogliaDigON6.Text = ""
            Me.txtSogliaAnaOFF5.Text = ""
            Me.txtSogliaDigOFF5.Text = ""
        End If
        If numPompe < 5 Then
            Me.txtSogliaAnaON5.Text = ""
            Me.txtSogliaDigON5.Text = ""
            Me.txtSogliaAnaOFF4.Text = ""
            Me.txtSogliaDigOFF4.Text = ""
        End If
        If numPompe < 4 Then
            Me.txtSogliaAnaON4.Text = ""
            Me.txtSogliaDigON4.Text = ""
            Me.txtSogliaAnaOFF3.Text = ""
            Me.txtSogliaDigOFF3.Text = ""
        End If
        If numPompe < 3 Then
            Me.txtSogliaAnaON3.Text = ""
            Me.txtSogliaDigON3.Text = ""
            Me.txtSogliaAnaOFF2.Text = ""
            Me.txtSogliaDigOFF2.Text = ""
        End If
    End Sub

#End Region

#Region " Routine di verifica delle modifiche apportate "

    ''' <summary>
    ''' Every change notification is routed through SetModificato so the flag and the buttons stay
    ''' in step.
    ''' </summary>
    Private Sub ctlPompa_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        SetModificato()
    End Sub

    ''' <summary>
    ''' The flag must be set before statoPulsanti runs, because the Apply button reads it.
    ''' </summary>
    Private Sub SetModificato()
        ' Imposto il flag delle modifiche
        lModificato = True
        ' Abilita i pulsanti
        statoPulsanti()
    End Sub

    ''' <summary>
    ''' OK requires valid data, and Apply requires valid data and pending changes, so neither button
    ''' can push invalid input into the TWS.
    ''' </summary>
    Private Sub statoPulsanti()
        ' Pulsante Abilita sempre il pulsante
        btnOK.Enabled = isOK
        ' Il pulsante Applica è abilitato se sono stati apportate modifiche
        btnApplica.Enabled = btnOK.Enabled AndAlso lModificato
    End Sub

    ''' <summary>
    ''' Mirrors AbilitaSoglie. Pumps 1 and 2 with ON1, ON2, OFF0 and OFF1 are always checked, and
    ''' each pump count from 3 upward adds its pump control plus one ON/OFF pair of each kind. For
    ''' example, 4 pumps checks CtlPompa1 to 4, ON1 to ON4 and OFF0 to OFF3. The count is read from
    ''' the control, not from the TWS.
    ''' </summary>
    Private ReadOnly Property isOK() As Boolean
        Get
            Try
                ' Se il controllo non è abilitato -> non ci sono controllare i dati perchè il TWS sarà inviato senza questo device
                If Not chkAbilitazione.Checked Then
                    ' With the function disabled, no other field is validated.
                    Return True
                Else
                    Dim lValid As Boolean = txtVarAUTSTAZ.IsValid AndAlso txtVarBATT.IsValid AndAlso _
                                            txtVarFAULT.IsValid AndAlso txtVarGallMax.IsValid AndAlso _
                                            txtVarGallMin.IsValid AndAlso txtVarINTRUSIONE.IsValid AndAlso _
                                            txtVarNOEE.IsValid AndAlso txtVarSoglia.IsValid AndAlso _
                                            txtVarRitardoON.IsValid AndAlso txtVarRitardoOFF.IsValid

                    lValid = lValid AndAlso CtlPompa1.IsValid AndAlso CtlPompa2.IsValid AndAlso _
                             txtSogliaAnaOFF0.IsValid AndAlso txtSogliaDigOFF0.IsValid AndAlso _
                             txtSogliaAnaON1.IsValid AndAlso txtSogliaDigON1.IsValid AndAlso txtSogliaAnaOFF1.IsValid AndAlso _
                              txtSogliaDigOFF1.IsValid AndAlso txtSogliaAnaON2.IsValid AndAlso txtSogliaDigON2.IsValid

                    If nudNumeroPompe.Value >= 3 Then
                        lValid = lValid AndAlso CtlPompa3.IsValid AndAlso txtSogliaAnaOFF2.IsValid AndAlso _
                                 txtSogliaDigOFF2.IsValid AndAlso txtSogliaAnaON3.IsValid AndAlso _
                                  txtSogliaDigON3.IsValid
                    End If
                    If nudNumeroPompe.Value >= 4 Then
                        lValid = lValid AndAlso CtlPompa4.IsValid AndAlso txtSogliaAnaOFF3.IsValid AndAlso _
                                 txtSogliaDigOFF3.IsValid AndAlso txtSogliaAnaON4.IsValid AndAlso _
                                  txtSogliaDigON4.IsValid
                    End If
                    If nudNumeroPompe.Value >= 5 Then
                        lValid = lValid AndAlso CtlPompa5.IsValid AndAlso txtSogliaAnaOFF4.IsValid AndAlso _
                                 txtSogliaDigOFF4.IsValid AndAlso txtSogliaAnaON5.IsValid AndAlso _
                                  txtSogliaDigON5.IsValid
                    End If
                    If nudNumeroPompe.Value >= 6 Then
                        lValid = lValid AndAlso CtlPompa6.IsValid AndAlso txtSogliaAnaOFF5.IsValid AndAlso _
                                 txtSogliaDigOFF5.IsValid AndAlso txtSogliaAnaON6.IsValid AndAlso _
                                  txtSogliaDigON6.IsValid
                    End If
                    If nudNumeroPompe.Value >= 7 Then
                        lValid = lValid AndAlso CtlPompa7.IsValid AndAlso txtSogliaAnaOFF6.IsValid AndAlso _
                                 txtSogliaDigOFF6.IsValid AndAlso txtSogliaAnaON7.IsValid AndAlso _
                                  txtSogliaDigON7.IsValid
                    End If
                    If nudNumeroPompe.Value >= 8 Then
                        lValid = lValid AndAlso CtlPompa8.IsValid AndAlso txtSogliaAnaOFF7.IsValid AndAlso _
                                 txtSogliaDigOFF7.IsValid AndAlso txtSogliaAnaON8.IsValid AndAlso _
                                  txtSogliaDigON8.IsValid
                    End If

                    Return lValid
                End If
            Catch ex As Exception
                ' Any exception while reading validity counts as invalid, which keeps OK and Apply
                ' disabled.
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Gives IChiusura callers the same validity test that drives the OK button.
    ''' </summary>
    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            Return isOK
        End Get
    End Property


    #End Region

#End Region

#Region " Interfaccia IchiusuraX "

    ''' <summary>
    ''' The setter changes only the flag; the button state is not recalculated until the next
    ''' SetModificato or statoPulsanti call.
    ''' </summary>
    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return lModificato
        End Get
        Set(ByVal Value As Boolean)
            lModificato = Value
        End Set
    End Property

    ''' <summary>
    ''' Goes through btnApplica_Click, so it writes only when lModificato is true and does not
    ''' consult isOK; callers can check DatiOK first.
    ''' </summary>
    Public Sub Salva() Implements IChiusura.Salva

        ' Faccio apply dei dati
        btnApplica_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Resets every field and threshold to empty text, the pump count to its minimum and the
    ''' algorithm to the AlternanzaSemplice button. It leaves chkAbilitazione and the pump controls
    ''' unchanged.
    ''' </summary>
    Private Sub ImpostazioniIniziali()
        Me.txtVarAUTSTAZ.Text = ""
        Me.txtVarBATT.Text = ""
        Me.txtVarFAULT.Text = ""
        Me.txtVarGallMax.Text = ""
        Me.txtVarGallMin.Text = ""
        Me.txtVarINTRUSIONE.Text = ""
        Me.txtVarNOEE.Text = ""
        Me.txtVarSoglia.Text = ""
        Me.nudNumeroPompe.Value = nudNumeroPompe.Minimum
        Me.txtVarRitardoOFF.Text = ""
        Me.txtVarRitardoON.Text = ""
        Me.rbAlgAvviamenti.Checked = True
        Me.chkVarFAULT.Checked = False
        Me.chkVarINTRUSIONE.Checked = False
        Me.txtSogliaAnaON8.Text = ""
        Me.txtSogliaDigON8.Text = ""
        Me.txtSogliaAnaOFF7.Text = ""
        Me.txtSogliaDigOFF7.Text = ""
        Me.txtSogliaAnaON7.Text = ""
        Me.txtSogliaDigON7.Text = ""
        Me.txtSogliaAnaOFF6.Text = ""
        Me.txtSogliaDigOFF6.Text = ""
        Me.txtSogliaAnaON6.Text = ""
        Me.txtSogliaDigON6.Text = ""
        Me.txtSogliaAnaOFF5.Text = ""
        Me.txtSogliaDigOFF5.Text = ""
        Me.txtSogliaAnaON5.Text = ""
        Me.txtSogliaDigON5.Text = ""
        Me.txtSogliaAnaOFF4.Text = ""
        Me.txtSogliaDigOFF4.Text = ""
        Me.txtSogliaAnaON4.Text = ""
        Me.txtSogliaDigON4.Text = ""
        Me.txtSogliaAnaOFF3.Text = ""
        Me.txtSogliaDigOFF3.Text = ""
        Me.txtSogliaAnaON3.Text = ""
        Me.txtSogliaDigON3.Text = ""
        Me.txtSogliaAnaOFF2.Text = ""
        Me.txtSogliaDigOFF2.Text = ""
        Me.txtSogliaAnaON2.Text = ""
        Me.txtSogliaDigON2.Text = ""
        Me.txtSogliaAnaOFF1.Text = ""
        Me.txtSogliaDigOFF1.Text = ""
        Me.txtSogliaAnaON1.Text = ""
        Me.txtSogliaDigON1.Text = ""
        Me.txtSogliaAnaOFF0.Text = ""
        Me.txtSogliaDigOFF0.Text = ""
    End Sub

#End Region

End Class
