' Edits the sensitivity register of an S6001 module through a single numeric field, wired to the
' IctlModulo interface. The constructor stores the device link, log and module, then fills the
' field from the module. The read button asks for the module's configuration through the shared
' asynchronous operations object. The send button copies the field into a fresh module and hands
' it to that object for writing.
Imports ZNET.TestiNs
Imports Landador.Extensions
Imports ZNET.Moduli.Controlli

Namespace Moduli.Controlli
    Public Class ctlS6001
        Implements IctlModulo

        Private mTws As TWS
        Private mLog As Landador.McLog.Log
        Private mModulo As Modulo

        Public Sub New(t As TWS, m As Modulo, l As Landador.McLog.Log)
            InitializeComponent()
            mTws = t
            mLog = l
            mModulo = m
            ModuloToCtl(m)
        End Sub

        <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)>
        <System.ComponentModel.Browsable(False)>
        <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property OpAsincrona As AsyncOp
            Get
                ' In the designer no configuration is touched, so this returns Nothing.
                Return If(Me.DesignMode, Nothing, Config.OperazioniAsincrone)
            End Get
        End Property

        Public Sub CtlToModulo(m As Modulo) Implements IctlModulo.CtlToModulo
            ' m must be an S6001; the implicit conversion throws for any other Modulo.
            Dim mm As S6001 = m
            mm.Registri(S6001.NReg.AO_ELEC_SENS).Valore = txtSensibility.Value
        End Sub

        Public Sub ModuloToCtl(m As Modulo) Implements IctlModulo.ModuloToCtl
            Dim mm As S6001 = m
            ' Minimum and Maximum are set before the value, so the value is checked against this
            ' register's range rather than the previous one.
            txtSensibility.Minimum = mm.Registri(S6001.NReg.AO_ELEC_SENS).Min
            txtSensibility.Maximum = mm.Registri(S6001.NReg.AO_ELEC_SENS).Max
            txtSensibility.SetValue(mm.Registri(S6001.NReg.AO_ELEC_SENS).Valore)
        End Sub

        Private Sub modifica(sender As Object, e As EventArgs) Handles txtSensibility.ValueChanged
            ' Edits are re-raised as TextChanged, so a host listening to that event learns the
            ' control changed.
            OnTextChanged(EventArgs.Empty)
        End Sub

        Private Sub btnLeggiConfig_Click(sender As Object, e As EventArgs) Handles btnLeggiConfig.Click
            Dim m As Modulo = mModulo.GetNewModulo
            OpAsincrona.BeginReadConfigModulo(mModulo, m)
            If OpAsincrona.ModuloResult IsNot Nothing Then
                ModuloToCtl(OpAsincrona.ModuloResult)
            End If
        End Sub

        Private Sub btnInviaConfig_Click(sender As Object, e As EventArgs) Handles btnInviaConfig.Click
            ' The values go into a new module, leaving mModulo unchanged.
            Dim m As Modulo = mModulo.GetNewModulo
            CtlToModulo(m)
            OpAsincrona.BeginWriteConfigModulo(mModulo, m)
        End Sub

        Private Sub ctl_Load(sender As Object, e As EventArgs) Handles Me.Load
            btnLeggiConfig.Image = Risorse.AppRes.Z_Download
            btnInviaConfig.Image = Risorse.AppRes.Z_Upload
            btnLeggiConfig.Text = TestiLoc.frmModuli.LeggiConfig
            btnInviaConfig.Text = TestiLoc.frmModuli.InviaConfig
        End Sub

        Public ReadOnly Property IsOK As Boolean Implements IctlModulo.IsOK
            Get
                ' This control never reports invalid input.
                Return True
            End Get
        End Property
    End Class
End Namespace
