Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ3AO_Test
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ3AO_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox
        Me.ps = New Landador.Controlli.ProgressSpinning
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.LedStatusErrEEPROM = New ZNET.Controlli.Led
        Me.LedStatusErrProgrammazione = New ZNET.Controlli.Led
        Me.gbIngressi = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Output3 = New System.Windows.Forms.NumericUpDown
        Me.Output2 = New System.Windows.Forms.NumericUpDown
        Me.Output1 = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.GroupBox5.SuspendLayout()
        Me.gbIngressi.SuspendLayout()
        CType(Me.Output3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Output2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Output1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkAggiorna
        '
        Me.chkAggiorna.AccessibleDescription = Nothing
        Me.chkAggiorna.AccessibleName = Nothing
        resources.ApplyResources(Me.chkAggiorna, "chkAggiorna")
        Me.chkAggiorna.BackgroundImage = Nothing
        Me.chkAggiorna.Font = Nothing
        Me.chkAggiorna.Name = "chkAggiorna"
        Me.chkAggiorna.UseVisualStyleBackColor = True
        '
        'ps
        '
        Me.ps.AccessibleDescription = Nothing
        Me.ps.AccessibleName = Nothing
        resources.ApplyResources(Me.ps, "ps")
        Me.ps.AutoIncrement = False
        Me.ps.BackgroundImage = Nothing
        Me.ps.BehindTransistionSegmentIsActive = False
        Me.ps.Font = Nothing
        Me.ps.Name = "ps"
        Me.ps.TransistionSegment = 5
        '
        'GroupBox5
        '
        Me.GroupBox5.AccessibleDescription = Nothing
        Me.GroupBox5.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.BackgroundImage = Nothing
        Me.GroupBox5.Controls.Add(Me.LedStatusErrEEPROM)
        Me.GroupBox5.Controls.Add(Me.LedStatusErrProgrammazione)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'LedStatusErrEEPROM
        '
        Me.LedStatusErrEEPROM.AccessibleDescription = Nothing
        Me.LedStatusErrEEPROM.AccessibleName = Nothing
        resources.ApplyResources(Me.LedStatusErrEEPROM, "LedStatusErrEEPROM")
        Me.LedStatusErrEEPROM.BackgroundImage = Nothing
        Me.LedStatusErrEEPROM.Colore = System.Drawing.SystemColors.Control
        Me.LedStatusErrEEPROM.Name = "LedStatusErrEEPROM"
        '
        'LedStatusErrProgrammazione
        '
        Me.LedStatusErrProgrammazione.AccessibleDescription = Nothing
        Me.LedStatusErrProgrammazione.AccessibleName = Nothing
        resources.ApplyResources(Me.LedStatusErrProgrammazione, "LedStatusErrProgrammazione")
        Me.LedStatusErrProgrammazione.BackgroundImage = Nothing
        Me.LedStatusErrProgrammazione.Colore = System.Drawing.SystemColors.Control
        Me.LedStatusErrProgrammazione.Name = "LedStatusErrProgrammazione"
        '
        'gbIngressi
        '
        Me.gbIngressi.AccessibleDescription = Nothing
        Me.gbIngressi.AccessibleName = Nothing
        resources.ApplyResources(Me.gbIngressi, "gbIngressi")
        Me.gbIngressi.BackgroundImage = Nothing
        Me.gbIngressi.Controls.Add(Me.Label5)
        Me.gbIngressi.Controls.Add(Me.Label4)
        Me.gbIngressi.Controls.Add(Me.Output3)
        Me.gbIngressi.Controls.Add(Me.Output2)
        Me.gbIngressi.Controls.Add(Me.Output1)
        Me.gbIngressi.Controls.Add(Me.Label11)
        Me.gbIngressi.Controls.Add(Me.Label10)
        Me.gbIngressi.Controls.Add(Me.Label14)
        Me.gbIngressi.Controls.Add(Me.Label15)
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = Nothing
        Me.Label5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Output3
        '
        Me.Output3.AccessibleDescription = Nothing
        Me.Output3.AccessibleName = Nothing
        resources.ApplyResources(Me.Output3, "Output3")
        Me.Output3.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Output3.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Output3.Name = "Output3"
        '
        'Output2
        '
        Me.Output2.AccessibleDescription = Nothing
        Me.Output2.AccessibleName = Nothing
        resources.ApplyResources(Me.Output2, "Output2")
        Me.Output2.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Output2.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Output2.Name = "Output2"
        '
        'Output1
        '
        Me.Output1.AccessibleDescription = Nothing
        Me.Output1.AccessibleName = Nothing
        resources.ApplyResources(Me.Output1, "Output1")
        Me.Output1.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Output1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Output1.Name = "Output1"
        '
        'Label11
        '
        Me.Label11.AccessibleDescription = Nothing
        Me.Label11.AccessibleName = Nothing
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label10
        '
        Me.Label10.AccessibleDescription = Nothing
        Me.Label10.AccessibleName = Nothing
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label14
        '
        Me.Label14.AccessibleDescription = Nothing
        Me.Label14.AccessibleName = Nothing
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label15
        '
        Me.Label15.AccessibleDescription = Nothing
        Me.Label15.AccessibleName = Nothing
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'ctlZ3AO_Test
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.gbIngressi)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlZ3AO_Test"
        Me.GroupBox5.ResumeLayout(False)
        Me.gbIngressi.ResumeLayout(False)
        CType(Me.Output3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Output2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Output1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents LedStatusErrEEPROM As ZNET.Controlli.Led
    Friend WithEvents LedStatusErrProgrammazione As ZNET.Controlli.Led
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Protected WithEvents Output3 As System.Windows.Forms.NumericUpDown
    Protected WithEvents Output2 As System.Windows.Forms.NumericUpDown
    Protected WithEvents Output1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label

End Class
End Namespace
