Namespace EVLETIX.HTML
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlWebcamImages
    Inherits ctlBase

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblImage1 As System.Windows.Forms.Label
    Friend WithEvents lblImage2 As System.Windows.Forms.Label
    Friend WithEvents lblImage3 As System.Windows.Forms.Label
    Friend WithEvents lblImage4 As System.Windows.Forms.Label
    Friend WithEvents tlp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblOra As System.Windows.Forms.Label
    Friend WithEvents lblComandi As System.Windows.Forms.Label

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblImage1 = New System.Windows.Forms.Label()
        Me.lblImage2 = New System.Windows.Forms.Label()
        Me.lblImage3 = New System.Windows.Forms.Label()
        Me.lblImage4 = New System.Windows.Forms.Label()
        Me.tlp = New System.Windows.Forms.TableLayoutPanel()
        Me.lblOra = New System.Windows.Forms.Label()
        Me.lblComandi = New System.Windows.Forms.Label()
        Me.tlp.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 279)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "WEBCAM IMAGES"
        '
        'lblImage1
        '
        Me.lblImage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblImage1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblImage1.ForeColor = System.Drawing.Color.Black
        Me.lblImage1.Location = New System.Drawing.Point(4, 1)
        Me.lblImage1.Name = "lblImage1"
        Me.lblImage1.Size = New System.Drawing.Size(143, 107)
        Me.lblImage1.TabIndex = 10
        Me.lblImage1.Text = "Image 1"
        '
        'lblImage2
        '
        Me.lblImage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblImage2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblImage2.ForeColor = System.Drawing.Color.Black
        Me.lblImage2.Location = New System.Drawing.Point(154, 1)
        Me.lblImage2.Name = "lblImage2"
        Me.lblImage2.Size = New System.Drawing.Size(143, 107)
        Me.lblImage2.TabIndex = 10
        Me.lblImage2.Text = "Image 2"
        '
        'lblImage3
        '
        Me.lblImage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblImage3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblImage3.ForeColor = System.Drawing.Color.Black
        Me.lblImage3.Location = New System.Drawing.Point(4, 109)
        Me.lblImage3.Name = "lblImage3"
        Me.lblImage3.Size = New System.Drawing.Size(143, 107)
        Me.lblImage3.TabIndex = 10
        Me.lblImage3.Text = "Image 3"
        '
        'lblImage4
        '
        Me.lblImage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblImage4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblImage4.ForeColor = System.Drawing.Color.Black
        Me.lblImage4.Location = New System.Drawing.Point(154, 109)
        Me.lblImage4.Name = "lblImage4"
        Me.lblImage4.Size = New System.Drawing.Size(143, 107)
        Me.lblImage4.TabIndex = 10
        Me.lblImage4.Text = "Image 4"
        '
        'tlp
        '
        Me.tlp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlp.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlp.ColumnCount = 2
        Me.tlp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlp.Controls.Add(Me.lblImage2, 1, 0)
        Me.tlp.Controls.Add(Me.lblImage1, 0, 0)
        Me.tlp.Controls.Add(Me.lblImage4, 1, 1)
        Me.tlp.Controls.Add(Me.lblImage3, 0, 1)
        Me.tlp.Controls.Add(Me.lblOra, 1, 2)
        Me.tlp.Controls.Add(Me.lblComandi, 0, 2)
        Me.tlp.Location = New System.Drawing.Point(66, 23)
        Me.tlp.Name = "tlp"
        Me.tlp.RowCount = 3
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp.Size = New System.Drawing.Size(301, 238)
        Me.tlp.TabIndex = 11
        '
        'lblOra
        '
        Me.lblOra.AutoSize = True
        Me.lblOra.Location = New System.Drawing.Point(154, 217)
        Me.lblOra.Name = "lblOra"
        Me.lblOra.Size = New System.Drawing.Size(114, 13)
        Me.lblOra.TabIndex = 11
        Me.lblOra.Text = "dd.mm.yyyy - hh:mm:ss"
        '
        'lblComandi
        '
        Me.lblComandi.AutoSize = True
        Me.lblComandi.Location = New System.Drawing.Point(4, 217)
        Me.lblComandi.Name = "lblComandi"
        Me.lblComandi.Size = New System.Drawing.Size(81, 13)
        Me.lblComandi.TabIndex = 11
        Me.lblComandi.Text = "PLAY / PAUSE"
        '
        'ctlWebcamImages
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.tlp)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ctlWebcamImages"
        Me.Size = New System.Drawing.Size(433, 298)
        Me.tlp.ResumeLayout(False)
        Me.tlp.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
