<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlTunnelProtocol
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Friend WithEvents chkEnable As System.Windows.Forms.CheckBox
    Friend WithEvents txtName As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtAddress As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtPort As System.Windows.Forms.NumericUpDown

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlTunnelProtocol))
        Me.chkEnable = New System.Windows.Forms.CheckBox()
        Me.txtName = New Landador.Controlli.RegExTextBox2()
        Me.txtAddress = New Landador.Controlli.RegExTextBox2()
        Me.txtPort = New System.Windows.Forms.NumericUpDown()
        CType(Me.txtPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkEnable
        '
        resources.ApplyResources(Me.chkEnable, "chkEnable")
        Me.chkEnable.Name = "chkEnable"
        Me.chkEnable.UseVisualStyleBackColor = True
        '
        'txtName
        '
        resources.ApplyResources(Me.txtName, "txtName")
        Me.txtName.Name = "txtName"
        Me.txtName.Pattern = "^(\w{1,32})?$"
        Me.txtName.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IdentificativoOpzionale
        Me.txtName.RegExType = Landador.RegularExpressions.RegExp.Patterns.IdentificativoOpzionale
        Me.txtName.ZeroOrOne = True
        '
        'txtAddress
        '
        resources.ApplyResources(Me.txtAddress, "txtAddress")
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Pattern = "^(((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1" & _
            "[0-9][0-9]|[1-9][0-9]|[0-9]))?$"
        Me.txtAddress.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Ip_v4
        Me.txtAddress.RegExType = Landador.RegularExpressions.RegExp.Patterns.Ip_v4
        Me.txtAddress.ZeroOrOne = True
        '
        'txtPort
        '
        resources.ApplyResources(Me.txtPort, "txtPort")
        Me.txtPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtPort.Name = "txtPort"
        '
        'ctlTunnelProtocol
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtPort)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.chkEnable)
        Me.Name = "ctlTunnelProtocol"
        CType(Me.txtPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
