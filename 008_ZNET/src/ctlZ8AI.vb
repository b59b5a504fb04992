' Edits the configuration of one Z8AI module: baud rate, register address, communication delay and
' eight channel sub-controls, each bound to a channel number from 1 to 8. ModuloToCtl copies
' module values into the controls and runs at construction; CtlToModulo copies them back. The
' read, send and reset buttons work through the shared asynchronous-operations object returned by
' OpAsincrona. Every edit is raised again as this control's TextChanged, so a container can notice
' unsaved changes.
Imports ZNET.TestiNs

Public Class ctlZ8AI
    Inherits System.Windows.Forms.UserControl
    Implements IctlModulo

#Region "COSTRUTTORI"

    Private mTws As TWS

    Private mLog As Landador.McLog.Log

    Private mModulo As Moduli.Modulo

    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As Landador.McLog.Log)
        InitializeComponent()

        mTws = t

        mLog = l

        mModulo = m

        Dim ctl As Control = Nothing

        ' The loop expects at least eight tab pages and names them with the shared channel caption
        ' plus 1 to 8, giving captions such as "<caption> 1" through "<caption> 8".
        For i As Integer = 0 To 7
            TabControl.TabPages(i).Text = Landador.Testi.TestiComuni.Canale & " " & (i + 1).ToString
        Next

        ' The data source must be set before ModuloToCtl below, so that assigning SelectedValue
        ' can match an item in the list.
        Config.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate
        ModuloToCtl(m)
    End Sub

#End Region


#Region "PROPRIETA"

    <System.ComponentModel.Browsable(False), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As ZNET.AsyncOp
        Get
            ' In the designer this returns Nothing, so Config is never touched there. At run time
            ' every instance gets the same Config.OperazioniAsincrone object.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If

        End Get
    End Property

#End Region

#Region "METODI PUBBLICI"

    Public Sub CtlToModulo(ByVal m As ZNET.Moduli.Modulo) Implements ZNET.IctlModulo.CtlToModulo

        ' CType throws InvalidCastException if m is not a Z8AI, so this control can only be used
        ' with that module type.
        With CType(m, ZNET.Moduli.Z8AI)
            'trasferisco le proprietà dal control al modulo

            .BaudRate = cmbBaudRate.SelectedValue
            .IndirizzoReg = Integer.Parse(txtIndirizzoLetto.Text)
            ' The value is a Decimal, and Convert.ToInt32 rounds half to even, so 2.5 becomes 2
            ' and 3.5 becomes 4.
            .RitardoComunicazione = Convert.ToInt32(txtRitardoComunicazione.Value)

            ' Each channel sub-control receives the same module together with its own 1-based
            ' channel number, so it writes only that channel's settings.
            Me.CtlZ8AI1.CtlToModulo(CType(m, ZNET.Moduli.Z8AI), 1)
            Me.CtlZ8AI2.CtlToModulo(CType(m, ZNET.Moduli.Z8AI), 2)
            Me.CtlZ8AI3.CtlToModulo(CType(m, ZNET.Moduli.Z8AI), 3)
            Me.CtlZ8AI4.CtlToModulo(CType(m, ZNET.Moduli.Z8AI), 4)
            Me.CtlZ8AI5.CtlToModulo(CType(m, ZNET.Moduli.Z8AI), 5)
            Me.CtlZ8AI6.CtlToModulo(CType(m, ZNET.Moduli.Z8AI), 6)
            Me.CtlZ8AI7.CtlToModulo(CType(m, ZNET.Moduli.Z8AI), 7)
            Me.CtlZ8AI8.CtlToModulo(CType(m, ZNET.Moduli.Z8AI), 8)

        End With


    End Sub

    Public Sub ModuloToCtl(ByVal m As ZNET.Moduli.Modulo) Implements ZNET.IctlModulo.ModuloToCtl

        With CType(m, ZNET.Moduli.Z8AI)
            'trasferisco le proprietà dal modulo al control
            cmbBaudRate.SelectedValue = .BaudRate
            Config.SetNumericUpDownValue(txtIndirizzoLetto, .IndirizzoReg)

            Config.SetNumericUpDownValue(txtRitardoComunicazione, .RitardoComunicazione)

            Me.CtlZ8AI1.ModuloToCtl(CType(m, ZNET.Moduli.Z8AI), 1)
            Me.CtlZ8AI2.ModuloToCtl(CType(m, ZNET.Moduli.Z8AI), 2)
            Me.CtlZ8AI3.ModuloToCtl(CType(m, ZNET.Moduli.Z8AI), 3)
            Me.CtlZ8AI4.ModuloToCtl(CType(m, ZNET.Moduli.Z8AI), 4)
            Me.CtlZ8AI5.ModuloToCtl(CType(m, ZNET.Moduli.Z8AI), 5)
            Me.CtlZ8AI6.ModuloToCtl(CType(m, ZNET.Moduli.Z8AI), 6)
            Me.CtlZ8AI7.ModuloToCtl(CType(m, ZNET.Moduli.Z8AI), 7)
            Me.CtlZ8AI8.ModuloToCtl(CType(m, ZNET.Moduli.Z8AI), 8)

        End With
    End Sub

    ''' <summary>
    ''' Always True, so this control never reports invalid input to its container.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements ZNET.IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

#End Region


    ''' <summary>
    ''' Setting values programmatically in ModuloToCtl can also reach this handler, so loading a
    ''' module may raise TextChanged.
    ''' </summary>
    Private Sub modifica(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBaudRate.SelectedIndexChanged, txtIndirizzoLetto.ValueChanged, txtRitardoComunicazione.ValueChanged, CtlZ8AI1.TextChanged, CtlZ8AI2.TextChanged, CtlZ8AI3.TextChanged, CtlZ8AI4.TextChanged, CtlZ8AI5.TextChanged, CtlZ8AI6.TextChanged, CtlZ8AI7.TextChanged, CtlZ8AI8.TextChanged
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        ' A fresh module of the same kind is created to receive the configuration read from the
        ' device.
        Dim mnew As Moduli.Modulo = mModulo.GetNewModulo

        OpAsincrona.BeginReadConfigModulo(mModulo, mnew)
        ' ModuloResult is checked right after the call, and the controls are refreshed only when
        ' it is not Nothing.
        If OpAsincrona.ModuloResult IsNot Nothing Then ModuloToCtl(OpAsincrona.ModuloResult)

    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        Dim mnew As Moduli.Modulo = mModulo.GetNewModulo

        ' The new module is filled from the controls and sent alongside the current mModulo.
        CtlToModulo(mnew)

        OpAsincrona.BeginWriteConfigModulo(mModulo, mnew, 64, True)

    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click

        OpAsincrona.BeginReset(mModulo)
    End Sub

    Private Sub chkJack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkJack.CheckedChanged
        ' This writes the shared Config.IsJack flag, so the choice reaches everything that reads
        ' Config, not just this control.
        Config.IsJack = chkJack.Checked

    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Button images and localized captions are assigned at Load, after construction.
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload

        btnLeggiConfig.Text = ZNET.TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = ZNET.TestiNs.TestiLoc.frmModuli.InviaConfig

    End Sub
End Class
