' A Windows Forms control that edits the configuration of a T201DCHxxxM module. ModuloToCtl copies
' the module's fields into the editors and CtlToModulo copies them back, with the same encodings
' in both directions. The constructor fills the lists before it calls ModuloToCtl, so that
' selecting by value or index finds entries. Every edit raises TextChanged as the control's single
' change notification. The buttons read into a new module, write a new module filled from the
' editors, or reset, all through the shared asynchronous operations object and the module held in
' mModulo.
Imports Landador.Extensions

Namespace Moduli.Controlli
Public Class ctlT201DCHxxxM
    Implements IctlModulo

#Region "Attributi"

    ''' <summary>
    ''' The options decide whether the baud rate can be changed; mModulo is the module that the
    ''' buttons read, write and reset.
    ''' </summary>
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo

#End Region

#Region "Costruttori"

    Public Sub New(t As TWS, m As Modulo, l As Landador.McLog.Log)
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Me.txtIndirizzoLetto.Maximum = 250

        mTws = t
        mLog = l
        mModulo = m

        'caricamento delle tabelle
        With Me.cmbFilter.Items
            ' The order fixes the encoding: Filter is stored as SelectedIndex, so 0 is Basso and 1
            ' is Alto.
            .Add(TestiNs.TestiLoc.Common.Basso)
            .Add(TestiNs.TestiLoc.Common.Alto)
        End With
        Landador.Utils.ControlUtils.SetDataSourceCombo(Me.cmbBaudRate, Config.Tabelle.Baudrate)
        Landador.Utils.ControlUtils.SetDataSourceCombo(Me.cmbMode, Config.TabLingua.T201_Modo)
        Landador.Utils.ControlUtils.SetDataSourceCombo(Me.cmbModello, Config.Tabelle.T201_Modello)

        ' When BloccoBaudrate is set the list is disabled, but CtlToModulo still reads its
        ' selection, so the loaded baud rate is written back unchanged.
        Me.cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        Me.ModuloToCtl(m)
    End Sub

#End Region

#Region "Metodi privati"

    <System.ComponentModel.Browsable(False)>
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer this returns Nothing, so design-time code never touches the
            ' configuration.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

    Private Sub setVersion(m As Modulo)

        ' The value -1 means unknown and shows as an empty label. TextChanged is raised only when
        ' the text really differs: firmware 12 over a label already showing "12" raises nothing.
        If (m.FirmwareVersion = -1) Then
            lblVerFW.Text = String.Empty
        Else
            If lblVerFW.Text <> m.FirmwareVersion.ToString() Then
                lblVerFW.Text = m.FirmwareVersion.ToString
                Me.OnTextChanged(EventArgs.Empty)
            End If
        End If

        If (m.HardwareVersion = -1) Then
            lblVerHW.Text = String.Empty
        Else
            If lblVerHW.Text <> m.HardwareVersion.ToString() Then
                lblVerHW.Text = m.HardwareVersion.ToString
                Me.OnTextChanged(EventArgs.Empty)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This is the inverse of setVersion. Empty or non-numeric text gives -1, and negative numbers
    ''' are clamped, so "-5" gives 0 and "7" gives 7.
    ''' </summary>
    Private Function getVersionFromString(versionStr As String) As Integer
        If versionStr.IsNotEmptyOrWhiteSpace Then
            Dim x As Integer

            If Integer.TryParse(versionStr, x) Then
                If (x < 0) Then
                    x = 0
                End If
                Return x
            End If
        End If

        Return -1
    End Function
#End Region

