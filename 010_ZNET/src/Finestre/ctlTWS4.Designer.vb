Imports ZNET.Classes

Namespace Finestre
Partial Class ctlTWS4
    Inherits System.Windows.Forms.UserControl




    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents gbFTP As System.Windows.Forms.GroupBox
    Friend WithEvents lblPasswordFTP As System.Windows.Forms.Label
    Friend WithEvents lblUserFTP As System.Windows.Forms.Label
    Friend WithEvents txtPasswordFTP As Landador.Controlli.RegExTextBox2
    Protected WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents TC As System.Windows.Forms.TabControl
    Friend WithEvents txtUserFTP As Landador.Controlli.RegExTextBox2
    Friend WithEvents gbWebAdmin As System.Windows.Forms.GroupBox
    Friend WithEvents txtUserAdmin As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblPasswordAdmin As System.Windows.Forms.Label
    Friend WithEvents lblUserAdmin As System.Windows.Forms.Label
    Friend WithEvents gbWebUser As System.Windows.Forms.GroupBox
    Friend WithEvents lblPasswordUser As System.Windows.Forms.Label
    Friend WithEvents lblUserUser As System.Windows.Forms.Label
    Friend WithEvents txtPasswordAdmin As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtPasswordUser As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtUserUser As Landador.Controlli.RegExTextBox2
    Friend WithEvents pnlPulsanti As System.Windows.Forms.Panel
    Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents tpParam As System.Windows.Forms.TabPage
    Friend WithEvents tpHardware As System.Windows.Forms.TabPage
    Friend WithEvents tpSerial As System.Windows.Forms.TabPage
    Friend WithEvents cmbTarget As System.Windows.Forms.ComboBox
    Friend WithEvents lblTarget As System.Windows.Forms.Label
    Friend WithEvents CtlSerial3 As ZNET.Controlli.ctlSerial
    Friend WithEvents CtlSerial2 As ZNET.Controlli.ctlSerial
    Friend WithEvents CtlSerial1 As ZNET.Controlli.ctlSerial
    Friend WithEvents CtlSerial0 As ZNET.Controlli.ctlSerial
    Friend WithEvents gbTarget As System.Windows.Forms.GroupBox
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
    Friend WithEvents lblProgSystem As System.Windows.Forms.Label
    Friend WithEvents lblProg As System.Windows.Forms.Label
    Friend WithEvents pbCPU As System.Windows.Forms.PictureBox

End Class
End Namespace
