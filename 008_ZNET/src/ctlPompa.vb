' Windows Forms user control for editing one pump's settings: the variable names it reads and
' writes, the setpoint mode (single value, day/night or summer/winter), its priority and the time
' units of its timers. GetImpostazioniPompa copies the fields into a new Pompa, and
' SetImpostazioniPompa loads them back from the TWS. The Abilitazione and Algoritmo properties
' both call AbilitaSezioni, which decides which groups can be edited, and switching the pump off
' clears every field through ImpostazioniIniziali. Edits are funnelled into the control's own
' TextChanged event through OnTextChanged, so a host form can watch a single event for any change.
Imports Landador.Utility

Public Class ctlPompa

    ''' <summary>
    ''' Used by AbilitaSezioni only when setpoint regulation is unchecked. TempoFunzionamento and
    ''' AlternanzaSemplice enable the counter group, Priorita also enables the priority group, and
    ''' Nessuno enables neither.
    ''' </summary>
    Enum EnumTipoAlgoritmo
        TempoFunzionamento
        Priorita
        AlternanzaSemplice
        Nessuno
    End Enum

    ''' <summary>
    ''' Passed to every variable-picker dialog. It is replaced by the TWS property setter and by
    ''' SetImpostazioniPompa.
    ''' </summary>
    Private mTWS As TWS
    Private _abilitazione As Boolean = False
    Private _algoritmo As EnumTipoAlgoritmo

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        ' The parameterless constructor builds its own TWS from Nothing, so the control can be
        ' created without a host TWS.
        mTWS = New TWS(Nothing)
        ' InitCombo must run before ImpostazioniIniziali, which sets SelectedIndex = 0 on the four
        ' combos; on an empty combo that assignment throws ArgumentOutOfRangeException.
        InitCombo()
        ImpostazioniIniziali()
        ' Aggiungere le eventuali nuove istruzioni di inizializzazione dopo la chiamata a InitializeComponent()

    End Sub

    Public Sub New(ByVal t As TWS)
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        mTWS = t
        InitCombo()
        ImpostazioniIniziali()
    End Sub

    ''' <summary>
    ''' Each combo's SelectedIndex is what gets stored as a time base, so the item order fixes the
    ''' stored code: 0 = seconds, 1 = minutes, 2 = hours, 3 = days. cmbTDISC stops at hours and has
    ''' only three items.
    ''' </summary>
    Private Sub InitCombo()
        cmbTDISC.Items.Add("secondi")
        cmbTDISC.Items.Add("minuti")
        cmbTDISC.Items.Add("ore")
        cmbTMAXWORK.Items.Add("secondi")
        cmbTMAXWORK.Items.Add("minuti")
        cmbTMAXWORK.Items.Add("ore")
        cmbTMAXWORK.Items.Add("giorni")
        cmbTMAXPAUSE.Items.Add("secondi")
        cmbTMAXPAUSE.Items.Add("minuti")
        cmbTMAXPAUSE.Items.Add("ore")
        cmbTMAXPAUSE.Items.Add("giorni")
        cmbTS1.Items.Add("secondi")
        cmbTS1.Items.Add("minuti")
        cmbTS1.Items.Add("ore")
        cmbTS1.Items.Add("giorni")
    End Sub

    ''' <summary>
    ''' Setting the property only swaps the reference. It does not reload the fields;
    ''' SetImpostazioniPompa does that.
    ''' </summary>
    Public Property TWS() As TWS
        Get
            Return mTWS
        End Get
        Set(ByVal Value As TWS)
            mTWS = Value
        End Set
    End Property

    Public Property Abilitazione() As Boolean
        Get
            Return _abilitazione
        End Get
        Set(ByVal Value As Boolean)
            ' The field is assigned before AbilitaSezioni runs, because AbilitaSezioni reads
            ' _abilitazione. Setting False therefore also clears every field.
            _abilitazione = Value
            AbilitaSezioni()
        End Set
    End Property

    Public Property Algoritmo() As EnumTipoAlgoritmo
        Get
            Return _algoritmo
        End Get
        Set(ByVal Value As EnumTipoAlgoritmo)
            ' Changing the algorithm re-applies the enable rules immediately, but it has an effect
            ' only while Abilitazione is True and setpoint regulation is unchecked.
            _algoritmo = Value
            AbilitaSezioni()
        End Set
    End Property

