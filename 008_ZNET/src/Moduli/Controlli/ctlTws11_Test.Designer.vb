Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlTws11_Test
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlTws11_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox()
        Me.ps = New Landador.Controlli.ProgressSpinning()
        Me.gbAI = New System.Windows.Forms.GroupBox()
        Me.lblAiUdM1 = New System.Windows.Forms.Label()
        Me.lblAiUdM0 = New System.Windows.Forms.Label()
        Me.AI1 = New System.Windows.Forms.Label()
        Me.AI0 = New System.Windows.Forms.Label()
        Me.lblAI1 = New System.Windows.Forms.Label()
        Me.lblAI0 = New System.Windows.Forms.Label()
        Me.gbAI_Float = New System.Windows.Forms.GroupBox()
        Me.AI_Float1 = New System.Windows.Forms.Label()
        Me.AI_Float0 = New System.Windows.Forms.Label()
        Me.lblAI_Float1 = New System.Windows.Forms.Label()
        Me.lblAI_Float0 = New System.Windows.Forms.Label()
        Me.gbAI.SuspendLayout()
        Me.gbAI_Float.SuspendLayout()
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
        resources.ApplyResources(Me.ps, "ps")
        Me.ps.AutoIncrement = False
        Me.ps.BehindTransistionSegmentIsActive = False
        Me.ps.Name = "ps"
        Me.ps.TransistionSegment = 5
        '
        'gbAI
        '
        resources.ApplyResources(Me.gbAI, "gbAI")
        Me.gbAI.Controls.Add(Me.lblAiUdM1)
        Me.gbAI.Controls.Add(Me.lblAiUdM0)
        Me.gbAI.Controls.Add(Me.AI1)
        Me.gbAI.Controls.Add(Me.AI0)
        Me.gbAI.Controls.Add(Me.lblAI1)
        Me.gbAI.Controls.Add(Me.lblAI0)
        Me.gbAI.Name = "gbAI"
        Me.gbAI.TabStop = False
        '
        'lblAiUdM1
        '
        resources.ApplyResources(Me.lblAiUdM1, "lblAiUdM1")
        Me.lblAiUdM1.Name = "lblAiUdM1"
        '
        'lblAiUdM0
        '
        resources.ApplyResources(Me.lblAiUdM0, "lblAiUdM0")
        Me.lblAiUdM0.Name = "lblAiUdM0"
        '
        'AI1
        '
        resources.ApplyResources(Me.AI1, "AI1")
        Me.AI1.BackColor = System.Drawing.SystemColors.Window
        Me.AI1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AI1.Name = "AI1"
        '
        'AI0
        '
        resources.ApplyResources(Me.AI0, "AI0")
        Me.AI0.BackColor = System.Drawing.SystemColors.Window
        Me.AI0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AI0.Name = "AI0"
        '
        'lblAI1
        '
        resources.ApplyResources(Me.lblAI1, "lblAI1")
        Me.lblAI1.Name = "lblAI1"
        '
        'lblAI0
        '
        resources.ApplyResources(Me.lblAI0, "lblAI0")
        Me.lblAI0.Name = "lblAI0"
        '
        'gbAI_Float
        '
        resources.ApplyResources(Me.gbAI_Float, "gbAI_Float")
        Me.gbAI_Float.Controls.Add(Me.AI_Float1)
        Me.gbAI_Float.Controls.Add(Me.AI_Float0)
        Me.gbAI_Float.Controls.Add(Me.lblAI_Float1)
        Me.gbAI_Float.Controls.Add(Me.lblAI_Float0)
        Me.gbAI_Float.Name = "gbAI_Float"
        Me.gbAI_Float.TabStop = False
        '
        'AI_Float1
        '
        resources.ApplyResources(Me.AI_Float1, "AI_Float1")
        Me.AI_Float1.BackColor = System.Drawing.SystemColors.Window
        Me.AI_Float1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AI_Float1.Name = "AI_Float1"
        '
        'AI_Float0
        '
        resources.ApplyResources(Me.AI_Float0, "AI_Float0")
        Me.AI_Float0.BackColor = System.Drawing.SystemColors.Window
        Me.AI_Float0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AI_Float0.Name = "AI_Float0"
        '
        'lblAI_Float1
        '
        resources.ApplyResources(Me.lblAI_Float1, "lblAI_Float1")
        Me.lblAI_Float1.Name = "lblAI_Float1"
        '
        'lblAI_Float0
        '
        resources.ApplyResources(Me.lblAI_Float0, "lblAI_Float0")
        Me.lblAI_Float0.Name = "lblAI_Float0"
        '
        'ctlTws11_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbAI_Float)
        Me.Controls.Add(Me.gbAI)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlTws11_Test"
        Me.gbAI.ResumeLayout(False)
        Me.gbAI_Float.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents gbAI As System.Windows.Forms.GroupBox
    Friend WithEvents lblAI1 As System.Windows.Forms.Label
    Friend WithEvents lblAI0 As System.Windows.Forms.Label
    Friend WithEvents AI0 As System.Windows.Forms.Label
    Friend WithEvents AI1 As System.Windows.Forms.Label
    Friend WithEvents lblAiUdM1 As System.Windows.Forms.Label
    Friend WithEvents lblAiUdM0 As System.Windows.Forms.Label
    Friend WithEvents gbAI_Float As System.Windows.Forms.GroupBox
    Friend WithEvents AI_Float1 As System.Windows.Forms.Label
    Friend WithEvents AI_Float0 As System.Windows.Forms.Label
    Friend WithEvents lblAI_Float1 As System.Windows.Forms.Label
    Friend WithEvents lblAI_Float0 As System.Windows.Forms.Label

End Class
End Namespace
