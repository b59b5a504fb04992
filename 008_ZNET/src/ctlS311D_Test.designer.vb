Imports ZNET.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlS311D_Test
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlS311D_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox
        Me.ps = New Landador.Controlli.ProgressSpinning
        Me.gbIngressi = New System.Windows.Forms.GroupBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.lblMisFreq = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.lblValoreTot = New System.Windows.Forms.Label
        Me.ledAllarme1 = New ZNET.Controlli.Led
        Me.Label24 = New System.Windows.Forms.Label
        Me.ledAllarme2 = New ZNET.Controlli.Led
        Me.Label25 = New System.Windows.Forms.Label
        Me.ledFuoriRangeAlto = New ZNET.Controlli.Led
        Me.Label22 = New System.Windows.Forms.Label
        Me.ledFreqTooHigh = New ZNET.Controlli.Led
        Me.Label5 = New System.Windows.Forms.Label
        Me.ledErroreEEPROM = New ZNET.Controlli.Led
        Me.Label4 = New System.Windows.Forms.Label
        Me.ledPredittoreAttivato = New ZNET.Controlli.Led
        Me.Label14 = New System.Windows.Forms.Label
        Me.ledAvariaTotalizzatore = New ZNET.Controlli.Led
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblValoreDisplay = New System.Windows.Forms.Label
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
        Me.gbIngressi.Controls.Add(Me.Label42)
        Me.gbIngressi.Controls.Add(Me.Label60)
        Me.gbIngressi.Controls.Add(Me.lblMisFreq)
        Me.gbIngressi.Controls.Add(Me.Label58)
        Me.gbIngressi.Controls.Add(Me.lblValoreTot)
        Me.gbIngressi.Controls.Add(Me.ledAllarme1)
        Me.gbIngressi.Controls.Add(Me.Label24)
        Me.gbIngressi.Controls.Add(Me.ledAllarme2)
        Me.gbIngressi.Controls.Add(Me.Label25)
        Me.gbIngressi.Controls.Add(Me.ledFuoriRangeAlto)
        Me.gbIngressi.Controls.Add(Me.Label22)
        Me.gbIngressi.Controls.Add(Me.ledFreqTooHigh)
        Me.gbIngressi.Controls.Add(Me.Label5)
        Me.gbIngressi.Controls.Add(Me.ledErroreEEPROM)
        Me.gbIngressi.Controls.Add(Me.Label4)
        Me.gbIngressi.Controls.Add(Me.ledPredittoreAttivato)
        Me.gbIngressi.Controls.Add(Me.Label14)
        Me.gbIngressi.Controls.Add(Me.ledAvariaTotalizzatore)
        Me.gbIngressi.Controls.Add(Me.Label2)
        Me.gbIngressi.Controls.Add(Me.Label1)
        Me.gbIngressi.Controls.Add(Me.lblValoreDisplay)
        resources.ApplyResources(Me.gbIngressi, "gbIngressi")
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        '
        'Label60
        '
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.Name = "Label60"
        '
        'lblMisFreq
        '
        Me.lblMisFreq.BackColor = System.Drawing.SystemColors.Window
        Me.lblMisFreq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblMisFreq, "lblMisFreq")
        Me.lblMisFreq.Name = "lblMisFreq"
        '
        'Label58
        '
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.Name = "Label58"
        '
        'lblValoreTot
        '
        Me.lblValoreTot.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValoreTot, "lblValoreTot")
        Me.lblValoreTot.Name = "lblValoreTot"
        '
        'ledAllarme1
        '
        Me.ledAllarme1.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledAllarme1, "ledAllarme1")
        Me.ledAllarme1.Name = "ledAllarme1"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'ledAllarme2
        '
        Me.ledAllarme2.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledAllarme2, "ledAllarme2")
        Me.ledAllarme2.Name = "ledAllarme2"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'ledFuoriRangeAlto
        '
        Me.ledFuoriRangeAlto.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledFuoriRangeAlto, "ledFuoriRangeAlto")
        Me.ledFuoriRangeAlto.Name = "ledFuoriRangeAlto"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'ledFreqTooHigh
        '
        Me.ledFreqTooHigh.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledFreqTooHigh, "ledFreqTooHigh")
        Me.ledFreqTooHigh.Name = "ledFreqTooHigh"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'ledErroreEEPROM
        '
        Me.ledErroreEEPROM.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledErroreEEPROM, "ledErroreEEPROM")
        Me.ledErroreEEPROM.Name = "ledErroreEEPROM"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'ledPredittoreAttivato
        '
        Me.ledPredittoreAttivato.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledPredittoreAttivato, "ledPredittoreAttivato")
        Me.ledPredittoreAttivato.Name = "ledPredittoreAttivato"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'ledAvariaTotalizzatore
        '
        Me.ledAvariaTotalizzatore.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledAvariaTotalizzatore, "ledAvariaTotalizzatore")
        Me.ledAvariaTotalizzatore.Name = "ledAvariaTotalizzatore"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'lblValoreDisplay
        '
        Me.lblValoreDisplay.BackColor = System.Drawing.SystemColors.Window
        Me.lblValoreDisplay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValoreDisplay, "lblValoreDisplay")
        Me.lblValoreDisplay.Name = "lblValoreDisplay"
        '
        'ctlS311D_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbIngressi)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlS311D_Test"
        Me.gbIngressi.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents lblMisFreq As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents lblValoreTot As System.Windows.Forms.Label
    Friend WithEvents ledAllarme1 As Led
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ledAllarme2 As Led
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ledFuoriRangeAlto As Led
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ledFreqTooHigh As Led
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ledErroreEEPROM As Led
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ledPredittoreAttivato As Led
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ledAvariaTotalizzatore As Led
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblValoreDisplay As System.Windows.Forms.Label

End Class