#Region "Button generici"
    ''' <summary>
    ''' One handler serves all the picker buttons and dispatches on the sender's Name, so renaming a
    ''' button in the designer silently drops it from the Select. A text box changes only when the
    ''' dialog returns OK, and each change raises TextChanged through ElementChanged.
    ''' </summary>
    Private Sub btnVarPompa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVarAM.Click, btnVarAUX1.Click, btnVarAUX2.Click, btnVarCMD.Click, btnVarCMDON.Click, btnVarDISC.Click, btnVarRST.Click, btnVarRUN.Click, btnVarSTATUS.Click, btnVarTERM.Click, btnVarSCADA.Click, _
     btnVarInputContatore.Click, btnVarTMAXPAUSE.Click, btnVarTMAXWORK.Click, btnVarTDISC.Click
        Select Case CType(sender, Button).Name
            Case "btnVarAM"
                Dim frmPop As New Finestre.frmSceltaVar(mTWS, False, True, True)
                If frmPop.ShowDialog = DialogResult.OK Then
                    txtVarAM.Text = frmPop.VariabileSelezionata
                End If
            Case "btnVarAUX1"
                Dim frmPop As New Finestre.frmSceltaVar(mTWS, False, True, True)
                If frmPop.ShowDialog = DialogResult.OK Then
                    txtVarAUX1.Text = frmPop.VariabileSelezionata
                End If
            Case "btnVarAUX2"
                Dim frmPop As New Finestre.frmSceltaVar(mTWS, False, True, True)
                If frmPop.ShowDialog = DialogResult.OK Then
                    txtVarAUX2.Text = frmPop.VariabileSelezionata
                End If
            Case "btnVarCMD"
                Dim frmPop As New Finestre.frmSceltaVar(mTWS, False, True, True)
                If frmPop.ShowDialog = DialogResult.OK Then
                    txtVarCMD.Text = frmPop.VariabileSelezionata
                End If
            Case "btnVarCMDON"
                Dim frmPop As New Finestre.frmSceltaVar(mTWS, False, True, True)
                If frmPop.ShowDialog = DialogResult.OK Then
                    txtVarCMDON.Text = frmPop.VariabileSelezionata
                End If
            Case "btnVarDISC"
                Dim frmPop As New Finestre.frmSceltaVar(mTWS, False, True, True)
                If frmPop.ShowDialog = DialogResult.OK Then
                    txtVarDISC.Text = frmPop.VariabileSelezionata
                End If
            Case "btnVarRST"
                Dim frmPop As New Finestre.frmSceltaVar(mTWS, False, True, True)
                If frmPop.ShowDialog = DialogResult.OK Then
                    txtVarRST.Text = frmPop.VariabileSelezionata
                End If
            Case "btnVarRUN"
                Dim frmPop As New Finestre.frmSceltaVar(mTWS, False, True, True)
                If frmPop.ShowDialog = DialogResult.OK Then
                    txtVarRUN.Text = frmPop.VariabileSelezionata
                End If
            Case "btnVarSCADA"
                Dim frmPop As New Finestre.frmSceltaVar(mTWS, False, True, True)
                If frmPop.ShowDialog = DialogResult.OK Then
                    txtVarSCADA.Text = frmPop.VariabileSelezionata
                End If
            Case "btnVarSTATUS"
                ' The STATUS variable is the only one picked with a different combination of
                ' dialog flags from the other buttons.
                Dim frmPop As New Finestre.frmSceltaVar(mTWS, True, False, True)
                If frmPop.ShowDialog = DialogResult.OK Then
                    txtVarSTATUS.Text = frmPop.VariabileSelezionata
                End If
            Case "btnVarTERM"
                Dim frmPop As New Finestre.frmSceltaVar(mTWS, False, True, True)
                If frmPop.ShowDialog = DialogResult.OK Then
                    txtVarTERM.Text = frmPop.VariabileSelezionata
                End If
            Case "btnVarInputContatore"
                Dim frmPop As New Finestre.frmSceltaVar(mTWS, False, True, True)
                If frmPop.ShowDialog = DialogResult.OK Then
                    txtVarInputContatore.Text = frmPop.VariabileSelezionata
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Keeps the start and end day of summer within the chosen month's length: February allows 29,
    ''' April, June, September and November allow 30, and every other month allows 31. Lowering
    ''' Maximum also pulls down a day that is already higher. For example, day 31 followed by
    ''' switching the month to 4 leaves day 30.
    ''' </summary>
    Private Sub nud_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMeseInizioEstate.ValueChanged, nudMeseFineEstate.ValueChanged
        If CType(sender, NumericUpDown).Name = "nudMeseInizioEstate" Then
            Dim giorniMax As Integer = 30
            Select Case nudMeseInizioEstate.Value
                Case 4, 6, 9, 11
                    giorniMax = 30
                Case 2
                    giorniMax = 29
                Case Else
                    giorniMax = 31
            End Select
            nudGiornoInizioEstate.Maximum = giorniMax
        End If

        If CType(sender, NumericUpDown).Name = "nudMeseFineEstate" Then
            Dim giorniMax As Integer = 30
            Select Case nudMeseFineEstate.Value
                Case 4, 6, 9, 11
                    giorniMax = 30
                Case 2
                    giorniMax = 29
                Case Else
                    giorniMax = 31
            End Select
            nudGiornoFineEstate.Maximum = giorniMax
        End If
        ' Raised for both spinners, so a month change is reported even when the day Maximum does
        ' not change.
        OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Unchecking clears both regulation modes and the single setpoint. Unchecking chkEI and chkGN
    ''' fires their own handlers, which reset their groups' fields before AbilitaSezioni re-applies
    ''' the enable rules.
    ''' </summary>
    Private Sub chkAbilitaSetpoint_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAbilitaSetpoint.CheckedChanged
        If chkAbilitaSetpoint.Checked = False Then
            chkEI.Checked = False
            chkGN.Checked = False
            nudSetpoint.Value = 0
        End If
        AbilitaSezioni()
        OnTextChanged(EventArgs.Empty)
    End Sub
