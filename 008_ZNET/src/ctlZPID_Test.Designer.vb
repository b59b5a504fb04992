<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZPID_Test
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZPID_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox
        Me.ps = New Landador.Controlli.ProgressSpinning
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.LedStatusErrOutputUnderflow = New ZNET.Led
        Me.LedStatusErrOutputOverflow = New ZNET.Led
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.LedStatusErrADConverter = New ZNET.Led
        Me.LedStatusErrEEPROM = New ZNET.Led
        Me.LedStatusErrBurnOut = New ZNET.Led
        Me.LedStatusErrInputUnderflow = New ZNET.Led
        Me.LedStatusErrProgrammazione = New ZNET.Led
        Me.lblVALLIN = New System.Windows.Forms.Label
        Me.lblVALUT = New System.Windows.Forms.Label
        Me.LedStatusErrInputOverflow = New ZNET.Led
        Me.GroupBox2.SuspendLayout()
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
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = Nothing
        Me.GroupBox2.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.BackgroundImage = Nothing
        Me.GroupBox2.Controls.Add(Me.LedStatusErrOutputUnderflow)
        Me.GroupBox2.Controls.Add(Me.LedStatusErrOutputOverflow)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.LedStatusErrADConverter)
        Me.GroupBox2.Controls.Add(Me.LedStatusErrEEPROM)
        Me.GroupBox2.Controls.Add(Me.LedStatusErrBurnOut)
        Me.GroupBox2.Controls.Add(Me.LedStatusErrInputUnderflow)
        Me.GroupBox2.Controls.Add(Me.LedStatusErrProgrammazione)
        Me.GroupBox2.Controls.Add(Me.lblVALLIN)
        Me.GroupBox2.Controls.Add(Me.lblVALUT)
        Me.GroupBox2.Controls.Add(Me.LedStatusErrInputOverflow)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'LedStatusErrOutputUnderflow
        '
        Me.LedStatusErrOutputUnderflow.AccessibleDescription = Nothing
        Me.LedStatusErrOutputUnderflow.AccessibleName = Nothing
        resources.ApplyResources(Me.LedStatusErrOutputUnderflow, "LedStatusErrOutputUnderflow")
        Me.LedStatusErrOutputUnderflow.BackgroundImage = Nothing
        Me.LedStatusErrOutputUnderflow.Colore = System.Drawing.SystemColors.Control
        Me.LedStatusErrOutputUnderflow.Name = "LedStatusErrOutputUnderflow"
        '
        'LedStatusErrOutputOverflow
        '
        Me.LedStatusErrOutputOverflow.AccessibleDescription = Nothing
        Me.LedStatusErrOutputOverflow.AccessibleName = Nothing
        resources.ApplyResources(Me.LedStatusErrOutputOverflow, "LedStatusErrOutputOverflow")
        Me.LedStatusErrOutputOverflow.BackgroundImage = Nothing
        Me.LedStatusErrOutputOverflow.Colore = System.Drawing.SystemColors.Control
        Me.LedStatusErrOutputOverflow.Name = "LedStatusErrOutputOverflow"
        '
        'Label14
        '
        Me.Label14.AccessibleDescription = Nothing
        Me.Label14.AccessibleName = Nothing
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label10
        '
        Me.Label10.AccessibleDescription = Nothing
        Me.Label10.AccessibleName = Nothing
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'LedStatusErrADConverter
        '
        Me.LedStatusErrADConverter.AccessibleDescription = Nothing
        Me.LedStatusErrADConverter.AccessibleName = Nothing
        resources.ApplyResources(Me.LedStatusErrADConverter, "LedStatusErrADConverter")
        Me.LedStatusErrADConverter.BackgroundImage = Nothing
        Me.LedStatusErrADConverter.Colore = System.Drawing.SystemColors.Control
        Me.LedStatusErrADConverter.Name = "LedStatusErrADConverter"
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
        'LedStatusErrBurnOut
        '
        Me.LedStatusErrBurnOut.AccessibleDescription = Nothing
        Me.LedStatusErrBurnOut.AccessibleName = Nothing
        resources.ApplyResources(Me.LedStatusErrBurnOut, "LedStatusErrBurnOut")
        Me.LedStatusErrBurnOut.BackgroundImage = Nothing
        Me.LedStatusErrBurnOut.Colore = System.Drawing.SystemColors.Control
        Me.LedStatusErrBurnOut.Name = "LedStatusErrBurnOut"
        '
        'LedStatusErrInputUnderflow
        '
        Me.LedStatusErrInputUnderflow.AccessibleDescription = Nothing
        Me.LedStatusErrInputUnderflow.AccessibleName = Nothing
        resources.ApplyResources(Me.LedStatusErrInputUnderflow, "LedStatusErrInputUnderflow")
        Me.LedStatusErrInputUnderflow.BackgroundImage = Nothing
        Me.LedStatusErrInputUnderflow.Colore = System.Drawing.SystemColors.Control
        Me.LedStatusErrInputUnderflow.Name = "LedStatusErrInputUnderflow"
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
        'lblVALLIN
        '
        Me.lblVALLIN.AccessibleDescription = Nothing
        Me.lblVALLIN.AccessibleName = Nothing
        resources.ApplyResources(Me.lblVALLIN, "lblVALLIN")
        Me.lblVALLIN.BackColor = System.Drawing.SystemColors.Window
        Me.lblVALLIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVALLIN.Name = "lblVALLIN"
        '
        'lblVALUT
        '
        Me.lblVALUT.AccessibleDescription = Nothing
        Me.lblVALUT.AccessibleName = Nothing
        resources.ApplyResources(Me.lblVALUT, "lblVALUT")
        Me.lblVALUT.BackColor = System.Drawing.SystemColors.Window
        Me.lblVALUT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVALUT.Name = "lblVALUT"
        '
        'LedStatusErrInputOverflow
        '
        Me.LedStatusErrInputOverflow.AccessibleDescription = Nothing
        Me.LedStatusErrInputOverflow.AccessibleName = Nothing
        resources.ApplyResources(Me.LedStatusErrInputOverflow, "LedStatusErrInputOverflow")
        Me.LedStatusErrInputOverflow.BackgroundImage = Nothing
        Me.LedStatusErrInputOverflow.Colore = System.Drawing.SystemColors.Control
        Me.LedStatusErrInputOverflow.Name = "LedStatusErrInputOverflow"
        '
        'ctlZPID_Test
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlZPID_Test"
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LedStatusErrOutputUnderflow As ZNET.Led
    Friend WithEvents LedStatusErrOutputOverflow As ZNET.Led
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LedStatusErrADConverter As ZNET.Led
    Friend WithEvents LedStatusErrEEPROM As ZNET.Led
    Friend WithEvents LedStatusErrBurnOut As ZNET.Led
    Friend WithEvents LedStatusErrInputUnderflow As ZNET.Led
    Friend WithEvents LedStatusErrProgrammazione As ZNET.Led
    Friend WithEvents lblVALLIN As System.Windows.Forms.Label
    Friend WithEvents lblVALUT As System.Windows.Forms.Label
    Friend WithEvents LedStatusErrInputOverflow As ZNET.Led

End Class
