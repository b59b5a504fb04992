' Edits the configuration of an RTU2 module: types of eight digital inputs, types and durations of
' four digital outputs, a filter value and the types of two analog inputs. The constructor takes
' numeric limits from the module's registers, fills the combos, then shows the module's values
' through ModuloToCtl, while CtlToModulo copies the values back into a given module. The buttons
' start an asynchronous write of a freshly built module or an asynchronous read. Every edit raises
' the control's own TextChanged event.
Imports System.ComponentModel
Imports Landador.Utility
Imports Landador.Utility.BinUtils
Imports Landador.Utility.Strings
Imports Landador.McLog.Utility
Imports C1.Win.C1TrueDBGrid
Imports C1.Win.C1List
Imports Landador.Controlli
Imports ZNET.Strumenti
Imports ZNET.Moduli
Imports Landador.Utils

Partial Public Class ctlRTU2
    Implements IctlModulo
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Moduli.Modulo
    ''' <summary>
    ''' Two separate copies of the analog input type table, one per analog combo, so the two combos
    ''' are not bound to the same table object.
    ''' </summary>
    Private dtDescTipoAI(1) As DataTable

    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As Landador.McLog.Log)
        MyBase.New()

        'This call is required by designer.
        InitializeComponent()

        mTws = t
        mLog = l
        mModulo = m

        ' Register 3 holds the filter and registers 5 to 8 the durations of outputs 1 to 4; each
        ' editor's range is that register's Min and Max.
        With CType(mModulo, Moduli.RTU2)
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
        ' Walks the eight digital input combos in tab order starting at cmbTipoDI, so they must
        ' stay consecutive in the tab order.
        Dim ctlTmp As Control = cmbTipoDI
        For i As Integer = 1 To 8
            CaricaCombo(ctlTmp, TabLingua.TipoMisuraRTU_DI)
            ctlTmp = GetNextControl(ctlTmp, True)
        Next
        For i As Integer = 0 To 1
            dtDescTipoAI(i) = TabLingua.TipoMisuraRTU_AI.Copy()
        Next
        SetDataSourceCombo(cmbTipoAI1, dtDescTipoAI(0))
        SetDataSourceCombo(cmbTipoAI2, dtDescTipoAI(1))


        CaricaCombo(cmbTipoDO1, TabLingua.TipoMisuraRTU_DO)
        CaricaCombo(cmbTipoDO2, TabLingua.TipoMisuraRTU_DO)
        CaricaCombo(cmbTipoDO3, TabLingua.TipoMisuraRTU_DO)
        CaricaCombo(cmbTipoDO4, TabLingua.TipoMisuraRTU_DO)
        ModuloToCtl(m)
    End Sub

    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer there is no configuration to reach, so Nothing is returned.
            If Me.DesignMode Then
                Return Nothing
            End If
            Return Config.OperazioniAsincrone
        End Get
    End Property
    Public Sub CtlToModulo(ByVal m As Moduli.Modulo) Implements IctlModulo.CtlToModulo
        With CType(m, RTU2)
            Dim ctlTmp As Control = cmbTipoDI
            ' Uses the same tab-order walk as the constructor, storing each combo's index in
            ' SelDI.
            For i As Integer = 0 To 7
                .SelDI(i) = CType(ctlTmp, ComboBox).SelectedIndex
                ctlTmp = GetNextControl(ctlTmp, True)
            Next
            ' Int16 conversion relies on the editor's range set in the constructor from the
            ' register limits.
            .Registri(3).Valore = Convert.ToInt16(txtFiltro.Value)
            .SelDO(0) = cmbTipoDO1.SelectedIndex
            .SelDO(1) = cmbTipoDO2.SelectedIndex
            .SelDO(2) = cmbTipoDO3.SelectedIndex
            .SelDO(3) = cmbTipoDO4.SelectedIndex
            .Registri(5).Valore = Convert.ToInt16(txtDurataDO1.Value)
            .Registri(6).Valore = Convert.ToInt16(txtDurataDO2.Value)
            .Registri(7).Valore = Convert.ToInt16(txtDurataDO3.Value)
            .Registri(8).Valore = Convert.ToInt16(txtDurataDO4.Value)
            ' The analog registers receive the combo's SelectedValue from the type table, not its
            ' index.
            .Registri(0).Valore = cmbTipoAI1.SelectedValue
            .Registri(1).Valore = cmbTipoAI2.SelectedValue
        End With
    End Sub
    Public Sub ModuloToCtl(ByVal m As Moduli.Modulo) Implements IctlModulo.ModuloToCtl
        With CType(m, RTU2)
            Dim ctlTmp As Control = cmbTipoDI
            For i As Integer = 0 To 7
                ' A set SelDI entry selects index 1 and an unset one index 0, the inverse of how
                ' CtlToModulo stores the index.
                If .SelDI(i) Then
                    CType(ctlTmp, ComboBox).SelectedIndex = 1
                Else
                    CType(ctlTmp, ComboBox).SelectedIndex = 0
                End If
                ctlTmp = GetNextControl(ctlTmp, True)
            Next
            txtFiltro.Text = .Registri(3).Valore.ToString
            ' CInt of a VB True is -1, so Math.Abs maps True to index 1 and False to index 0.
            cmbTipoDO1.SelectedIndex = Math.Abs(CInt(.SelDO(0)))
            cmbTipoDO2.SelectedIndex = Math.Abs(CInt(.SelDO(1)))
            cmbTipoDO3.SelectedIndex = Math.Abs(CInt(.SelDO(2)))
            cmbTipoDO4.SelectedIndex = Math.Abs(CInt(.SelDO(3)))
            txtDurataDO1.Text = .Registri(5).Valore.ToString
            txtDurataDO2.Text = .Registri(6).Valore.ToString
            txtDurataDO3.Text = .Registri(7).Valore.ToString
            txtDurataDO4.Text = .Registri(8).Valore.ToString
            ' Selection is by value, matching what CtlToModulo stores in registers 0 and 1.
            cmbTipoAI1.SelectedValue = .Registri(0).Valore
            cmbTipoAI2.SelectedValue = .Registri(1).Valore
        End With
    End Sub
    ''' <summary>
    ''' No validation is done here; the result is always True.
    ''' </summary>
    Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Every input change is forwarded as this control's TextChanged.
    ''' </summary>
    Private Sub modifica(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFiltro.ValueChanged, cmbTipoDI8.SelectedIndexChanged, cmbTipoDI7.SelectedIndexChanged, cmbTipoDI6.SelectedIndexChanged, cmbTipoDI5.SelectedIndexChanged, cmbTipoDI4.SelectedIndexChanged, cmbTipoDI3.SelectedIndexChanged, cmbTipoDI2.SelectedIndexChanged, cmbTipoDI.SelectedIndexChanged, cmbTipoDO4.SelectedIndexChanged, cmbTipoDO3.SelectedIndexChanged, cmbTipoDO2.SelectedIndexChanged, cmbTipoDO1.SelectedIndexChanged, cmbTipoAI2.SelectedIndexChanged, cmbTipoAI1.SelectedIndexChanged, txtDurataDO4.TextChanged, txtDurataDO3.TextChanged, txtDurataDO2.TextChanged, txtDurataDO1.TextChanged
        OnTextChanged(System.EventArgs.Empty)
    End Sub
    Private Sub btnInviaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInviaConfig.Click
        ' Values go into a new module from GetNewModulo, so mModulo keeps its current state, and
        ' both are passed to the write.
        Dim m As Moduli.Modulo = mModulo.GetNewModulo

        CtlToModulo(m)
        OpAsincrona.BeginWriteConfigModulo(mModulo, m)
    End Sub
    Private Sub btnLeggiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeggiConfig.Click
        Dim m As Moduli.Modulo = mModulo.GetNewModulo

        ' The result is read right after the call; the controls are updated only if ModuloResult
        ' is set at that moment.
        OpAsincrona.BeginReadConfigModulo(mModulo, m)
        If OpAsincrona.ModuloResult IsNot Nothing Then
            ModuloToCtl(OpAsincrona.ModuloResult)
        End If
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Button images and localized texts are applied on Load rather than in the constructor.
        Me.btnLeggiConfig.Image = Risorse.AppRes.Z_Download
        Me.btnInviaConfig.Image = Risorse.AppRes.Z_Upload
        Me.btnLeggiConfig.Text = TestiNs.TestiLoc.frmModuli.LeggiConfig
        Me.btnInviaConfig.Text = TestiNs.TestiLoc.frmModuli.InviaConfig
    End Sub

End Class
