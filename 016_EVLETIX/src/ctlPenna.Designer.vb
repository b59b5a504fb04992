Partial Class ctlPenna
    Inherits System.Windows.Forms.UserControl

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

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents lblColore As System.Windows.Forms.Label
    Private WithEvents cbVisible As System.Windows.Forms.CheckBox
    Private WithEvents cmbPenna As System.Windows.Forms.ComboBox
    Private WithEvents lblValori As System.Windows.Forms.Label

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlPenna))
        Me.lblColore = New System.Windows.Forms.Label
        Me.cmbPenna = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblValori = New System.Windows.Forms.Label
        Me.cbVisible = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblColore
        '
        Me.lblColore.BackColor = System.Drawing.Color.Red
        Me.lblColore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblColore, "lblColore")
        Me.lblColore.Name = "lblColore"
        '
        'cmbPenna
        '
        Me.cmbPenna.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbPenna, "cmbPenna")
        Me.cmbPenna.Name = "cmbPenna"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblValori)
        Me.GroupBox1.Controls.Add(Me.cmbPenna)
        Me.GroupBox1.Controls.Add(Me.lblColore)
        Me.GroupBox1.Controls.Add(Me.cbVisible)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lblValori
        '
        Me.lblValori.BackColor = System.Drawing.Color.White
        Me.lblValori.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValori, "lblValori")
        Me.lblValori.Name = "lblValori"
        '
        'cbVisible
        '
        resources.ApplyResources(Me.cbVisible, "cbVisible")
        Me.cbVisible.Name = "cbVisible"
        '
        'ctlPenna
        '
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ctlPenna"
        resources.ApplyResources(Me, "$this")
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
