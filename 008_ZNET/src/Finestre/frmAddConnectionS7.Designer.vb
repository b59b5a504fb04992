Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddConnectionS7
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddConnectionS7))
        Me.lblNome = New System.Windows.Forms.Label()
        Me.txtNome = New Landador.Controlli.RegExTextBox2()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.txtIndirizzoIP = New Landador.Controlli.RegExTextBox2()
        Me.lblIndirizzoIP = New System.Windows.Forms.Label()
        Me.txtRack = New System.Windows.Forms.NumericUpDown()
        Me.lblRack = New System.Windows.Forms.Label()
        Me.lblSlot = New System.Windows.Forms.Label()
        Me.txtSlot = New System.Windows.Forms.NumericUpDown()
        Me.lblReadTimeout = New System.Windows.Forms.Label()
        Me.txtReadTimeout = New System.Windows.Forms.NumericUpDown()
        Me.lblWriteTimeout = New System.Windows.Forms.Label()
        Me.txtWriteTimeout = New System.Windows.Forms.NumericUpDown()
        CType(Me.txtRack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSlot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReadTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWriteTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNome
        '
        resources.ApplyResources(Me.lblNome, "lblNome")
        Me.lblNome.Name = "lblNome"
        '
        'txtNome
        '
        resources.ApplyResources(Me.txtNome, "txtNome")
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Pattern = "^(\w{1,64})$"
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'txtIndirizzoIP
        '
        resources.ApplyResources(Me.txtIndirizzoIP, "txtIndirizzoIP")
        Me.txtIndirizzoIP.Name = "txtIndirizzoIP"
        Me.txtIndirizzoIP.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]" &
    "|1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
        Me.txtIndirizzoIP.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IP
        Me.txtIndirizzoIP.RegExType = Landador.RegularExpressions.RegExp.Patterns.IP
        '
        'lblIndirizzoIP
        '
        resources.ApplyResources(Me.lblIndirizzoIP, "lblIndirizzoIP")
        Me.lblIndirizzoIP.Name = "lblIndirizzoIP"
        '
        'txtRack
        '
        resources.ApplyResources(Me.txtRack, "txtRack")
        Me.txtRack.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.txtRack.Name = "txtRack"
        '
        'lblRack
        '
        resources.ApplyResources(Me.lblRack, "lblRack")
        Me.lblRack.Name = "lblRack"
        '
        'lblSlot
        '
        resources.ApplyResources(Me.lblSlot, "lblSlot")
        Me.lblSlot.Name = "lblSlot"
        '
        'txtSlot
        '
        resources.ApplyResources(Me.txtSlot, "txtSlot")
        Me.txtSlot.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.txtSlot.Name = "txtSlot"
        Me.txtSlot.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'lblReadTimeout
        '
        resources.ApplyResources(Me.lblReadTimeout, "lblReadTimeout")
        Me.lblReadTimeout.Name = "lblReadTimeout"
        '
        'txtReadTimeout
        '
        resources.ApplyResources(Me.txtReadTimeout, "txtReadTimeout")
        Me.txtReadTimeout.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtReadTimeout.Name = "txtReadTimeout"
        Me.txtReadTimeout.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'lblWriteTimeout
        '
        resources.ApplyResources(Me.lblWriteTimeout, "lblWriteTimeout")
        Me.lblWriteTimeout.Name = "lblWriteTimeout"
        '
        'txtWriteTimeout
        '
        resources.ApplyResources(Me.txtWriteTimeout, "txtWriteTimeout")
        Me.txtWriteTimeout.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtWriteTimeout.Name = "txtWriteTimeout"
        Me.txtWriteTimeout.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'frmAddConnectionS7
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.lblWriteTimeout)
        Me.Controls.Add(Me.txtWriteTimeout)
        Me.Controls.Add(Me.lblReadTimeout)
        Me.Controls.Add(Me.txtReadTimeout)
        Me.Controls.Add(Me.lblSlot)
        Me.Controls.Add(Me.txtSlot)
        Me.Controls.Add(Me.lblRack)
        Me.Controls.Add(Me.txtRack)
        Me.Controls.Add(Me.txtIndirizzoIP)
        Me.Controls.Add(Me.lblIndirizzoIP)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.lblNome)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddConnectionS7"
        Me.ShowInTaskbar = False
        CType(Me.txtRack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSlot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReadTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWriteTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblNome As System.Windows.Forms.Label
    Friend WithEvents txtNome As Landador.Controlli.RegExTextBox2
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents txtIndirizzoIP As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblIndirizzoIP As System.Windows.Forms.Label
    Friend WithEvents txtRack As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRack As System.Windows.Forms.Label
    Friend WithEvents lblSlot As System.Windows.Forms.Label
    Friend WithEvents txtSlot As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblReadTimeout As System.Windows.Forms.Label
    Friend WithEvents txtReadTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblWriteTimeout As System.Windows.Forms.Label
    Friend WithEvents txtWriteTimeout As System.Windows.Forms.NumericUpDown
End Class
End Namespace
