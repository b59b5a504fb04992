Imports ZNET.Controlli
Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ10DOUT_Test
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ10DOUT_Test))
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lblTensione = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.ledSottosoglia = New Led()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ledErrore = New Led()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ledSovratemperatura = New Led()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ledCortocircuito = New Led()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Uscita10 = New Global.ZNET.Controlli.CheckBoxONOFF()
        Me.Uscita9 = New Global.ZNET.Controlli.CheckBoxONOFF()
        Me.Uscita8 = New Global.ZNET.Controlli.CheckBoxONOFF()
        Me.Uscita7 = New Global.ZNET.Controlli.CheckBoxONOFF()
        Me.Uscita6 = New Global.ZNET.Controlli.CheckBoxONOFF()
        Me.Uscita5 = New Global.ZNET.Controlli.CheckBoxONOFF()
        Me.Uscita4 = New Global.ZNET.Controlli.CheckBoxONOFF()
        Me.Uscita3 = New Global.ZNET.Controlli.CheckBoxONOFF()
        Me.Uscita2 = New Global.ZNET.Controlli.CheckBoxONOFF()
        Me.Uscita1 = New Global.ZNET.Controlli.CheckBoxONOFF()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Led7 = New Led()
        Me.Led8 = New Led()
        Me.Led1 = New Led()
        Me.Led2 = New Led()
        Me.Led3 = New Led()
        Me.Led4 = New Led()
        Me.LedCanale4 = New Led()
        Me.LedCanale3 = New Led()
        Me.LedCanale2 = New Led()
        Me.Diag1 = New Led()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Led25 = New Led()
        Me.Led26 = New Led()
        Me.Led27 = New Led()
        Me.Led28 = New Led()
        Me.Led29 = New Led()
        Me.Led30 = New Led()
        Me.Led31 = New Led()
        Me.Led32 = New Led()
        Me.Led33 = New Led()
        Me.Hot1 = New Led()
        Me.Led16 = New Led()
        Me.Led17 = New Led()
        Me.Led18 = New Led()
        Me.Led19 = New Led()
        Me.Led20 = New Led()
        Me.Led21 = New Led()
        Me.Led22 = New Led()
        Me.Led23 = New Led()
        Me.Led24 = New Led()
        Me.Shorted1 = New Led()
        Me.chkAggiorna = New System.Windows.Forms.CheckBox()
        Me.ps = New Landador.Controlli.ProgressSpinning()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lblTensione)
        Me.GroupBox5.Controls.Add(Me.Label51)
        Me.GroupBox5.Controls.Add(Me.ledSottosoglia)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.ledErrore)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.ledSovratemperatura)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.ledCortocircuito)
        Me.GroupBox5.Controls.Add(Me.Label3)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'lblTensione
        '
        Me.lblTensione.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblTensione, "lblTensione")
        Me.lblTensione.Name = "lblTensione"
        '
        'Label51
        '
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.Name = "Label51"
        '
        'ledSottosoglia
        '
        resources.ApplyResources(Me.ledSottosoglia, "ledSottosoglia")
        Me.ledSottosoglia.Name = "ledSottosoglia"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'ledErrore
        '
        resources.ApplyResources(Me.ledErrore, "ledErrore")
        Me.ledErrore.Name = "ledErrore"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'ledSovratemperatura
        '
        resources.ApplyResources(Me.ledSovratemperatura, "ledSovratemperatura")
        Me.ledSovratemperatura.Name = "ledSovratemperatura"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'ledCortocircuito
        '
        resources.ApplyResources(Me.ledCortocircuito, "ledCortocircuito")
        Me.ledCortocircuito.Name = "ledCortocircuito"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.Uscita10)
        Me.GroupBox2.Controls.Add(Me.Uscita9)
        Me.GroupBox2.Controls.Add(Me.Uscita8)
        Me.GroupBox2.Controls.Add(Me.Uscita7)
        Me.GroupBox2.Controls.Add(Me.Uscita6)
        Me.GroupBox2.Controls.Add(Me.Uscita5)
        Me.GroupBox2.Controls.Add(Me.Uscita4)
        Me.GroupBox2.Controls.Add(Me.Uscita3)
        Me.GroupBox2.Controls.Add(Me.Uscita2)
        Me.GroupBox2.Controls.Add(Me.Uscita1)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.Name = "Label38"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        '
        'Uscita10
        '
        resources.ApplyResources(Me.Uscita10, "Uscita10")
        Me.Uscita10.BackColor = System.Drawing.Color.Silver
        Me.Uscita10.Name = "Uscita10"
        Me.Uscita10.UseVisualStyleBackColor = False
        '
        'Uscita9
        '
        resources.ApplyResources(Me.Uscita9, "Uscita9")
        Me.Uscita9.BackColor = System.Drawing.Color.Silver
        Me.Uscita9.Name = "Uscita9"
        Me.Uscita9.UseVisualStyleBackColor = False
        '
        'Uscita8
        '
        resources.ApplyResources(Me.Uscita8, "Uscita8")
        Me.Uscita8.BackColor = System.Drawing.Color.Silver
        Me.Uscita8.Name = "Uscita8"
        Me.Uscita8.UseVisualStyleBackColor = False
        '
        'Uscita7
        '
        resources.ApplyResources(Me.Uscita7, "Uscita7")
        Me.Uscita7.BackColor = System.Drawing.Color.Silver
        Me.Uscita7.Name = "Uscita7"
        Me.Uscita7.UseVisualStyleBackColor = False
        '
        'Uscita6
        '
        resources.ApplyResources(Me.Uscita6, "Uscita6")
        Me.Uscita6.BackColor = System.Drawing.Color.Silver
        Me.Uscita6.Name = "Uscita6"
        Me.Uscita6.UseVisualStyleBackColor = False
        '
        'Uscita5
        '
        resources.ApplyResources(Me.Uscita5, "Uscita5")
        Me.Uscita5.BackColor = System.Drawing.Color.Silver
        Me.Uscita5.Name = "Uscita5"
        Me.Uscita5.UseVisualStyleBackColor = False
        '
        'Uscita4
        '
        resources.ApplyResources(Me.Uscita4, "Uscita4")
        Me.Uscita4.BackColor = System.Drawing.Color.Silver
        Me.Uscita4.Name = "Uscita4"
        Me.Uscita4.UseVisualStyleBackColor = False
        '
        'Uscita3
        '
        resources.ApplyResources(Me.Uscita3, "Uscita3")
        Me.Uscita3.BackColor = System.Drawing.Color.Silver
        Me.Uscita3.Name = "Uscita3"
        Me.Uscita3.UseVisualStyleBackColor = False
        '
        'Uscita2
        '
        resources.ApplyResources(Me.Uscita2, "Uscita2")
        Me.Uscita2.BackColor = System.Drawing.Color.Silver
        Me.Uscita2.Name = "Uscita2"
        Me.Uscita2.UseVisualStyleBackColor = False
        '
        'Uscita1
        '
        resources.ApplyResources(Me.Uscita1, "Uscita1")
        Me.Uscita1.BackColor = System.Drawing.Color.Silver
        Me.Uscita1.Name = "Uscita1"
        Me.Uscita1.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label39)
        Me.GroupBox3.Controls.Add(Me.Label40)
        Me.GroupBox3.Controls.Add(Me.Label41)
        Me.GroupBox3.Controls.Add(Me.Label42)
        Me.GroupBox3.Controls.Add(Me.Label43)
        Me.GroupBox3.Controls.Add(Me.Label44)
        Me.GroupBox3.Controls.Add(Me.Label45)
        Me.GroupBox3.Controls.Add(Me.Label46)
        Me.GroupBox3.Controls.Add(Me.Label47)
        Me.GroupBox3.Controls.Add(Me.Label48)
        Me.GroupBox3.Controls.Add(Me.Led7)
        Me.GroupBox3.Controls.Add(Me.Led8)
        Me.GroupBox3.Controls.Add(Me.Led1)
        Me.GroupBox3.Controls.Add(Me.Led2)
        Me.GroupBox3.Controls.Add(Me.Led3)
        Me.GroupBox3.Controls.Add(Me.Led4)
        Me.GroupBox3.Controls.Add(Me.LedCanale4)
        Me.GroupBox3.Controls.Add(Me.LedCanale3)
        Me.GroupBox3.Controls.Add(Me.LedCanale2)
        Me.GroupBox3.Controls.Add(Me.Diag1)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Led25)
        Me.GroupBox3.Controls.Add(Me.Led26)
        Me.GroupBox3.Controls.Add(Me.Led27)
        Me.GroupBox3.Controls.Add(Me.Led28)
        Me.GroupBox3.Controls.Add(Me.Led29)
        Me.GroupBox3.Controls.Add(Me.Led30)
        Me.GroupBox3.Controls.Add(Me.Led31)
        Me.GroupBox3.Controls.Add(Me.Led32)
        Me.GroupBox3.Controls.Add(Me.Led33)
        Me.GroupBox3.Controls.Add(Me.Hot1)
        Me.GroupBox3.Controls.Add(Me.Led16)
        Me.GroupBox3.Controls.Add(Me.Led17)
        Me.GroupBox3.Controls.Add(Me.Led18)
        Me.GroupBox3.Controls.Add(Me.Led19)
        Me.GroupBox3.Controls.Add(Me.Led20)
        Me.GroupBox3.Controls.Add(Me.Led21)
        Me.GroupBox3.Controls.Add(Me.Led22)
        Me.GroupBox3.Controls.Add(Me.Led23)
        Me.GroupBox3.Controls.Add(Me.Led24)
        Me.GroupBox3.Controls.Add(Me.Shorted1)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.Name = "Label39"
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.Name = "Label40"
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Name = "Label45"
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        '
        'Label47
        '
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.Name = "Label47"
        '
        'Label48
        '
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Name = "Label48"
        '
        'Led7
        '
        resources.ApplyResources(Me.Led7, "Led7")
        Me.Led7.Name = "Led7"
        '
        'Led8
        '
        resources.ApplyResources(Me.Led8, "Led8")
        Me.Led8.Name = "Led8"
        '
        'Led1
        '
        resources.ApplyResources(Me.Led1, "Led1")
        Me.Led1.Name = "Led1"
        '
        'Led2
        '
        resources.ApplyResources(Me.Led2, "Led2")
        Me.Led2.Name = "Led2"
        '
        'Led3
        '
        resources.ApplyResources(Me.Led3, "Led3")
        Me.Led3.Name = "Led3"
        '
        'Led4
        '
        resources.ApplyResources(Me.Led4, "Led4")
        Me.Led4.Name = "Led4"
        '
        'LedCanale4
        '
        resources.ApplyResources(Me.LedCanale4, "LedCanale4")
        Me.LedCanale4.Name = "LedCanale4"
        '
        'LedCanale3
        '
        resources.ApplyResources(Me.LedCanale3, "LedCanale3")
        Me.LedCanale3.Name = "LedCanale3"
        '
        'LedCanale2
        '
        resources.ApplyResources(Me.LedCanale2, "LedCanale2")
        Me.LedCanale2.Name = "LedCanale2"
        '
        'Diag1
        '
        resources.ApplyResources(Me.Diag1, "Diag1")
        Me.Diag1.Name = "Diag1"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'Led25
        '
        resources.ApplyResources(Me.Led25, "Led25")
        Me.Led25.Name = "Led25"
        '
        'Led26
        '
        resources.ApplyResources(Me.Led26, "Led26")
        Me.Led26.Name = "Led26"
        '
        'Led27
        '
        resources.ApplyResources(Me.Led27, "Led27")
        Me.Led27.Name = "Led27"
        '
        'Led28
        '
        resources.ApplyResources(Me.Led28, "Led28")
        Me.Led28.Name = "Led28"
        '
        'Led29
        '
        resources.ApplyResources(Me.Led29, "Led29")
        Me.Led29.Name = "Led29"
        '
        'Led30
        '
        resources.ApplyResources(Me.Led30, "Led30")
        Me.Led30.Name = "Led30"
        '
        'Led31
        '
        resources.ApplyResources(Me.Led31, "Led31")
        Me.Led31.Name = "Led31"
        '
        'Led32
        '
        resources.ApplyResources(Me.Led32, "Led32")
        Me.Led32.Name = "Led32"
        '
        'Led33
        '
        resources.ApplyResources(Me.Led33, "Led33")
        Me.Led33.Name = "Led33"
        '
        'Hot1
        '
        resources.ApplyResources(Me.Hot1, "Hot1")
        Me.Hot1.Name = "Hot1"
        '
        'Led16
        '
        resources.ApplyResources(Me.Led16, "Led16")
        Me.Led16.Name = "Led16"
        '
        'Led17
        '
        resources.ApplyResources(Me.Led17, "Led17")
        Me.Led17.Name = "Led17"
        '
        'Led18
        '
        resources.ApplyResources(Me.Led18, "Led18")
        Me.Led18.Name = "Led18"
        '
        'Led19
        '
        resources.ApplyResources(Me.Led19, "Led19")
        Me.Led19.Name = "Led19"
        '
        'Led20
        '
        resources.ApplyResources(Me.Led20, "Led20")
        Me.Led20.Name = "Led20"
        '
        'Led21
        '
        resources.ApplyResources(Me.Led21, "Led21")
        Me.Led21.Name = "Led21"
        '
        'Led22
        '
        resources.ApplyResources(Me.Led22, "Led22")
        Me.Led22.Name = "Led22"
        '
        'Led23
        '
        resources.ApplyResources(Me.Led23, "Led23")
        Me.Led23.Name = "Led23"
        '
        'Led24
        '
        resources.ApplyResources(Me.Led24, "Led24")
        Me.Led24.Name = "Led24"
        '
        'Shorted1
        '
        resources.ApplyResources(Me.Shorted1, "Shorted1")
        Me.Shorted1.Name = "Shorted1"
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
        'ctlZ10DOUT_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Name = "ctlZ10DOUT_Test"
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTensione As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents ledSottosoglia As Led
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ledErrore As Led
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ledSovratemperatura As Led
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ledCortocircuito As Led
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Uscita10 As Global.ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Uscita9 As Global.ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Uscita8 As Global.ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Uscita7 As Global.ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Uscita6 As Global.ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Uscita5 As Global.ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Uscita4 As Global.ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Uscita3 As Global.ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Uscita2 As Global.ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Uscita1 As Global.ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Led7 As Led
    Friend WithEvents Led8 As Led
    Friend WithEvents Led1 As Led
    Friend WithEvents Led2 As Led
    Friend WithEvents Led3 As Led
    Friend WithEvents Led4 As Led
    Friend WithEvents LedCanale4 As Led
    Friend WithEvents LedCanale3 As Led
    Friend WithEvents LedCanale2 As Led
    Friend WithEvents Diag1 As Led
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Led25 As Led
    Friend WithEvents Led26 As Led
    Friend WithEvents Led27 As Led
    Friend WithEvents Led28 As Led
    Friend WithEvents Led29 As Led
    Friend WithEvents Led30 As Led
    Friend WithEvents Led31 As Led
    Friend WithEvents Led32 As Led
    Friend WithEvents Led33 As Led
    Friend WithEvents Hot1 As Led
    Friend WithEvents Led16 As Led
    Friend WithEvents Led17 As Led
    Friend WithEvents Led18 As Led
    Friend WithEvents Led19 As Led
    Friend WithEvents Led20 As Led
    Friend WithEvents Led21 As Led
    Friend WithEvents Led22 As Led
    Friend WithEvents Led23 As Led
    Friend WithEvents Led24 As Led
    Friend WithEvents Shorted1 As Led
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning

End Class
End Namespace
