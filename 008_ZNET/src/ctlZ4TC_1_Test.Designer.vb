Imports ZNET.Controlli
Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ4TC_1_Test
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ4TC_1_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox()
        Me.ps = New Landador.Controlli.ProgressSpinning()
        Me.gbIngressiS = New System.Windows.Forms.GroupBox()
        Me.ledStatusErrorGeneric = New Global.ZNET.Controlli.Led()
        Me.lblFS0 = New System.Windows.Forms.Label()
        Me.lblFS3 = New System.Windows.Forms.Label()
        Me.lblFS2 = New System.Windows.Forms.Label()
        Me.lblFS1 = New System.Windows.Forms.Label()
        Me.LedUnderflow4 = New Global.ZNET.Controlli.Led()
        Me.LedUnderflow3 = New Global.ZNET.Controlli.Led()
        Me.LedUnderflow2 = New Global.ZNET.Controlli.Led()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LedUnderflow1 = New Global.ZNET.Controlli.Led()
        Me.Overflow4 = New Global.ZNET.Controlli.Led()
        Me.Overflow3 = New Global.ZNET.Controlli.Led()
        Me.Overflow2 = New Global.ZNET.Controlli.Led()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Overflow1 = New Global.ZNET.Controlli.Led()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblValore4 = New System.Windows.Forms.Label()
        Me.lblValore3 = New System.Windows.Forms.Label()
        Me.lblValore2 = New System.Windows.Forms.Label()
        Me.lblValore1 = New System.Windows.Forms.Label()
        Me.gbIngressiS.SuspendLayout()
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
        'gbIngressiS
        '
        Me.gbIngressiS.AccessibleDescription = Nothing
        Me.gbIngressiS.AccessibleName = Nothing
        resources.ApplyResources(Me.gbIngressiS, "gbIngressiS")
        Me.gbIngressiS.BackgroundImage = Nothing
        Me.gbIngressiS.Controls.Add(Me.ledStatusErrorGeneric)
        Me.gbIngressiS.Controls.Add(Me.lblFS0)
        Me.gbIngressiS.Controls.Add(Me.lblFS3)
        Me.gbIngressiS.Controls.Add(Me.lblFS2)
        Me.gbIngressiS.Controls.Add(Me.lblFS1)
        Me.gbIngressiS.Controls.Add(Me.LedUnderflow4)
        Me.gbIngressiS.Controls.Add(Me.LedUnderflow3)
        Me.gbIngressiS.Controls.Add(Me.LedUnderflow2)
        Me.gbIngressiS.Controls.Add(Me.Label19)
        Me.gbIngressiS.Controls.Add(Me.LedUnderflow1)
        Me.gbIngressiS.Controls.Add(Me.Overflow4)
        Me.gbIngressiS.Controls.Add(Me.Overflow3)
        Me.gbIngressiS.Controls.Add(Me.Overflow2)
        Me.gbIngressiS.Controls.Add(Me.Label16)
        Me.gbIngressiS.Controls.Add(Me.Label11)
        Me.gbIngressiS.Controls.Add(Me.Overflow1)
        Me.gbIngressiS.Controls.Add(Me.Label9)
        Me.gbIngressiS.Controls.Add(Me.Label10)
        Me.gbIngressiS.Controls.Add(Me.Label14)
        Me.gbIngressiS.Controls.Add(Me.Label15)
        Me.gbIngressiS.Controls.Add(Me.lblValore4)
        Me.gbIngressiS.Controls.Add(Me.lblValore3)
        Me.gbIngressiS.Controls.Add(Me.lblValore2)
        Me.gbIngressiS.Controls.Add(Me.lblValore1)
        Me.gbIngressiS.Name = "gbIngressiS"
        Me.gbIngressiS.TabStop = False
        '
        'ledStatusErrorGeneric
        '
        Me.ledStatusErrorGeneric.AccessibleDescription = Nothing
        Me.ledStatusErrorGeneric.AccessibleName = Nothing
        resources.ApplyResources(Me.ledStatusErrorGeneric, "ledStatusErrorGeneric")
        Me.ledStatusErrorGeneric.BackgroundImage = Nothing
        Me.ledStatusErrorGeneric.Colore = System.Drawing.SystemColors.Control
        Me.ledStatusErrorGeneric.Name = "ledStatusErrorGeneric"
        '
        'lblFS0
        '
        Me.lblFS0.AccessibleDescription = Nothing
        Me.lblFS0.AccessibleName = Nothing
        resources.ApplyResources(Me.lblFS0, "lblFS0")
        Me.lblFS0.Name = "lblFS0"
        '
        'lblFS3
        '
        Me.lblFS3.AccessibleDescription = Nothing
        Me.lblFS3.AccessibleName = Nothing
        resources.ApplyResources(Me.lblFS3, "lblFS3")
        Me.lblFS3.Name = "lblFS3"
        '
        'lblFS2
        '
        Me.lblFS2.AccessibleDescription = Nothing
        Me.lblFS2.AccessibleName = Nothing
        resources.ApplyResources(Me.lblFS2, "lblFS2")
        Me.lblFS2.Name = "lblFS2"
        '
        'lblFS1
        '
        Me.lblFS1.AccessibleDescription = Nothing
        Me.lblFS1.AccessibleName = Nothing
        resources.ApplyResources(Me.lblFS1, "lblFS1")
        Me.lblFS1.Name = "lblFS1"
        '
        'LedUnderflow4
        '
        Me.LedUnderflow4.AccessibleDescription = Nothing
        Me.LedUnderflow4.AccessibleName = Nothing
        resources.ApplyResources(Me.LedUnderflow4, "LedUnderflow4")
        Me.LedUnderflow4.BackgroundImage = Nothing
        Me.LedUnderflow4.Colore = System.Drawing.SystemColors.Control
        Me.LedUnderflow4.Name = "LedUnderflow4"
        '
        'LedUnderflow3
        '
        Me.LedUnderflow3.AccessibleDescription = Nothing
        Me.LedUnderflow3.AccessibleName = Nothing
        resources.ApplyResources(Me.LedUnderflow3, "LedUnderflow3")
        Me.LedUnderflow3.BackgroundImage = Nothing
        Me.LedUnderflow3.Colore = System.Drawing.SystemColors.Control
        Me.LedUnderflow3.Name = "LedUnderflow3"
        '
        'LedUnderflow2
        '
        Me.LedUnderflow2.AccessibleDescription = Nothing
        Me.LedUnderflow2.AccessibleName = Nothing
        resources.ApplyResources(Me.LedUnderflow2, "LedUnderflow2")
        Me.LedUnderflow2.BackgroundImage = Nothing
        Me.LedUnderflow2.Colore = System.Drawing.SystemColors.Control
        Me.LedUnderflow2.Name = "LedUnderflow2"
        '
        'Label19
        '
        Me.Label19.AccessibleDescription = Nothing
        Me.Label19.AccessibleName = Nothing
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'LedUnderflow1
        '
        Me.LedUnderflow1.AccessibleDescription = Nothing
        Me.LedUnderflow1.AccessibleName = Nothing
        resources.ApplyResources(Me.LedUnderflow1, "LedUnderflow1")
        Me.LedUnderflow1.BackgroundImage = Nothing
        Me.LedUnderflow1.Colore = System.Drawing.SystemColors.Control
        Me.LedUnderflow1.Name = "LedUnderflow1"
        '
        'Overflow4
        '
        Me.Overflow4.AccessibleDescription = Nothing
        Me.Overflow4.AccessibleName = Nothing
        resources.ApplyResources(Me.Overflow4, "Overflow4")
        Me.Overflow4.BackgroundImage = Nothing
        Me.Overflow4.Colore = System.Drawing.SystemColors.Control
        Me.Overflow4.Name = "Overflow4"
        '
        'Overflow3
        '
        Me.Overflow3.AccessibleDescription = Nothing
        Me.Overflow3.AccessibleName = Nothing
        resources.ApplyResources(Me.Overflow3, "Overflow3")
        Me.Overflow3.BackgroundImage = Nothing
        Me.Overflow3.Colore = System.Drawing.SystemColors.Control
        Me.Overflow3.Name = "Overflow3"
        '
        'Overflow2
        '
        Me.Overflow2.AccessibleDescription = Nothing
        Me.Overflow2.AccessibleName = Nothing
        resources.ApplyResources(Me.Overflow2, "Overflow2")
        Me.Overflow2.BackgroundImage = Nothing
        Me.Overflow2.Colore = System.Drawing.SystemColors.Control
        Me.Overflow2.Name = "Overflow2"
        '
        'Label16
        '
        Me.Label16.AccessibleDescription = Nothing
        Me.Label16.AccessibleName = Nothing
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'Label11
        '
        Me.Label11.AccessibleDescription = Nothing
        Me.Label11.AccessibleName = Nothing
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Overflow1
        '
        Me.Overflow1.AccessibleDescription = Nothing
        Me.Overflow1.AccessibleName = Nothing
        resources.ApplyResources(Me.Overflow1, "Overflow1")
        Me.Overflow1.BackgroundImage = Nothing
        Me.Overflow1.Colore = System.Drawing.SystemColors.Control
        Me.Overflow1.Name = "Overflow1"
        '
        'Label9
        '
        Me.Label9.AccessibleDescription = Nothing
        Me.Label9.AccessibleName = Nothing
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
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
        'lblValore4
        '
        Me.lblValore4.AccessibleDescription = Nothing
        Me.lblValore4.AccessibleName = Nothing
        resources.ApplyResources(Me.lblValore4, "lblValore4")
        Me.lblValore4.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValore4.Name = "lblValore4"
        '
        'lblValore3
        '
        Me.lblValore3.AccessibleDescription = Nothing
        Me.lblValore3.AccessibleName = Nothing
        resources.ApplyResources(Me.lblValore3, "lblValore3")
        Me.lblValore3.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValore3.Name = "lblValore3"
        '
        'lblValore2
        '
        Me.lblValore2.AccessibleDescription = Nothing
        Me.lblValore2.AccessibleName = Nothing
        resources.ApplyResources(Me.lblValore2, "lblValore2")
        Me.lblValore2.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValore2.Name = "lblValore2"
        '
        'lblValore1
        '
        Me.lblValore1.AccessibleDescription = Nothing
        Me.lblValore1.AccessibleName = Nothing
        resources.ApplyResources(Me.lblValore1, "lblValore1")
        Me.lblValore1.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValore1.Name = "lblValore1"
        '
        'ctlZ4TC_1_Test
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.gbIngressiS)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlZ4TC_1_Test"
        Me.gbIngressiS.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents gbIngressiS As System.Windows.Forms.GroupBox
    Friend WithEvents LedUnderflow4 As Global.ZNET.Controlli.Led
    Friend WithEvents LedUnderflow3 As Global.ZNET.Controlli.Led
    Friend WithEvents LedUnderflow2 As Global.ZNET.Controlli.Led
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents LedUnderflow1 As Global.ZNET.Controlli.Led
    Friend WithEvents Overflow4 As Global.ZNET.Controlli.Led
    Friend WithEvents Overflow3 As Global.ZNET.Controlli.Led
    Friend WithEvents Overflow2 As Global.ZNET.Controlli.Led
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Overflow1 As Global.ZNET.Controlli.Led
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblValore4 As System.Windows.Forms.Label
    Friend WithEvents lblValore3 As System.Windows.Forms.Label
    Friend WithEvents lblValore2 As System.Windows.Forms.Label
    Friend WithEvents lblValore1 As System.Windows.Forms.Label
    Friend WithEvents lblFS0 As System.Windows.Forms.Label
    Friend WithEvents lblFS3 As System.Windows.Forms.Label
    Friend WithEvents lblFS2 As System.Windows.Forms.Label
    Friend WithEvents lblFS1 As System.Windows.Forms.Label
    Friend WithEvents ledStatusErrorGeneric As Global.ZNET.Controlli.Led

End Class
End Namespace
