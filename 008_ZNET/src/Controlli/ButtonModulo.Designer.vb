Namespace Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ButtonModulo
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

    Private WithEvents mLabel As System.Windows.Forms.Label
    Friend WithEvents pnlImage As System.Windows.Forms.Panel

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mLabel = New System.Windows.Forms.Label()
        Me.pnlImage = New System.Windows.Forms.Panel()
        Me.lblUserName = New Landador.Controlli.LabelEx()
        Me.pnlImage.SuspendLayout
        Me.SuspendLayout
        '
        'mLabel
        '
        Me.mLabel.BackColor = System.Drawing.Color.White
        Me.mLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mLabel.Location = New System.Drawing.Point(5, 158)
        Me.mLabel.Name = "mLabel"
        Me.mLabel.Size = New System.Drawing.Size(36, 17)
        Me.mLabel.TabIndex = 1
        Me.mLabel.Text = "333"
        Me.mLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlImage
        '
        Me.pnlImage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pnlImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlImage.Controls.Add(Me.mLabel)
        Me.pnlImage.Controls.Add(Me.lblUserName)
        Me.pnlImage.Location = New System.Drawing.Point(4, 4)
        Me.pnlImage.Name = "pnlImage"
        Me.pnlImage.Size = New System.Drawing.Size(46, 175)
        Me.pnlImage.TabIndex = 3
        '
        'lblUserName
        '
        ' LabelEx hides BackColor behind a read-only property; the Label's own colour is set.
        CType(Me.lblUserName, System.Windows.Forms.Label).BackColor = System.Drawing.Color.Transparent
        Me.lblUserName.Font = New System.Drawing.Font("Arial Narrow", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserName.ForeColor = System.Drawing.SystemColors.Window
        Me.lblUserName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblUserName.Location = New System.Drawing.Point(5, 2)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(36, 156)
        Me.lblUserName.TabIndex = 37
        Me.lblUserName.Text = "User Module"
        Me.lblUserName.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblUserName.Vertical = true
        '
        'ButtonModulo
        '
        Me.AllowDrop = true
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(155,Byte),Integer), CType(CType(197,Byte),Integer), CType(CType(244,Byte),Integer))
        Me.Controls.Add(Me.pnlImage)
        Me.Name = "ButtonModulo"
        Me.Size = New System.Drawing.Size(54, 183)
        Me.pnlImage.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents lblUserName As Landador.Controlli.LabelEx
End Class
End Namespace
