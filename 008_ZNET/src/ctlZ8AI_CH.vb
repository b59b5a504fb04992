' A Windows Forms user control that edits one input channel of a Z8AI module. ModuloToCtl copies
' that channel's registers and flags into text boxes and combos, and CtlToModulo writes them back.
' Each channel owns five registers at a stride of seven, starting at 13 + 7 * (canale - 1). Event
' handlers keep the mode, scale limits, unit labels and enabled states consistent with one
' another. Every edit raises the control's TextChanged, so a container can detect changes.
Imports Landador.Extensions
Imports ZNET.Controlli
Imports System.Windows.Forms
Imports ZNET.Moduli
Imports ZNET.DS
Namespace Moduli.Controlli

Public Class ctlZ8AI_CH

    ''' <summary>
    ''' The code casts cmbMode.SelectedIndex directly to this enum, so the values must match the
    ''' item order of the combo. Values 0 and 1 are the free voltage and current modes, and values 2
    ''' to 7 are presets with fixed ISM/FSM limits.
    ''' </summary>
    Private Enum ModeEnum
        Tensione = 0
        Corrente = 1

        Mode0_20mA = 2
        Mode4_20mA = 3

        Mode1_5Volt = 4
        Mode0_5Volt = 5
        Mode0_10Volt = 6
        Mode2_10Volt = 7
    End Enum

    ''' <summary>
    ''' Set after the first fill, so later calls to ModuloToCtl do not reload the combo lists.
    ''' </summary>
    Private mComboCaricati As Boolean


    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent()



    End Sub

    Private Sub caricaCombos()
        If Not mComboCaricati Then
            With Config.TabLingua
                Config.CaricaCombo(cmbCM, .Z8AI_CM)
                Config.CaricaCombo(cmbCMFLT, .Z8AI_CMFLT)
                Config.CaricaCombo(cmbCMFLTEN, .Z8AI_CMFLTEN)
                Config.CaricaCombo(cmbDiff, .Z8AI_Diff)
                Config.CaricaCombo(cmbMode, .Z8AI_Mode)
                Config.CaricaCombo(cmbPrec, .Z8AI_Prec)
            End With
            mComboCaricati = True
        End If
    End Sub

    ''' <summary>
    ''' Both unit labels always show the same text, µA for current modes and mV for voltage modes.
    ''' </summary>
    Private Sub setUdM(ByVal isAmpere As Boolean)
        If isAmpere Then
            lblUdm1.Text = "(µA)"
        Else
            lblUdm1.Text = "(mV)"
        End If
        lblUdm2.Text = lblUdm1.Text

    End Sub
    ''' <summary>
    ''' For example, channel 2 reads registers 20 to 24. ISM and FSM are loaded before setMode
    ''' because setMode chooses the preset from them. IST and FST are loaded after cmbPrec because
    ''' its change handler overwrites them with default ranges.
    ''' </summary>
    Public Sub ModuloToCtl(ByVal m As Global.ZNET.Moduli.Z8AI, ByVal canale As Integer)
        caricaCombos()

        txtISM.SetValue(m.Registri(13 + 7 * (canale - 1)).Valore)
        txtFSM.SetValue(m.Registri(14 + 7 * (canale - 1)).Valore)
        txtFLTValue.SetValue(m.Registri(17 + 7 * (canale - 1)).Valore)
        chkEnable.Checked = m.ACTIVE(canale)

        ' In VB, CInt(True) is -1, so Math.Abs maps True to index 1 and False to index 0.
        cmbCM.SelectedIndex = Math.Abs(CInt(m.CM(canale)))
        cmbCMFLT.SelectedIndex = Math.Abs(CInt(m.CMFLT(canale)))
        cmbCMFLTEN.SelectedIndex = Math.Abs(CInt(m.CMFLTEN(canale)))
        cmbDiff.SelectedIndex = Math.Abs(CInt(m.DIFF(canale)))

        setMode(m.Mode(canale))

        cmbPrec.SelectedIndex = m.Prec(canale)

        txtIST.SetValue(m.Registri(15 + 7 * (canale - 1)).Valore)
        txtFST.SetValue(m.Registri(16 + 7 * (canale - 1)).Valore)

    End Sub

    ''' <summary>
    ''' Picks the preset whose limits equal the current ISM/FSM values, in µA or mV, so 20000 means
    ''' 20 mA. For current with ISM 4000 and FSM 20000 it selects Mode4_20mA. Any other pair selects
    ''' the free mode for that quantity.
    ''' </summary>
    Private Sub setMode(ByVal isAmpere As Boolean)

        If isAmpere Then
            If txtISM.Value = 0 AndAlso txtFSM.Value = 20000 Then
                cmbMode.SelectedIndex = ModeEnum.Mode0_20mA
            ElseIf txtISM.Value = 4000 AndAlso txtFSM.Value = 20000 Then
                cmbMode.SelectedIndex = ModeEnum.Mode4_20mA
            Else
                cmbMode.SelectedIndex = ModeEnum.Corrente
            End If
        Else
            If txtISM.Value = 1000 AndAlso txtFSM.Value = 5000 Then
                cmbMode.SelectedIndex = ModeEnum.Mode1_5Volt
            ElseIf txtISM.Value = 0 AndAlso txtFSM.Value = 5000 Then
                cmbMode.SelectedIndex = ModeEnum.Mode0_5Volt
            ElseIf txtISM.Value = 0 AndAlso txtFSM.Value = 10000 Then
                cmbMode.SelectedIndex = ModeEnum.Mode0_10Volt
            ElseIf txtISM.Value = 2000 AndAlso txtFSM.Value = 10000 Then
                cmbMode.SelectedIndex = ModeEnum.Mode2_10Volt
            Else
                cmbMode.SelectedIndex = ModeEnum.Tensione
            End If
        End If

    End Sub

    Private Function getModeIsAmpere() As Boolean
        Select Case CType(cmbMode.SelectedIndex, ModeEnum)
            Case ModeEnum.Corrente, ModeEnum.Mode0_20mA, ModeEnum.Mode4_20mA
                Return True
            Case Else
                Return False
        End Select
    End Function


    ''' <summary>
    ''' CShort throws OverflowException for values outside -32768..32767, so every field must hold a
    ''' value in the Short range.
    ''' </summary>
    Public Sub CtlToModulo(ByVal m As Global.ZNET.Moduli.Z8AI, ByVal canale As Integer)

        m.Registri(13 + 7 * (canale - 1)).Valore = CShort(txtISM.Value)
        m.Registri(14 + 7 * (canale - 1)).Valore = CShort(txtFSM.Value)
        m.Registri(15 + 7 * (canale - 1)).Valore = CShort(txtIST.Value)
        m.Registri(16 + 7 * (canale - 1)).Valore = CShort(txtFST.Value)
        m.Registri(17 + 7 * (canale - 1)).Valore = CShort(txtFLTValue.Value)

        m.ACTIVE(canale) = chkEnable.Checked
        ' Each combo is stored as a flag, and any index other than 0 is saved as True.
        m.CM(canale) = cmbCM.SelectedIndex <> 0
        m.CMFLT(canale) = cmbCMFLT.SelectedIndex <> 0
        m.CMFLTEN(canale) = cmbCMFLTEN.SelectedIndex <> 0
        m.DIFF(canale) = cmbDiff.SelectedIndex <> 0

        m.Mode(canale) = getModeIsAmpere
        m.Prec(canale) = cmbPrec.SelectedIndex
    End Sub

    Private Sub modificato(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        cmbCM.SelectedIndexChanged, cmbCMFLT.SelectedIndexChanged, cmbCMFLTEN.SelectedIndexChanged, cmbDiff.SelectedIndexChanged, cmbMode.SelectedIndexChanged, cmbPrec.SelectedIndexChanged, _
        chkEnable.CheckedChanged, txtFLTValue.ValueChanged, txtFSM.ValueChanged, txtFST.ValueChanged, txtISM.ValueChanged, txtIST.ValueChanged

        Me.OnTextChanged(e)
    End Sub
    ''' <summary>
    ''' Re-derives the preset when a limit is typed. For example, in a voltage mode, ISM 0 with FSM
    ''' 10000 switches the combo to Mode0_10Volt.
    ''' </summary>
    Private Sub modificaScalaMisura(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFSM.ValueChanged, txtISM.ValueChanged
        setMode(Me.getModeIsAmpere)
    End Sub

    ''' <summary>
    ''' Also runs on cmbCMFLTEN and cmbDiff changes, so the dependent combos refresh. The
    ''' common-mode combos are enabled only for an enabled differential channel (index 1). cmbCMFLT
    ''' additionally needs cmbCMFLTEN at index 1.
    ''' </summary>
    Private Sub chkEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnable.CheckedChanged, cmbCMFLTEN.SelectedIndexChanged, cmbDiff.SelectedIndexChanged
        txtFLTValue.Enabled = chkEnable.Checked
        txtFSM.Enabled = chkEnable.Checked
        txtFST.Enabled = chkEnable.Checked
        txtISM.Enabled = chkEnable.Checked
        txtIST.Enabled = chkEnable.Checked

        cmbDiff.Enabled = chkEnable.Checked
        cmbMode.Enabled = chkEnable.Checked
        cmbPrec.Enabled = chkEnable.Checked

        If chkEnable.Checked Then
            If cmbDiff.SelectedIndex = 1 Then 'Differenziale
                cmbCM.Enabled = True
                cmbCMFLTEN.Enabled = True
                cmbCMFLT.Enabled = (cmbCMFLTEN.SelectedIndex = 1)
            Else
                cmbCMFLT.Enabled = False
                cmbCMFLTEN.Enabled = False
                cmbCM.Enabled = False
            End If
        Else
            cmbCM.Enabled = False
            cmbCMFLT.Enabled = False
            cmbCMFLTEN.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A preset writes its fixed limits, and the free modes keep the values the user typed.
    ''' </summary>
    Private Sub cmbMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMode.SelectedIndexChanged
        setUdM(getModeIsAmpere)

        Select Case CType(cmbMode.SelectedIndex, ModeEnum)
            Case ModeEnum.Mode0_20mA
                txtISM.Value = 0
                txtFSM.Value = 20000
            Case ModeEnum.Mode4_20mA
                txtISM.Value = 4000
                txtFSM.Value = 20000
            Case ModeEnum.Mode0_5Volt
                txtISM.Value = 0
                txtFSM.Value = 5000
            Case ModeEnum.Mode1_5Volt
                txtISM.Value = 1000
                txtFSM.Value = 5000
            Case ModeEnum.Mode0_10Volt
                txtISM.Value = 0
                txtFSM.Value = 10000
            Case ModeEnum.Mode2_10Volt
                txtISM.Value = 2000
                txtFSM.Value = 10000
        End Select
    End Sub

    ''' <summary>
    ''' Index 0 or 1 sets 0..10000, index 2 sets 0..32767, and index 3 sets the full signed range.
    ''' Any other index, such as -1, leaves the values unchanged.
    ''' </summary>
    Private Sub cmbPrec_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPrec.SelectedIndexChanged
        Select Case cmbPrec.SelectedIndex
            Case 0, 1
                txtIST.Value = 0
                txtFST.Value = 10000
            Case 2
                txtIST.Value = 0
                txtFST.Value = 32767
            Case 3
                txtIST.Value = -32768
                txtFST.Value = 32767
        End Select
    End Sub
End Class
End Namespace
