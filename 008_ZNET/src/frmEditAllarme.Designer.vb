<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditAllarme
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditAllarme))
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDescrizione = New Landador.Controlli.RegExTextBox2
        Me.txtNomeVar = New Landador.Controlli.RegExTextBox2
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.chkEnabledSMS = New System.Windows.Forms.CheckBox
        Me.btnSceltaVariabile = New System.Windows.Forms.Button
        Me.cmbBit = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNome = New Landador.Controlli.RegExTextBox2
        Me.txtDurataFiltro = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkNegato = New System.Windows.Forms.CheckBox
        Me.chkSMSRientro = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkEnabledMAIL = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        CType(Me.txtDurataFiltro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAnnulla
        '
        Me.btnAnnulla.AccessibleDescription = Nothing
        Me.btnAnnulla.AccessibleName = Nothing
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.BackgroundImage = Nothing
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = Nothing
        Me.Label6.AccessibleName = Nothing
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'txtDescrizione
        '
        Me.txtDescrizione.AccessibleDescription = Nothing
        Me.txtDescrizione.AccessibleName = Nothing
        resources.ApplyResources(Me.txtDescrizione, "txtDescrizione")
        Me.txtDescrizione.BackgroundImage = Nothing
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Pattern = "^(.{0,64})$"
        '
        'txtNomeVar
        '
        Me.txtNomeVar.AccessibleDescription = Nothing
        Me.txtNomeVar.AccessibleName = Nothing
        resources.ApplyResources(Me.txtNomeVar, "txtNomeVar")
        Me.txtNomeVar.BackgroundImage = Nothing
        Me.txtNomeVar.Name = "txtNomeVar"
        Me.txtNomeVar.Pattern = "^(\w{1,32})?$"
        Me.txtNomeVar.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.VariableIDUSER
        Me.txtNomeVar.RegExType = Landador.RegularExpressions.RegExp.Patterns.VariableIDUSER
        Me.txtNomeVar.ZeroOrOne = True
        '
        'Label20
        '
        Me.Label20.AccessibleDescription = Nothing
        Me.Label20.AccessibleName = Nothing
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label20.Name = "Label20"
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Name = "Label1"
        '
        'btnOK
        '
        Me.btnOK.AccessibleDescription = Nothing
        Me.btnOK.AccessibleName = Nothing
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.BackgroundImage = Nothing
        Me.btnOK.Name = "btnOK"
        '
        'chkEnabledSMS
        '
        Me.chkEnabledSMS.AccessibleDescription = Nothing
        Me.chkEnabledSMS.AccessibleName = Nothing
        resources.ApplyResources(Me.chkEnabledSMS, "chkEnabledSMS")
        Me.chkEnabledSMS.BackgroundImage = Nothing
        Me.chkEnabledSMS.Font = Nothing
        Me.chkEnabledSMS.Name = "chkEnabledSMS"
        '
        'btnSceltaVariabile
        '
        Me.btnSceltaVariabile.AccessibleDescription = Nothing
        Me.btnSceltaVariabile.AccessibleName = Nothing
        resources.ApplyResources(Me.btnSceltaVariabile, "btnSceltaVariabile")
        Me.btnSceltaVariabile.BackgroundImage = Nothing
        Me.btnSceltaVariabile.Font = Nothing
        Me.btnSceltaVariabile.Name = "btnSceltaVariabile"
        '
        'cmbBit
        '
        Me.cmbBit.AccessibleDescription = Nothing
        Me.cmbBit.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbBit, "cmbBit")
        Me.cmbBit.BackgroundImage = Nothing
        Me.cmbBit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit.Name = "cmbBit"
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Name = "Label2"
        '
        'txtNome
        '
        Me.txtNome.AccessibleDescription = Nothing
        Me.txtNome.AccessibleName = Nothing
        resources.ApplyResources(Me.txtNome, "txtNome")
        Me.txtNome.BackgroundImage = Nothing
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Pattern = "^(\w{1,32})$"
        Me.txtNome.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.VariableIDUSER
        Me.txtNome.RegExType = Landador.RegularExpressions.RegExp.Patterns.VariableIDUSER
        '
        'txtDurataFiltro
        '
        Me.txtDurataFiltro.AccessibleDescription = Nothing
        Me.txtDurataFiltro.AccessibleName = Nothing
        resources.ApplyResources(Me.txtDurataFiltro, "txtDurataFiltro")
        Me.txtDurataFiltro.Maximum = New Decimal(New Integer() {1800, 0, 0, 0})
        Me.txtDurataFiltro.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtDurataFiltro.Name = "txtDurataFiltro"
        Me.txtDurataFiltro.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AccessibleDescription = Nothing
        Me.Label9.AccessibleName = Nothing
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Name = "Label9"
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Name = "Label3"
        '
        'chkNegato
        '
        Me.chkNegato.AccessibleDescription = Nothing
        Me.chkNegato.AccessibleName = Nothing
        resources.ApplyResources(Me.chkNegato, "chkNegato")
        Me.chkNegato.BackgroundImage = Nothing
        Me.chkNegato.Font = Nothing
        Me.chkNegato.Name = "chkNegato"
        '
        'chkSMSRientro
        '
        Me.chkSMSRientro.AccessibleDescription = Nothing
        Me.chkSMSRientro.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSMSRientro, "chkSMSRientro")
        Me.chkSMSRientro.BackgroundImage = Nothing
        Me.chkSMSRientro.Font = Nothing
        Me.chkSMSRientro.Name = "chkSMSRientro"
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Name = "Label4"
        '
        'chkEnabledMAIL
        '
        Me.chkEnabledMAIL.AccessibleDescription = Nothing
        Me.chkEnabledMAIL.AccessibleName = Nothing
        resources.ApplyResources(Me.chkEnabledMAIL, "chkEnabledMAIL")
        Me.chkEnabledMAIL.BackgroundImage = Nothing
        Me.chkEnabledMAIL.Font = Nothing
        Me.chkEnabledMAIL.Name = "chkEnabledMAIL"
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = Nothing
        Me.Label5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Name = "Label5"
        '
        'frmEditAllarme
        '
        Me.AcceptButton = Me.btnOK
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.chkSMSRientro)
        Me.Controls.Add(Me.chkNegato)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDurataFiltro)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.txtDescrizione)
        Me.Controls.Add(Me.txtNomeVar)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbBit)
        Me.Controls.Add(Me.chkEnabledMAIL)
        Me.Controls.Add(Me.btnSceltaVariabile)
        Me.Controls.Add(Me.chkEnabledSMS)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = Nothing
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditAllarme"
        Me.ShowInTaskbar = False
        CType(Me.txtDurataFiltro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDescrizione As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkEnabledSMS As System.Windows.Forms.CheckBox
    Friend WithEvents btnSceltaVariabile As System.Windows.Forms.Button
    Friend WithEvents cmbBit As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNomeVar As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtNome As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDurataFiltro As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkNegato As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnabledMAIL As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkSMSRientro As System.Windows.Forms.CheckBox
End Class
