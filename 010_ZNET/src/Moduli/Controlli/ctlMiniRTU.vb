Imports ZNET.TestiNs

Namespace Moduli.Controlli
    ''' <summary>
    ''' Local I/O module of the Mini targets (ModuloRTU1 of a Z_MINIRTU or Z_TWS11 project), shown in
    ''' the I/O tab of ctlTWS4_Mini: the module kind, and reading or sending its configuration to
    ''' the device through Config.OperazioniAsincrone, as the other module panels do.
    ''' </summary>
    Public Class ctlMiniRTU
        Inherits System.Windows.Forms.UserControl
        Implements IctlModulo

#Region "Campi"
        Private mTws As TWS
        Private mLog As Landador.McLog.Log
        Private mModulo As Modulo
        Private mTarget As TWS.TargetType

        Private WithEvents lblModulo As New Label
        Private WithEvents btnLeggiConfig As New Button
        Private WithEvents btnInviaConfig As New Button
#End Region

#Region "Costruttori"
        Public Sub New()
            lblModulo.AutoSize = True
            lblModulo.Location = New Point(12, 14)
            btnLeggiConfig.Size = New Size(140, 28)
            btnLeggiConfig.Location = New Point(12, 44)
            btnInviaConfig.Size = New Size(140, 28)
            btnInviaConfig.Location = New Point(160, 44)
            Controls.AddRange(New Control() {lblModulo, btnLeggiConfig, btnInviaConfig})
        End Sub
#End Region

#Region "Membri"
        ''' <summary>
        ''' Binds the panel to the project and its local module; called again when the target changes.
        ''' </summary>
        Public Sub Init(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
            mTws = t
            mModulo = m
            mLog = l
            If t IsNot Nothing Then mTarget = t.Target
            ModuloToCtl(m)
        End Sub

        ''' <summary>
        ''' Target the panel is shown for (RTU or UO variant of the Mini); the caption follows it.
        ''' </summary>
        Public Property Target() As TWS.TargetType
            Get
                Return mTarget
            End Get
            Set(ByVal value As TWS.TargetType)
                mTarget = value
                ModuloToCtl(mModulo)
                OnTextChanged(EventArgs.Empty)
            End Set
        End Property

        Public Sub ModuloToCtl(ByVal m As Modulo) Implements IctlModulo.ModuloToCtl
            btnLeggiConfig.Text = TestiLoc.frmModuli.LeggiConfig
            btnInviaConfig.Text = TestiLoc.frmModuli.InviaConfig
            lblModulo.Text = mTarget.ToString & If(m Is Nothing, String.Empty, ": " & m.NomeTipo)
            btnLeggiConfig.Enabled = m IsNot Nothing
            btnInviaConfig.Enabled = m IsNot Nothing
        End Sub

        ''' <summary>
        ''' The module holds no setting edited here: the panel reads and sends it whole.
        ''' </summary>
        Public Sub CtlToModulo(ByVal m As Modulo) Implements IctlModulo.CtlToModulo
        End Sub

        Public ReadOnly Property IsOK() As Boolean Implements IctlModulo.IsOK
            Get
                Return True
            End Get
        End Property
#End Region

#Region "Eventi"
        Private Sub btnLeggiConfig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLeggiConfig.Click
            Dim m As Modulo = mModulo.GetNewModulo
            Config.OperazioniAsincrone.BeginReadConfigModulo(mModulo, m)
            If Config.OperazioniAsincrone.ModuloResult IsNot Nothing Then ModuloToCtl(Config.OperazioniAsincrone.ModuloResult)
        End Sub

        Private Sub btnInviaConfig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInviaConfig.Click
            Dim m As Modulo = mModulo.GetNewModulo
            CtlToModulo(m)
            Config.OperazioniAsincrone.BeginWriteConfigModulo(mModulo, m)
        End Sub
#End Region

    End Class
End Namespace
