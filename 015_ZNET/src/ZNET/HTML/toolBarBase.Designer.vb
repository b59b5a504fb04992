Namespace ZNET.HTML
Partial Friend Class toolBarBase
    Inherits System.Windows.Forms.UserControl
    Friend WithEvents btnLabel As System.Windows.Forms.Button
    Friend WithEvents btnImage As System.Windows.Forms.Button

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(toolBarBase))
        Me.btnLabel = New System.Windows.Forms.Button
        Me.btnImage = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnLabel
        '
        Me.btnLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLabel.BackColor = System.Drawing.SystemColors.Control
        Me.btnLabel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLabel.Image = CType(resources.GetObject("btnLabel.Image"), System.Drawing.Image)
        Me.btnLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnLabel.Location = New System.Drawing.Point(8, 5)
        Me.btnLabel.Name = "btnLabel"
        Me.btnLabel.Size = New System.Drawing.Size(98, 22)
        Me.btnLabel.TabIndex = 12
        Me.btnLabel.Text = "Label"
        Me.btnLabel.UseVisualStyleBackColor = False
        '
        'btnImage
        '
        Me.btnImage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnImage.Image = CType(resources.GetObject("btnImage.Image"), System.Drawing.Image)
        Me.btnImage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnImage.Location = New System.Drawing.Point(8, 29)
        Me.btnImage.Name = "btnImage"
        Me.btnImage.Size = New System.Drawing.Size(98, 22)
        Me.btnImage.TabIndex = 14
        Me.btnImage.Text = "Image"
        '
        'toolBarBase
        '
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.btnImage)
        Me.Controls.Add(Me.btnLabel)
        Me.Name = "toolBarBase"
        Me.Size = New System.Drawing.Size(118, 57)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
