' A WinForms control edits the settings of a Z203 module. The constructor fills the combos and
' then loads the passed module into the controls. CtlToModulo and ModuloToCtl copy fields between
' the controls and a Z203 object. The buttons hand module copies to the shared
' Config.OperazioniAsincrona object to read, write or reset the device. Edits to most controls
' raise TextChanged, so a host can detect unsaved changes.
Imports Landador.Utils
Imports Landador.Extensions

Namespace Moduli.Controlli
Public Class ctlZ203
    Inherits UserControl
    Implements IctlModulo

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)

        InitializeComponent()

        txtIndirizzoLetto.Maximum = 250

        mTws = t
        mLog = l
        mModulo = m

        ' Item order matters: index 0 is Si and index 1 is No, and both cmbTA_SelectedIndexChanged
        ' and ModuloToCtl rely on it.
        Dim ter() As String = {Landador.Testi.TestiComuni.Si, Landador.Testi.TestiComuni.No}
        For i As Integer = 0 To ter.Length - 1
            cmbTA.Items.Add(ter(i))
        Next


        ControlUtils.SetDataSourceCombo(cmbBaudRate, Config.Tabelle.Baudrate)
        ControlUtils.SetDataSourceCombo(cmbUscitaRitrasmessa, Config.TabLingua.Z203_GrandezzaRitrasmessa)
        ControlUtils.SetDataSourceCombo(cmbTipoSegnale, Config.TabLingua.Z203_TipoSegnale)

        ' When the BloccoBaudrate option is set, the baud rate cannot be changed by the user.
        Me.cmbBaudRate.Enabled = Not mTws.Opzioni.BloccoBaudrate

        ' This runs last so that the combos already have their data sources when their selections
        ' are assigned.
        ModuloToCtl(m)

    End Sub

    <ComponentModel.Browsable(False)>
    <ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property OpAsincrona As AsyncOp
        Get
            ' Returning Nothing in the designer keeps the design surface from touching Config.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

#Region "IModuloCtl"

    Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo

        ' The implicit cast fails unless m really is a Z203.
        Dim mod2 As Z203 = m

        mod2.BaudRate = CType(cmbBaudRate.SelectedValue, Integer)
        mod2.IndirizzoReg = Convert.ToInt32(txtIndirizzoLetto.Value)
        mod2.RitardoComunicazione = txtRitardoComunicazione.Value
        ' The parity codes are 0 none, 1 even and 2 odd. Odd is the fallback when neither of the
        ' other buttons is checked.
        If rbNessuna.Checked Then
            mod2.Parity = 0
        ElseIf rbPari.Checked Then
            mod2.Parity = 1
        Else
            mod2.Parity = 2
        End If


        mod2.TA_Ratio = CDbl(txtTA_Ratio.Value)
        ' The combo indexes are stored, not values, so the order of the language tables defines
        ' the saved codes.
        mod2.UscitaRitrasmessa = cmbUscitaRitrasmessa.SelectedIndex
        mod2.TipoSegnale = cmbTipoSegnale.SelectedIndex

    End Sub

    Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl

        Dim mod2 As Z203 = m

        cmbBaudRate.SelectedValue = mod2.BaudRate

        txtIndirizzoLetto.SetValue(mod2.IndirizzoReg)
        txtRitardoComunicazione.SetValue(mod2.RitardoComunicazione)

        ' Any other parity code leaves the radio buttons as they were.
        Select Case mod2.Parity

            Case 0 : rbNessuna.Checked = True
            Case 1 : rbPari.Checked = True
            Case 2 : rbDispari.Checked = True

        End Select


        txtTA_Ratio.SetValue(Decimal.Parse(mod2.TA_Ratio.ToString))
        ' A ratio of exactly 5 selects No, and the handler then disables the ratio box and writes
        ' 5 again. Any other ratio, such as 2.5, selects Si and stays editable.
        If mod2.TA_Ratio = 5 Then
            cmbTA.SelectedIndex = 1
        Else
            cmbTA.SelectedIndex = 0
        End If


        cmbUscitaRitrasmessa.SelectedIndex = mod2.UscitaRitrasmessa
        cmbTipoSegnale.SelectedIndex = mod2.TipoSegnale

    End Sub

    Public ReadOnly Property IsOK As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

#End Region

    Private Sub modifica(ByVal sender As Object, ByVal e As EventArgs) Handles _
        txtRitardoComunicazione.ValueChanged, txtIndirizzoLetto.ValueChanged, _
        rbNessuna.CheckedChanged, rbPari.CheckedChanged, rbDispari.CheckedChanged, _
        cmbBaudRate.SelectedIndexChanged, txtTA_Ratio.ValueChanged, _
        cmbTipoSegnale.SelectedIndexChanged, _
        cmbUscitaRitrasmessa.SelectedIndexChanged
        ' TextChanged serves as a generic "modified" notification for the host.
        OnTextChanged(EventArgs.Empty)
    End Sub


    Private Sub cmbTA_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbTA.SelectedIndexChanged
        If cmbTA.SelectedIndex = 0 Then
            txtTA_Ratio.Enabled = True
        Else
            txtTA_Ratio.Enabled = False
            txtTA_Ratio.Value = 5
        End If

        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLeggiConfig.Click
        Dim m As Modulo = mModulo.GetNewModulo
        ' ModuloResult is read right after the call and applied only if it is already set.
        OpAsincrona.BeginReadConfigModulo(mModulo, m)
        If OpAsincrona.ModuloResult IsNot Nothing Then
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInviaConfig.Click
        ' The changes go into a new module, so mModulo itself is not overwritten.
        Dim m As Modulo = mModulo.GetNewModulo
        CtlToModulo(m)
        OpAsincrona.BeginWriteConfigModulo(mModulo, m)
    End Sub

    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReset.Click
        OpAsincrona.BeginReset(mModulo)
    End Sub

    Private Sub chkJack_CheckedChanged(sender As Object, e As EventArgs) Handles chkJack.CheckedChanged
        ' This sets a global Config flag and does not raise TextChanged.
        Config.IsJack = chkJack.Checked
    End Sub

    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload
        btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub
End Class
End Namespace
