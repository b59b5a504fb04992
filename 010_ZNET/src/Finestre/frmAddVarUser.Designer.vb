Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddVarUser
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddVarUser))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkIsInput = New System.Windows.Forms.CheckBox()
        Me.lblRegisterType = New System.Windows.Forms.Label()
        Me.cmbTipoRegistro = New System.Windows.Forms.ComboBox()
        Me.txtNomeSuff = New Landador.Controlli.RegExTextBox2()
        Me.lblMeno = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtIndirizzo = New System.Windows.Forms.NumericUpDown()
        Me.lblIndirizzo = New System.Windows.Forms.Label()
        Me.txtDescrizione = New Landador.Controlli.RegExTextBox2()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.cmbTipoDato = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtNome = New Landador.Controlli.RegExTextBox2()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.nudDa = New System.Windows.Forms.NumericUpDown()
        Me.nudA = New System.Windows.Forms.NumericUpDown()
        Me.nudCifre = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkMultiple = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.GroupBox2.SuspendLayout()
        CType(Me.txtIndirizzo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudDa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCifre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkIsInput)
        Me.GroupBox2.Controls.Add(Me.lblRegisterType)
        Me.GroupBox2.Controls.Add(Me.cmbTipoRegistro)
        Me.GroupBox2.Controls.Add(Me.txtNomeSuff)
        Me.GroupBox2.Controls.Add(Me.lblMeno)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.txtIndirizzo)
        Me.GroupBox2.Controls.Add(Me.lblIndirizzo)
        Me.GroupBox2.Controls.Add(Me.txtDescrizione)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.cmbTipoDato)
        Me.GroupBox2.Controls.Add(Me.Label40)
        Me.GroupBox2.Controls.Add(Me.txtNome)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'chkIsInput
        '
        resources.ApplyResources(Me.chkIsInput, "chkIsInput")
        Me.chkIsInput.Name = "chkIsInput"
        '
        'lblRegisterType
        '
        resources.ApplyResources(Me.lblRegisterType, "lblRegisterType")
        Me.lblRegisterType.Name = "lblRegisterType"
        '
        'cmbTipoRegistro
        '
        Me.cmbTipoRegistro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoRegistro, "cmbTipoRegistro")
        Me.cmbTipoRegistro.Name = "cmbTipoRegistro"
        '
        'txtNomeSuff
        '
        resources.ApplyResources(Me.txtNomeSuff, "txtNomeSuff")
        Me.txtNomeSuff.Name = "txtNomeSuff"
        Me.txtNomeSuff.Pattern = "^(\w{0,64})$"
        '
        'lblMeno
        '
        resources.ApplyResources(Me.lblMeno, "lblMeno")
        Me.lblMeno.Name = "lblMeno"
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.Name = "Label39"
        '
        'txtIndirizzo
        '
        resources.ApplyResources(Me.txtIndirizzo, "txtIndirizzo")
        Me.txtIndirizzo.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.txtIndirizzo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblIndirizzo
        '
        resources.ApplyResources(Me.lblIndirizzo, "lblIndirizzo")
        Me.lblIndirizzo.Name = "lblIndirizzo"
        '
        'txtDescrizione
        '
        resources.ApplyResources(Me.txtDescrizione, "txtDescrizione")
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Pattern = "^(.{0,64})$"
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        '
        'cmbTipoDato
        '
        Me.cmbTipoDato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDato, "cmbTipoDato")
        Me.cmbTipoDato.Name = "cmbTipoDato"
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.Name = "Label40"
        '
        'txtNome
        '
        resources.ApplyResources(Me.txtNome, "txtNome")
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Pattern = "^(\w{1,64})$"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.nudDa)
        Me.GroupBox1.Controls.Add(Me.nudA)
        Me.GroupBox1.Controls.Add(Me.nudCifre)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.chkMultiple)
        Me.GroupBox1.Controls.Add(Me.Label4)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'nudDa
        '
        resources.ApplyResources(Me.nudDa, "nudDa")
        Me.nudDa.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.nudDa.Name = "nudDa"
        '
        'nudA
        '
        resources.ApplyResources(Me.nudA, "nudA")
        Me.nudA.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.nudA.Name = "nudA"
        '
        'nudCifre
        '
        resources.ApplyResources(Me.nudCifre, "nudCifre")
        Me.nudCifre.Name = "nudCifre"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'chkMultiple
        '
        resources.ApplyResources(Me.chkMultiple, "chkMultiple")
        Me.chkMultiple.Name = "chkMultiple"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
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
        'frmAddVarUser
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnAnnulla)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddVarUser"
        Me.ShowInTaskbar = False
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.txtIndirizzo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.nudDa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCifre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNomeSuff As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblMeno As System.Windows.Forms.Label
    Friend WithEvents lblIndirizzo As System.Windows.Forms.Label
    Friend WithEvents txtIndirizzo As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtDescrizione As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoDato As System.Windows.Forms.ComboBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtNome As Landador.Controlli.RegExTextBox2
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents nudDa As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudA As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudCifre As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkMultiple As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents lblRegisterType As Label
    Friend WithEvents cmbTipoRegistro As ComboBox
    Friend WithEvents chkIsInput As CheckBox
End Class
End Namespace
