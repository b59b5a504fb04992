' Provides an editor for the configuration of a four-channel Z4AI_1 module. The constructor
' collects the per-channel editors into lists and fills the combos, then loads the module with
' ModuloToCtl; CtlToModulo copies the editors back into a module. The read and send buttons pass a
' fresh module from GetNewModulo to Config.OperazioniAsincrone. Every edit raises TextChanged, so
' a host can listen to that one event to see that the configuration changed. Channel i always uses
' position i in each control list and register offset i from the matching NReg base.
Imports Landador.Extensions
Imports Landador.Utils
Imports ZNET.Controlli
Imports ZNET.Moduli
Imports ZNET.TestiNs
Imports ZNET.Risorse
Imports System.ComponentModel
Namespace Moduli.Controlli


Public Class ctlZ4AI_1
    Implements IctlModulo
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo

    ''' <summary>
    ''' Shows validation messages, but only for RegExTextBox2 senders handled in modifica.
    ''' </summary>
    Private mEP As New ErrorProvider(Me)
    ''' <summary>
    ''' Per-channel editor lists, indexed 0 to 3. cmbType_SelectedIndexChanged takes the index from
    ''' the last digit of a control name, so each list's order has to match the digits in the
    ''' control names.
    ''' </summary>
    Private mCmbFiltro As List(Of ComboBox)
    Private mCmbType As List(Of ComboBox)
    Private mTxtFS As List(Of NumericUpDown)
    Private mTxtIS As List(Of NumericUpDown)
    Private mLblFS As List(Of Label)
    Private mTxtFSN As List(Of NumericUpDown)
    Private mTxtISN As List(Of NumericUpDown)


    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)

        InitializeComponent()

        mCmbFiltro = Landador.Utils.ControlUtils.GetControlList(Of ComboBox)(Me.gbIngressi, cmbFiltro0)
        mCmbType = Landador.Utils.ControlUtils.GetControlList(Of ComboBox)(Me.gbIngressi, cmbType0)
        mTxtFS = Landador.Utils.ControlUtils.GetControlList(Of NumericUpDown)(Me.gbIngressi, txtFS0)
        mTxtIS = Landador.Utils.ControlUtils.GetControlList(Of NumericUpDown)(Me.gbIngressi, txtIS0)
        mLblFS = Landador.Utils.ControlUtils.GetControlList(Of Label)(Me.gbIngressi, lblFS0)
        mTxtFSN = Landador.Utils.ControlUtils.GetControlList(Of NumericUpDown)(Me.gbIngressi, txtFSN0)
        mTxtISN = Landador.Utils.ControlUtils.GetControlList(Of NumericUpDown)(Me.gbIngressi, txtISN0)

        mTws = t
        mLog = l
        mModulo = m

        ControlUtils.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)
        ControlUtils.SetDataSourceCombo(cmbSampleSpeed, Config.Tabelle.SampleSpeed)

        ' The filter combos get the values 0 to 6 so that SelectedIndex equals the stored filter
        ' value. In the type combos, index 0 is voltage and index 1 is current, which is the order
        ' cmbType_SelectedIndexChanged and InType depend on.
        For cx As Integer = 0 To 3
            For i As Integer = 0 To 6
                mCmbFiltro(cx).Items.Add(i)
            Next
            mCmbType(cx).Items.Add(TestiLoc.Common.Tensione)
            mCmbType(cx).Items.Add(TestiLoc.Common.Corrente)
        Next

        cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ' The combos must be filled before loading, or setting SelectedIndex would be out of
        ' range.
        ModuloToCtl(m)
    End Sub

    ''' <summary>
    ''' Aggiorna lo stato del modulo in base ai valori presenti nella UI
    ''' </summary>
    ''' <param name="m"></param>
    ''' <remarks></remarks>
    Public Sub CtlToModulo(ByVal m As ZNET.Moduli.Modulo) Implements ZNET.IctlModulo.CtlToModulo
        Dim ml As ZNET.Moduli.Z4AI_1 = CType(m, ZNET.Moduli.Z4AI_1)
        ml.NewMode = True

        ml.BaudRate = DirectCast(cmbBaudRate.SelectedValue, Integer)
        ' Integer.Parse throws if the text is not a plain integer.
        ml.IndirizzoReg = Integer.Parse(txtIndirizzoLetto.Text)
        ml.RitardoRisposta = chkRitardoRisposta.Checked
        ' Parity uses two flags. None gives ParityAttiva False. Odd gives ParityAttiva True and
        ' ParityDispari True. Even gives ParityAttiva True and ParityDispari False. ModuloToCtl
        ' reverses this mapping.
        ml.ParityAttiva = Not rbNessuna.Checked
        ml.ParityDispari = rbDispari.Checked

        ml.SampleSpeed = cmbSampleSpeed.SelectedIndex

        For i As Integer = 0 To 3
            ml.InType(i) = mCmbType(i).SelectedIndex
            ' Each channel's register is its NReg base plus i. Decimal.ToInt16 throws
            ' OverflowException outside the Int16 range; the ±10000 and 0–20000 limits set for IS
            ' and FS stay inside it.
            ml.Registri(Global.ZNET.Moduli.Z4AI_1.NReg.FSCALE1 + i).Valore = Decimal.ToInt16(mTxtFS(i).Value)
            ml.Registri(Global.ZNET.Moduli.Z4AI_1.NReg.ISCALE1 + i).Valore = Decimal.ToInt16(mTxtIS(i).Value)
            ml.Registri(Global.ZNET.Moduli.Z4AI_1.NReg.FST1 + i).Valore = Decimal.ToInt16(mTxtFSN(i).Value)
            ml.Registri(Global.ZNET.Moduli.Z4AI_1.NReg.IST1 + i).Valore = Decimal.ToInt16(mTxtISN(i).Value)
            ' Because the filter items are 0 to 6, the selected index is stored directly as the
            ' register value.
            ml.Registri(Global.ZNET.Moduli.Z4AI_1.NReg.INFILT1 + i).Valore = CShort(mCmbFiltro(i).SelectedIndex)
        Next

    End Sub

    ''' <summary>
    ''' Aggiorna la UI con lo stato del modulo
    ''' </summary>
    ''' <param name="m"></param>
    ''' <remarks></remarks>
    Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl

        Dim ml As ZNET.Moduli.Z4AI_1 = CType(m, ZNET.Moduli.Z4AI_1)

        cmbBaudRate.SelectedValue = ml.BaudRate
        txtIndirizzoLetto.Text = ml.IndirizzoReg.ToString()
        chkRitardoRisposta.Checked = ml.RitardoRisposta
        ' Exactly one parity radio button is checked, so its CheckedChanged clears the other two.
        If ml.ParityAttiva Then
            If ml.ParityDispari Then
                rbDispari.Checked = True
            Else
                rbPari.Checked = True
            End If
        Else
            rbNessuna.Checked = True
        End If

        cmbSampleSpeed.SelectedIndex = ml.SampleSpeed

        For i As Integer = 0 To 3
            ' The type is set before the scale values on purpose. Changing it fires
            ' cmbType_SelectedIndexChanged, which overwrites IS, FS, ISN and FSN with defaults;
            ' the lines that follow then restore the module's values.
            mCmbType(i).SelectedIndex = ml.InType(i)
            ' A register value outside 0 to 6 makes this assignment throw
            ' ArgumentOutOfRangeException.
            mCmbFiltro(i).SelectedIndex = ml.Registri(Global.ZNET.Moduli.Z4AI_1.NReg.INFILT1 + i).Valore
            mTxtFS(i).SetValue(ml.Registri(Global.ZNET.Moduli.Z4AI_1.NReg.FSCALE1 + i).Valore)
            mTxtIS(i).SetValue(ml.Registri(Global.ZNET.Moduli.Z4AI_1.NReg.ISCALE1 + i).Valore)
            mTxtFSN(i).SetValue(ml.Registri(Global.ZNET.Moduli.Z4AI_1.NReg.FST1 + i).Valore)
            mTxtISN(i).SetValue(ml.Registri(Global.ZNET.Moduli.Z4AI_1.NReg.IST1 + i).Valore)
        Next

    End Sub

    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles rbNessuna.CheckedChanged, rbDispari.CheckedChanged, rbPari.CheckedChanged, _
        txtFS0.ValueChanged, txtFS1.ValueChanged, txtFS2.ValueChanged, txtFS3.ValueChanged, _
        txtIS0.ValueChanged, txtIS1.ValueChanged, txtIS2.ValueChanged, txtIS3.ValueChanged, _
        txtFSN0.ValueChanged, txtFSN1.ValueChanged, txtFSN2.ValueChanged, txtFSN3.ValueChanged, _
        txtISN0.ValueChanged, txtISN1.ValueChanged, txtISN2.ValueChanged, txtISN3.ValueChanged, _
        cmbBaudRate.SelectedIndexChanged, cmbFiltro0.SelectedIndexChanged, _
        cmbFiltro1.SelectedIndexChanged, cmbFiltro2.SelectedIndexChanged, cmbFiltro3.SelectedIndexChanged, _
        cmbType0.SelectedIndexChanged, cmbType1.SelectedIndexChanged, cmbType2.SelectedIndexChanged, cmbType3.SelectedIndexChanged, _
        cmbSampleSpeed.SelectedIndexChanged, txtIndirizzoLetto.ValueChanged, chkRitardoRisposta.CheckedChanged

        ' Only a RegExTextBox2 sender gets an error mark, and the mark is cleared again once the
        ' text is valid.
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            Dim txt As Landador.Controlli.RegExTextBox2 = DirectCast(sender, Landador.Controlli.RegExTextBox2)
            If txt.IsValid Then
                mEP.SetError(txt, String.Empty)
            Else
                mEP.SetError(txt, txt.GetErrorMessage())
            End If
        End If

        ' TextChanged serves as a generic "modified" signal for every editor listed in Handles.
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    <Browsable(False)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In design mode this returns Nothing, so the designer never reaches Config.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If

        End Get
    End Property

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        Dim ml As Modulo = mModulo.GetNewModulo()
        ' The result is checked right after the Begin call, and the UI is updated only if
        ' ModuloResult is already set at that point.
        OpAsincrona.BeginReadConfigModulo(mModulo, ml)
        If (OpAsincrona.ModuloResult IsNot Nothing) Then
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        ' The UI values go into a fresh module, while mModulo is passed as the target. mModulo's
        ' own fields are not changed here.
        Dim m As Modulo = mModulo.GetNewModulo
        CtlToModulo(m)
        Me.OpAsincrona.BeginWriteConfigModulo(mModulo, m)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnReset.Click
        Me.OpAsincrona.BeginReset(mModulo)
    End Sub

    Private Sub cmbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbType0.SelectedIndexChanged, cmbType1.SelectedIndexChanged, cmbType2.SelectedIndexChanged, cmbType3.SelectedIndexChanged
        Dim indexString As String = (DirectCast(sender, ComboBox).Name)
        ' Takes the channel from the last character of the name. For example, cmbType2 gives index
        ' 2. A name that does not end in a digit makes CInt throw.
        Dim index As Integer = CInt(indexString.Substring(indexString.Length - 1))

        ' Index 0 (voltage) allows -10000 to 10000 mV, with IS defaulting to 0 and FS to 10000.
        ' Any other index, including -1, allows 0 to 20000 µA, with IS defaulting to 4000 and FS
        ' to 20000. In both cases ISN resets to 0 and FSN to 10000. For example, picking current
        ' on cmbType1 sets txtIS1 to 4000 and txtFS1 to 20000.
        Select Case DirectCast(sender, ComboBox).SelectedIndex
            Case 0
                mTxtIS(index).Minimum = -10000D
                mTxtIS(index).Maximum = 10000D
                mTxtFS(index).Minimum = -10000D
                mTxtFS(index).Maximum = 10000D
                mLblFS(index).Text = "mV"

                mTxtIS(index).SetValue(0)
                mTxtFS(index).SetValue(10000)

                mTxtISN(index).SetValue(0)
                mTxtFSN(index).SetValue(10000)

            Case Else
                mTxtIS(index).Minimum = 0D
                mTxtIS(index).Maximum = 20000D
                mTxtFS(index).Minimum = 0D
                mTxtFS(index).Maximum = 20000D
                mLblFS(index).Text = ("µA")

                mTxtIS(index).SetValue(4000)
                mTxtFS(index).SetValue(20000)

                mTxtISN(index).SetValue(0)
                mTxtFSN(index).SetValue(10000)
        End Select

        ' modifica also handles these events, so one type change raises TextChanged twice.
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub chkJack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkJack.CheckedChanged
        ' Writes the shared Config.IsJack setting directly rather than storing it in the module.
        Config.IsJack = Me.chkJack.Checked
    End Sub

    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The images and localized captions are assigned at load time, overriding whatever the
        ' designer set.
        btnLeggiConfig.Image = AppRes.Z_Download
        btnInviaConfig.Image = AppRes.Z_Upload
        btnLeggiConfig.Text = TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiLoc.frmModuli.InviaConfig

    End Sub
End Class
End Namespace
