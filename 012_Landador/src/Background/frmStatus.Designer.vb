Namespace Background
Partial Class frmStatus

#Region " Codice generato da Progettazione Windows Form "

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents ProgressBar As Landador.Controlli.ProgressBar
    Friend WithEvents ActBar As Landador.Controlli.ActivityBar
    Friend WithEvents lblActBar As System.Windows.Forms.Label

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata con l'utilizzo della Finestra di progettazione Windows Form.  
    'Non modificarla con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmStatus))
        Me.lblStatus = New System.Windows.Forms.Label
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.ProgressBar = New Landador.Controlli.ProgressBar
        Me.ActBar = New Landador.Controlli.ActivityBar
        Me.lblActBar = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblStatus
        '
        Me.lblStatus.AccessibleDescription = resources.GetString("lblStatus.AccessibleDescription")
        Me.lblStatus.AccessibleName = resources.GetString("lblStatus.AccessibleName")
        Me.lblStatus.Anchor = CType(resources.GetObject("lblStatus.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.AutoSize = CType(resources.GetObject("lblStatus.AutoSize"), Boolean)
        Me.lblStatus.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.lblStatus.Dock = CType(resources.GetObject("lblStatus.Dock"), System.Windows.Forms.DockStyle)
        Me.lblStatus.Enabled = CType(resources.GetObject("lblStatus.Enabled"), Boolean)
        Me.lblStatus.Font = CType(resources.GetObject("lblStatus.Font"), System.Drawing.Font)
        Me.lblStatus.Image = CType(resources.GetObject("lblStatus.Image"), System.Drawing.Image)
        Me.lblStatus.ImageAlign = CType(resources.GetObject("lblStatus.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblStatus.ImageIndex = CType(resources.GetObject("lblStatus.ImageIndex"), Integer)
        Me.lblStatus.ImeMode = CType(resources.GetObject("lblStatus.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblStatus.Location = CType(resources.GetObject("lblStatus.Location"), System.Drawing.Point)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.RightToLeft = CType(resources.GetObject("lblStatus.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblStatus.Size = CType(resources.GetObject("lblStatus.Size"), System.Drawing.Size)
        Me.lblStatus.TabIndex = CType(resources.GetObject("lblStatus.TabIndex"), Integer)
        Me.lblStatus.Text = resources.GetString("lblStatus.Text")
        Me.lblStatus.TextAlign = CType(resources.GetObject("lblStatus.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblStatus.Visible = CType(resources.GetObject("lblStatus.Visible"), Boolean)
        '
        'btnAnnulla
        '
        Me.btnAnnulla.AccessibleDescription = resources.GetString("btnAnnulla.AccessibleDescription")
        Me.btnAnnulla.AccessibleName = resources.GetString("btnAnnulla.AccessibleName")
        Me.btnAnnulla.Anchor = CType(resources.GetObject("btnAnnulla.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.BackgroundImage = CType(resources.GetObject("btnAnnulla.BackgroundImage"), System.Drawing.Image)
        Me.btnAnnulla.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAnnulla.Dock = CType(resources.GetObject("btnAnnulla.Dock"), System.Windows.Forms.DockStyle)
        Me.btnAnnulla.Enabled = CType(resources.GetObject("btnAnnulla.Enabled"), Boolean)
        Me.btnAnnulla.FlatStyle = CType(resources.GetObject("btnAnnulla.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnAnnulla.Font = CType(resources.GetObject("btnAnnulla.Font"), System.Drawing.Font)
        Me.btnAnnulla.Image = CType(resources.GetObject("btnAnnulla.Image"), System.Drawing.Image)
        Me.btnAnnulla.ImageAlign = CType(resources.GetObject("btnAnnulla.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnAnnulla.ImageIndex = CType(resources.GetObject("btnAnnulla.ImageIndex"), Integer)
        Me.btnAnnulla.ImeMode = CType(resources.GetObject("btnAnnulla.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnAnnulla.Location = CType(resources.GetObject("btnAnnulla.Location"), System.Drawing.Point)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.RightToLeft = CType(resources.GetObject("btnAnnulla.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnAnnulla.Size = CType(resources.GetObject("btnAnnulla.Size"), System.Drawing.Size)
        Me.btnAnnulla.TabIndex = CType(resources.GetObject("btnAnnulla.TabIndex"), Integer)
        Me.btnAnnulla.Text = resources.GetString("btnAnnulla.Text")
        Me.btnAnnulla.TextAlign = CType(resources.GetObject("btnAnnulla.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnAnnulla.Visible = CType(resources.GetObject("btnAnnulla.Visible"), Boolean)
        '
        'ProgressBar
        '
        Me.ProgressBar.AccessibleDescription = resources.GetString("ProgressBar.AccessibleDescription")
        Me.ProgressBar.AccessibleName = resources.GetString("ProgressBar.AccessibleName")
        Me.ProgressBar.Anchor = CType(resources.GetObject("ProgressBar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar.AutoScroll = CType(resources.GetObject("ProgressBar.AutoScroll"), Boolean)
        Me.ProgressBar.AutoScrollMargin = CType(resources.GetObject("ProgressBar.AutoScrollMargin"), System.Drawing.Size)
        Me.ProgressBar.AutoScrollMinSize = CType(resources.GetObject("ProgressBar.AutoScrollMinSize"), System.Drawing.Size)
        Me.ProgressBar.BackgroundImage = CType(resources.GetObject("ProgressBar.BackgroundImage"), System.Drawing.Image)
        Me.ProgressBar.Dock = CType(resources.GetObject("ProgressBar.Dock"), System.Windows.Forms.DockStyle)
        Me.ProgressBar.Enabled = CType(resources.GetObject("ProgressBar.Enabled"), Boolean)
        Me.ProgressBar.Font = CType(resources.GetObject("ProgressBar.Font"), System.Drawing.Font)
        Me.ProgressBar.ForeColor = System.Drawing.Color.Blue
        Me.ProgressBar.Image = Nothing
        Me.ProgressBar.ImageDrawStyle = Landador.Controlli.ImageDrawMode.Normal
        Me.ProgressBar.ImageSize = Landador.Controlli.ImageStyle.Normal
        Me.ProgressBar.ImeMode = CType(resources.GetObject("ProgressBar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ProgressBar.Location = CType(resources.GetObject("ProgressBar.Location"), System.Drawing.Point)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.RightToLeft = CType(resources.GetObject("ProgressBar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ProgressBar.ShowTextType = Landador.Controlli.TextType.Percentual
        Me.ProgressBar.Size = CType(resources.GetObject("ProgressBar.Size"), System.Drawing.Size)
        Me.ProgressBar.TabIndex = CType(resources.GetObject("ProgressBar.TabIndex"), Integer)
        Me.ProgressBar.TextColor = System.Drawing.Color.White
        Me.ProgressBar.Value = 0
        Me.ProgressBar.Visible = CType(resources.GetObject("ProgressBar.Visible"), Boolean)
        '
        'ActBar
        '
        Me.ActBar.AccessibleDescription = resources.GetString("ActBar.AccessibleDescription")
        Me.ActBar.AccessibleName = resources.GetString("ActBar.AccessibleName")
        Me.ActBar.Anchor = CType(resources.GetObject("ActBar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ActBar.AutoScroll = CType(resources.GetObject("ActBar.AutoScroll"), Boolean)
        Me.ActBar.AutoScrollMargin = CType(resources.GetObject("ActBar.AutoScrollMargin"), System.Drawing.Size)
        Me.ActBar.AutoScrollMinSize = CType(resources.GetObject("ActBar.AutoScrollMinSize"), System.Drawing.Size)
        Me.ActBar.BackgroundImage = CType(resources.GetObject("ActBar.BackgroundImage"), System.Drawing.Image)
        Me.ActBar.Dock = CType(resources.GetObject("ActBar.Dock"), System.Windows.Forms.DockStyle)
        Me.ActBar.Enabled = CType(resources.GetObject("ActBar.Enabled"), Boolean)
        Me.ActBar.Font = CType(resources.GetObject("ActBar.Font"), System.Drawing.Font)
        Me.ActBar.ImeMode = CType(resources.GetObject("ActBar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ActBar.Location = CType(resources.GetObject("ActBar.Location"), System.Drawing.Point)
        Me.ActBar.Name = "ActBar"
        Me.ActBar.NumeroPunti = 17
        Me.ActBar.RightToLeft = CType(resources.GetObject("ActBar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ActBar.Size = CType(resources.GetObject("ActBar.Size"), System.Drawing.Size)
        Me.ActBar.TabIndex = CType(resources.GetObject("ActBar.TabIndex"), Integer)
        Me.ActBar.Visible = CType(resources.GetObject("ActBar.Visible"), Boolean)
        '
        'lblActBar
        '
        Me.lblActBar.AccessibleDescription = resources.GetString("lblActBar.AccessibleDescription")
        Me.lblActBar.AccessibleName = resources.GetString("lblActBar.AccessibleName")
        Me.lblActBar.Anchor = CType(resources.GetObject("lblActBar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblActBar.AutoSize = CType(resources.GetObject("lblActBar.AutoSize"), Boolean)
        Me.lblActBar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblActBar.Dock = CType(resources.GetObject("lblActBar.Dock"), System.Windows.Forms.DockStyle)
        Me.lblActBar.Enabled = CType(resources.GetObject("lblActBar.Enabled"), Boolean)
        Me.lblActBar.Font = CType(resources.GetObject("lblActBar.Font"), System.Drawing.Font)
        Me.lblActBar.Image = CType(resources.GetObject("lblActBar.Image"), System.Drawing.Image)
        Me.lblActBar.ImageAlign = CType(resources.GetObject("lblActBar.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblActBar.ImageIndex = CType(resources.GetObject("lblActBar.ImageIndex"), Integer)
        Me.lblActBar.ImeMode = CType(resources.GetObject("lblActBar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblActBar.Location = CType(resources.GetObject("lblActBar.Location"), System.Drawing.Point)
        Me.lblActBar.Name = "lblActBar"
        Me.lblActBar.RightToLeft = CType(resources.GetObject("lblActBar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblActBar.Size = CType(resources.GetObject("lblActBar.Size"), System.Drawing.Size)
        Me.lblActBar.TabIndex = CType(resources.GetObject("lblActBar.TabIndex"), Integer)
        Me.lblActBar.Text = resources.GetString("lblActBar.Text")
        Me.lblActBar.TextAlign = CType(resources.GetObject("lblActBar.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblActBar.Visible = CType(resources.GetObject("lblActBar.Visible"), Boolean)
        '
        'frmStatus
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.ActBar)
        Me.Controls.Add(Me.lblActBar)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmStatus"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
