' A WinForms user control that edits the settings of a Z10DOUT module. ModuloToCtl copies the
' module's fields into the controls, and CtlToModulo copies them back. The read and send buttons
' pass through the shared asynchronous operations object, reading into or writing from a fresh
' module. Every edit raises TextChanged through modifica, so the host can tell that something
' changed. Each of the two rows of ten checkboxes is reached in tab order, starting from Default1
' and from Mask1.
Imports Landador.McLog, Landador.Utils.Converter, ZNET.TestiNs
Imports Landador.Utility.Utility

Public Class ctlZ10DOUT
    Inherits UserControl
    Implements IctlModulo

    Private mTws As TWS
    Private mLog As Log
    Private mModulo As Moduli.Modulo
    Private mUsciteModificate As Boolean = False


#Region "Costruttori"

    ''' <summary>
    ''' The combos are filled before ModuloToCtl runs, so the SelectedValue and SelectedIndex it
    ''' assigns can match an item. The Handles clauses and these AddHandler loops are wired first,
    ''' so the first load also raises TextChanged.
    ''' </summary>
    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m

        Config.SetDataSourceCombo(cmbModoLed, Config.TabLingua.ModoLedZ10DOUT)
        Config.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)
        ' GetNextControl follows tab order, so the ten checkboxes after Default1 must be
        ' consecutive CheckBoxes; any other control in that run makes the CType cast throw.
        Dim t1 As Control = Me.Default1
        For i As Integer = 0 To 9
            AddHandler CType(t1, CheckBox).CheckedChanged, AddressOf modifica
            t1 = Me.GetNextControl(t1, True)
        Next

        Dim t2 As Control = Me.Mask1
        For i As Integer = 0 To 9
            AddHandler CType(t2, CheckBox).CheckedChanged, AddressOf modifica
            t2 = Me.GetNextControl(t2, True)
        Next

        ' When the BloccoBaudrate option is set, the baud rate shown comes only from the module
        ' and cannot be edited.
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ModuloToCtl(m)
    End Sub

#End Region

    ''' <summary>
    ''' It is hidden from the designer and returns Nothing in design mode, so the designer never
    ''' reaches Config.OperazioniAsincrone.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            If Not DesignMode Then
                Return Config.OperazioniAsincrone
            Else
                Return Nothing
            End If
        End Get
    End Property

