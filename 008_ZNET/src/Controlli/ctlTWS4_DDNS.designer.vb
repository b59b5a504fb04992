Namespace Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlTWS4_DDNS
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents gbDDNS As System.Windows.Forms.GroupBox

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlTWS4_DDNS))
    Me.gbDDNS = New System.Windows.Forms.GroupBox()
    Me.txtDDNS_Hostname = New Landador.Controlli.RegExTextBox2()
    Me.txtDDNS_Password = New Landador.Controlli.RegExTextBox2()
    Me.txtDDNS_User = New Landador.Controlli.RegExTextBox2()
    Me.lblDDNS_Password = New System.Windows.Forms.Label()
    Me.lblDDNS_User = New System.Windows.Forms.Label()
    Me.lblDDNS_Hostname = New System.Windows.Forms.Label()
    Me.cmbDDNS_Type = New System.Windows.Forms.ComboBox()
    Me.lblDDNS_Type = New System.Windows.Forms.Label()
    Me.gbDDNS.SuspendLayout()
    Me.SuspendLayout()
    '
    'gbDDNS
    '
    Me.gbDDNS.Controls.Add(Me.txtDDNS_Hostname)
    Me.gbDDNS.Controls.Add(Me.txtDDNS_Password)
    Me.gbDDNS.Controls.Add(Me.txtDDNS_User)
    Me.gbDDNS.Controls.Add(Me.lblDDNS_Password)
    Me.gbDDNS.Controls.Add(Me.lblDDNS_User)
    Me.gbDDNS.Controls.Add(Me.lblDDNS_Hostname)
    Me.gbDDNS.Controls.Add(Me.cmbDDNS_Type)
    Me.gbDDNS.Controls.Add(Me.lblDDNS_Type)
    resources.ApplyResources(Me.gbDDNS, "gbDDNS")
    Me.gbDDNS.Name = "gbDDNS"
    Me.gbDDNS.TabStop = False
    '
    'txtDDNS_Hostname
    '
    resources.ApplyResources(Me.txtDDNS_Hostname, "txtDDNS_Hostname")
    Me.txtDDNS_Hostname.Name = "txtDDNS_Hostname"
    Me.txtDDNS_Hostname.Pattern = "^(([a-zA-Z0-9]([a-zA-Z0-9\-]{0,61}[a-zA-Z0-9])?\.)+[a-zA-Z]{2,6}(:\d{1,5})?)$"
    Me.txtDDNS_Hostname.RegExMsgType = CType(11, Landador.RegularExpressions.RegExp.Patterns)
    Me.txtDDNS_Hostname.RegExType = CType(11, Landador.RegularExpressions.RegExp.Patterns)
    '
    'txtDDNS_Password
    '
    resources.ApplyResources(Me.txtDDNS_Password, "txtDDNS_Password")
    Me.txtDDNS_Password.Name = "txtDDNS_Password"
    Me.txtDDNS_Password.Pattern = "^(\w{0,64})$"
    '
    'txtDDNS_User
    '
    resources.ApplyResources(Me.txtDDNS_User, "txtDDNS_User")
    Me.txtDDNS_User.Name = "txtDDNS_User"
    Me.txtDDNS_User.Pattern = "^(\w{0,64})$"
    '
    'lblDDNS_Password
    '
    resources.ApplyResources(Me.lblDDNS_Password, "lblDDNS_Password")
    Me.lblDDNS_Password.Name = "lblDDNS_Password"
    '
    'lblDDNS_User
    '
    resources.ApplyResources(Me.lblDDNS_User, "lblDDNS_User")
    Me.lblDDNS_User.Name = "lblDDNS_User"
    '
    'lblDDNS_Hostname
    '
    resources.ApplyResources(Me.lblDDNS_Hostname, "lblDDNS_Hostname")
    Me.lblDDNS_Hostname.Name = "lblDDNS_Hostname"
    '
    'cmbDDNS_Type
    '
    Me.cmbDDNS_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    resources.ApplyResources(Me.cmbDDNS_Type, "cmbDDNS_Type")
    Me.cmbDDNS_Type.Name = "cmbDDNS_Type"
    '
    'lblDDNS_Type
    '
    resources.ApplyResources(Me.lblDDNS_Type, "lblDDNS_Type")
    Me.lblDDNS_Type.Name = "lblDDNS_Type"
    '
    'ctlTWS4_DDNS
    '
    Me.Controls.Add(Me.gbDDNS)
    Me.Name = "ctlTWS4_DDNS"
    resources.ApplyResources(Me, "$this")
    Me.gbDDNS.ResumeLayout(False)
    Me.gbDDNS.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents cmbDDNS_Type As System.Windows.Forms.ComboBox
  Friend WithEvents lblDDNS_Type As System.Windows.Forms.Label
  Friend WithEvents lblDDNS_Hostname As Label
  Friend WithEvents lblDDNS_Password As Label
  Friend WithEvents lblDDNS_User As Label
  Friend WithEvents txtDDNS_Hostname As Landador.Controlli.RegExTextBox2
  Friend WithEvents txtDDNS_Password As Landador.Controlli.RegExTextBox2
  Friend WithEvents txtDDNS_User As Landador.Controlli.RegExTextBox2
End Class
End Namespace
