' Edits the configuration of a Z10DOUT module in a Windows Forms user control that implements
' IctlModulo. ModuloToCtl copies a module's values into the controls, and CtlToModulo copies them
' back. This includes two rows of ten check boxes, mapped bit by bit onto the DEFAULT_OUTPUTS and
' OPENED_MASK registers. Any user edit is turned into the control's TextChanged event through
' modifica, so a container can detect unsaved changes. The read and send buttons pass fresh module
' instances to the shared asynchronous operations object and use mModulo as the source or target.
Imports System.ComponentModel
Imports ZNET.TestiNs
Imports ZNET.TestiNs.TestiLoc
Imports Landador.Utils
Imports Landador.Extensions
Imports C1.Win.C1FlexGrid

Namespace Moduli.Controlli

Public Class ctlZ10DOUT
    Implements IctlModulo

#Region " Codice generato da Progettazione Windows Form "

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        ' Limits the address that can be entered to 250.
        txtIndirizzoLetto.Maximum = 250

        mTws = t
        mLog = l
        mModulo = m

        ControlUtils.SetDataSourceCombo(cmbModoLed, Config.TabLingua.ModoLedZ10DOUT)
        ControlUtils.SetDataSourceCombo(Me.cmbBaudRate, Config.Tabelle.Baudrate)

        Dim c As Control
        Dim i As Integer

        ' The ten check boxes are reached by walking the tab order from Default1 with
        ' GetNextControl, so the boxes must stay consecutive in tab order. If any other control
        ' falls in that run, DirectCast throws.
        c = Default1
        For i = 0 To 9
            AddHandler DirectCast(c, CheckBox).CheckedChanged, AddressOf modifica
            c = GetNextControl(c, True)
        Next

        ' The same tab-order walk, starting from Mask1, covers the ten mask check boxes.
        c = Mask1
        For i = 0 To 9
            AddHandler DirectCast(c, CheckBox).CheckedChanged, AddressOf modifica
            c = GetNextControl(c, True)
        Next

        ' When the BloccoBaudrate option is set, the baud rate is shown but cannot be changed.
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        'Carica i valori del modulo nell'interfaccia utente
        ModuloToCtl(m)
    End Sub

    ''' <summary>
    ''' Ottiene l'oggetto per l'accesso alle operazioni asincrone.
    ''' </summary>
    ''' <value></value>
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' Returns Nothing in the designer, so design-time code does not touch the runtime
            ' configuration.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

