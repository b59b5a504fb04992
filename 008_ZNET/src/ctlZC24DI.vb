' A user control for editing a ZC24DI module's settings: baud rate, register address,
' communication delay, parity, counter filtering and eight preset counters. ModuloToCtl copies a
' module into the controls, and CtlToModulo copies the controls back into a module. The two
' methods convert parity to and from the codes 0, 1 and 2, and the filter trackbar to and from 256
' minus its value. The buttons pass these modules to the shared asynchronous operations in Config,
' to read, write or reset the device.
Imports Landador.Extensions
Imports Landador.Utils
Imports ZNET.Controlli
Namespace Moduli.Controlli
Public Class ctlZC24DI
    Implements IctlModulo

#Region "Dichiarazioni"

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Global.ZNET.Moduli.Modulo
    Private mEP As New System.Windows.Forms.ErrorProvider(Me)
    Private mLblCH As List(Of Label)
    Private mTxtPreset As List(Of NumericUpDown)

#End Region

#Region "Costruzione"

    Public Sub New(ByVal t As TWS, ByVal m As Global.ZNET.Moduli.Modulo, ByVal l As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Both lists are indexed together in the loop below, so the group must hold as many preset
        ' boxes as labels. CtlToModulo and ModuloToCtl also assume at least eight of each.
        mLblCH = Landador.Utils.ControlUtils.GetControlList(Of Label)(gbIngressi, lblCH0)
        mTxtPreset = Landador.Utils.ControlUtils.GetControlList(Of NumericUpDown)(gbIngressi, txtIS0)

        mTws = t
        mLog = l
        mModulo = m

        ' The base caption is read once before the loop, so every label gets the same prefix plus
        ' its 1-based number: with caption "CH", the labels become CH1, CH2 and so on.
        Dim testoCH As String = lblCH0.Text
        For i As Integer = 0 To mLblCH.Count - 1
            mLblCH(i).Text = testoCH & CStr(i + 1)
            ' Raising the limit lets a preset hold any unsigned 32-bit counter value.
            mTxtPreset(i).Maximum = UInt32.MaxValue
        Next

        ControlUtils.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate3)
        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ModuloToCtl(m)
    End Sub

#End Region

#Region "Proprietà"

    'ritorna le operazioni asincrone
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer this returns Nothing, so the design surface never reaches Config.
            If Me.DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property

#End Region


#Region "Metodi"

    Public Sub CtlToModulo(ByVal m As Global.ZNET.Moduli.Modulo) Implements IctlModulo.CtlToModulo
        Dim mm As Global.ZNET.Moduli.ZC24DI = m

        mm.BaudRate = cmbBaudRate.SelectedValue
        mm.IndirizzoReg = Integer.Parse(txtIndirizzoLetto.Text)
        mm.RitardoComunicazione = txtRitardoComunicazione.Value
        ' The radio buttons map to parity codes: rbNessuna gives 0, rbPari gives 1, and anything
        ' else gives 2.
        If rbNessuna.Checked = True Then
            mm.Parity = 0
        ElseIf rbPari.Checked = True Then
            mm.Parity = 1
        Else
            mm.Parity = 2
        End If
        mm.FilteredCounter = rbFiltrati.Checked
        ' The trackbar is inverted: a value of 56 stores FilterNumber 200. ModuloToCtl subtracts
        ' from 256 again, so a round trip returns the same position.
        mm.FilterNumber = 256 - tbFiltro.Value


        For i As Integer = 0 To 7
            mm.PresetCounter(i) = mTxtPreset(i).Value
        Next
    End Sub

    Public Sub ModuloToCtl(ByVal m As Global.ZNET.Moduli.Modulo) Implements IctlModulo.ModuloToCtl
        Dim mm As Global.ZNET.Moduli.ZC24DI = m

        cmbBaudRate.SelectedValue = mm.BaudRate
        txtIndirizzoLetto.Text = mm.IndirizzoReg.ToString
        txtRitardoComunicazione.SetValue(mm.RitardoComunicazione)
        ' Any code other than 0 or 2 selects rbPari.
        Select Case mm.Parity
            Case 0
                rbNessuna.Checked = True
            Case 2
                rbDispari.Checked = True
            Case Else
                rbPari.Checked = True
        End Select

        rbFiltrati.Checked = mm.FilteredCounter
        ' Both radio buttons are set explicitly rather than relying on the other one clearing.
        rbVeloci.Checked = Not (mm.FilteredCounter)
        tbFiltro.Value = 256 - mm.FilterNumber
        ' GetFrequency gets the stored FilterNumber directly, and the label shows one decimal
        ' place.
        lblFrequency.Text = Global.ZNET.Moduli.ZC24DI.GetFrequency(mm.FilterNumber).ToString("0.0")
        For i As Integer = 0 To 7
            mTxtPreset(i).SetValue(mm.PresetCounter(i))
        Next

    End Sub
    ''' <summary>
    ''' Always True, so this control never blocks acceptance of its values.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' One handler serves every editable control. Only RegExTextBox2 senders get their error marker
    ''' updated. Raising TextChanged notifies the host of an edit, and this also happens while
    ''' ModuloToCtl fills the controls.
    ''' </summary>
    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIS0.ValueChanged, txtIS1.ValueChanged, txtIS2.ValueChanged, txtIS3.ValueChanged, txtIS4.ValueChanged, txtIS5.ValueChanged, txtIS6.ValueChanged, txtIS7.ValueChanged, txtIndirizzoLetto.ValueChanged, cmbBaudRate.SelectedIndexChanged, rbNessuna.CheckedChanged, rbPari.CheckedChanged, rbDispari.CheckedChanged, txtRitardoComunicazione.ValueChanged, tbFiltro.ValueChanged, rbFiltrati.CheckedChanged, rbVeloci.CheckedChanged
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            Dim txt As Landador.Controlli.RegExTextBox2 = sender
            If txt.IsValid Then
                mEP.SetError(txt, String.Empty)
            Else
                mEP.SetError(txt, txt.GetErrorMessage)
            End If
        End If
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

#End Region

#Region "Pulssanti"

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        Dim m As Global.ZNET.Moduli.Modulo = mModulo.GetNewModulo
        ' ModuloResult is checked right after the call. When it is Nothing, the controls keep
        ' their current values.
        OpAsincrona.BeginReadConfigModulo(mModulo, m)
        If OpAsincrona.ModuloResult IsNot Nothing Then
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        ' A fresh module is filled from the controls, so mModulo itself is only the target passed
        ' to the write operation.
        Dim m As Global.ZNET.Moduli.Modulo = mModulo.GetNewModulo
        CtlToModulo(m)
        OpAsincrona.BeginWriteConfigModulo(mModulo, m)
    End Sub

    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub

#End Region

    Private Sub chkJack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkJack.CheckedChanged
        ' This only toggles the shared Config.IsJack flag.
        Config.IsJack = chkJack.Checked
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload
        btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub


    Private Sub tbFiltro_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFiltro.ValueChanged
        ' The same 256-minus inversion as in CtlToModulo keeps the frequency label in step while
        ' the trackbar moves.
        lblFrequency.Text = Global.ZNET.Moduli.ZC24DI.GetFrequency(256 - tbFiltro.Value).ToString("0.0")
    End Sub
End Class
End Namespace
