' Edits the settings of a ZC24DO module: baud rate, register address, communication delay, parity,
' Modbus fail mode and timeout, and 24 safety output values. The constructor gathers the safety
' labels and checkboxes into lists, wires their change events, binds the baud-rate combo and loads
' the module into the controls. CtlToModulo and ModuloToCtl copy values between the controls and a
' ZC24DO. The buttons pass mModulo, plus a fresh module from GetNewModulo, to the asynchronous
' read, write and reset operations. Every edit goes through modifica, which raises TextChanged so
' the host can see the change.
Imports Landador.Extensions
Imports ZNET.Controlli
Imports System.Windows.Forms
Imports ZNET.TestiNs
Imports ZNET.Moduli
Imports Landador.Utils.ControlUtils
Namespace Moduli.Controlli
Public Class ctlZC24DO
    Inherits System.Windows.Forms.UserControl
    Implements IctlModulo

    Sub New(ByVal t As TWS, ByVal m As Global.ZNET.Moduli.Modulo, ByVal l As Landador.McLog.Log)
        MyBase.New()
        InitializeComponent()
        mLblCH = GetControlList(Of Label)(Me.gbSafetyValues, Me.lblUscita0)
        mChkSafety = GetControlList(Of CheckBoxONOFF)(Me.gbSafetyValues, Me.chkSafety0)
        mTws = t
        mLog = l
        mModulo = m

        Dim txt As String = Me.lblUscita0.Text
        For i As Integer = 0 To mLblCH.Count - 1
            ' VB applies + before &, so each label gets the original lblUscita0 text followed by i
            ' + 1. The first label ends in 1 and the 24th in 24.
            mLblCH(i).Text = txt & i + 1
            ' The safety checkboxes are not in modifica's Handles list, so they are wired here to
            ' report edits the same way.
            AddHandler mChkSafety(i).CheckedChanged, AddressOf modifica
        Next

        SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate3)
        ' The combo is editable only while the BloccoBaudrate option is False.
        cmbBaudRate.Enabled = mTws.Opzioni.BloccoBaudrate = False
        ' The handlers are already attached at this point, so values loaded here can raise
        ' modifica and TextChanged.
        ModuloToCtl(m)
    End Sub

#Region " IctlModulo "

    <System.ComponentModel.Browsable(False), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer this returns Nothing instead of touching OperazioniAsincrone.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return OperazioniAsincrone
            End If
        End Get
    End Property

    Public Sub CtlToModulo(ByVal m As Global.ZNET.Moduli.Modulo) Implements IctlModulo.CtlToModulo
        With CType(m, ZC24DO)
            .BaudRate = cmbBaudRate.SelectedValue
            ' Integer.Parse throws if the text is empty or not an integer.
            .IndirizzoReg = Integer.Parse(txtIndirizzoLetto.Text)
            .RitardoComunicazione = Decimal.ToInt32(txtRitardoComunicazione.Value)
            ' The radio buttons map to parity codes: rbNessuna gives 0, rbPari gives 1, and
            ' anything else (rbDispari) gives 2.
            If rbNessuna.Checked Then
                .Parity = 0 'msg107
            ElseIf rbPari.Checked Then
                .Parity = 1 'msg108
            Else
                .Parity = 2 'msg109
            End If
            .ErrorModeLoadSafety = chkLoadSafety.Checked
            .ModbusFailModeON = chkModbusFailModeON.Checked
            .ModbusFailTimeout = txtSafetyTimeout.Value
            ' Both loops assume that mChkSafety has at least 24 entries, one per ErrorModeValue
            ' index.
            For i As Integer = 0 To 23
                .ErrorModeValue(i) = mChkSafety(i).Checked
            Next
        End With

    End Sub

    Public Sub ModuloToCtl(ByVal m As Global.ZNET.Moduli.Modulo) Implements IctlModulo.ModuloToCtl
        With CType(m, ZC24DO)
            cmbBaudRate.SelectedValue = .BaudRate
            txtIndirizzoLetto.Text = .IndirizzoReg.ToString
            txtRitardoComunicazione.SetValue(.RitardoComunicazione)

            ' Any code other than 0 or 2 selects rbPari, so both 1 and an unexpected 5 show as
            ' rbPari.
            Select Case .Parity
                Case 0
                    rbNessuna.Checked = True
                Case 2
                    rbDispari.Checked = True
                Case Else
                    rbPari.Checked = True
            End Select

            chkLoadSafety.Checked = .ErrorModeLoadSafety
            chkModbusFailModeON.Checked = .ModbusFailModeON

            txtSafetyTimeout.SetValue(.ModbusFailTimeout)

            For i As Integer = 0 To 23
                mChkSafety(i).Checked = .ErrorModeValue(i)
            Next

        End With
    End Sub

    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Dim ok As Boolean = True
            'value limit are set by default
            Return ok
        End Get
    End Property
#End Region

    Private mTws As TWS
    Private mLog As Landador.McLog.Log

    Private mModulo As Global.ZNET.Moduli.Modulo

    ''' <summary>
    ''' Shows the validation icon and message next to an invalid RegExTextBox2.
    ''' </summary>
    Private mEP As New ErrorProvider(Me)

    Private mLblCH As List(Of Label)
    Private mChkSafety As List(Of CheckBoxONOFF)


    ''' <summary>
    ''' For a RegExTextBox2 sender, this sets or clears its error message. For every sender it
    ''' raises TextChanged as a single change notification.
    ''' </summary>
    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDispari.CheckedChanged, rbPari.CheckedChanged, rbNessuna.CheckedChanged, txtIndirizzoLetto.ValueChanged, cmbBaudRate.SelectedIndexChanged, txtRitardoComunicazione.ValueChanged, txtSafetyTimeout.ValueChanged, chkLoadSafety.CheckedChanged, chkModbusFailModeON.CheckedChanged
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            Dim txt As Landador.Controlli.RegExTextBox2 = DirectCast(sender, Landador.Controlli.RegExTextBox2)
            If txt.IsValid Then
                mEP.SetError(txt, String.Empty)
            Else
                mEP.SetError(txt, txt.GetErrorMessage)
            End If
        End If
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        ' The fresh module is the target of the read, while mModulo identifies the device being
        ' read.
        Dim m As Global.ZNET.Moduli.Modulo = mModulo.GetNewModulo
        OpAsincrona.BeginReadConfigModulo(mModulo, m)
        If Not OpAsincrona.ModuloResult Is Nothing Then ModuloToCtl(OpAsincrona.ModuloResult)
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        ' The edited values go into a new module, so this method leaves mModulo's own settings
        ' untouched.
        Dim m As Global.ZNET.Moduli.Modulo = mModulo.GetNewModulo
        CtlToModulo(m)
        OpAsincrona.BeginWriteConfigModulo(mModulo, m)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub

    Private Sub chkJack_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkJack.CheckedChanged
        ' This writes the shared Config.IsJack flag, not a setting of this module.
        Config.IsJack = Me.chkJack.Checked
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Button images and localized captions are set when the control loads.
        Me.btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        Me.btnInviaConfig.Image = Risorse.AppRes.Z_Upload
        Me.btnLeggiConfig.Text = TestiLoc.frmModuli.LeggiConfig
        Me.btnInviaConfig.Text = TestiLoc.frmModuli.InviaConfig

    End Sub
End Class
End Namespace
