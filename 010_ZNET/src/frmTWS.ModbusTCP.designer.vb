Partial Class frmTWS
    Inherits System.Windows.Forms.Form

    Friend WithEvents udPortaModbusTCP2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkEnableModbusTCP2 As System.Windows.Forms.CheckBox
    Friend WithEvents udSlaveAddressTCP As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents udSlaveAddress As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents CtlSerial3 As Controlli.ctlSerial
    Friend WithEvents CtlSerial2 As Controlli.ctlSerial
    Friend WithEvents CtlSerial1 As Controlli.ctlSerial
    Friend WithEvents CtlSerial0 As Controlli.ctlSerial
    Friend WithEvents gbTarget As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents grpPortaSeriale As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents chkIsSyslog As System.Windows.Forms.CheckBox
    Friend WithEvents chkProfiler9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkProfiler8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkProfiler7 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Protected WithEvents Label41 As System.Windows.Forms.Label
    Protected WithEvents txtScanRate As Landador.Controlli.RegExTextBox2
    Friend WithEvents tpParametriRete As TD.SandDock.TabPage
    Friend WithEvents ctlTWSNetwork As ctlTWSNetwork
    Friend WithEvents gbIICFreq As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtIICFreq As System.Windows.Forms.NumericUpDown
    Friend WithEvents udTimeoutModbusTCP1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents udTimeoutModbusTCP2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents udTimeoutModbusTCP3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents udPortaModbusTCP3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents chkEnableModbusTCP3 As System.Windows.Forms.CheckBox
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
    Friend WithEvents lblProgSystem As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents pbCPU As System.Windows.Forms.PictureBox
    Friend WithEvents txtSyslogAddress As Landador.Controlli.RegExTextBox2
End Class