#Region "Config Modulo"
    Public Shadows Sub CtlToModulo(ByVal m As Moduli.Modulo) Implements IctlModulo.CtlToModulo
        Dim [mod] = CType(m, Moduli.Z10DOUT)

        [mod].BaudRate = cmbBaudRate.SelectedValue
        ' This parses the displayed Text rather than Value, so it relies on the text holding a
        ' plain integer.
        [mod].IndirizzoReg = Integer.Parse(txtIndirizzoLetto.Text)
        [mod].RitardoComunicazione = txtRitardoComunicazione.Value

        ' Parity maps as none to 0, even to 1, and anything else to 2, which is the odd button.
        If rbNessuna.Checked Then : [mod].Parità = 0
        ElseIf rbPari.Checked Then : [mod].Parità = 1
        Else : [mod].Parità = 2
        End If

        [mod].SafetyTimeout = CDbl(txtSafetyTimeout.Value)
        [mod].ModoLed = cmbModoLed.SelectedIndex
        [mod].ResetTimeout = chkResetTimeout.Checked
        [mod].FailLed = chkFailLed.Checked
        [mod].ValThreshold = CDbl(txtValThershold.Value)
        [mod].RitardoCortocircuito = CDbl(txtRitardoCortocircuito.Value)


        Dim t As Control = Default1
        For i As Integer = 0 To 9
            ' Checkbox i sets bit i of register 4, so Default1 is bit 0 and the tenth box is bit
            ' 9.
            [mod].Registri(4).Bit(i) = CType(t, CheckBox).Checked
            t = Me.GetNextControl(t, True)
        Next

        Dim t2 As Control = Mask1
        For i As Integer = 0 To 9
            ' The second row works the same way on register 14.
            [mod].Registri(14).Bit(i) = CType(t2, CheckBox).Checked
            t2 = Me.GetNextControl(t2, True)
        Next

    End Sub

    Public Shadows Sub ModuloToCtl(ByVal m As Moduli.Modulo) Implements IctlModulo.ModuloToCtl
        Dim [mod] = CType(m, Moduli.Z10DOUT)

        cmbBaudRate.SelectedValue = [mod].BaudRate
        Config.SetNumericUpDownValue(txtIndirizzoLetto, [mod].IndirizzoReg)
        Config.SetNumericUpDownValue(txtRitardoComunicazione, [mod].RitardoComunicazione)
        ' A parity outside 0 to 2 leaves the radio buttons as they were.
        Select Case [mod].Parità
            Case 0 : rbNessuna.Checked = True
            Case 1 : rbPari.Checked = True
            Case 2 : rbDispari.Checked = True
        End Select
        Config.SetNumericUpDownValue(txtSafetyTimeout, CDec([mod].SafetyTimeout))
        cmbModoLed.SelectedIndex = [mod].ModoLed
        chkResetTimeout.Checked = [mod].ResetTimeout
        chkFailLed.Checked = [mod].FailLed
        Config.SetNumericUpDownValue(txtValThershold, CDec([mod].ValThreshold))
        Config.SetNumericUpDownValue(txtRitardoCortocircuito, CDec([mod].RitardoCortocircuito))

        Dim t As Control = Default1
        For i As Integer = 0 To 9
            CType(t, CheckBox).Checked = GetBit([mod].Registri(4).Valore, i)
            t = Me.GetNextControl(t, True)
        Next

        Dim t2 As Control = Mask1
        For i As Integer = 0 To 9
            ' This mirrors CtlToModulo, so register 14 drives the Mask1 row in the same tab order.
            CType(t2, CheckBox).Checked = GetBit([mod].Registri(14).Valore, i)
            t2 = Me.GetNextControl(t2, True)
        Next

    End Sub

    ''' <summary>
    ''' It reports the control as valid unconditionally.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Every edit is forwarded as a TextChanged event on the whole control.
    ''' </summary>
    Private Sub modifica(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSafetyTimeout.ValueChanged, txtRitardoCortocircuito.ValueChanged, txtValThershold.ValueChanged, cmbModoLed.SelectedIndexChanged, rbDispari.CheckedChanged, rbPari.CheckedChanged, rbNessuna.CheckedChanged, txtRitardoComunicazione.ValueChanged, chkFailLed.CheckedChanged, chkResetTimeout.CheckedChanged, txtIndirizzoLetto.ValueChanged, cmbBaudRate.SelectedIndexChanged
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub txtSafetyTimeout_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSafetyTimeout.Validating
        ' Zero is accepted as is. Any other value below 5 is raised to 5, so 3 becomes 5.
        If txtSafetyTimeout.Value = 0 Then Return

        If txtSafetyTimeout.Value < 5 Then
            txtSafetyTimeout.Value = 5
        End If
    End Sub

    Private Sub txtValThershold_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtValThershold.Validating
        If txtValThershold.Value = 0 Then
        End If
    End Sub

    Private Sub txtRitardoCortocircuito_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtRitardoCortocircuito.Validating
        If txtRitardoCortocircuito.Value = 0 Then
        End If
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        ' The read goes into a fresh module, not mModulo. The controls are refreshed only if
        ' ModuloResult is set once the Begin call returns.
        Dim m = mModulo.GetNewModulo
        OpAsincrona.BeginReadConfigModulo(mModulo, m)
        If OpAsincrona.ModuloResult IsNot Nothing Then
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        ' The values sent come from the controls, copied into a fresh module rather than into
        ' mModulo.
        Dim m = mModulo.GetNewModulo
        CtlToModulo(m)
        OpAsincrona.BeginWriteConfigModulo(mModulo, m, 64, True)
    End Sub

    ''' <summary>
    ''' Images and localized captions are assigned at Load, not in the constructor.
    ''' </summary>
    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload
        btnLeggiConfig.Text = TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiLoc.frmModuli.InviaConfig
    End Sub

End Class
