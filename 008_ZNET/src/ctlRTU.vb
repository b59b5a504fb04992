' A user control for editing an RTU1 module's configuration. The constructor copies the allowed
' ranges of registers 3 and 5 to 8 onto the numeric fields and fills the combos from language
' tables. It then shows the module's current values through ModuloToCtl, which needs the combos
' already filled. CtlToModulo and ModuloToCtl map in opposite directions between the controls and
' SelDI, SelDO and registers 0, 1, 3 and 5 to 8. The two buttons send or read the configuration
' through OpAsincrona, and any edit raises TextChanged.
Imports ZNET.Config
Imports ZNET.TestiNs
Imports ZNET.Moduli
Imports Landador.Utils

Public Class ctlRTU
    Implements IctlModulo

#Region " variabili e props "
    Dim mTws As TWS
    Dim mLog As Landador.McLog.Log
    Dim mModulo As Modulo
    ''' <summary>
    ''' Holds two tables (indexes 0 and 1), one per analog-input combo.
    ''' </summary>
    Private dtDescTipoAI(1) As DataTable

#End Region

#Region " New "
    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m
        Dim ctl As Windows.Forms.Control
        ' The cast assumes the module is an RTU1; any other Modulo type throws
        ' InvalidCastException.
        With CType(mModulo, RTU1)
            txtFiltro.Minimum = .Registri(3).Min
            txtFiltro.Maximum = .Registri(3).Max
            txtDurataDO1.Minimum = .Registri(5).Min
            txtDurataDO1.Maximum = .Registri(5).Max
            txtDurataDO2.Minimum = .Registri(6).Min
            txtDurataDO2.Maximum = .Registri(6).Max
            txtDurataDO3.Minimum = .Registri(7).Min
            txtDurataDO3.Maximum = .Registri(7).Max
            txtDurataDO4.Minimum = .Registri(8).Min
            txtDurataDO4.Maximum = .Registri(8).Max
        End With
        ' The loop walks the tab order from cmbTipoDI, so the eight digital-input combos must
        ' follow each other in tab order.
        ctl = cmbTipoDI
        For i As Int32 = 1 To 8
            CaricaCombo(CType(ctl, Windows.Forms.ComboBox), TabLingua.TipoMisuraRTU_DI)
            ctl = Me.GetNextControl(ctl, True)
        Next
        ' Each combo gets its own copy of the table, because two combos bound to one table would
        ' share a single current position and change together.
        For i As Int32 = 0 To 1
            'NOTA: è olbligatorio fare una copia della tabella delle lingue per creare poi 2 datasource separati per varie ragioni
            dtDescTipoAI(i) = TabLingua.TipoMisuraRTU_AI.Copy
        Next
        SetDataSourceCombo(cmbTipoAI1, dtDescTipoAI(0))
        SetDataSourceCombo(cmbTipoAI2, dtDescTipoAI(1))
        CaricaCombo(Me.cmbTipoDO1, TabLingua.TipoMisuraRTU_DO)
        CaricaCombo(Me.cmbTipoDO2, TabLingua.TipoMisuraRTU_DO)
        CaricaCombo(Me.cmbTipoDO3, TabLingua.TipoMisuraRTU_DO)
        CaricaCombo(Me.cmbTipoDO4, TabLingua.TipoMisuraRTU_DO)
        ' The same module is loaded into the controls at once, so the control opens showing its
        ' values.
        ModuloToCtl(m)
    End Sub

#End Region

#Region " Metodi Interfaccia "
    <ComponentModel.Browsable(False), _
ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), _
    ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)> _
Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' Returns Nothing in the designer, so OperazioniAsincrone is not read at design time.
            If Me.DesignMode Then Return Nothing
            Return OperazioniAsincrone
        End Get
    End Property
    Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo
        Dim ctl As Windows.Forms.Control
        With CType(m, RTU1)
            ctl = cmbTipoDI
            For i As Int32 = 0 To 7
                ' Any entry other than the first counts as selected.
                .SelDI(i) = (CType(ctl, Windows.Forms.ComboBox).SelectedIndex <> 0)
                ctl = Me.GetNextControl(ctl, True)
            Next
            .Registri(3).Valore = txtFiltro.Value
            .SelDO(0) = (cmbTipoDO1.SelectedIndex <> 0)
            .SelDO(1) = (cmbTipoDO2.SelectedIndex <> 0)
            .SelDO(2) = (cmbTipoDO3.SelectedIndex <> 0)
            .SelDO(3) = (cmbTipoDO4.SelectedIndex <> 0)
            .Registri(5).Valore = txtDurataDO1.Value
            .Registri(6).Valore = txtDurataDO2.Value
            .Registri(7).Valore = txtDurataDO3.Value
            .Registri(8).Valore = txtDurataDO4.Value
            ' The analog-input types are stored as the combos' SelectedValue, not their index.
            .Registri(0).Valore = cmbTipoAI1.SelectedValue
            .Registri(1).Valore = cmbTipoAI2.SelectedValue
        End With
    End Sub
    Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl
        Dim ctl As Windows.Forms.Control
        With CType(m, RTU1)
            ctl = cmbTipoDI
            For i As Int32 = 0 To 7
                If .SelDI(i) Then
                    ' Index 1 marks an enabled input and index 0 a disabled one, matching the `<>
                    ' 0` test in CtlToModulo.
                    CType(ctl, Windows.Forms.ComboBox).SelectedIndex = 1
                Else
                    CType(ctl, Windows.Forms.ComboBox).SelectedIndex = 0
                End If
                ctl = Me.GetNextControl(ctl, True)
            Next
            txtFiltro.Text = .Registri(3).Valore.ToString
            ' CInt(True) is -1 in VB, so Math.Abs turns True into index 1 and False into index 0.
            cmbTipoDO1.SelectedIndex = Math.Abs(CInt(.SelDO(0)))
            cmbTipoDO2.SelectedIndex = Math.Abs(CInt(.SelDO(1)))
            cmbTipoDO3.SelectedIndex = Math.Abs(CInt(.SelDO(2)))
            cmbTipoDO4.SelectedIndex = Math.Abs(CInt(.SelDO(3)))
            txtDurataDO1.Text = .Registri(5).Valore.ToString
            txtDurataDO2.Text = .Registri(6).Valore.ToString
            txtDurataDO3.Text = .Registri(7).Valore.ToString
            txtDurataDO4.Text = .Registri(8).Valore.ToString
            cmbTipoAI1.SelectedValue = .Registri(0).Valore
            cmbTipoAI2.SelectedValue = .Registri(1).Valore
        End With
    End Sub
    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            ' Reports valid in every case. The numeric controls' Minimum and Maximum are the only
            ' limits on input.
            Return True
        End Get
    End Property
#End Region

    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoDI8.SelectedIndexChanged, cmbTipoDI7.SelectedIndexChanged, cmbTipoDI6.SelectedIndexChanged, cmbTipoDI5.SelectedIndexChanged, cmbTipoDI4.SelectedIndexChanged, cmbTipoDI3.SelectedIndexChanged, cmbTipoDI2.SelectedIndexChanged, cmbTipoDI.SelectedIndexChanged, txtDurataDO4.TextChanged, txtDurataDO3.TextChanged, txtDurataDO2.TextChanged, txtDurataDO1.TextChanged, txtFiltro.ValueChanged, cmbTipoDO4.SelectedIndexChanged, cmbTipoDO3.SelectedIndexChanged, cmbTipoDO2.SelectedIndexChanged, cmbTipoDO1.SelectedIndexChanged, cmbTipoAI2.SelectedIndexChanged, cmbTipoAI1.SelectedIndexChanged
        ' Every edit is forwarded as one TextChanged event, so a container can detect changes
        ' without handling each control.
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        ' A fresh module from GetNewModulo is filled from the controls and passed with mModulo to
        ' the write, so mModulo itself is not edited here.
        Dim temp As Modulo = mModulo.GetNewModulo
        CtlToModulo(temp)
        Me.OpAsincrona.BeginWriteConfigModulo(mModulo, temp)
    End Sub

    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        Dim temp As Modulo = mModulo.GetNewModulo
        Me.OpAsincrona.BeginReadConfigModulo(mModulo, temp)
        ' The controls are refreshed only when ModuloResult is set after the call; otherwise they
        ' keep their current values.
        If Me.OpAsincrona.ModuloResult IsNot Nothing Then
            ModuloToCtl(Me.OpAsincrona.ModuloResult)
        End If
    End Sub

    ''' <summary>
    ''' Button images and localized captions are assigned at load time.
    ''' </summary>
    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        btnInviaConfig.Image = Risorse.AppRes.Z_Upload
        btnLeggiConfig.Text = TestiLoc.frmModuli.LeggiConfig
        btnInviaConfig.Text = TestiLoc.frmModuli.InviaConfig
    End Sub

End Class
