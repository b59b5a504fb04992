Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrovaModuli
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTrovaModuli))
        Me.txtIndirizzoIniziale = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtIndirizzoFinale = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnTrova = New System.Windows.Forms.Button
        Me.PB = New System.Windows.Forms.ProgressBar
        Me.LV = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.lblTesto = New System.Windows.Forms.Label
        Me.btnInserisciModuli = New System.Windows.Forms.Button
        Me.btnChiudi = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.chkAutoAdd = New System.Windows.Forms.CheckBox
        Me.btnAnnulla = New System.Windows.Forms.Button
        CType(Me.txtIndirizzoIniziale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndirizzoFinale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtIndirizzoIniziale
        '
        resources.ApplyResources(Me.txtIndirizzoIniziale, "txtIndirizzoIniziale")
        Me.txtIndirizzoIniziale.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtIndirizzoIniziale.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIndirizzoIniziale.Name = "txtIndirizzoIniziale"
        Me.txtIndirizzoIniziale.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'txtIndirizzoFinale
        '
        resources.ApplyResources(Me.txtIndirizzoFinale, "txtIndirizzoFinale")
        Me.txtIndirizzoFinale.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtIndirizzoFinale.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIndirizzoFinale.Name = "txtIndirizzoFinale"
        Me.txtIndirizzoFinale.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'btnTrova
        '
        resources.ApplyResources(Me.btnTrova, "btnTrova")
        Me.btnTrova.Name = "btnTrova"
        '
        'PB
        '
        resources.ApplyResources(Me.PB, "PB")
        Me.PB.Name = "PB"
        Me.PB.Step = 1
        '
        'LV
        '
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        resources.ApplyResources(Me.LV, "LV")
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV.HideSelection = False
        Me.LV.Name = "LV"
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'lblTesto
        '
        Me.lblTesto.BackColor = System.Drawing.Color.White
        Me.lblTesto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTesto, "lblTesto")
        Me.lblTesto.Name = "lblTesto"
        '
        'btnInserisciModuli
        '
        resources.ApplyResources(Me.btnInserisciModuli, "btnInserisciModuli")
        Me.btnInserisciModuli.Name = "btnInserisciModuli"
        '
        'btnChiudi
        '
        resources.ApplyResources(Me.btnChiudi, "btnChiudi")
        Me.btnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnChiudi.Name = "btnChiudi"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'chkAutoAdd
        '
        resources.ApplyResources(Me.chkAutoAdd, "chkAutoAdd")
        Me.chkAutoAdd.Checked = True
        Me.chkAutoAdd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoAdd.Name = "chkAutoAdd"
        Me.chkAutoAdd.UseVisualStyleBackColor = True
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'frmTrovaModuli
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.chkAutoAdd)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnChiudi)
        Me.Controls.Add(Me.btnInserisciModuli)
        Me.Controls.Add(Me.lblTesto)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.PB)
        Me.Controls.Add(Me.btnTrova)
        Me.Controls.Add(Me.txtIndirizzoFinale)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtIndirizzoIniziale)
        Me.Controls.Add(Me.Label9)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTrovaModuli"
        Me.ShowInTaskbar = False
        Me.Tag = "Guida/Configuratore/RicercaModuli.htm"
        CType(Me.txtIndirizzoIniziale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndirizzoFinale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtIndirizzoIniziale As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtIndirizzoFinale As System.Windows.Forms.NumericUpDown
    Protected WithEvents btnTrova As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents PB As System.Windows.Forms.ProgressBar
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents lblTesto As System.Windows.Forms.Label
    Protected WithEvents btnInserisciModuli As System.Windows.Forms.Button
    Protected WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents chkAutoAdd As System.Windows.Forms.CheckBox
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button

End Class
End Namespace
