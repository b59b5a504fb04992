Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddDataArea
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddDataArea))
        Me.lblNome = New System.Windows.Forms.Label()
        Me.txtNome = New Landador.Controlli.RegExTextBox2()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.lblTipo = New System.Windows.Forms.Label()
        Me.txtSize = New System.Windows.Forms.NumericUpDown()
        Me.lblSize = New System.Windows.Forms.Label()
        Me.lblIndice = New System.Windows.Forms.Label()
        Me.txtIndice = New System.Windows.Forms.NumericUpDown()
        Me.lblFreqScansione = New System.Windows.Forms.Label()
        Me.txtFreqScansione = New System.Windows.Forms.NumericUpDown()
        Me.cmbTipo = New System.Windows.Forms.ComboBox()
        Me.lblMs = New System.Windows.Forms.Label()
        CType(Me.txtSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFreqScansione, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'lblTipo
        '
        resources.ApplyResources(Me.lblTipo, "lblTipo")
        Me.lblTipo.Name = "lblTipo"
        '
        'txtSize
        '
        resources.ApplyResources(Me.txtSize, "txtSize")
        Me.txtSize.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.txtSize.Name = "txtSize"
        '
        'lblSize
        '
        resources.ApplyResources(Me.lblSize, "lblSize")
        Me.lblSize.Name = "lblSize"
        '
        'lblIndice
        '
        resources.ApplyResources(Me.lblIndice, "lblIndice")
        Me.lblIndice.Name = "lblIndice"
        '
        'txtIndice
        '
        resources.ApplyResources(Me.txtIndice, "txtIndice")
        Me.txtIndice.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtIndice.Name = "txtIndice"
        Me.txtIndice.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblFreqScansione
        '
        resources.ApplyResources(Me.lblFreqScansione, "lblFreqScansione")
        Me.lblFreqScansione.Name = "lblFreqScansione"
        '
        'txtFreqScansione
        '
        resources.ApplyResources(Me.txtFreqScansione, "txtFreqScansione")
        Me.txtFreqScansione.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtFreqScansione.Name = "txtFreqScansione"
        Me.txtFreqScansione.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'cmbTipo
        '
        resources.ApplyResources(Me.cmbTipo, "cmbTipo")
        Me.cmbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipo.FormattingEnabled = True
        Me.cmbTipo.Name = "cmbTipo"
        '
        'lblMs
        '
        resources.ApplyResources(Me.lblMs, "lblMs")
        Me.lblMs.Name = "lblMs"
        '
        'frmAddDataArea
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.lblMs)
        Me.Controls.Add(Me.cmbTipo)
        Me.Controls.Add(Me.lblFreqScansione)
        Me.Controls.Add(Me.txtFreqScansione)
        Me.Controls.Add(Me.lblIndice)
        Me.Controls.Add(Me.txtIndice)
        Me.Controls.Add(Me.lblSize)
        Me.Controls.Add(Me.txtSize)
        Me.Controls.Add(Me.lblTipo)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.lblNome)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddDataArea"
        Me.ShowInTaskbar = False
        CType(Me.txtSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFreqScansione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblNome As Label
    Friend WithEvents txtNome As Landador.Controlli.RegExTextBox2
    Protected WithEvents btnOK As Button
    Protected WithEvents btnAnnulla As Button
    Friend WithEvents lblTipo As Label
    Friend WithEvents txtSize As NumericUpDown
    Friend WithEvents lblSize As Label
    Friend WithEvents lblIndice As Label
    Friend WithEvents txtIndice As NumericUpDown
    Friend WithEvents lblFreqScansione As Label
    Friend WithEvents txtFreqScansione As NumericUpDown
    Friend WithEvents cmbTipo As ComboBox
    Friend WithEvents lblMs As Label
End Class
End Namespace