#End Region

#Region "Groupbox Setpoint"
    ''' <summary>
    ''' Day/night and summer/winter regulation exclude each other. Unchecking chkEI first runs
    ''' chkEI_CheckedChanged while chkGN is already checked, so that handler leaves the single
    ''' setpoint disabled.
    ''' </summary>
    Private Sub chkGN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGN.CheckedChanged
        If chkGN.Checked Then chkEI.Checked = False 'le due opzioni sono disgiunte.
        If chkGN.Checked Then
            gbGN.Enabled = True
            lblSetpoint.Enabled = False
            nudSetpoint.Enabled = False
            nudSetpoint.Value = 0
        Else
            gbGN.Enabled = False
            If chkEI.Checked = False Then 'se chkEI è attivo, non attivo il campo regolazione con setpoint unico.
                lblSetpoint.Enabled = True
                nudSetpoint.Enabled = True
            End If
            ' Turning day/night off resets its hours to their minimum and both of its setpoints to
            ' 0, so no stale values reach GetImpostazioniPompa.
            nudInizioGiorno.Value = nudInizioGiorno.Minimum
            nudFineGiorno.Value = nudFineGiorno.Minimum
            nudSetpointNotte.Value = 0
            nudSetpointGiorno.Value = 0
        End If
        OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Turns changes to any field into the control's own TextChanged event, so the host sees one
    ''' notification type for all edits.
    ''' </summary>
    Private Sub ElementChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudSetpoint.ValueChanged, _
     nudSetpointGiorno.ValueChanged, nudSetpointNotte.ValueChanged, nudSetpointEstate.ValueChanged, nudSetpointInverno.ValueChanged, _
     txtVarAM.TextChanged, txtVarAUX1.TextChanged, txtVarAUX2.TextChanged, txtVarCMD.TextChanged, txtVarCMDON.TextChanged, _
     txtVarDISC.TextChanged, txtVarRST.TextChanged, txtVarRUN.TextChanged, txtVarSCADA.TextChanged, txtVarSTATUS.TextChanged, _
     txtVarTERM.TextChanged, txtVarTMAXPAUSE.TextChanged, txtVarTMAXWORK.TextChanged, txtVarTDISC.TextChanged, _
     cmbTS1.SelectedIndexChanged, cmbTDISC.SelectedIndexChanged, cmbTMAXPAUSE.SelectedIndexChanged, cmbTMAXWORK.SelectedIndexChanged, _
     txtVarInputContatore.TextChanged, nudPriorita.ValueChanged, nudGiornoInizioEstate.ValueChanged, nudGiornoFineEstate.ValueChanged, nudInizioGiorno.ValueChanged, nudFineGiorno.ValueChanged, _
     nudSetpoint.ValueChanged, nudSetpointGiorno.ValueChanged, nudSetpointNotte.ValueChanged, nudSetpointEstate.ValueChanged, nudSetpointInverno.ValueChanged
        OnTextChanged(EventArgs.Empty)
    End Sub
#End Region

#Region "Checkbox Estate-Inverno e Giorno-notte"
    ''' <summary>
    ''' Mirror of chkGN_CheckedChanged for summer/winter regulation. Switching it off resets both
    ''' seasonal setpoints and all four date spinners to their minimum.
    ''' </summary>
    Private Sub chkEI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEI.CheckedChanged
        If chkEI.Checked Then chkGN.Checked = False 'le due opzioni sono disgiunte.
        If chkEI.Checked Then
            gbEI.Enabled = True
            lblSetpoint.Enabled = False
            nudSetpoint.Enabled = False
            nudSetpoint.Value = 0
        Else
            gbEI.Enabled = False
            If chkGN.Checked = False Then 'se chkGN è attivo, non attivo il campo regolazione con setpoint unico
                lblSetpoint.Enabled = True
                nudSetpoint.Enabled = True
            End If
            nudSetpointEstate.Value = 0
            nudSetpointInverno.Value = 0
            nudGiornoInizioEstate.Value = nudGiornoInizioEstate.Minimum
            nudGiornoFineEstate.Value = nudGiornoFineEstate.Minimum
            ' The months are reset after the days, so the month change can shrink the day Maximum
            ' to the new month's length.
            nudMeseInizioEstate.Value = nudMeseInizioEstate.Minimum
            nudMeseFineEstate.Value = nudMeseFineEstate.Minimum
        End If
        OnTextChanged(EventArgs.Empty)

    End Sub
#End Region

    ''' <summary>
    ''' Starts by disabling everything under gbImpostazioniPompa and setting ZeroOrOne False, then
    ''' switches sections back on from the current state, so the result depends only on
    ''' _abilitazione, _algoritmo and the checkboxes. With setpoint regulation on, the single
    ''' setpoint is enabled unless chkGN or chkEI is checked, in which case that mode's group is
    ''' enabled instead.
    ''' </summary>
    Public Sub AbilitaSezioni()
        gbImpostazioniPompa.Enabled = _abilitazione
        gbPriorita.Enabled = False
        lblSetpoint.Enabled = False
        nudSetpoint.Enabled = False
        gbGN.Enabled = False
        gbEI.Enabled = False
        chkGN.Enabled = False
        chkEI.Enabled = False
        gbContatoriPompa.Enabled = False
        txtVarInputContatore.ZeroOrOne = False
        If _abilitazione Then 'se l'abilitazion è impostata a true
            If chkAbilitaSetpoint.Checked Then 'c'è l'abilitazione setpoint
                lblSetpoint.Enabled = True
                nudSetpoint.Enabled = True
                chkGN.Enabled = True
                chkEI.Enabled = True
                gbContatoriPompa.Enabled = True
                txtVarInputContatore.ZeroOrOne = True
                If chkGN.Checked Then
                    gbGN.Enabled = True
                    lblSetpoint.Enabled = False
                    nudSetpoint.Enabled = False
                End If
                If chkEI.Checked Then
                    gbEI.Enabled = True
                    lblSetpoint.Enabled = False
                    nudSetpoint.Enabled = False

                End If
            Else 'non c'è l'abilitazione setpoint
                ' Without setpoint regulation the algorithm decides. Only Priorita turns on the
                ' priority group and sets ZeroOrOne True; Nessuno matches no Case and leaves the
                ' counter group disabled.
                Select Case _algoritmo
                    Case EnumTipoAlgoritmo.AlternanzaSemplice
                        gbContatoriPompa.Enabled = True
                        txtVarInputContatore.ZeroOrOne = False
                    Case EnumTipoAlgoritmo.Priorita
                        gbPriorita.Enabled = True
                        gbContatoriPompa.Enabled = True
                        txtVarInputContatore.ZeroOrOne = True
                    Case EnumTipoAlgoritmo.TempoFunzionamento
                        gbContatoriPompa.Enabled = True
                        txtVarInputContatore.ZeroOrOne = False
                End Select
            End If
        Else 'l'abilitazione è impostata a false; le textbox non devono avere colori ed essere inaccessibili.
            ' ImpostazioniIniziali unchecks chkAbilitaSetpoint, whose handler calls this method
            ' again. The nested pass calls ImpostazioniIniziali once more, but the checkbox is
            ' already False by then, so no further event fires and the recursion ends.
            ImpostazioniIniziali()
        End If
    End Sub

    ''' <summary>
    ''' Returns the editable fields to their empty or minimum state. Spinners go to Minimum,
    ''' setpoints go to 0, and each combo selects its first item, seconds. Unchecking the three
    ''' checkboxes fires their handlers when they were checked.
    ''' </summary>
    Private Sub ImpostazioniIniziali()
        txtVarAM.Text = ""
        txtVarAUX1.Text = ""
        txtVarAUX2.Text = ""
        txtVarCMDON.Text = ""
        txtVarCMD.Text = ""
        txtVarDISC.Text = ""
        txtVarRST.Text = ""
        txtVarRUN.Text = ""
        txtVarSCADA.Text = ""
        txtVarSTATUS.Text = ""
        txtVarDISC.Text = ""
        txtVarTERM.Text = ""
        txtVarTMAXPAUSE.Text = ""
        txtVarTMAXWORK.Text = ""
        nudGiornoInizioEstate.Value = nudGiornoInizioEstate.Minimum
        nudMeseInizioEstate.Value = nudMeseInizioEstate.Minimum
        nudGiornoFineEstate.Value = nudGiornoFineEstate.Minimum
        nudMeseFineEstate.Value = nudMeseFineEstate.Minimum
        nudInizioGiorno.Value = nudInizioGiorno.Minimum
        nudFineGiorno.Value = nudFineGiorno.Minimum
        nudPriorita.Value = nudPriorita.Minimum
        txtVarTDISC.Text = ""
        chkEI.Checked = False
        chkGN.Checked = False
        ' The setpoint checkbox is unchecked after chkEI and chkGN, so its handler finds both
        ' already cleared.
        chkAbilitaSetpoint.Checked = False
        nudSetpointEstate.Value = 0
        nudSetpointInverno.Value = 0
        nudSetpointGiorno.Value = 0
        nudSetpointNotte.Value = 0
        nudSetpoint.Value = 0
        cmbTS1.SelectedIndex = 0
        cmbTDISC.SelectedIndex = 0
        cmbTMAXPAUSE.SelectedIndex = 0
        cmbTMAXWORK.SelectedIndex = 0
    End Sub

''' <summary>
''' Fills every variable name from a fixed pattern built from the last character of the control's
''' Name. For example, a control named "ctlPompa2" gives "P2_AM" and "P2_TMAXWORK". Only one
''' character is taken, so "ctlPompa12" also yields "2", and an empty Name makes the index -1 and
''' throws.
''' </summary>
Public Sub RiempiCampi()
        Dim index As String = Me.Name(Me.Name.Length - 1)
    txtVarAM.Text = "P" & index & "_AM"
    txtVarAUX1.Text = "P" & index & "_AUX1"
    txtVarAUX2.Text = "P" & index & "_AUX2"
    txtVarCMD.Text = "P" & index & "_CMD"
    txtVarCMDON.Text = "P" & index & "_CMDON"
    txtVarDISC.Text = "P" & index & "_DISC"
    txtVarRST.Text = "P" & index & "_RST"
    txtVarRUN.Text = "P" & index & "_RUN"
    txtVarSCADA.Text = "P" & index & "_SCADA"
    txtVarSTATUS.Text = "P" & index & "_STATUS"
    txtVarTERM.Text = "P" & index & "_TERM"
    ' The counter input defaults to the same RUN variable as txtVarRUN.
    txtVarInputContatore.Text = "P" & index & "_RUN"
    txtVarTMAXWORK.Text = "P" & index & "_TMAXWORK"
    txtVarTMAXPAUSE.Text = "P" & index & "_TMAXPAUSE"
    txtVarTDISC.Text = "P" & index & "_TDISC"
End Sub

    ''' <summary>
    ''' Builds a new Pompa each time; the control keeps no reference to it.
    ''' </summary>
    Public Function GetImpostazioniPompa() As Pompa
        Dim p As New Pompa
        p.VariabileAM = txtVarAM.Text
        p.VariabileAUX1 = txtVarAUX1.Text
        p.VariabileAUX2 = txtVarAUX2.Text
        p.VariabileCMDON = txtVarCMDON.Text
        ' The CMD text box maps to VariabileCMDOUT.
        p.VariabileCMDOUT = txtVarCMD.Text
        p.VariabileDISC = txtVarDISC.Text
        p.VariabileRST = txtVarRST.Text
        p.VariabileRUN = txtVarRUN.Text
        p.VariabileSCADA = txtVarSCADA.Text
        p.VariabileSTATUS = txtVarSTATUS.Text
        p.VariabileTDISC = txtVarTDISC.Text
        p.VariabileTERM = txtVarTERM.Text
        p.VariabileTMAXPAUSE = txtVarTMAXPAUSE.Text
        p.VariabileTMAXWORK = txtVarTMAXWORK.Text
        ' Summer dates are stored as "day/month" without padding. For example, day 21 of month 6
        ' becomes "21/6", which is the format SetImpostazioniPompa splits.
        p.GiornoInizioEstate = nudGiornoInizioEstate.Value & "/" & nudMeseInizioEstate.Value
        p.GiornoFineEstate = nudGiornoFineEstate.Value & "/" & nudMeseFineEstate.Value
        p.OraInizioGiorno = nudInizioGiorno.Value
        p.OraFineGiorno = nudFineGiorno.Value
        p.Priorita = nudPriorita.Value
        p.RegolazioneEstateInverno = chkEI.Checked
        p.RegolazioneGiornoNotte = chkGN.Checked
        p.SceltaAlgoritmoSetpoint = chkAbilitaSetpoint.Checked
        p.SetpointEstate = nudSetpointEstate.Value
        p.SetpointInverno = nudSetpointInverno.Value
        p.SetpointGiorno = nudSetpointGiorno.Value
        p.SetpointNotte = nudSetpointNotte.Value
        p.Setpoint = nudSetpoint.Value
        ' Time bases are stored as combo indexes, using the item order set in InitCombo.
        p.TS1 = cmbTS1.SelectedIndex
        p.BaseTempiTDISC = cmbTDISC.SelectedIndex
        p.BaseTempiTMAXPAUSE = cmbTMAXPAUSE.SelectedIndex
        p.BaseTempiTMAXWORK = cmbTMAXWORK.SelectedIndex
        p.VarInputContatore = txtVarInputContatore.Text
        Return p
    End Function

    ''' <summary>
    ''' Loads the pump at the given index from the supplied TWS and keeps that TWS for later picker
    ''' dialogs. A stored time-base index beyond a combo's item count makes the SelectedIndex
    ''' assignment throw.
    ''' </summary>
    Public Sub SetImpostazioniPompa(ByVal _tws As TWS, ByVal index As Integer)
        mTWS = _tws
        Dim p As Pompa = mTWS.RotazionePompe.GetPompa(index)
        txtVarAM.Text = p.VariabileAM
        txtVarAUX1.Text = p.VariabileAUX1
        txtVarAUX2.Text = p.VariabileAUX2
        txtVarCMDON.Text = p.VariabileCMDON
        txtVarCMD.Text = p.VariabileCMDOUT
        txtVarDISC.Text = p.VariabileDISC
        txtVarRST.Text = p.VariabileRST
        txtVarRUN.Text = p.VariabileRUN
        txtVarSCADA.Text = p.VariabileSCADA
        txtVarSTATUS.Text = p.VariabileSTATUS
        txtVarTDISC.Text = p.VariabileTDISC
        txtVarTERM.Text = p.VariabileTERM
        txtVarTMAXPAUSE.Text = p.VariabileTMAXPAUSE
        txtVarTMAXWORK.Text = p.VariabileTMAXWORK
        ' The string must be "day/month" as written by GetImpostazioniPompa; a value without "/"
        ' fails on index (1). The month is set first, so the day is checked against the Maximum
        ' of its own month and not of the month shown before.
        nudMeseInizioEstate.Value = CType(p.GiornoInizioEstate.Split("/"c)(1), Decimal)
        nudGiornoInizioEstate.Value = CType(p.GiornoInizioEstate.Split("/"c)(0), Decimal)
        nudMeseFineEstate.Value = CType(p.GiornoFineEstate.Split("/"c)(1), Decimal)
        nudGiornoFineEstate.Value = CType(p.GiornoFineEstate.Split("/"c)(0), Decimal)
        nudInizioGiorno.Value = CType(p.OraInizioGiorno, Decimal)
        nudFineGiorno.Value = CType(p.OraFineGiorno, Decimal)
        nudPriorita.Value = p.Priorita
        ' Setting these checkboxes fires their handlers. Checking a mode zeroes nudSetpoint, and
        ' unchecking a box that was checked resets its group's fields. The setpoint values are
        ' loaded after these lines, so the handlers cannot overwrite them.
        chkEI.Checked = p.RegolazioneEstateInverno
        chkGN.Checked = p.RegolazioneGiornoNotte
        ' If this unchecks setpoint regulation, its handler also clears chkEI and chkGN,
        ' overriding the two lines above.
        chkAbilitaSetpoint.Checked = p.SceltaAlgoritmoSetpoint
        nudSetpointEstate.Value = p.SetpointEstate
        nudSetpointInverno.Value = p.SetpointInverno
        nudSetpointGiorno.Value = p.SetpointGiorno
        nudSetpointNotte.Value = p.SetpointNotte
        nudSetpoint.Text = p.Setpoint
        cmbTS1.SelectedIndex = p.TS1
        cmbTDISC.SelectedIndex = p.BaseTempiTDISC
        cmbTMAXPAUSE.SelectedIndex = p.BaseTempiTMAXPAUSE
        cmbTMAXWORK.SelectedIndex = p.BaseTempiTMAXWORK
        txtVarInputContatore.Text = p.VarInputContatore
    End Sub

    ''' <summary>
    ''' AndAlso stops at the first text box that reports invalid, so the boxes after it are not
    ''' queried.
    ''' </summary>
    Public Function IsValid() As Boolean
        Return txtVarAM.IsValid AndAlso _
        txtVarAUX1.IsValid AndAlso txtVarAUX2.IsValid AndAlso _
        txtVarCMD.IsValid AndAlso txtVarCMDON.IsValid AndAlso _
        txtVarDISC.IsValid AndAlso txtVarRST.IsValid AndAlso _
        txtVarRUN.IsValid AndAlso txtVarSCADA.IsValid AndAlso _
        txtVarSTATUS.IsValid AndAlso txtVarTERM.IsValid AndAlso _
        txtVarInputContatore.IsValid AndAlso txtVarTDISC.IsValid AndAlso _
        txtVarTMAXWORK.IsValid AndAlso txtVarTMAXPAUSE.IsValid
    End Function

End Class
