Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ4RTD2SI_Test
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ4RTD2SI_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox()
        Me.ps = New Landador.Controlli.ProgressSpinning()
        Me.lblCanale = New System.Windows.Forms.Label()
        Me.gbIngressi = New System.Windows.Forms.GroupBox()
        Me.lblUdm4a = New System.Windows.Forms.Label()
        Me.lblValoreF3 = New System.Windows.Forms.Label()
        Me.lblUdm3a = New System.Windows.Forms.Label()
        Me.lblUdm2a = New System.Windows.Forms.Label()
        Me.lblUdm1a = New System.Windows.Forms.Label()
        Me.SensGuasto4 = New ZNET.Controlli.Led()
        Me.FuoriScala4 = New ZNET.Controlli.Led()
        Me.lblValoreF4 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.SensGuasto3 = New ZNET.Controlli.Led()
        Me.FuoriScala3 = New ZNET.Controlli.Led()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.SensGuasto2 = New ZNET.Controlli.Led()
        Me.FuoriScala2 = New ZNET.Controlli.Led()
        Me.lblValoreF2 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.SensGuasto1 = New ZNET.Controlli.Led()
        Me.LbErrBurnout = New System.Windows.Forms.Label()
        Me.LbErrMeasOutOfRange = New System.Windows.Forms.Label()
        Me.FuoriScala1 = New ZNET.Controlli.Led()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblValoreF1 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnOfflineTest = New System.Windows.Forms.Button()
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
        'lblCanale
        '
        resources.ApplyResources(Me.lblCanale, "lblCanale")
        Me.lblCanale.Name = "lblCanale"
        Me.lblCanale.Tag = ""
        '
        'gbIngressi
        '
        Me.gbIngressi.Controls.Add(Me.lblUdm4a)
        Me.gbIngressi.Controls.Add(Me.lblValoreF3)
        Me.gbIngressi.Controls.Add(Me.lblUdm3a)
        Me.gbIngressi.Controls.Add(Me.lblUdm2a)
        Me.gbIngressi.Controls.Add(Me.lblUdm1a)
        Me.gbIngressi.Controls.Add(Me.SensGuasto4)
        Me.gbIngressi.Controls.Add(Me.FuoriScala4)
        Me.gbIngressi.Controls.Add(Me.lblValoreF4)
        Me.gbIngressi.Controls.Add(Me.Label34)
        Me.gbIngressi.Controls.Add(Me.SensGuasto3)
        Me.gbIngressi.Controls.Add(Me.FuoriScala3)
        Me.gbIngressi.Controls.Add(Me.Label37)
        Me.gbIngressi.Controls.Add(Me.SensGuasto2)
        Me.gbIngressi.Controls.Add(Me.FuoriScala2)
        Me.gbIngressi.Controls.Add(Me.lblValoreF2)
        Me.gbIngressi.Controls.Add(Me.Label31)
        Me.gbIngressi.Controls.Add(Me.SensGuasto1)
        Me.gbIngressi.Controls.Add(Me.LbErrBurnout)
        Me.gbIngressi.Controls.Add(Me.LbErrMeasOutOfRange)
        Me.gbIngressi.Controls.Add(Me.FuoriScala1)
        Me.gbIngressi.Controls.Add(Me.Label1)
        Me.gbIngressi.Controls.Add(Me.lblValoreF1)
        Me.gbIngressi.Controls.Add(Me.Label17)
        resources.ApplyResources(Me.gbIngressi, "gbIngressi")
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
        '
        'lblUdm4a
        '
        resources.ApplyResources(Me.lblUdm4a, "lblUdm4a")
        Me.lblUdm4a.Name = "lblUdm4a"
        '
        'lblValoreF3
        '
        Me.lblValoreF3.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreF3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValoreF3, "lblValoreF3")
        Me.lblValoreF3.Name = "lblValoreF3"
        '
        'lblUdm3a
        '
        resources.ApplyResources(Me.lblUdm3a, "lblUdm3a")
        Me.lblUdm3a.Name = "lblUdm3a"
        '
        'lblUdm2a
        '
        resources.ApplyResources(Me.lblUdm2a, "lblUdm2a")
        Me.lblUdm2a.Name = "lblUdm2a"
        '
        'lblUdm1a
        '
        resources.ApplyResources(Me.lblUdm1a, "lblUdm1a")
        Me.lblUdm1a.Name = "lblUdm1a"
        '
        'SensGuasto4
        '
        resources.ApplyResources(Me.SensGuasto4, "SensGuasto4")
        Me.SensGuasto4.Name = "SensGuasto4"
        '
        'FuoriScala4
        '
        resources.ApplyResources(Me.FuoriScala4, "FuoriScala4")
        Me.FuoriScala4.Name = "FuoriScala4"
        '
        'lblValoreF4
        '
        Me.lblValoreF4.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreF4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValoreF4, "lblValoreF4")
        Me.lblValoreF4.Name = "lblValoreF4"
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        '
        'SensGuasto3
        '
        resources.ApplyResources(Me.SensGuasto3, "SensGuasto3")
        Me.SensGuasto3.Name = "SensGuasto3"
        '
        'FuoriScala3
        '
        resources.ApplyResources(Me.FuoriScala3, "FuoriScala3")
        Me.FuoriScala3.Name = "FuoriScala3"
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        '
        'SensGuasto2
        '
        resources.ApplyResources(Me.SensGuasto2, "SensGuasto2")
        Me.SensGuasto2.Name = "SensGuasto2"
        '
        'FuoriScala2
        '
        resources.ApplyResources(Me.FuoriScala2, "FuoriScala2")
        Me.FuoriScala2.Name = "FuoriScala2"
        '
        'lblValoreF2
        '
        Me.lblValoreF2.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreF2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValoreF2, "lblValoreF2")
        Me.lblValoreF2.Name = "lblValoreF2"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'SensGuasto1
        '
        resources.ApplyResources(Me.SensGuasto1, "SensGuasto1")
        Me.SensGuasto1.Name = "SensGuasto1"
        '
        'LbErrBurnout
        '
        resources.ApplyResources(Me.LbErrBurnout, "LbErrBurnout")
        Me.LbErrBurnout.Name = "LbErrBurnout"
        '
        'LbErrMeasOutOfRange
        '
        resources.ApplyResources(Me.LbErrMeasOutOfRange, "LbErrMeasOutOfRange")
        Me.LbErrMeasOutOfRange.Name = "LbErrMeasOutOfRange"
        '
        'FuoriScala1
        '
        resources.ApplyResources(Me.FuoriScala1, "FuoriScala1")
        Me.FuoriScala1.Name = "FuoriScala1"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'lblValoreF1
        '
        Me.lblValoreF1.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreF1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValoreF1, "lblValoreF1")
        Me.lblValoreF1.Name = "lblValoreF1"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'btnOfflineTest
        '
        resources.ApplyResources(Me.btnOfflineTest, "btnOfflineTest")
        Me.btnOfflineTest.Name = "btnOfflineTest"
        Me.btnOfflineTest.UseVisualStyleBackColor = True
        '
        'ctlZ4RTD2SI_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnOfflineTest)
        Me.Controls.Add(Me.lblCanale)
        Me.Controls.Add(Me.gbIngressi)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlZ4RTD2SI_Test"
        Me.gbIngressi.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents lblCanale As System.Windows.Forms.Label
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents lblUdm4a As System.Windows.Forms.Label
    Friend WithEvents lblValoreF3 As System.Windows.Forms.Label
    Friend WithEvents lblUdm3a As System.Windows.Forms.Label
    Friend WithEvents lblUdm2a As System.Windows.Forms.Label
    Friend WithEvents lblUdm1a As System.Windows.Forms.Label
    Friend WithEvents SensGuasto4 As ZNET.Controlli.Led
    Friend WithEvents FuoriScala4 As ZNET.Controlli.Led
    Friend WithEvents lblValoreF4 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents SensGuasto3 As ZNET.Controlli.Led
    Friend WithEvents FuoriScala3 As ZNET.Controlli.Led
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents SensGuasto2 As ZNET.Controlli.Led
    Friend WithEvents FuoriScala2 As ZNET.Controlli.Led
    Friend WithEvents lblValoreF2 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents SensGuasto1 As ZNET.Controlli.Led
    Friend WithEvents LbErrBurnout As System.Windows.Forms.Label
    Friend WithEvents LbErrMeasOutOfRange As System.Windows.Forms.Label
    Friend WithEvents FuoriScala1 As ZNET.Controlli.Led
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblValoreF1 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnOfflineTest As System.Windows.Forms.Button
End Class
End Namespace