#Region "Metodi Pubblici"

    Private Sub getVersion(m As Modulo)
        m.HardwareVersion = getVersionFromString(lblVerHW.Text)
        m.FirmwareVersion = getVersionFromString(lblVerFW.Text)
    End Sub

    Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo
        Dim mm As T201DCHxxxM = CType(m, T201DCHxxxM)
        getVersion(mm)

        mm.BaudRate = CInt(Me.cmbBaudRate.SelectedValue)
        mm.IndirizzoReg = Me.txtIndirizzoLetto.IntegerValue
        ' Parity is encoded as 0 none, 1 even and 2 odd, and any state with neither of the first
        ' two checked yields 2.
        If rbNessuna.Checked Then
            mm.Parity = 0
        ElseIf rbPari.Checked Then
            mm.Parity = 1
        Else
            mm.Parity = 2
        End If

        mm.Model = CUShort(Me.cmbModello.SelectedIndex)
        mm.TrueRMS_Bipolar = Me.cmbMode.SelectedIndex
        mm.Filter = Me.cmbFilter.SelectedIndex

        mm.InputScaleBegin = Me.txtInputScaleBegin.SingleValue
        mm.InputScaleEnd = Me.txtInputScaleEnd.SingleValue
        mm.OutputScaleBegin = Me.txtOutputScaleBegin.SingleValue
        mm.OutputScaleEnd = Me.txtOutputScaleEnd.SingleValue
    End Sub

    Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl
        Dim mm As T201DCHxxxM = CType(m, T201DCHxxxM)
        setVersion(mm)

        Me.cmbBaudRate.SelectedValue = mm.BaudRate
        Me.txtIndirizzoLetto.SetValue(mm.IndirizzoReg)
        ' Values outside 0 to 2 leave the radio buttons as they were.
        Select Case mm.Parity
            Case 0
                rbNessuna.Checked = True
            Case 1
                rbPari.Checked = True
            Case 2
                rbDispari.Checked = True
        End Select

        ' When the index changes, cmbModello_SelectedIndexChanged sets the input scale maxima
        ' before the scale values below are applied.
        Me.cmbModello.SelectedIndex = mm.Model
        Me.cmbMode.SelectedIndex = mm.TrueRMS_Bipolar
        Me.cmbFilter.SelectedIndex = mm.Filter

        Me.txtInputScaleBegin.SetValue(mm.InputScaleBegin)
        Me.txtInputScaleEnd.SetValue(mm.InputScaleEnd)
        Me.txtOutputScaleBegin.SetValue(mm.OutputScaleBegin)
        Me.txtOutputScaleEnd.SetValue(mm.OutputScaleEnd)
    End Sub

    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Every editor funnels into OnTextChanged. cmbModello is not listed because its own handler
    ''' raises the event.
    ''' </summary>
    Private Sub modifica(sender As Object, e As System.EventArgs) Handles txtInputScaleEnd.ValueChanged, txtInputScaleBegin.ValueChanged, cmbMode.SelectedIndexChanged, cmbFilter.SelectedIndexChanged, txtOutputScaleEnd.ValueChanged, txtOutputScaleBegin.ValueChanged, txtIndirizzoLetto.ValueChanged, cmbBaudRate.SelectedIndexChanged, rbDispari.CheckedChanged, rbNessuna.CheckedChanged, rbPari.CheckedChanged
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub cmbModello_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbModello.SelectedIndexChanged
        Dim max As Decimal

        ' Index 1 gives 100, index 2 or 3 gives 300, index 4 gives 600, and index 0 or any other
        ' gives 50. Only the input scale editors are limited.
        Select Case cmbModello.SelectedIndex
            Case 1 '100A
                max = 100
            Case 2, 3 '300A
                max = 300
            Case 4
                max = 600
            Case Else
                max = 50
        End Select

        Me.txtInputScaleBegin.Maximum = max
        Me.txtInputScaleEnd.Maximum = max
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        ' The configuration is read from mModulo into a new module, and the editors are refreshed
        ' only when a result is available.
        Dim m As Modulo = mModulo.GetNewModulo()
        Me.OpAsincrona.BeginReadConfigModulo(mModulo, m)
        If Me.OpAsincrona.ModuloResult IsNot Nothing Then
            ' PER POTER LEGGERE VERSIONE FRIMWARE AL PRIMO COLLEGAMENTO
            m.HardwareVersion = mModulo.HardwareVersion
            m.FirmwareVersion = m.Registri.Item(1).Valore
            Me.ModuloToCtl(Me.OpAsincrona.ModuloResult)
        End If
    End Sub

    Private Sub btnInviaConfig_Click(sender As System.Object, e As System.EventArgs) Handles btnInviaConfig.Click
        ' The editors fill a new module, so the values are sent without changing mModulo here.
        Dim m As Modulo = mModulo.GetNewModulo()
        Me.CtlToModulo(m)
        Me.OpAsincrona.BeginWriteConfigModulo(mModulo, m)
    End Sub

    Private Sub btnReset_Click(sender As System.Object, e As System.EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub

#Region "Form"

    Private Sub ctl_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Images and localized captions are set on load, while the lists are filled in the
        ' constructor.
        Me.btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        Me.btnInviaConfig.Image = Risorse.AppRes.Z_Upload

        Me.btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        Me.btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub

#End Region

End Class
End Namespace
