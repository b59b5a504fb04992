Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ4AI_Test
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ4AI_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox()
        Me.ps = New Landador.Controlli.ProgressSpinning()
        Me.gbIngressi = New System.Windows.Forms.GroupBox()
        Me.LedUnderflow4 = New ZNET.Controlli.Led()
        Me.LedUnderflow3 = New ZNET.Controlli.Led()
        Me.LedUnderflow2 = New ZNET.Controlli.Led()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LedUnderflow1 = New ZNET.Controlli.Led()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblValUCH4 = New System.Windows.Forms.Label()
        Me.lblValUCH3 = New System.Windows.Forms.Label()
        Me.lblValUCH2 = New System.Windows.Forms.Label()
        Me.lblValUCH1 = New System.Windows.Forms.Label()
        Me.Overflow4 = New ZNET.Controlli.Led()
        Me.Overflow3 = New ZNET.Controlli.Led()
        Me.Overflow2 = New ZNET.Controlli.Led()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LedStatusErrEEPROM = New ZNET.Controlli.Led()
        Me.LedStatusErrProgrammazione = New ZNET.Controlli.Led()
        Me.Overflow1 = New ZNET.Controlli.Led()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblValore4 = New System.Windows.Forms.Label()
        Me.lblValore3 = New System.Windows.Forms.Label()
        Me.lblValore2 = New System.Windows.Forms.Label()
        Me.lblValore1 = New System.Windows.Forms.Label()
        Me.gbIngressi.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkAggiorna
        '
        resources.ApplyResources(Me.chkAggiorna, "chkAggiorna")
        Me.chkAggiorna.Name = "chkAggiorna"
        Me.chkAggiorna.UseVisualStyleBackColor = True
        '
        'ps
        '
        Me.ps.AutoIncrement = False
        Me.ps.BehindTransistionSegmentIsActive = False
        resources.ApplyResources(Me.ps, "ps")
        Me.ps.Name = "ps"
        Me.ps.TransistionSegment = 5
        '
        'gbIngressi
        '
        Me.gbIngressi.Controls.Add(Me.LedUnderflow4)
        Me.gbIngressi.Controls.Add(Me.LedUnderflow3)
        Me.gbIngressi.Controls.Add(Me.LedUnderflow2)
        Me.gbIngressi.Controls.Add(Me.Label19)
        Me.gbIngressi.Controls.Add(Me.LedUnderflow1)
        Me.gbIngressi.Controls.Add(Me.Label18)
        Me.gbIngressi.Controls.Add(Me.lblValUCH4)
        Me.gbIngressi.Controls.Add(Me.lblValUCH3)
        Me.gbIngressi.Controls.Add(Me.lblValUCH2)
        Me.gbIngressi.Controls.Add(Me.lblValUCH1)
        Me.gbIngressi.Controls.Add(Me.Overflow4)
        Me.gbIngressi.Controls.Add(Me.Overflow3)
        Me.gbIngressi.Controls.Add(Me.Overflow2)
        Me.gbIngressi.Controls.Add(Me.Label16)
        Me.gbIngressi.Controls.Add(Me.Label11)
        Me.gbIngressi.Controls.Add(Me.LedStatusErrEEPROM)
        Me.gbIngressi.Controls.Add(Me.LedStatusErrProgrammazione)
        Me.gbIngressi.Controls.Add(Me.Overflow1)
        Me.gbIngressi.Controls.Add(Me.Label9)
        Me.gbIngressi.Controls.Add(Me.Label10)
        Me.gbIngressi.Controls.Add(Me.Label14)
        Me.gbIngressi.Controls.Add(Me.Label15)
        Me.gbIngressi.Controls.Add(Me.lblValore4)
        Me.gbIngressi.Controls.Add(Me.lblValore3)
        Me.gbIngressi.Controls.Add(Me.lblValore2)
        Me.gbIngressi.Controls.Add(Me.lblValore1)
        resources.ApplyResources(Me.gbIngressi, "gbIngressi")
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
        '
        'LedUnderflow4
        '
        resources.ApplyResources(Me.LedUnderflow4, "LedUnderflow4")
        Me.LedUnderflow4.Name = "LedUnderflow4"
        '
        'LedUnderflow3
        '
        resources.ApplyResources(Me.LedUnderflow3, "LedUnderflow3")
        Me.LedUnderflow3.Name = "LedUnderflow3"
        '
        'LedUnderflow2
        '
        resources.ApplyResources(Me.LedUnderflow2, "LedUnderflow2")
        Me.LedUnderflow2.Name = "LedUnderflow2"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'LedUnderflow1
        '
        resources.ApplyResources(Me.LedUnderflow1, "LedUnderflow1")
        Me.LedUnderflow1.Name = "LedUnderflow1"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'lblValUCH4
        '
        Me.lblValUCH4.BackColor = System.Drawing.SystemColors.Window
        Me.lblValUCH4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValUCH4, "lblValUCH4")
        Me.lblValUCH4.Name = "lblValUCH4"
        '
        'lblValUCH3
        '
        Me.lblValUCH3.BackColor = System.Drawing.SystemColors.Window
        Me.lblValUCH3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValUCH3, "lblValUCH3")
        Me.lblValUCH3.Name = "lblValUCH3"
        '
        'lblValUCH2
        '
        Me.lblValUCH2.BackColor = System.Drawing.SystemColors.Window
        Me.lblValUCH2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValUCH2, "lblValUCH2")
        Me.lblValUCH2.Name = "lblValUCH2"
        '
        'lblValUCH1
        '
        Me.lblValUCH1.BackColor = System.Drawing.SystemColors.Window
        Me.lblValUCH1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValUCH1, "lblValUCH1")
        Me.lblValUCH1.Name = "lblValUCH1"
        '
        'Overflow4
        '
        resources.ApplyResources(Me.Overflow4, "Overflow4")
        Me.Overflow4.Name = "Overflow4"
        '
        'Overflow3
        '
        resources.ApplyResources(Me.Overflow3, "Overflow3")
        Me.Overflow3.Name = "Overflow3"
        '
        'Overflow2
        '
        resources.ApplyResources(Me.Overflow2, "Overflow2")
        Me.Overflow2.Name = "Overflow2"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'LedStatusErrEEPROM
        '
        resources.ApplyResources(Me.LedStatusErrEEPROM, "LedStatusErrEEPROM")
        Me.LedStatusErrEEPROM.Name = "LedStatusErrEEPROM"
        '
        'LedStatusErrProgrammazione
        '
        resources.ApplyResources(Me.LedStatusErrProgrammazione, "LedStatusErrProgrammazione")
        Me.LedStatusErrProgrammazione.Name = "LedStatusErrProgrammazione"
        '
        'Overflow1
        '
        resources.ApplyResources(Me.Overflow1, "Overflow1")
        Me.Overflow1.Name = "Overflow1"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'lblValore4
        '
        Me.lblValore4.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore4, "lblValore4")
        Me.lblValore4.Name = "lblValore4"
        '
        'lblValore3
        '
        Me.lblValore3.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore3, "lblValore3")
        Me.lblValore3.Name = "lblValore3"
        '
        'lblValore2
        '
        Me.lblValore2.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore2, "lblValore2")
        Me.lblValore2.Name = "lblValore2"
        '
        'lblValore1
        '
        Me.lblValore1.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore1, "lblValore1")
        Me.lblValore1.Name = "lblValore1"
        '
        'ctlZ4AI_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbIngressi)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlZ4AI_Test"
        Me.gbIngressi.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents LedUnderflow4 As ZNET.Controlli.Led
    Friend WithEvents LedUnderflow3 As ZNET.Controlli.Led
    Friend WithEvents LedUnderflow2 As ZNET.Controlli.Led
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents LedUnderflow1 As ZNET.Controlli.Led
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblValUCH4 As System.Windows.Forms.Label
    Friend WithEvents lblValUCH3 As System.Windows.Forms.Label
    Friend WithEvents lblValUCH2 As System.Windows.Forms.Label
    Friend WithEvents lblValUCH1 As System.Windows.Forms.Label
    Friend WithEvents Overflow4 As ZNET.Controlli.Led
    Friend WithEvents Overflow3 As ZNET.Controlli.Led
    Friend WithEvents Overflow2 As ZNET.Controlli.Led
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LedStatusErrEEPROM As ZNET.Controlli.Led
    Friend WithEvents LedStatusErrProgrammazione As ZNET.Controlli.Led
    Friend WithEvents Overflow1 As ZNET.Controlli.Led
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblValore4 As System.Windows.Forms.Label
    Friend WithEvents lblValore3 As System.Windows.Forms.Label
    Friend WithEvents lblValore2 As System.Windows.Forms.Label
    Friend WithEvents lblValore1 As System.Windows.Forms.Label
End Class
End Namespace
