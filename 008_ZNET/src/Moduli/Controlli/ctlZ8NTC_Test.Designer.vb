Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ8NTC_Test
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ8NTC_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox()
        Me.ps = New Landador.Controlli.ProgressSpinning()
        Me.gbIngressi = New System.Windows.Forms.GroupBox()
        Me.lblMeasureInteger = New System.Windows.Forms.Label()
        Me.lblValoreInt0 = New System.Windows.Forms.Label()
        Me.lblValoreInt7 = New System.Windows.Forms.Label()
        Me.lblValoreInt6 = New System.Windows.Forms.Label()
        Me.lblValoreInt5 = New System.Windows.Forms.Label()
        Me.lblValoreInt4 = New System.Windows.Forms.Label()
        Me.lblValoreInt3 = New System.Windows.Forms.Label()
        Me.lblValoreInt2 = New System.Windows.Forms.Label()
        Me.lblValoreInt1 = New System.Windows.Forms.Label()
        Me.ledErrUpperLimCh0 = New ZNET.Controlli.Led()
        Me.ledErrUpperLimCh7 = New ZNET.Controlli.Led()
        Me.ledErrUpperLimCh6 = New ZNET.Controlli.Led()
        Me.ledErrUpperLimCh5 = New ZNET.Controlli.Led()
        Me.ledErrUpperLimCh4 = New ZNET.Controlli.Led()
        Me.ledErrUpperLimCh3 = New ZNET.Controlli.Led()
        Me.ledErrUpperLimCh2 = New ZNET.Controlli.Led()
        Me.ledErrUpperLimCh1 = New ZNET.Controlli.Led()
        Me.lblAdcUpperMax = New System.Windows.Forms.Label()
        Me.lblUdm0 = New System.Windows.Forms.Label()
        Me.lblUdm7 = New System.Windows.Forms.Label()
        Me.lblUdm6 = New System.Windows.Forms.Label()
        Me.lblUdm5 = New System.Windows.Forms.Label()
        Me.lblUdm4 = New System.Windows.Forms.Label()
        Me.lblUdm3 = New System.Windows.Forms.Label()
        Me.lblUdm2 = New System.Windows.Forms.Label()
        Me.lblValoreFP0 = New System.Windows.Forms.Label()
        Me.lblValoreFP7 = New System.Windows.Forms.Label()
        Me.lblValoreFP6 = New System.Windows.Forms.Label()
        Me.lblValoreFP5 = New System.Windows.Forms.Label()
        Me.lblValoreFP4 = New System.Windows.Forms.Label()
        Me.lblChannel7 = New System.Windows.Forms.Label()
        Me.lblChannel6 = New System.Windows.Forms.Label()
        Me.lblChannel5 = New System.Windows.Forms.Label()
        Me.lblChannel4 = New System.Windows.Forms.Label()
        Me.lblChannel3 = New System.Windows.Forms.Label()
        Me.lblChannel2 = New System.Windows.Forms.Label()
        Me.lblChannel1 = New System.Windows.Forms.Label()
        Me.lblUdm1 = New System.Windows.Forms.Label()
        Me.lblValoreFP3 = New System.Windows.Forms.Label()
        Me.ledErrLowerLimCh0 = New ZNET.Controlli.Led()
        Me.ledErrLowerLimCh7 = New ZNET.Controlli.Led()
        Me.ledErrLowerLimCh6 = New ZNET.Controlli.Led()
        Me.ledErrLowerLimCh5 = New ZNET.Controlli.Led()
        Me.ledErrLowerLimCh4 = New ZNET.Controlli.Led()
        Me.ledErrLowerLimCh3 = New ZNET.Controlli.Led()
        Me.ledErrLowerLimCh2 = New ZNET.Controlli.Led()
        Me.lblChannel0 = New System.Windows.Forms.Label()
        Me.ledErrLowerLimCh1 = New ZNET.Controlli.Led()
        Me.lblValoreFP2 = New System.Windows.Forms.Label()
        Me.lblValoreFP1 = New System.Windows.Forms.Label()
        Me.lblMeasureFP = New System.Windows.Forms.Label()
        Me.lblAdcLowerMin = New System.Windows.Forms.Label()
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
        resources.ApplyResources(Me.ps, "ps")
        Me.ps.AutoIncrement = False
        Me.ps.BehindTransistionSegmentIsActive = False
        Me.ps.Name = "ps"
        Me.ps.TransistionSegment = 5
        '
        'gbIngressi
        '
        resources.ApplyResources(Me.gbIngressi, "gbIngressi")
        Me.gbIngressi.Controls.Add(Me.lblMeasureInteger)
        Me.gbIngressi.Controls.Add(Me.lblValoreInt0)
        Me.gbIngressi.Controls.Add(Me.lblValoreInt7)
        Me.gbIngressi.Controls.Add(Me.lblValoreInt6)
        Me.gbIngressi.Controls.Add(Me.lblValoreInt5)
        Me.gbIngressi.Controls.Add(Me.lblValoreInt4)
        Me.gbIngressi.Controls.Add(Me.lblValoreInt3)
        Me.gbIngressi.Controls.Add(Me.lblValoreInt2)
        Me.gbIngressi.Controls.Add(Me.lblValoreInt1)
        Me.gbIngressi.Controls.Add(Me.ledErrUpperLimCh0)
        Me.gbIngressi.Controls.Add(Me.ledErrUpperLimCh7)
        Me.gbIngressi.Controls.Add(Me.ledErrUpperLimCh6)
        Me.gbIngressi.Controls.Add(Me.ledErrUpperLimCh5)
        Me.gbIngressi.Controls.Add(Me.ledErrUpperLimCh4)
        Me.gbIngressi.Controls.Add(Me.ledErrUpperLimCh3)
        Me.gbIngressi.Controls.Add(Me.ledErrUpperLimCh2)
        Me.gbIngressi.Controls.Add(Me.ledErrUpperLimCh1)
        Me.gbIngressi.Controls.Add(Me.lblAdcUpperMax)
        Me.gbIngressi.Controls.Add(Me.lblUdm0)
        Me.gbIngressi.Controls.Add(Me.lblUdm7)
        Me.gbIngressi.Controls.Add(Me.lblUdm6)
        Me.gbIngressi.Controls.Add(Me.lblUdm5)
        Me.gbIngressi.Controls.Add(Me.lblUdm4)
        Me.gbIngressi.Controls.Add(Me.lblUdm3)
        Me.gbIngressi.Controls.Add(Me.lblUdm2)
        Me.gbIngressi.Controls.Add(Me.lblValoreFP0)
        Me.gbIngressi.Controls.Add(Me.lblValoreFP7)
        Me.gbIngressi.Controls.Add(Me.lblValoreFP6)
        Me.gbIngressi.Controls.Add(Me.lblValoreFP5)
        Me.gbIngressi.Controls.Add(Me.lblValoreFP4)
        Me.gbIngressi.Controls.Add(Me.lblChannel7)
        Me.gbIngressi.Controls.Add(Me.lblChannel6)
        Me.gbIngressi.Controls.Add(Me.lblChannel5)
        Me.gbIngressi.Controls.Add(Me.lblChannel4)
        Me.gbIngressi.Controls.Add(Me.lblChannel3)
        Me.gbIngressi.Controls.Add(Me.lblChannel2)
        Me.gbIngressi.Controls.Add(Me.lblChannel1)
        Me.gbIngressi.Controls.Add(Me.lblUdm1)
        Me.gbIngressi.Controls.Add(Me.lblValoreFP3)
        Me.gbIngressi.Controls.Add(Me.ledErrLowerLimCh0)
        Me.gbIngressi.Controls.Add(Me.ledErrLowerLimCh7)
        Me.gbIngressi.Controls.Add(Me.ledErrLowerLimCh6)
        Me.gbIngressi.Controls.Add(Me.ledErrLowerLimCh5)
        Me.gbIngressi.Controls.Add(Me.ledErrLowerLimCh4)
        Me.gbIngressi.Controls.Add(Me.ledErrLowerLimCh3)
        Me.gbIngressi.Controls.Add(Me.ledErrLowerLimCh2)
        Me.gbIngressi.Controls.Add(Me.lblChannel0)
        Me.gbIngressi.Controls.Add(Me.ledErrLowerLimCh1)
        Me.gbIngressi.Controls.Add(Me.lblValoreFP2)
        Me.gbIngressi.Controls.Add(Me.lblValoreFP1)
        Me.gbIngressi.Controls.Add(Me.lblMeasureFP)
        Me.gbIngressi.Controls.Add(Me.lblAdcLowerMin)
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
        '
        'lblMeasureInteger
        '
        resources.ApplyResources(Me.lblMeasureInteger, "lblMeasureInteger")
        Me.lblMeasureInteger.Name = "lblMeasureInteger"
        '
        'lblValoreInt0
        '
        resources.ApplyResources(Me.lblValoreInt0, "lblValoreInt0")
        Me.lblValoreInt0.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreInt0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValoreInt0.Name = "lblValoreInt0"
        '
        'lblValoreInt7
        '
        resources.ApplyResources(Me.lblValoreInt7, "lblValoreInt7")
        Me.lblValoreInt7.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreInt7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValoreInt7.Name = "lblValoreInt7"
        '
        'lblValoreInt6
        '
        resources.ApplyResources(Me.lblValoreInt6, "lblValoreInt6")
        Me.lblValoreInt6.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreInt6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValoreInt6.Name = "lblValoreInt6"
        '
        'lblValoreInt5
        '
        resources.ApplyResources(Me.lblValoreInt5, "lblValoreInt5")
        Me.lblValoreInt5.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreInt5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValoreInt5.Name = "lblValoreInt5"
        '
        'lblValoreInt4
        '
        resources.ApplyResources(Me.lblValoreInt4, "lblValoreInt4")
        Me.lblValoreInt4.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreInt4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValoreInt4.Name = "lblValoreInt4"
        '
        'lblValoreInt3
        '
        resources.ApplyResources(Me.lblValoreInt3, "lblValoreInt3")
        Me.lblValoreInt3.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreInt3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValoreInt3.Name = "lblValoreInt3"
        '
        'lblValoreInt2
        '
        resources.ApplyResources(Me.lblValoreInt2, "lblValoreInt2")
        Me.lblValoreInt2.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreInt2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValoreInt2.Name = "lblValoreInt2"
        '
        'lblValoreInt1
        '
        resources.ApplyResources(Me.lblValoreInt1, "lblValoreInt1")
        Me.lblValoreInt1.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreInt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValoreInt1.Name = "lblValoreInt1"
        '
        'ledErrUpperLimCh0
        '
        resources.ApplyResources(Me.ledErrUpperLimCh0, "ledErrUpperLimCh0")
        Me.ledErrUpperLimCh0.Name = "ledErrUpperLimCh0"
        '
        'ledErrUpperLimCh7
        '
        resources.ApplyResources(Me.ledErrUpperLimCh7, "ledErrUpperLimCh7")
        Me.ledErrUpperLimCh7.Name = "ledErrUpperLimCh7"
        '
        'ledErrUpperLimCh6
        '
        resources.ApplyResources(Me.ledErrUpperLimCh6, "ledErrUpperLimCh6")
        Me.ledErrUpperLimCh6.Name = "ledErrUpperLimCh6"
        '
        'ledErrUpperLimCh5
        '
        resources.ApplyResources(Me.ledErrUpperLimCh5, "ledErrUpperLimCh5")
        Me.ledErrUpperLimCh5.Name = "ledErrUpperLimCh5"
        '
        'ledErrUpperLimCh4
        '
        resources.ApplyResources(Me.ledErrUpperLimCh4, "ledErrUpperLimCh4")
        Me.ledErrUpperLimCh4.Name = "ledErrUpperLimCh4"
        '
        'ledErrUpperLimCh3
        '
        resources.ApplyResources(Me.ledErrUpperLimCh3, "ledErrUpperLimCh3")
        Me.ledErrUpperLimCh3.Name = "ledErrUpperLimCh3"
        '
        'ledErrUpperLimCh2
        '
        resources.ApplyResources(Me.ledErrUpperLimCh2, "ledErrUpperLimCh2")
        Me.ledErrUpperLimCh2.Name = "ledErrUpperLimCh2"
        '
        'ledErrUpperLimCh1
        '
        resources.ApplyResources(Me.ledErrUpperLimCh1, "ledErrUpperLimCh1")
        Me.ledErrUpperLimCh1.Name = "ledErrUpperLimCh1"
        '
        'lblAdcUpperMax
        '
        resources.ApplyResources(Me.lblAdcUpperMax, "lblAdcUpperMax")
        Me.lblAdcUpperMax.Name = "lblAdcUpperMax"
        '
        'lblUdm0
        '
        resources.ApplyResources(Me.lblUdm0, "lblUdm0")
        Me.lblUdm0.Name = "lblUdm0"
        '
        'lblUdm7
        '
        resources.ApplyResources(Me.lblUdm7, "lblUdm7")
        Me.lblUdm7.Name = "lblUdm7"
        '
        'lblUdm6
        '
        resources.ApplyResources(Me.lblUdm6, "lblUdm6")
        Me.lblUdm6.Name = "lblUdm6"
        '
        'lblUdm5
        '
        resources.ApplyResources(Me.lblUdm5, "lblUdm5")
        Me.lblUdm5.Name = "lblUdm5"
        '
        'lblUdm4
        '
        resources.ApplyResources(Me.lblUdm4, "lblUdm4")
        Me.lblUdm4.Name = "lblUdm4"
        '
        'lblUdm3
        '
        resources.ApplyResources(Me.lblUdm3, "lblUdm3")
        Me.lblUdm3.Name = "lblUdm3"
        '
        'lblUdm2
        '
        resources.ApplyResources(Me.lblUdm2, "lblUdm2")
        Me.lblUdm2.Name = "lblUdm2"
        '
        'lblValoreFP0
        '
        resources.ApplyResources(Me.lblValoreFP0, "lblValoreFP0")
        Me.lblValoreFP0.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreFP0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValoreFP0.Name = "lblValoreFP0"
        '
        'lblValoreFP7
        '
        resources.ApplyResources(Me.lblValoreFP7, "lblValoreFP7")
        Me.lblValoreFP7.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreFP7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValoreFP7.Name = "lblValoreFP7"
        '
        'lblValoreFP6
        '
        resources.ApplyResources(Me.lblValoreFP6, "lblValoreFP6")
        Me.lblValoreFP6.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreFP6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValoreFP6.Name = "lblValoreFP6"
        '
        'lblValoreFP5
        '
        resources.ApplyResources(Me.lblValoreFP5, "lblValoreFP5")
        Me.lblValoreFP5.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreFP5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValoreFP5.Name = "lblValoreFP5"
        '
        'lblValoreFP4
        '
        resources.ApplyResources(Me.lblValoreFP4, "lblValoreFP4")
        Me.lblValoreFP4.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreFP4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValoreFP4.Name = "lblValoreFP4"
        '
        'lblChannel7
        '
        resources.ApplyResources(Me.lblChannel7, "lblChannel7")
        Me.lblChannel7.Name = "lblChannel7"
        Me.lblChannel7.Tag = ""
        '
        'lblChannel6
        '
        resources.ApplyResources(Me.lblChannel6, "lblChannel6")
        Me.lblChannel6.Name = "lblChannel6"
        Me.lblChannel6.Tag = ""
        '
        'lblChannel5
        '
        resources.ApplyResources(Me.lblChannel5, "lblChannel5")
        Me.lblChannel5.Name = "lblChannel5"
        Me.lblChannel5.Tag = ""
        '
        'lblChannel4
        '
        resources.ApplyResources(Me.lblChannel4, "lblChannel4")
        Me.lblChannel4.Name = "lblChannel4"
        Me.lblChannel4.Tag = ""
        '
        'lblChannel3
        '
        resources.ApplyResources(Me.lblChannel3, "lblChannel3")
        Me.lblChannel3.Name = "lblChannel3"
        Me.lblChannel3.Tag = ""
        '
        'lblChannel2
        '
        resources.ApplyResources(Me.lblChannel2, "lblChannel2")
        Me.lblChannel2.Name = "lblChannel2"
        Me.lblChannel2.Tag = ""
        '
        'lblChannel1
        '
        resources.ApplyResources(Me.lblChannel1, "lblChannel1")
        Me.lblChannel1.Name = "lblChannel1"
        Me.lblChannel1.Tag = ""
        '
        'lblUdm1
        '
        resources.ApplyResources(Me.lblUdm1, "lblUdm1")
        Me.lblUdm1.Name = "lblUdm1"
        '
        'lblValoreFP3
        '
        resources.ApplyResources(Me.lblValoreFP3, "lblValoreFP3")
        Me.lblValoreFP3.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreFP3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValoreFP3.Name = "lblValoreFP3"
        '
        'ledErrLowerLimCh0
        '
        resources.ApplyResources(Me.ledErrLowerLimCh0, "ledErrLowerLimCh0")
        Me.ledErrLowerLimCh0.Name = "ledErrLowerLimCh0"
        '
        'ledErrLowerLimCh7
        '
        resources.ApplyResources(Me.ledErrLowerLimCh7, "ledErrLowerLimCh7")
        Me.ledErrLowerLimCh7.Name = "ledErrLowerLimCh7"
        '
        'ledErrLowerLimCh6
        '
        resources.ApplyResources(Me.ledErrLowerLimCh6, "ledErrLowerLimCh6")
        Me.ledErrLowerLimCh6.Name = "ledErrLowerLimCh6"
        '
        'ledErrLowerLimCh5
        '
        resources.ApplyResources(Me.ledErrLowerLimCh5, "ledErrLowerLimCh5")
        Me.ledErrLowerLimCh5.Name = "ledErrLowerLimCh5"
        '
        'ledErrLowerLimCh4
        '
        resources.ApplyResources(Me.ledErrLowerLimCh4, "ledErrLowerLimCh4")
        Me.ledErrLowerLimCh4.Name = "ledErrLowerLimCh4"
        '
        'ledErrLowerLimCh3
        '
        resources.ApplyResources(Me.ledErrLowerLimCh3, "ledErrLowerLimCh3")
        Me.ledErrLowerLimCh3.Name = "ledErrLowerLimCh3"
        '
        'ledErrLowerLimCh2
        '
        resources.ApplyResources(Me.ledErrLowerLimCh2, "ledErrLowerLimCh2")
        Me.ledErrLowerLimCh2.Name = "ledErrLowerLimCh2"
        '
        'lblChannel0
        '
        resources.ApplyResources(Me.lblChannel0, "lblChannel0")
        Me.lblChannel0.Name = "lblChannel0"
        Me.lblChannel0.Tag = ""
        '
        'ledErrLowerLimCh1
        '
        resources.ApplyResources(Me.ledErrLowerLimCh1, "ledErrLowerLimCh1")
        Me.ledErrLowerLimCh1.Name = "ledErrLowerLimCh1"
        '
        'lblValoreFP2
        '
        resources.ApplyResources(Me.lblValoreFP2, "lblValoreFP2")
        Me.lblValoreFP2.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreFP2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValoreFP2.Name = "lblValoreFP2"
        '
        'lblValoreFP1
        '
        resources.ApplyResources(Me.lblValoreFP1, "lblValoreFP1")
        Me.lblValoreFP1.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreFP1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValoreFP1.Name = "lblValoreFP1"
        '
        'lblMeasureFP
        '
        resources.ApplyResources(Me.lblMeasureFP, "lblMeasureFP")
        Me.lblMeasureFP.Name = "lblMeasureFP"
        '
        'lblAdcLowerMin
        '
        resources.ApplyResources(Me.lblAdcLowerMin, "lblAdcLowerMin")
        Me.lblAdcLowerMin.Name = "lblAdcLowerMin"
        '
        'ctlZ8NTC_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbIngressi)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlZ8NTC_Test"
        Me.gbIngressi.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents gbIngressi As GroupBox
    Friend WithEvents lblUdm0 As Label
    Friend WithEvents lblUdm7 As Label
    Friend WithEvents lblUdm6 As Label
    Friend WithEvents lblUdm5 As Label
    Friend WithEvents lblUdm4 As Label
    Friend WithEvents lblUdm3 As Label
    Friend WithEvents lblUdm2 As Label
    Friend WithEvents lblValoreFP0 As Label
    Friend WithEvents lblValoreFP7 As Label
    Friend WithEvents lblValoreFP6 As Label
    Friend WithEvents lblValoreFP5 As Label
    Friend WithEvents lblValoreFP4 As Label
    Friend WithEvents lblChannel7 As Label
    Friend WithEvents lblChannel6 As Label
    Friend WithEvents lblChannel5 As Label
    Friend WithEvents lblChannel4 As Label
    Friend WithEvents lblChannel3 As Label
    Friend WithEvents lblChannel2 As Label
    Friend WithEvents lblChannel1 As Label
    Friend WithEvents lblUdm1 As Label
    Friend WithEvents lblValoreFP3 As Label
    Friend WithEvents ledErrLowerLimCh0 As ZNET.Controlli.Led
    Friend WithEvents ledErrLowerLimCh7 As ZNET.Controlli.Led
    Friend WithEvents ledErrLowerLimCh6 As ZNET.Controlli.Led
    Friend WithEvents ledErrLowerLimCh5 As ZNET.Controlli.Led
    Friend WithEvents ledErrLowerLimCh4 As ZNET.Controlli.Led
    Friend WithEvents ledErrLowerLimCh3 As ZNET.Controlli.Led
    Friend WithEvents ledErrLowerLimCh2 As ZNET.Controlli.Led
    Friend WithEvents lblChannel0 As Label
    Friend WithEvents ledErrLowerLimCh1 As ZNET.Controlli.Led
    Friend WithEvents lblValoreFP2 As Label
    Friend WithEvents lblValoreFP1 As Label
    Friend WithEvents lblMeasureFP As Label
    Friend WithEvents lblAdcLowerMin As Label
    Friend WithEvents ledErrUpperLimCh0 As ZNET.Controlli.Led
    Friend WithEvents ledErrUpperLimCh7 As ZNET.Controlli.Led
    Friend WithEvents ledErrUpperLimCh6 As ZNET.Controlli.Led
    Friend WithEvents ledErrUpperLimCh5 As ZNET.Controlli.Led
    Friend WithEvents ledErrUpperLimCh4 As ZNET.Controlli.Led
    Friend WithEvents ledErrUpperLimCh3 As ZNET.Controlli.Led
    Friend WithEvents ledErrUpperLimCh2 As ZNET.Controlli.Led
    Friend WithEvents ledErrUpperLimCh1 As ZNET.Controlli.Led
    Friend WithEvents lblAdcUpperMax As System.Windows.Forms.Label
    Friend WithEvents lblMeasureInteger As System.Windows.Forms.Label
    Friend WithEvents lblValoreInt0 As System.Windows.Forms.Label
    Friend WithEvents lblValoreInt7 As System.Windows.Forms.Label
    Friend WithEvents lblValoreInt6 As System.Windows.Forms.Label
    Friend WithEvents lblValoreInt5 As System.Windows.Forms.Label
    Friend WithEvents lblValoreInt4 As System.Windows.Forms.Label
    Friend WithEvents lblValoreInt3 As System.Windows.Forms.Label
    Friend WithEvents lblValoreInt2 As System.Windows.Forms.Label
    Friend WithEvents lblValoreInt1 As System.Windows.Forms.Label

End Class
End Namespace
