Namespace Finestre
Partial Class ctlTWS4
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents gbAddress As System.Windows.Forms.GroupBox
    Friend WithEvents txtNetmask As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblNetmask As System.Windows.Forms.Label
    Friend WithEvents txtAddress As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents gbOther As System.Windows.Forms.GroupBox
    Friend WithEvents lblStratonPort As System.Windows.Forms.Label
    Friend WithEvents txtDNS As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblDNS As System.Windows.Forms.Label
    Friend WithEvents txtGateway As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblGateway As System.Windows.Forms.Label
    Friend WithEvents txtStratonPort As Landador.Controlli.NumericUpDownEx
    Friend WithEvents chkRedundancyEnable As System.Windows.Forms.CheckBox
    Friend WithEvents gb2Address As System.Windows.Forms.GroupBox
    Friend WithEvents txtNetmask2 As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblNetmask2 As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblAddress2 As System.Windows.Forms.Label
    Friend WithEvents lbl2AddressEnable As System.Windows.Forms.Label
    Friend WithEvents chk2AddressEnable As System.Windows.Forms.CheckBox
    Friend WithEvents gbVPN As System.Windows.Forms.GroupBox
    Friend WithEvents lblVPNEnable As System.Windows.Forms.Label
    Friend WithEvents chkVPNEnable As System.Windows.Forms.CheckBox
    Friend WithEvents gbPPP As System.Windows.Forms.GroupBox
    Friend WithEvents txtPPPPasswordGprs As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblPPPPasswordGprs As System.Windows.Forms.Label
    Friend WithEvents cmbModemAvailable As System.Windows.Forms.ComboBox
    Friend WithEvents lblModemAvailable As System.Windows.Forms.Label
    Friend WithEvents txtPPPUserGprs As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblPPPUserGprs As System.Windows.Forms.Label
    Friend WithEvents txtPPPGprsApn As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblPPPGprsApn As System.Windows.Forms.Label
    Friend WithEvents lblPPPEnable As System.Windows.Forms.Label
    Friend WithEvents chkPPPEnable As System.Windows.Forms.CheckBox
    Friend WithEvents gbNTP As System.Windows.Forms.GroupBox
    Friend WithEvents txtNTPSecondaryServer As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblNTPSecondaryServer As System.Windows.Forms.Label
    Friend WithEvents txtNTPPrimaryServer As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblNTPPrimaryServer As System.Windows.Forms.Label
    Friend WithEvents lblNTPEnable As System.Windows.Forms.Label
    Friend WithEvents chkNTPEnable As System.Windows.Forms.CheckBox
    Friend WithEvents txtRedundancyAddress As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblRedundancyAddress As System.Windows.Forms.Label
    Friend WithEvents lblRedundancyEnable As System.Windows.Forms.Label
    Friend WithEvents cmbTimeZone As System.Windows.Forms.ComboBox
    Friend WithEvents lblTimeZone As System.Windows.Forms.Label
    Friend WithEvents btnCertificatoCA As System.Windows.Forms.Button
    Friend WithEvents lblCertificatoCA As System.Windows.Forms.Label
    Friend WithEvents lblCertificatoCALbl As System.Windows.Forms.Label
    Friend WithEvents ZnetImageList1 As Dratefen.Controlli.ZnetImageList
    Friend WithEvents btnChiaveClient As System.Windows.Forms.Button
    Friend WithEvents lblChiaveClient As System.Windows.Forms.Label
End Class
End Namespace
