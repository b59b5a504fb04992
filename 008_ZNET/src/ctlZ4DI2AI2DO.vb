' Edits the settings of one module in a form: two serial channels (baud rate, register address,
' parity, stop bits), two analog inputs (type, raw and engineering scales, filter, sample time), a
' digital input type with four filters, and output fail-safe behaviour. The constructor fills the
' comboboxes and then loads the module through ModuloToCtl, and CtlToModulo writes the control
' values back into a module object. Every user edit raises TextChanged so the host can see a
' change. The buttons read, write or reset the device through the shared asynchronous operations
' object.
Imports ZNET.DS
Imports ZNET.Moduli
Imports ZNET.DS.TabelleDS
Imports System.ComponentModel

Public Class ctlZ4DI2AI2DO
    Implements IctlModulo

    ''' <summary>
    ''' References handed in by the constructor; mModulo is the module shown, and it also serves as
    ''' the target of the read, write and reset buttons.
    ''' </summary>
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Moduli.Modulo
    ''' <summary>
    ''' Each baud rate combo gets its own copy of the shared table, so the two comboboxes never work
    ''' on the same table instance.
    ''' </summary>
    Private mBaudrateDT1 As TabelleDS.BaudrateDataTable
    Private mBaudrateDT2 As TabelleDS.BaudrateDataTable
    ''' <summary>
    ''' Separate copies of the analog input type list for each channel, kept for the same reason as
    ''' the baud rate tables.
    ''' </summary>
    Private mTypeAI1 As DataTable
    Private mTypeAI2 As DataTable

    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As Landador.McLog.Log)

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        mTws = t
        mLog = l
        mModulo = m

        mBaudrateDT1 = Config.Tabelle.Baudrate.Copy()
        mBaudrateDT2 = Config.Tabelle.Baudrate.Copy()
        Config.CaricaCombo(cmbBaudRate1, mBaudrateDT1)
        Config.CaricaCombo(cmbBaudRate2, mBaudrateDT2)

        mTypeAI1 = Config.TabLingua.Z204_OutSet.Copy()
        mTypeAI2 = Config.TabLingua.Z204_OutSet.Copy()
        Config.SetDataSourceCombo(cmbTypeAIN1, mTypeAI1)
        Config.SetDataSourceCombo(cmbTypeAIN2, mTypeAI2)
        ' The item order is the stored value: NPN is index 0 and PNP is index 1 in TypeDin.
        cmbTypeDI.Items.Add("NPN")
        cmbTypeDI.Items.Add("PNP")
        ' StopBits1 and StopBits2 store the index, so "1" is 0 and "2" is 1.
        cmbStopBit1.Items.Add("1")
        cmbStopBit1.Items.Add("2")
        cmbStopBit2.Items.Add("1")
        cmbStopBit2.Items.Add("2")


        ' The item order gives DoutFailValue: the NonEccitata text is 0 and the Eccitata text is
        ' 1.
        cmbFailValue1.Items.Add(TestiNs.TestiLoc.Moduli.NonEccitata)
        cmbFailValue1.Items.Add(TestiNs.TestiLoc.Moduli.Eccitata)
        cmbFailValue2.Items.Add(TestiNs.TestiLoc.Moduli.NonEccitata)
        cmbFailValue2.Items.Add(TestiNs.TestiLoc.Moduli.Eccitata)

        ' The option locks only the first baud rate; cmbBaudRate2 stays editable.
        cmbBaudRate1.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ' This must run last, because selecting by item or by index needs the combo lists filled
        ' above.
        ModuloToCtl(m)
    End Sub

    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer there is no runtime configuration, so the property returns Nothing
            ' and leaves Config untouched.
            If DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

    Public Sub CtlToModulo(ByVal m As Moduli.Modulo) Implements IctlModulo.CtlToModulo

        ' The cast throws InvalidCastException if the module is not a Z4DI2AI2DO.
        With CType(m, Z4DI2AI2DO)

            ' dati principali
            .BaudRate = CType(cmbBaudRate1.SelectedItem, Integer)
            ' Reads the displayed text, so the value is parsed as the user sees it rather than
            ' taken from Value.
            .IndirizzoReg = Integer.Parse(txtIndirizzoLetto1.Text)
            ' Parity is 0 for rbNessuna1 and 1 for rbPari1. Any other state gives 2, including
            ' when no button is checked.
            If rbNessuna1.Checked Then
                .Parità = 0
            ElseIf rbPari1.Checked Then
                .Parità = 1
            Else
                .Parità = 2
            End If

            .BaudRate2 = CType(cmbBaudRate2.SelectedItem, Integer)
            .IndirizzoReg2 = Integer.Parse(txtIndirizzoLetto2.Text)
            If rbNessuna2.Checked Then
                .Parità2 = 0
            ElseIf rbPari2.Checked Then
                .Parità2 = 1
            Else
                .Parità2 = 2
            End If

            .StopBits1 = cmbStopBit1.SelectedIndex
            .StopBits2 = cmbStopBit2.SelectedIndex
            ' tempo campionamento
            .AinInputSpeed = Decimal.ToUInt16(txtTempoCampionamento.Value)

            ' tipo 
            .TypeAin1 = cmbTypeAIN1.SelectedIndex
            .TypeAin2 = cmbTypeAIN2.SelectedIndex
            .ScaleStartAin1 = Decimal.ToInt16(txtIS1.Value)
            .ScaleStartAin2 = Decimal.ToInt16(txtIS2.Value)
            .ScaleStopAin1 = Decimal.ToInt16(txtFS1.Value)
            .ScaleStopAin2 = Decimal.ToInt16(txtFS2.Value)

            ' scale ingegneristiche
            .EngScaleStartAin1 = Decimal.ToInt16(txtIS1Ing.Value)
            .EngScaleStartAin2 = Decimal.ToInt16(txtIS2Ing.Value)
            .EngScaleStopAin1 = Decimal.ToInt16(txtFS1Ing.Value)
            .EngScaleStopAin2 = Decimal.ToInt16(txtFS2Ing.Value)

            ' filter
            .FilterAin1 = Decimal.ToUInt16(txtFilterAI1.Value)
            .FilterAin2 = Decimal.ToUInt16(txtFilterAI2.Value)


            .TypeDin = cmbTypeDI.SelectedIndex

            ' filter
            .FilterDin(0) = Decimal.ToUInt16(txtFilterDI1.Value)
            .FilterDin(1) = Decimal.ToUInt16(txtFilterDI2.Value)
            .FilterDin(2) = Decimal.ToUInt16(txtFilterDI3.Value)
            .FilterDin(3) = Decimal.ToUInt16(txtFilterDI4.Value)

            '--------------------------------
            ' configuri dout 
            '--------------------------------

            If chkDoutFailMode.Checked Then
                .DoutFailMode = 1
            Else
                .DoutFailMode = 0
            End If

            .DoutFailTimeout = Decimal.ToUInt16(txtFailTimeout.Value)
            .DoutFailValue1 = cmbFailValue1.SelectedIndex
            .DoutFailValue2 = cmbFailValue2.SelectedIndex

        End With


    End Sub

    Public Sub ModuloToCtl(ByVal m As Moduli.Modulo) Implements IctlModulo.ModuloToCtl
        With CType(m, Z4DI2AI2DO)

            cmbBaudRate1.SelectedItem = .BaudRate.ToString()
            Config.SetNumericUpDownValue(txtIndirizzoLetto1, .IndirizzoReg)

            ' parita 
            Select Case .Parità
                Case 0
                    rbNessuna1.Checked = True
                Case 1
                    rbPari1.Checked = True
                Case 2
                    rbDispari1.Checked = True
            End Select
            '
            cmbBaudRate2.SelectedItem = .BaudRate2.ToString()
            Config.SetNumericUpDownValue(txtIndirizzoLetto2, .IndirizzoReg2)

            ' parita 
            Select Case .Parità2
                Case 0
                    rbNessuna2.Checked = True
                Case 1
                    rbPari2.Checked = True
                Case 2
                    rbDispari2.Checked = True
            End Select

            ' ComboBox throws ArgumentOutOfRangeException for an index below -1 or at or above the
            ' item count, so only 0 or 1 load here.
            cmbStopBit1.SelectedIndex = .StopBits1
            cmbStopBit2.SelectedIndex = .StopBits2
            ' tempo campionamento
            Config.SetNumericUpDownValue(txtTempoCampionamento, CInt(.AinInputSpeed))
            ' type
            cmbTypeAIN1.SelectedIndex = .TypeAin1
            cmbTypeAIN2.SelectedIndex = .TypeAin2

            ' scale strutarali 
            Config.SetNumericUpDownValue(txtIS1, CInt(.ScaleStartAin1))
            Config.SetNumericUpDownValue(txtIS2, CInt(.ScaleStartAin2))
            Config.SetNumericUpDownValue(txtFS1, CInt(.ScaleStopAin1))
            Config.SetNumericUpDownValue(txtFS2, CInt(.ScaleStopAin2))

            ' scala ingegneristica
            Config.SetNumericUpDownValue(txtIS1Ing, CInt(.EngScaleStartAin1))
            Config.SetNumericUpDownValue(txtIS2Ing, CInt(.EngScaleStartAin2))
            Config.SetNumericUpDownValue(txtFS1Ing, CInt(.EngScaleStopAin1))
            Config.SetNumericUpDownValue(txtFS2Ing, CInt(.EngScaleStopAin2))

            Config.SetNumericUpDownValue(txtFilterAI1, CInt(.FilterAin1))
            Config.SetNumericUpDownValue(txtFilterAI2, CInt(.FilterAin2))

            ' type
            cmbTypeDI.SelectedIndex = .TypeDin
            Config.SetNumericUpDownValue(txtFilterDI1, CInt(.FilterDin(0)))
            Config.SetNumericUpDownValue(txtFilterDI2, CInt(.FilterDin(1)))
            Config.SetNumericUpDownValue(txtFilterDI3, CInt(.FilterDin(2)))
            Config.SetNumericUpDownValue(txtFilterDI4, CInt(.FilterDin(3)))

            '-----------------------------------------------------
            ' fail : impostazione controlli 
            '-----------------------------------------------------

            chkDoutFailMode.Checked = (.DoutFailMode <> 0)

            Config.SetNumericUpDownValue(txtFailTimeout, CInt(.DoutFailTimeout))
            cmbFailValue1.SelectedIndex = .DoutFailValue1
            cmbFailValue2.SelectedIndex = .DoutFailValue2

        End With

    End Sub

    ''' <summary>
    ''' No check is done here; the control reports itself valid in every state.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' One handler for most editors. It turns any value change into TextChanged on the control. The
    ''' analog type combos and the fail mode checkbox have their own handlers that raise it too.
    ''' </summary>
    Private Sub modifica(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
     txtIS2.ValueChanged, _
     txtIndirizzoLetto2.ValueChanged, _
     txtIS1.ValueChanged, _
     txtIndirizzoLetto1.ValueChanged, _
     cmbBaudRate2.SelectedIndexChanged, _
     cmbBaudRate1.SelectedIndexChanged, _
     rbPari2.CheckedChanged, _
     rbPari1.CheckedChanged, _
     rbNessuna2.CheckedChanged, _
     rbNessuna1.CheckedChanged, _
     rbDispari2.CheckedChanged, _
     rbDispari1.CheckedChanged, _
     txtFilterAI2.ValueChanged, _
     txtFS1Ing.ValueChanged, _
     txtIS1Ing.ValueChanged, _
     txtFS2Ing.ValueChanged, _
     txtIS2Ing.ValueChanged, _
     txtFS1.ValueChanged, _
     txtFS2.ValueChanged, _
     cmbTypeDI.SelectedIndexChanged, _
     txtFailTimeout.ValueChanged, _
     txtFilterDI1.ValueChanged, _
     txtFilterDI2.ValueChanged, _
     txtFilterDI3.ValueChanged, _
     txtFilterDI4.ValueChanged, _
     cmbFailValue1.SelectedIndexChanged, _
     cmbFailValue2.SelectedIndexChanged, _
     cmbStopBit1.SelectedIndexChanged, _
     cmbStopBit2.SelectedIndexChanged, _
     txtTempoCampionamento.ValueChanged, _
     txtFilterAI1.ValueChanged
        OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Chooses the range for analog input 1 from its type. For example, index 0 gives 0 to 20000 in
    ''' μA and index 1 gives 0 to 30000 in mV. Any other index keeps the previous maximum. Start and
    ''' full scale share the range, start goes to the minimum and full scale to the maximum, and the
    ''' engineering scale is copied from them, so index 0 sets IS 0, FS 20000, IS Ing 0 and FS Ing
    ''' 20000.
    ''' </summary>
    Private Sub cmbTypeAIN1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTypeAIN1.SelectedIndexChanged

        Select Case cmbTypeAIN1.SelectedIndex
            Case 0
                ' corrente
                txtIS1.Maximum = CType(20000, Decimal)
                lblUdmIS1.Text = "μA"

            Case 1
                ' volta e 
                txtIS1.Maximum = CType(30000, Decimal)
                lblUdmIS1.Text = "mV"

        End Select
        txtIS1.Minimum = System.Decimal.Zero
        ' The maximum is set before the values below, so the new full-scale value is not clamped
        ' to the old range.
        txtFS1.Maximum = txtIS1.Maximum
        txtFS1.Minimum = txtIS1.Minimum
        lblUdmFS1.Text = lblUdmIS1.Text
        txtIS1.Value = txtIS1.Minimum
        txtFS1.Value = txtFS1.Maximum
        ' commenti per: aggiornare srale ing a modificare manualmente 
        txtIS1Ing.Value = txtIS1.Minimum
        txtFS1Ing.Value = txtFS1.Maximum

        Me.OnTextChanged(System.EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Same logic as for analog input 1, using the second channel's controls.
    ''' </summary>
    Private Sub cmbTypeAIN2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTypeAIN2.SelectedIndexChanged

        Select Case cmbTypeAIN2.SelectedIndex
            Case 0
                ' corrente
                txtIS2.Maximum = CType(20000, Decimal)
                lblUdmIS2.Text = "μA"
            Case 1
                ' volta e 
                txtIS2.Maximum = CType(30000, Decimal)
                lblUdmIS2.Text = "mV"
        End Select
        txtIS2.Minimum = System.Decimal.Zero
        txtFS2.Maximum = txtIS2.Maximum
        txtFS2.Minimum = txtIS2.Minimum
        lblUdmFS2.Text = lblUdmIS2.Text
        txtIS2.Value = txtIS2.Minimum
        txtFS2.Value = txtFS2.Maximum
        ' commenti per: aggiornare scale ing a modificare manualmente 
        txtIS2Ing.Value = txtIS2.Minimum
        txtFS2Ing.Value = txtFS2.Maximum
        Me.OnTextChanged(System.EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Fail timeout and fail values can be edited only while fail mode is checked.
    ''' </summary>
    Private Sub chkDoutFailMode_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDoutFailMode.CheckedChanged
        cmbFailValue1.Enabled = chkDoutFailMode.Checked
        cmbFailValue2.Enabled = chkDoutFailMode.Checked
        txtFailTimeout.Enabled = chkDoutFailMode.Checked
        Me.OnTextChanged(System.EventArgs.Empty)
    End Sub


    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        ' A blank module of the same kind receives the read result.
        Dim t As Modulo = mModulo.GetNewModulo()
        OpAsincrona.BeginReadConfigModulo(mModulo, t)
        ' ModuloResult is checked as soon as the call returns, and the controls are updated only
        ' if a result is there at that moment.
        If Not OpAsincrona.ModuloResult Is Nothing Then ModuloToCtl(OpAsincrona.ModuloResult)
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        ' The control values go into a new module, so mModulo itself is not changed by the write
        ' request.
        Dim t As Modulo = mModulo.GetNewModulo()
        CtlToModulo(t)
        OpAsincrona.BeginWriteConfigModulo(mModulo, t, 64, True)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub

    ''' <summary>
    ''' Button images and localized captions are set at load time, not in the designer.
    ''' </summary>
    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload
        btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub

End Class
