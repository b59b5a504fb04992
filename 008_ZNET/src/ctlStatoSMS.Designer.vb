Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlStatoSMS
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlStatoSMS))
        Me.txtDescrizione0 = New Landador.Controlli.RegExTextBox2()
        Me.txtVariabile0 = New Landador.Controlli.RegExTextBox2()
        Me.lblVariabile0 = New System.Windows.Forms.Label()
        Me.btnVariabile0 = New System.Windows.Forms.Button()
        Me.txtDescrizione1 = New Landador.Controlli.RegExTextBox2()
        Me.txtVariabile1 = New Landador.Controlli.RegExTextBox2()
        Me.lblVariabile1 = New System.Windows.Forms.Label()
        Me.btnVariabile1 = New System.Windows.Forms.Button()
        Me.txtDescrizione3 = New Landador.Controlli.RegExTextBox2()
        Me.txtVariabile3 = New Landador.Controlli.RegExTextBox2()
        Me.lblVariabile3 = New System.Windows.Forms.Label()
        Me.btnVariabile3 = New System.Windows.Forms.Button()
        Me.txtDescrizione2 = New Landador.Controlli.RegExTextBox2()
        Me.txtVariabile2 = New Landador.Controlli.RegExTextBox2()
        Me.lblVariabile2 = New System.Windows.Forms.Label()
        Me.btnVariabile2 = New System.Windows.Forms.Button()
        Me.lblComando = New System.Windows.Forms.Label()
        Me.lblCMD = New System.Windows.Forms.Label()
        Me.lblBordo = New Landador.Controlli.LabelEx()
        Me.SuspendLayout()
        '
        'txtDescrizione0
        '
        resources.ApplyResources(Me.txtDescrizione0, "txtDescrizione0")
        Me.txtDescrizione0.Name = "txtDescrizione0"
        Me.txtDescrizione0.Pattern = "^(\w{0,5})$"
        '
        'txtVariabile0
        '
        resources.ApplyResources(Me.txtVariabile0, "txtVariabile0")
        Me.txtVariabile0.Name = "txtVariabile0"
        Me.txtVariabile0.Pattern = "^(\w{0,5})$"
        '
        'lblVariabile0
        '
        resources.ApplyResources(Me.lblVariabile0, "lblVariabile0")
        Me.lblVariabile0.Name = "lblVariabile0"
        '
        'btnVariabile0
        '
        resources.ApplyResources(Me.btnVariabile0, "btnVariabile0")
        Me.btnVariabile0.Name = "btnVariabile0"
        '
        'txtDescrizione1
        '
        resources.ApplyResources(Me.txtDescrizione1, "txtDescrizione1")
        Me.txtDescrizione1.Name = "txtDescrizione1"
        Me.txtDescrizione1.Pattern = "^(\w{0,5})$"
        '
        'txtVariabile1
        '
        resources.ApplyResources(Me.txtVariabile1, "txtVariabile1")
        Me.txtVariabile1.Name = "txtVariabile1"
        Me.txtVariabile1.Pattern = "^(\w{0,5})$"
        '
        'lblVariabile1
        '
        resources.ApplyResources(Me.lblVariabile1, "lblVariabile1")
        Me.lblVariabile1.Name = "lblVariabile1"
        '
        'btnVariabile1
        '
        resources.ApplyResources(Me.btnVariabile1, "btnVariabile1")
        Me.btnVariabile1.Name = "btnVariabile1"
        '
        'txtDescrizione3
        '
        resources.ApplyResources(Me.txtDescrizione3, "txtDescrizione3")
        Me.txtDescrizione3.Name = "txtDescrizione3"
        Me.txtDescrizione3.Pattern = "^(\w{0,5})$"
        '
        'txtVariabile3
        '
        resources.ApplyResources(Me.txtVariabile3, "txtVariabile3")
        Me.txtVariabile3.Name = "txtVariabile3"
        Me.txtVariabile3.Pattern = "^(\w{0,5})$"
        '
        'lblVariabile3
        '
        resources.ApplyResources(Me.lblVariabile3, "lblVariabile3")
        Me.lblVariabile3.Name = "lblVariabile3"
        '
        'btnVariabile3
        '
        resources.ApplyResources(Me.btnVariabile3, "btnVariabile3")
        Me.btnVariabile3.Name = "btnVariabile3"
        '
        'txtDescrizione2
        '
        resources.ApplyResources(Me.txtDescrizione2, "txtDescrizione2")
        Me.txtDescrizione2.Name = "txtDescrizione2"
        Me.txtDescrizione2.Pattern = "^(\w{0,5})$"
        '
        'txtVariabile2
        '
        resources.ApplyResources(Me.txtVariabile2, "txtVariabile2")
        Me.txtVariabile2.Name = "txtVariabile2"
        Me.txtVariabile2.Pattern = "^(\w{0,5})$"
        '
        'lblVariabile2
        '
        resources.ApplyResources(Me.lblVariabile2, "lblVariabile2")
        Me.lblVariabile2.Name = "lblVariabile2"
        '
        'btnVariabile2
        '
        resources.ApplyResources(Me.btnVariabile2, "btnVariabile2")
        Me.btnVariabile2.Name = "btnVariabile2"
        '
        'lblComando
        '
        resources.ApplyResources(Me.lblComando, "lblComando")
        Me.lblComando.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblComando.Name = "lblComando"
        '
        'lblCMD
        '
        resources.ApplyResources(Me.lblCMD, "lblCMD")
        Me.lblCMD.Name = "lblCMD"
        '
        'lblBordo
        '
        resources.ApplyResources(Me.lblBordo, "lblBordo")
        Me.lblBordo.Name = "lblBordo"
        Me.lblBordo.Style.Border3DType = Landador.Controlli.Border3DTypes.SoftElevated
        '
        'ctlStatoSMS
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblComando)
        Me.Controls.Add(Me.lblCMD)
        Me.Controls.Add(Me.lblVariabile0)
        Me.Controls.Add(Me.txtDescrizione3)
        Me.Controls.Add(Me.btnVariabile2)
        Me.Controls.Add(Me.btnVariabile0)
        Me.Controls.Add(Me.txtDescrizione1)
        Me.Controls.Add(Me.txtVariabile3)
        Me.Controls.Add(Me.lblVariabile2)
        Me.Controls.Add(Me.txtVariabile0)
        Me.Controls.Add(Me.txtVariabile1)
        Me.Controls.Add(Me.lblVariabile3)
        Me.Controls.Add(Me.txtVariabile2)
        Me.Controls.Add(Me.txtDescrizione0)
        Me.Controls.Add(Me.lblVariabile1)
        Me.Controls.Add(Me.btnVariabile3)
        Me.Controls.Add(Me.txtDescrizione2)
        Me.Controls.Add(Me.btnVariabile1)
        Me.Controls.Add(Me.lblBordo)
        Me.Name = "ctlStatoSMS"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtDescrizione0 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtVariabile0 As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblVariabile0 As System.Windows.Forms.Label
    Friend WithEvents btnVariabile0 As System.Windows.Forms.Button
    Friend WithEvents txtDescrizione1 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtVariabile1 As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblVariabile1 As System.Windows.Forms.Label
    Friend WithEvents btnVariabile1 As System.Windows.Forms.Button
    Friend WithEvents txtDescrizione3 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtVariabile3 As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblVariabile3 As System.Windows.Forms.Label
    Friend WithEvents btnVariabile3 As System.Windows.Forms.Button
    Friend WithEvents txtDescrizione2 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtVariabile2 As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblVariabile2 As System.Windows.Forms.Label
    Friend WithEvents btnVariabile2 As System.Windows.Forms.Button
    Friend WithEvents lblComando As System.Windows.Forms.Label
    Friend WithEvents lblCMD As System.Windows.Forms.Label
    Friend WithEvents lblBordo As Landador.Controlli.LabelEx

End Class
End Namespace
