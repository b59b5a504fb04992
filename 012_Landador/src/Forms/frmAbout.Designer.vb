Namespace Finestre

Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

    Private WithEvents cmdClose As System.Windows.Forms.Button
    Private WithEvents lblDescription As System.Windows.Forms.Label
    Private WithEvents tbDescription As System.Windows.Forms.Label
    Private WithEvents tbVersion As System.Windows.Forms.Label
    Private WithEvents tbCompany As System.Windows.Forms.Label
    Private WithEvents tbAppname As System.Windows.Forms.Label
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents BannerPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents HeaderPanel As System.Windows.Forms.Panel
    Private WithEvents llLandador As System.Windows.Forms.LinkLabel

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAbout))
        Me.cmdClose = New System.Windows.Forms.Button
        Me.lblDescription = New System.Windows.Forms.Label
        Me.llLandador = New System.Windows.Forms.LinkLabel
        Me.tbDescription = New System.Windows.Forms.Label
        Me.tbVersion = New System.Windows.Forms.Label
        Me.tbCompany = New System.Windows.Forms.Label
        Me.tbAppname = New System.Windows.Forms.Label
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox
        Me.BannerPictureBox = New System.Windows.Forms.PictureBox
        Me.HeaderPanel = New System.Windows.Forms.Panel
        Me.HeaderPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdClose.Location = New System.Drawing.Point(331, 269)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.TabIndex = 5
        Me.cmdClose.Text = "OK"
        '
        'lblDescription
        '
        Me.lblDescription.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.ForeColor = System.Drawing.SystemColors.Window
        Me.lblDescription.Location = New System.Drawing.Point(16, 184)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(73, 17)
        Me.lblDescription.TabIndex = 6
        Me.lblDescription.Text = "Description:"
        '
        'llLandador
        '
        Me.llLandador.AutoSize = True
        Me.llLandador.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.llLandador.Location = New System.Drawing.Point(16, 264)
        Me.llLandador.Name = "llLandador"
        Me.llLandador.Size = New System.Drawing.Size(137, 17)
        Me.llLandador.TabIndex = 7
        Me.llLandador.TabStop = True
        Me.llLandador.Text = "http://www.vendor.example"
        '
        'tbDescription
        '
        Me.tbDescription.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbDescription.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDescription.ForeColor = System.Drawing.SystemColors.Window
        Me.tbDescription.Location = New System.Drawing.Point(16, 200)
        Me.tbDescription.Name = "tbDescription"
        Me.tbDescription.Size = New System.Drawing.Size(379, 56)
        Me.tbDescription.TabIndex = 8
        Me.tbDescription.Text = "Description:"
        '
        'tbVersion
        '
        Me.tbVersion.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbVersion.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbVersion.ForeColor = System.Drawing.SystemColors.Window
        Me.tbVersion.Location = New System.Drawing.Point(16, 152)
        Me.tbVersion.Name = "tbVersion"
        Me.tbVersion.Size = New System.Drawing.Size(379, 16)
        Me.tbVersion.TabIndex = 9
        Me.tbVersion.Text = "Version"
        '
        'tbCompany
        '
        Me.tbCompany.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbCompany.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCompany.ForeColor = System.Drawing.SystemColors.Window
        Me.tbCompany.Location = New System.Drawing.Point(16, 128)
        Me.tbCompany.Name = "tbCompany"
        Me.tbCompany.Size = New System.Drawing.Size(379, 17)
        Me.tbCompany.TabIndex = 10
        Me.tbCompany.Text = "Company"
        '
        'tbAppname
        '
        Me.tbAppname.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbAppname.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAppname.ForeColor = System.Drawing.SystemColors.Window
        Me.tbAppname.Location = New System.Drawing.Point(16, 104)
        Me.tbAppname.Name = "tbAppname"
        Me.tbAppname.Size = New System.Drawing.Size(384, 24)
        Me.tbAppname.TabIndex = 11
        Me.tbAppname.Text = "AppName"
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LogoPictureBox.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.LogoPictureBox.Location = New System.Drawing.Point(320, 8)
        Me.LogoPictureBox.Name = "PictureBox1"
        Me.LogoPictureBox.Size = New System.Drawing.Size(80, 80)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoPictureBox.TabIndex = 12
        Me.LogoPictureBox.TabStop = False
        '
        'BannerPictureBox
        '
        Me.BannerPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BannerPictureBox.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.BannerPictureBox.Location = New System.Drawing.Point(8, 8)
        Me.BannerPictureBox.Name = "PictureBox2"
        Me.BannerPictureBox.Size = New System.Drawing.Size(304, 80)
        Me.BannerPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.BannerPictureBox.TabIndex = 13
        Me.BannerPictureBox.TabStop = False
        '
        'HeaderPanel
        '
        Me.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.HeaderPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HeaderPanel.Controls.Add(Me.LogoPictureBox)
        Me.HeaderPanel.Controls.Add(Me.BannerPictureBox)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanel.Name = "Panel1"
        Me.HeaderPanel.Size = New System.Drawing.Size(410, 96)
        Me.HeaderPanel.TabIndex = 14
        '
        'frmAbout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.ClientSize = New System.Drawing.Size(410, 295)
        Me.ControlBox = False
        Me.Controls.Add(Me.HeaderPanel)
        Me.Controls.Add(Me.tbAppname)
        Me.Controls.Add(Me.tbCompany)
        Me.Controls.Add(Me.tbVersion)
        Me.Controls.Add(Me.tbDescription)
        Me.Controls.Add(Me.llLandador)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.cmdClose)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmAbout"
        Me.HeaderPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

End Namespace
