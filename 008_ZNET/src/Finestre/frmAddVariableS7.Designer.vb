Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddVariableS7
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddVariableS7))
        Me.lblNome = New System.Windows.Forms.Label()
        Me.txtNome = New Landador.Controlli.RegExTextBox2()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.txtOffsetS7 = New System.Windows.Forms.NumericUpDown()
        Me.lblTipoDato = New System.Windows.Forms.Label()
        Me.txtInitialValue = New Landador.Controlli.RegExTextBox2()
        Me.txtLunghezza = New System.Windows.Forms.NumericUpDown()
        Me.txtUdm = New Landador.Controlli.RegExTextBox2()
        Me.txtOffset = New System.Windows.Forms.NumericUpDown()
        Me.lblOffset = New System.Windows.Forms.Label()
        Me.txtDescrizione = New Landador.Controlli.RegExTextBox2()
        Me.chkOPC = New System.Windows.Forms.CheckBox()
        Me.cmbTipoDato = New System.Windows.Forms.ComboBox()
        Me.lblLunghezza = New System.Windows.Forms.Label()
        Me.lblUdm = New System.Windows.Forms.Label()
        Me.lblValoreIniziale = New System.Windows.Forms.Label()
        Me.lblOffsetS7 = New System.Windows.Forms.Label()
        Me.lblDescrizione = New System.Windows.Forms.Label()
        CType(Me.txtOffsetS7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLunghezza, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOffset, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'txtOffsetS7
        '
        resources.ApplyResources(Me.txtOffsetS7, "txtOffsetS7")
        Me.txtOffsetS7.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.txtOffsetS7.Name = "txtOffsetS7"
        '
        'lblTipoDato
        '
        resources.ApplyResources(Me.lblTipoDato, "lblTipoDato")
        Me.lblTipoDato.Name = "lblTipoDato"
        '
        'txtInitialValue
        '
        resources.ApplyResources(Me.txtInitialValue, "txtInitialValue")
        Me.txtInitialValue.Name = "txtInitialValue"
        Me.txtInitialValue.Pattern = "^(.{0,64})$"
        '
        'txtLunghezza
        '
        resources.ApplyResources(Me.txtLunghezza, "txtLunghezza")
        Me.txtLunghezza.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtLunghezza.Name = "txtLunghezza"
        '
        'txtUdm
        '
        resources.ApplyResources(Me.txtUdm, "txtUdm")
        Me.txtUdm.Name = "txtUdm"
        Me.txtUdm.Pattern = "^(.{0,64})$"
        '
        'txtOffset
        '
        resources.ApplyResources(Me.txtOffset, "txtOffset")
        Me.txtOffset.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.txtOffset.Name = "txtOffset"
        '
        'lblOffset
        '
        resources.ApplyResources(Me.lblOffset, "lblOffset")
        Me.lblOffset.Name = "lblOffset"
        '
        'txtDescrizione
        '
        resources.ApplyResources(Me.txtDescrizione, "txtDescrizione")
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Pattern = "^(.{0,64})$"
        '
        'chkOPC
        '
        resources.ApplyResources(Me.chkOPC, "chkOPC")
        Me.chkOPC.Name = "chkOPC"
        '
        'cmbTipoDato
        '
        Me.cmbTipoDato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDato, "cmbTipoDato")
        Me.cmbTipoDato.Name = "cmbTipoDato"
        '
        'lblLunghezza
        '
        resources.ApplyResources(Me.lblLunghezza, "lblLunghezza")
        Me.lblLunghezza.Name = "lblLunghezza"
        '
        'lblUdm
        '
        resources.ApplyResources(Me.lblUdm, "lblUdm")
        Me.lblUdm.Name = "lblUdm"
        '
        'lblValoreIniziale
        '
        resources.ApplyResources(Me.lblValoreIniziale, "lblValoreIniziale")
        Me.lblValoreIniziale.Name = "lblValoreIniziale"
        '
        'lblOffsetS7
        '
        resources.ApplyResources(Me.lblOffsetS7, "lblOffsetS7")
        Me.lblOffsetS7.Name = "lblOffsetS7"
        '
        'lblDescrizione
        '
        resources.ApplyResources(Me.lblDescrizione, "lblDescrizione")
        Me.lblDescrizione.Name = "lblDescrizione"
        '
        'frmAddVariableS7
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.lblDescrizione)
        Me.Controls.Add(Me.lblOffsetS7)
        Me.Controls.Add(Me.lblValoreIniziale)
        Me.Controls.Add(Me.lblUdm)
        Me.Controls.Add(Me.lblLunghezza)
        Me.Controls.Add(Me.txtInitialValue)
        Me.Controls.Add(Me.txtLunghezza)
        Me.Controls.Add(Me.txtUdm)
        Me.Controls.Add(Me.txtOffset)
        Me.Controls.Add(Me.lblOffset)
        Me.Controls.Add(Me.txtDescrizione)
        Me.Controls.Add(Me.chkOPC)
        Me.Controls.Add(Me.cmbTipoDato)
        Me.Controls.Add(Me.lblTipoDato)
        Me.Controls.Add(Me.txtOffsetS7)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.lblNome)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddVariableS7"
        Me.ShowInTaskbar = False
        CType(Me.txtOffsetS7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLunghezza, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblNome As Label
    Friend WithEvents txtNome As Landador.Controlli.RegExTextBox2
    Protected WithEvents btnOK As Button
    Protected WithEvents btnAnnulla As Button
    Friend WithEvents txtOffsetS7 As NumericUpDown
    Friend WithEvents lblTipoDato As Label
    Friend WithEvents txtInitialValue As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtLunghezza As NumericUpDown
    Friend WithEvents txtUdm As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtOffset As NumericUpDown
    Friend WithEvents lblOffset As Label
    Friend WithEvents txtDescrizione As Landador.Controlli.RegExTextBox2
    Friend WithEvents chkOPC As CheckBox
    Friend WithEvents cmbTipoDato As ComboBox
    Friend WithEvents lblLunghezza As Label
    Friend WithEvents lblUdm As Label
    Friend WithEvents lblValoreIniziale As Label
    Friend WithEvents lblOffsetS7 As Label
    Friend WithEvents lblDescrizione As Label
End Class
End Namespace
