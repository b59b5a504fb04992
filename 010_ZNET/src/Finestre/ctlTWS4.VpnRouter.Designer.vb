Namespace Finestre
Partial Class ctlTWS4
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents btnCertificatoClient As System.Windows.Forms.Button
    Friend WithEvents lblChiaveClientLbl As System.Windows.Forms.Label
    Friend WithEvents lblCertificatoClient As Label
    Friend WithEvents lblCertificatoClientLbl As System.Windows.Forms.Label
    Friend WithEvents gbWatchdog As System.Windows.Forms.GroupBox
    Friend WithEvents txtWatchdogTimeout As Landador.Controlli.NumericUpDownEx
    Friend WithEvents lblWatchdogTimeout As System.Windows.Forms.Label
    Friend WithEvents lblWatchdogEnabled As System.Windows.Forms.Label
    Friend WithEvents chkWatchdog As System.Windows.Forms.CheckBox
    Friend WithEvents lblLogEnabled As System.Windows.Forms.Label
    Friend WithEvents chkLogEnable As System.Windows.Forms.CheckBox
    Friend WithEvents lblSlaveAddressTCP As System.Windows.Forms.Label
    Friend WithEvents udSlaveAddressTCP As Landador.Controlli.NumericUpDownEx
    Friend WithEvents txtPIN As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblPIN As System.Windows.Forms.Label
    Friend WithEvents gbStraton As System.Windows.Forms.GroupBox
    Friend WithEvents txtWebServerPort As Landador.Controlli.NumericUpDownEx
    Friend WithEvents lblWebServerPort As System.Windows.Forms.Label
    Friend WithEvents cmbModbusWritePeriodic As System.Windows.Forms.ComboBox
    Friend WithEvents lblModbusWritePeriodic As System.Windows.Forms.Label
    Friend WithEvents cmbVpnMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblVPNIsServer As System.Windows.Forms.Label
    Friend WithEvents gbVpnBox As System.Windows.Forms.GroupBox
    Friend WithEvents txtVpnBoxTagName As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblVpnBoxTagName As System.Windows.Forms.Label
    Friend WithEvents txtVpnBoxPassword As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblVpnBoxPassword As System.Windows.Forms.Label
    Friend WithEvents txtVpnBoxServer As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblVpnBoxServer As System.Windows.Forms.Label
    Friend WithEvents lblVpnBoxEnable As System.Windows.Forms.Label
    Friend WithEvents chkVpnBoxEnable As System.Windows.Forms.CheckBox
    Friend WithEvents tpRouter As System.Windows.Forms.TabPage
    Friend WithEvents gbRouterGenerali As System.Windows.Forms.GroupBox
    Friend WithEvents lblRouterAbilitato As System.Windows.Forms.Label
    Friend WithEvents chkRouterAbilitato As System.Windows.Forms.CheckBox
    Friend WithEvents lblMobileAccess As System.Windows.Forms.Label
    Friend WithEvents chkMobileAccess As System.Windows.Forms.CheckBox
    Friend WithEvents lblVpnLanAccess As System.Windows.Forms.Label
    Friend WithEvents chkVpnLanAccess As System.Windows.Forms.CheckBox
    Friend WithEvents lblDNSAbilitato As System.Windows.Forms.Label
    Friend WithEvents chkDNSAbilitato As System.Windows.Forms.CheckBox
    Friend WithEvents gbDHCP As System.Windows.Forms.GroupBox
    Friend WithEvents lblDhcpEnabled As System.Windows.Forms.Label
    Friend WithEvents chkDhcpEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents txtDhcplLastAddress As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblDhcplLastAddress As System.Windows.Forms.Label
    Friend WithEvents txtDhcplFirstAddress As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblDhcplFirstAddress As System.Windows.Forms.Label
End Class
End Namespace
