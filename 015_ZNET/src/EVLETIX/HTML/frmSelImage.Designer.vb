Namespace EVLETIX.HTML
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelImage
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarlo nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelImage))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnRimuovi = New System.Windows.Forms.Button
        Me.pb = New System.Windows.Forms.PictureBox
        Me.btnApri = New System.Windows.Forms.Button
        Me.fd = New System.Windows.Forms.OpenFileDialog
        Me.btnChiudi = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnRimuovi)
        Me.GroupBox1.Controls.Add(Me.pb)
        Me.GroupBox1.Controls.Add(Me.btnApri)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'btnRimuovi
        '
        resources.ApplyResources(Me.btnRimuovi, "btnRimuovi")
        Me.btnRimuovi.Name = "btnRimuovi"
        Me.btnRimuovi.UseVisualStyleBackColor = True
        '
        'pb
        '
        Me.pb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.pb, "pb")
        Me.pb.Name = "pb"
        Me.pb.TabStop = False
        '
        'btnApri
        '
        resources.ApplyResources(Me.btnApri, "btnApri")
        Me.btnApri.Name = "btnApri"
        Me.btnApri.UseVisualStyleBackColor = True
        '
        'fd
        '
        resources.ApplyResources(Me.fd, "fd")
        Me.fd.FilterIndex = 0
        '
        'btnChiudi
        '
        resources.ApplyResources(Me.btnChiudi, "btnChiudi")
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'frmSelImage
        '
        Me.AcceptButton = Me.btnChiudi
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnChiudi)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelImage"
        Me.ShowInTaskbar = False
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.pb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnApri As System.Windows.Forms.Button
    Friend WithEvents fd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnRimuovi As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents pb As System.Windows.Forms.PictureBox
End Class
End Namespace