#End Region

    Private Sub setVersion(ByVal m As Modulo)
        ' A version of -1 means unknown and is shown as an empty label. TextChanged is raised only
        ' when the shown text actually differs, which avoids false change notifications on reload.
        If m.FirmwareVersion = -1 Then
            Me.lblVerFW.Text = String.Empty
        ElseIf Me.lblVerFW.Text <> m.FirmwareVersion.ToString Then
            Me.lblVerFW.Text = m.FirmwareVersion.ToString
            OnTextChanged(EventArgs.Empty)
        End If
        If m.HardwareVersion = -1 Then
            Me.lblVerHW.Text = String.Empty
        Else
            If Me.lblVerHW.Text <> m.HardwareVersion.ToString Then
                Me.lblVerHW.Text = m.HardwareVersion.ToString
                OnTextChanged(EventArgs.Empty)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restituisce il valore di versione in base alla stringa passata.
    ''' </summary>
    ''' <param name="versionStr">Stringa da convertire</param>
    ''' <returns></returns>
    Private Function getVersionFromString(ByVal versionStr As String) As Integer
        ' Returns -1 for empty, blank or non-numeric text and clamps negative numbers to 0. For
        ' example, "abc" gives -1, "-3" gives 0 and "12" gives 12. This pairs with setVersion,
        ' which shows -1 as an empty label.
        Dim ret As Integer

        Dim ver As Integer
        If versionStr.IsNotEmptyOrWhiteSpace AndAlso Integer.TryParse(versionStr, ver) Then
            If ver < 0 Then ver = 0
            ret = ver
        Else
            ' stringa non convertibile
            ret = -1
        End If

        Return ret
    End Function

    Private Sub getVersion(ByVal m As Modulo)
        m.HardwareVersion = getVersionFromString(Me.lblVerHW.Text)
        m.FirmwareVersion = getVersionFromString(Me.lblVerFW.Text)
    End Sub

    ''' <summary>
    ''' Carica nel modulo passato in ingresso i dati degli oggetti del sotto controllo
    ''' </summary>
    ''' <param name="m">Modulo da aggiornare</param>        
    Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo
        ' Implicit narrowing conversion, so the passed module must be a Z10DOUT at runtime.
        Dim zModulo As Z10DOUT = m

        getVersion(zModulo)
        zModulo.BaudRate = cmbBaudRate.SelectedValue
        zModulo.IndirizzoReg = Convert.ToInt32(txtIndirizzoLetto.Value)
        zModulo.RitardoComunicazione = CInt(txtRitardoComunicazione.Value)

        ' Odd parity is the fallback whenever neither No parity nor Even parity is selected.
        If rbNessuna.Checked = True Then
            zModulo.Parity = ParitySeriale.Nessuna
        ElseIf rbPari.Checked = True Then
            zModulo.Parity = ParitySeriale.Pari
        Else
            zModulo.Parity = ParitySeriale.Dispari
        End If

        zModulo.SafetyTimeout = CDbl(txtSafetyTimeout.Value)
        zModulo.ModoLed = cmbModoLed.SelectedIndex
        zModulo.ResetTimeout = chkResetTimeout.Checked
        zModulo.FailLed = chkFailLed.Checked
        zModulo.ValThreshold = CDbl(txtValThershold.Value)
        zModulo.RitardoCortocircuito = CDbl(txtRitardoCortocircuito.Value)


        Dim c As Control
        Dim i As Integer

        'default ON
        c = Default1
        ' Check box i sets bit i of the default outputs register, counting from 0 in tab order.
        For i = 0 To 9
            zModulo.Registri(Z10DOUT.NReg.DEFAULT_OUTPUTS)(i) = DirectCast(c, CheckBox).Checked
            c = GetNextControl(c, True)
        Next

        'Mask
        c = Mask1
        For i = 0 To 9
            zModulo.Registri(Z10DOUT.NReg.OPENED_MASK)(i) = DirectCast(c, CheckBox).Checked
            c = GetNextControl(c, True)
        Next

    End Sub

    ''' <summary>
    ''' Carica negli oggetti del sotto controllo i dati del modulo passato in ingresso
    ''' </summary>
    ''' <param name="m">Modulo da caricare</param>        
    Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl
        ' The module must be a Z10DOUT, as in CtlToModulo.
        Dim zModulo As Z10DOUT = m

        ' Assigning values to the controls below fires their change handlers, so loading a module
        ' also raises TextChanged through modifica.
        setVersion(zModulo)

        Me.cmbBaudRate.SelectedValue = zModulo.BaudRate
        Me.txtIndirizzoLetto.SetValue(zModulo.IndirizzoReg)
        Me.txtRitardoComunicazione.SetValue(zModulo.RitardoComunicazione)

        ' There is no Case Else, so a parity value outside the three handled cases leaves the
        ' radio buttons as they were.
        Select Case zModulo.Parity
            Case ParitySeriale.Nessuna
                Me.rbNessuna.Checked = True
            Case ParitySeriale.Pari
                Me.rbPari.Checked = True
            Case ParitySeriale.Dispari
                Me.rbDispari.Checked = True
        End Select
        Me.txtSafetyTimeout.SetValue(CDec(zModulo.SafetyTimeout))
        Me.cmbModoLed.SelectedIndex = zModulo.ModoLed

        Me.chkResetTimeout.Checked = zModulo.ResetTimeout
        Me.chkFailLed.Checked = zModulo.FailLed
        Me.txtValThershold.SetValue(CDec(zModulo.ValThreshold))
        Me.txtRitardoCortocircuito.SetValue(CDec(zModulo.RitardoCortocircuito))


        Dim c As Control
        Dim i As Integer

        c = Default1
        For i = 0 To 9
            ' Bit i of the register value checks or clears the i-th box from Default1, mirroring
            ' the write loop in CtlToModulo.
            DirectCast(c, CheckBox).Checked = Landador.Utils.Converter.GetBit(zModulo.Registri(Z10DOUT.NReg.DEFAULT_OUTPUTS).Valore, i)
            c = GetNextControl(c, True)
        Next

        'Mask
        c = Mask1
        For i = 0 To 9
            DirectCast(c, CheckBox).Checked = Landador.Utils.Converter.GetBit(zModulo.Registri(Z10DOUT.NReg.OPENED_MASK).Valore, i)
            c = GetNextControl(c, True)
        Next

    End Sub

    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            ' No validation is done here, so the control always reports its content as valid.
            IsOK = True
        End Get
    End Property


    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFailLed.CheckedChanged, chkResetTimeout.CheckedChanged, cmbBaudRate.SelectedIndexChanged, cmbModoLed.SelectedIndexChanged, rbDispari.CheckedChanged, rbNessuna.CheckedChanged, rbPari.CheckedChanged, txtIndirizzoLetto.ValueChanged, txtRitardoComunicazione.ValueChanged, txtRitardoCortocircuito.ValueChanged, txtSafetyTimeout.ValueChanged, txtValThershold.ValueChanged
        ' Every field edit is collapsed into TextChanged, which is the single change signal this
        ' control exposes.
        OnTextChanged(System.EventArgs.Empty)
    End Sub

    Private Sub txtSafetyTimeout_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSafetyTimeout.Validating
        ' Zero is accepted as entered, but any other value below 5 is raised to 5 when the field
        ' is validated. For example, 3 becomes 5, -1 becomes 5, and 0 stays 0.
        If txtSafetyTimeout.Value <> 0 AndAlso _
        txtSafetyTimeout.Value < 5 Then
            txtSafetyTimeout.Value = 5
        End If
    End Sub

    Private Sub txtValThershold_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtValThershold.Validating
        If txtValThershold.Value <> 0 Then

        End If
    End Sub

    Private Sub txtRitardoCortocircuito_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtRitardoCortocircuito.Validating
        If txtRitardoCortocircuito.Value <> 0 Then

        End If
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click

        ' A fresh module of the same type receives the read, so mModulo itself is not overwritten
        ' here.
        Dim m As Modulo = mModulo.GetNewModulo()
        Me.OpAsincrona.BeginReadConfigModulo(mModulo, m)

        ' The controls are refreshed only when the asynchronous operation exposes a result module,
        ' and the display is taken from that result. The version assignments above are made on the
        ' local instance m, with the firmware version taken from its register 16.
        If Me.OpAsincrona.ModuloResult IsNot Nothing Then
            m.HardwareVersion = mModulo.HardwareVersion
            m.FirmwareVersion = m.Registri(16).Valore

            'Visualizzazione dei dati letti
            ModuloToCtl(Me.OpAsincrona.ModuloResult)
        End If
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click

        ' The configuration to send is built from the current control values into a new module
        ' instance. mModulo identifies the device that is written.
        Dim m As Modulo = mModulo.GetNewModulo()
        CtlToModulo(m)

        Me.OpAsincrona.BeginWriteConfigModulo(mModulo, m)

    End Sub

    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Images and localized captions are applied at load time, not in the constructor.
        btnLeggiConfig.Image = ZNET.Risorse.AppRes.Z_Download
        btnInviaConfig.Image = ZNET.Risorse.AppRes.Z_Upload
        btnLeggiConfig.Text = ZNET.TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = ZNET.TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub
End Class
End Namespace
