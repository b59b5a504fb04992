Namespace Finestre
Partial Class ctlTWS4
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents txtDhcpLeaseTime As Landador.Controlli.NumericUpDownEx
    Friend WithEvents lblDhcpLeaseTime As Label
    Friend WithEvents CtlPortMapping1 As ZNET.Controlli.ctlPortMapping
    Friend WithEvents CtlPortMapping0 As ZNET.Controlli.ctlPortMapping
    Friend WithEvents CtlPortMapping2 As ZNET.Controlli.ctlPortMapping
    Friend WithEvents CtlPortMapping4 As ZNET.Controlli.ctlPortMapping
    Friend WithEvents CtlPortMapping3 As ZNET.Controlli.ctlPortMapping
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents gbWarning As System.Windows.Forms.GroupBox
    Friend WithEvents gbOpenVpnClient As System.Windows.Forms.GroupBox
    Friend WithEvents txtTestPing As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblTestPing As System.Windows.Forms.Label
    Friend WithEvents cmbPPPAutenticazione As System.Windows.Forms.ComboBox
    Friend WithEvents lblPPPAutenticazione As System.Windows.Forms.Label
    Friend WithEvents lblLogFolderShared As Label
    Friend WithEvents chkLogFolderShared As CheckBox
    Friend WithEvents lblSharedMemoryEnabled As Label
    Friend WithEvents chkSharedMemoryEnabled As CheckBox
    Friend WithEvents gbNetwork As GroupBox
    Friend WithEvents lblDhcp1 As Label
    Friend WithEvents chkDhcp1 As CheckBox
    Friend WithEvents lblDhcp2 As Label
    Friend WithEvents chkDhcp2 As CheckBox
    Friend WithEvents lblDiscovery As Label
    Friend WithEvents chkDiscovery As CheckBox
    Friend WithEvents cmbModoEthernet As ComboBox
    Friend WithEvents lblModoEthernet As Label
    Friend WithEvents lblConfigurazioneLbl As Label
    Friend WithEvents lblConfigurazione As Label
    Friend WithEvents btnConfigurazione As Button
    Friend WithEvents btnFileAggiuntivo As Button
    Friend WithEvents lblFileAggiuntivo As Label
    Friend WithEvents lblFileAggiuntivoLbl As Label
    Friend WithEvents lblNotaVpn As Label
    Friend WithEvents gbWebUserGuest As GroupBox
    Friend WithEvents txtPasswordWebGuest As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtUserWebGuest As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblPasswordGuest As Label
    Friend WithEvents lblUserGuest As Label
    Friend WithEvents gbNetworkRedundancy As GroupBox
    Friend WithEvents txtNpPingTest As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblNRPingTest As Label
    Friend WithEvents lblEnableNetworkRedundancy As Label
    Friend WithEvents chkNetworkRedundancy As CheckBox
    Friend WithEvents cmbDnsMode As ComboBox
    Friend WithEvents lblDnsMode As Label
    Friend WithEvents cmbApnMode As ComboBox
    Friend WithEvents lblApnMode As Label
    Friend WithEvents cmbSharedMemorySize As ComboBox
    Friend WithEvents lblSharedMemorySize As Label
End Class
End Namespace
