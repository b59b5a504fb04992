<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStartWiz
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStartWiz))
        Me.wizard = New Landador.Controlli.Wizard()
        Me.page2 = New Landador.Controlli.WizardPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtNumero = New System.Windows.Forms.NumericUpDown()
        Me.txtIndirizzo = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbTipiModuli = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnAggiungi = New System.Windows.Forms.Button()
        Me.lv = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.wizard.SuspendLayout()
        Me.page2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.txtNumero, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndirizzo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'wizard
        '
        Me.wizard.BannerImage = CType(resources.GetObject("wizard.BannerImage"), System.Drawing.Image)
        resources.ApplyResources(Me.wizard, "wizard")
        Me.wizard.Controls.Add(Me.page2)
        Me.wizard.HasHelpButton = False
        Me.wizard.Name = "wizard"
        Me.wizard.Pages.Add(Me.page2)
        '
        'page2
        '
        Me.page2.Controls.Add(Me.Panel1)
        Me.page2.Controls.Add(Me.btnElimina)
        Me.page2.Controls.Add(Me.btnAggiungi)
        Me.page2.Controls.Add(Me.lv)
        Me.page2.Controls.Add(Me.Label4)
        Me.page2.Controls.Add(Me.Label7)
        Me.page2.HasNextButton = False
        Me.page2.HasPreviousButton = False
        resources.ApplyResources(Me.page2, "page2")
        Me.page2.Name = "page2"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.txtNumero)
        Me.Panel1.Controls.Add(Me.txtIndirizzo)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.cmbTipiModuli)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label2)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'txtNumero
        '
        resources.ApplyResources(Me.txtNumero, "txtNumero")
        Me.txtNumero.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtNumero.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtIndirizzo
        '
        resources.ApplyResources(Me.txtIndirizzo, "txtIndirizzo")
        Me.txtIndirizzo.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtIndirizzo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'cmbTipiModuli
        '
        Me.cmbTipiModuli.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipiModuli, "cmbTipiModuli")
        Me.cmbTipiModuli.Name = "cmbTipiModuli"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'btnElimina
        '
        resources.ApplyResources(Me.btnElimina, "btnElimina")
        Me.btnElimina.Name = "btnElimina"
        '
        'btnAggiungi
        '
        resources.ApplyResources(Me.btnAggiungi, "btnAggiungi")
        Me.btnAggiungi.Name = "btnAggiungi"
        '
        'lv
        '
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lv.FullRowSelect = True
        Me.lv.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        resources.ApplyResources(Me.lv, "lv")
        Me.lv.MultiSelect = False
        Me.lv.Name = "lv"
        Me.lv.Scrollable = False
        Me.lv.UseCompatibleStateImageBehavior = False
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'frmStartWiz
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.wizard)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStartWiz"
        Me.ShowInTaskbar = False
        Me.Tag = "Guida\Configuratore\WizardInserimento.htm"
        Me.wizard.ResumeLayout(False)
        Me.page2.ResumeLayout(False)
        Me.page2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.txtNumero, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndirizzo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wizard As Landador.Controlli.Wizard
    Friend WithEvents page2 As Landador.Controlli.WizardPage
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Protected WithEvents txtNumero As System.Windows.Forms.NumericUpDown
    Protected WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbTipiModuli As System.Windows.Forms.ComboBox
    Protected WithEvents txtIndirizzo As System.Windows.Forms.NumericUpDown
    Protected WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents btnAggiungi As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lv As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
End Class
