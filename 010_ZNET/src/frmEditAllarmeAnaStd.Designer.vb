<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditAllarmeAnaStd
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents txtDescrizione As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label20 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Protected WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents btnSceltaVariabile As System.Windows.Forms.Button
	Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNomeVar As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtNome As Landador.Controlli.RegExTextBox2
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSogliaInf As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaSup As Landador.Controlli.RegExTextBox2

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditAllarmeAnaStd))
		Me.btnAnnulla = New System.Windows.Forms.Button
		Me.txtDescrizione = New Landador.Controlli.RegExTextBox2
		Me.txtNomeVar = New Landador.Controlli.RegExTextBox2
		Me.Label20 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.btnOK = New System.Windows.Forms.Button
		Me.chkEnabled = New System.Windows.Forms.CheckBox
		Me.btnSceltaVariabile = New System.Windows.Forms.Button
		Me.Label2 = New System.Windows.Forms.Label
		Me.txtNome = New Landador.Controlli.RegExTextBox2
		Me.Label4 = New System.Windows.Forms.Label
		Me.txtSogliaInf = New Landador.Controlli.RegExTextBox2
		Me.txtSogliaSup = New Landador.Controlli.RegExTextBox2
		Me.Label5 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'btnAnnulla
		'
		resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
		Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnAnnulla.Name = "btnAnnulla"
		'
		'txtDescrizione
		'
		Me.txtDescrizione.Pattern = "^(.{0,64})$"
		resources.ApplyResources(Me.txtDescrizione, "txtDescrizione")
		Me.txtDescrizione.Name = "txtDescrizione"
		Me.txtDescrizione.RegExType = Landador.RegularExpressions.RegExp.Patterns.Custom
		'
		'txtNomeVar
		'
		Me.txtNomeVar.Pattern = "^(\w{0,32})$"
		resources.ApplyResources(Me.txtNomeVar, "txtNomeVar")
		Me.txtNomeVar.Name = "txtNomeVar"
		Me.txtNomeVar.RegExType = Landador.RegularExpressions.RegExp.Patterns.Custom
		'
		'Label20
		'
		resources.ApplyResources(Me.Label20, "Label20")
		Me.Label20.Name = "Label20"
		'
		'Label1
		'
		resources.ApplyResources(Me.Label1, "Label1")
		Me.Label1.Name = "Label1"
		'
		'btnOK
		'
		resources.ApplyResources(Me.btnOK, "btnOK")
		Me.btnOK.Name = "btnOK"
		'
		'chkEnabled
		'
		resources.ApplyResources(Me.chkEnabled, "chkEnabled")
		Me.chkEnabled.Name = "chkEnabled"
		'
		'btnSceltaVariabile
		'
		resources.ApplyResources(Me.btnSceltaVariabile, "btnSceltaVariabile")
		Me.btnSceltaVariabile.Name = "btnSceltaVariabile"
		'
		'Label2
		'
		resources.ApplyResources(Me.Label2, "Label2")
		Me.Label2.Name = "Label2"
		'
		'txtNome
		'
		Me.txtNome.Pattern = "^(.{1,15})$"
		resources.ApplyResources(Me.txtNome, "txtNome")
		Me.txtNome.Name = "txtNome"
		Me.txtNome.RegExType = Landador.RegularExpressions.RegExp.Patterns.Custom
		'
		'Label4
		'
		resources.ApplyResources(Me.Label4, "Label4")
		Me.Label4.Name = "Label4"
		'
		'txtSogliaInf
		'
		Me.txtSogliaInf.Pattern = "^(\d|-)?(\d|,)*\.?\d*$"
		resources.ApplyResources(Me.txtSogliaInf, "txtSogliaInf")
		Me.txtSogliaInf.Name = "txtSogliaInf"
		Me.txtSogliaInf.RegExType = Landador.RegularExpressions.RegExp.Patterns.Custom
		'
		'txtSogliaSup
		'
		Me.txtSogliaSup.Pattern = "^(\d|-)?(\d|,)*\.?\d*$"
		resources.ApplyResources(Me.txtSogliaSup, "txtSogliaSup")
		Me.txtSogliaSup.Name = "txtSogliaSup"
		Me.txtSogliaSup.RegExType = Landador.RegularExpressions.RegExp.Patterns.Custom
		'
		'Label5
		'
		resources.ApplyResources(Me.Label5, "Label5")
		Me.Label5.Name = "Label5"
		'
		'frmEditAllarmeAnaStd
		'
		Me.AcceptButton = Me.btnOK
		resources.ApplyResources(Me, "$this")
		Me.CancelButton = Me.btnAnnulla
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.txtSogliaInf)
		Me.Controls.Add(Me.txtSogliaSup)
		Me.Controls.Add(Me.txtNome)
		Me.Controls.Add(Me.txtDescrizione)
		Me.Controls.Add(Me.txtNomeVar)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.btnSceltaVariabile)
		Me.Controls.Add(Me.chkEnabled)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.Label20)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.btnAnnulla)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmEditAllarmeAnaStd"
		Me.ShowInTaskbar = False
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
End Class
