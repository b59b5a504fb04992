<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZDIO_Test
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZDIO_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox
        Me.ps = New Landador.Controlli.ProgressSpinning
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.pnl2IO = New System.Windows.Forms.Panel
        Me.LabelEx22 = New Landador.Controlli.LabelEx
        Me.LabelEx24 = New Landador.Controlli.LabelEx
        Me.LabelEx26 = New Landador.Controlli.LabelEx
        Me.pnl2ValvolaPneumatica = New System.Windows.Forms.Panel
        Me.LabelEx31 = New Landador.Controlli.LabelEx
        Me.LabelEx32 = New Landador.Controlli.LabelEx
        Me.LabelEx33 = New Landador.Controlli.LabelEx
        Me.pnl2ValvolaMot = New System.Windows.Forms.Panel
        Me.LabelEx28 = New Landador.Controlli.LabelEx
        Me.LabelEx29 = New Landador.Controlli.LabelEx
        Me.LabelEx30 = New Landador.Controlli.LabelEx
        Me.pnl2Motore = New System.Windows.Forms.Panel
        Me.LabelEx23 = New Landador.Controlli.LabelEx
        Me.LabelEx25 = New Landador.Controlli.LabelEx
        Me.LabelEx27 = New Landador.Controlli.LabelEx
        Me.gbIngressi = New System.Windows.Forms.GroupBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.pnlIO = New System.Windows.Forms.Panel
        Me.lblInput4 = New Landador.Controlli.LabelEx
        Me.lblInput3 = New Landador.Controlli.LabelEx
        Me.lblInput2 = New Landador.Controlli.LabelEx
        Me.lblInput6 = New Landador.Controlli.LabelEx
        Me.lblInput1 = New Landador.Controlli.LabelEx
        Me.lblInput5 = New Landador.Controlli.LabelEx
        Me.pnlValvolaPneumatica = New System.Windows.Forms.Panel
        Me.LabelEx16 = New Landador.Controlli.LabelEx
        Me.LabelEx17 = New Landador.Controlli.LabelEx
        Me.LabelEx18 = New Landador.Controlli.LabelEx
        Me.LabelEx19 = New Landador.Controlli.LabelEx
        Me.LabelEx20 = New Landador.Controlli.LabelEx
        Me.LabelEx21 = New Landador.Controlli.LabelEx
        Me.pnlValvolaMot = New System.Windows.Forms.Panel
        Me.LabelEx10 = New Landador.Controlli.LabelEx
        Me.LabelEx11 = New Landador.Controlli.LabelEx
        Me.LabelEx12 = New Landador.Controlli.LabelEx
        Me.LabelEx13 = New Landador.Controlli.LabelEx
        Me.LabelEx14 = New Landador.Controlli.LabelEx
        Me.LabelEx15 = New Landador.Controlli.LabelEx
        Me.pnlMotore = New System.Windows.Forms.Panel
        Me.LabelEx1 = New Landador.Controlli.LabelEx
        Me.LabelEx5 = New Landador.Controlli.LabelEx
        Me.LabelEx6 = New Landador.Controlli.LabelEx
        Me.LabelEx7 = New Landador.Controlli.LabelEx
        Me.LabelEx8 = New Landador.Controlli.LabelEx
        Me.LabelEx9 = New Landador.Controlli.LabelEx
        Me.gbAllarme = New System.Windows.Forms.GroupBox
        Me.lblRitardoAllarme = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnOfflineTest = New System.Windows.Forms.Button
        Me.LEDAllarmePannello = New ZNET.CheckBoxONOFF
        Me.Uscita2 = New ZNET.CheckBoxONOFF
        Me.Uscita1 = New ZNET.CheckBoxONOFF
        Me.Ingresso5 = New ZNET.CheckBoxONOFF
        Me.Ingresso6 = New ZNET.CheckBoxONOFF
        Me.Ingresso4 = New ZNET.CheckBoxONOFF
        Me.Ingresso3 = New ZNET.CheckBoxONOFF
        Me.Ingresso2 = New ZNET.CheckBoxONOFF
        Me.Ingresso1 = New ZNET.CheckBoxONOFF
        Me.GroupBox4.SuspendLayout()
        Me.pnl2IO.SuspendLayout()
        Me.pnl2ValvolaPneumatica.SuspendLayout()
        Me.pnl2ValvolaMot.SuspendLayout()
        Me.pnl2Motore.SuspendLayout()
        Me.gbIngressi.SuspendLayout()
        Me.pnlIO.SuspendLayout()
        Me.pnlValvolaPneumatica.SuspendLayout()
        Me.pnlValvolaMot.SuspendLayout()
        Me.pnlMotore.SuspendLayout()
        Me.gbAllarme.SuspendLayout()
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
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.LEDAllarmePannello)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Uscita2)
        Me.GroupBox4.Controls.Add(Me.Uscita1)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'pnl2IO
        '
        Me.pnl2IO.Controls.Add(Me.LabelEx22)
        Me.pnl2IO.Controls.Add(Me.LabelEx24)
        Me.pnl2IO.Controls.Add(Me.LabelEx26)
        resources.ApplyResources(Me.pnl2IO, "pnl2IO")
        Me.pnl2IO.Name = "pnl2IO"
        '
        'LabelEx22
        '
        resources.ApplyResources(Me.LabelEx22, "LabelEx22")
        Me.LabelEx22.Name = "LabelEx22"
        '
        'LabelEx24
        '
        resources.ApplyResources(Me.LabelEx24, "LabelEx24")
        Me.LabelEx24.Name = "LabelEx24"
        '
        'LabelEx26
        '
        resources.ApplyResources(Me.LabelEx26, "LabelEx26")
        Me.LabelEx26.Name = "LabelEx26"
        '
        'pnl2ValvolaPneumatica
        '
        Me.pnl2ValvolaPneumatica.Controls.Add(Me.LabelEx31)
        Me.pnl2ValvolaPneumatica.Controls.Add(Me.LabelEx32)
        Me.pnl2ValvolaPneumatica.Controls.Add(Me.LabelEx33)
        resources.ApplyResources(Me.pnl2ValvolaPneumatica, "pnl2ValvolaPneumatica")
        Me.pnl2ValvolaPneumatica.Name = "pnl2ValvolaPneumatica"
        '
        'LabelEx31
        '
        resources.ApplyResources(Me.LabelEx31, "LabelEx31")
        Me.LabelEx31.Name = "LabelEx31"
        '
        'LabelEx32
        '
        resources.ApplyResources(Me.LabelEx32, "LabelEx32")
        Me.LabelEx32.Name = "LabelEx32"
        '
        'LabelEx33
        '
        resources.ApplyResources(Me.LabelEx33, "LabelEx33")
        Me.LabelEx33.Name = "LabelEx33"
        '
        'pnl2ValvolaMot
        '
        Me.pnl2ValvolaMot.Controls.Add(Me.LabelEx28)
        Me.pnl2ValvolaMot.Controls.Add(Me.LabelEx29)
        Me.pnl2ValvolaMot.Controls.Add(Me.LabelEx30)
        resources.ApplyResources(Me.pnl2ValvolaMot, "pnl2ValvolaMot")
        Me.pnl2ValvolaMot.Name = "pnl2ValvolaMot"
        '
        'LabelEx28
        '
        resources.ApplyResources(Me.LabelEx28, "LabelEx28")
        Me.LabelEx28.Name = "LabelEx28"
        '
        'LabelEx29
        '
        resources.ApplyResources(Me.LabelEx29, "LabelEx29")
        Me.LabelEx29.Name = "LabelEx29"
        '
        'LabelEx30
        '
        resources.ApplyResources(Me.LabelEx30, "LabelEx30")
        Me.LabelEx30.Name = "LabelEx30"
        '
        'pnl2Motore
        '
        Me.pnl2Motore.Controls.Add(Me.LabelEx23)
        Me.pnl2Motore.Controls.Add(Me.LabelEx25)
        Me.pnl2Motore.Controls.Add(Me.LabelEx27)
        resources.ApplyResources(Me.pnl2Motore, "pnl2Motore")
        Me.pnl2Motore.Name = "pnl2Motore"
        '
        'LabelEx23
        '
        resources.ApplyResources(Me.LabelEx23, "LabelEx23")
        Me.LabelEx23.Name = "LabelEx23"
        '
        'LabelEx25
        '
        resources.ApplyResources(Me.LabelEx25, "LabelEx25")
        Me.LabelEx25.Name = "LabelEx25"
        '
        'LabelEx27
        '
        resources.ApplyResources(Me.LabelEx27, "LabelEx27")
        Me.LabelEx27.Name = "LabelEx27"
        '
        'gbIngressi
        '
        Me.gbIngressi.Controls.Add(Me.Ingresso5)
        Me.gbIngressi.Controls.Add(Me.Ingresso6)
        Me.gbIngressi.Controls.Add(Me.Ingresso4)
        Me.gbIngressi.Controls.Add(Me.Ingresso3)
        Me.gbIngressi.Controls.Add(Me.Ingresso2)
        Me.gbIngressi.Controls.Add(Me.Ingresso1)
        Me.gbIngressi.Controls.Add(Me.Label26)
        resources.ApplyResources(Me.gbIngressi, "gbIngressi")
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'pnlIO
        '
        Me.pnlIO.Controls.Add(Me.lblInput4)
        Me.pnlIO.Controls.Add(Me.lblInput3)
        Me.pnlIO.Controls.Add(Me.lblInput2)
        Me.pnlIO.Controls.Add(Me.lblInput6)
        Me.pnlIO.Controls.Add(Me.lblInput1)
        Me.pnlIO.Controls.Add(Me.lblInput5)
        resources.ApplyResources(Me.pnlIO, "pnlIO")
        Me.pnlIO.Name = "pnlIO"
        '
        'lblInput4
        '
        resources.ApplyResources(Me.lblInput4, "lblInput4")
        Me.lblInput4.Name = "lblInput4"
        '
        'lblInput3
        '
        resources.ApplyResources(Me.lblInput3, "lblInput3")
        Me.lblInput3.Name = "lblInput3"
        '
        'lblInput2
        '
        resources.ApplyResources(Me.lblInput2, "lblInput2")
        Me.lblInput2.Name = "lblInput2"
        '
        'lblInput6
        '
        resources.ApplyResources(Me.lblInput6, "lblInput6")
        Me.lblInput6.Name = "lblInput6"
        '
        'lblInput1
        '
        resources.ApplyResources(Me.lblInput1, "lblInput1")
        Me.lblInput1.Name = "lblInput1"
        '
        'lblInput5
        '
        resources.ApplyResources(Me.lblInput5, "lblInput5")
        Me.lblInput5.Name = "lblInput5"
        '
        'pnlValvolaPneumatica
        '
        Me.pnlValvolaPneumatica.Controls.Add(Me.LabelEx16)
        Me.pnlValvolaPneumatica.Controls.Add(Me.LabelEx17)
        Me.pnlValvolaPneumatica.Controls.Add(Me.LabelEx18)
        Me.pnlValvolaPneumatica.Controls.Add(Me.LabelEx19)
        Me.pnlValvolaPneumatica.Controls.Add(Me.LabelEx20)
        Me.pnlValvolaPneumatica.Controls.Add(Me.LabelEx21)
        resources.ApplyResources(Me.pnlValvolaPneumatica, "pnlValvolaPneumatica")
        Me.pnlValvolaPneumatica.Name = "pnlValvolaPneumatica"
        '
        'LabelEx16
        '
        resources.ApplyResources(Me.LabelEx16, "LabelEx16")
        Me.LabelEx16.Name = "LabelEx16"
        '
        'LabelEx17
        '
        resources.ApplyResources(Me.LabelEx17, "LabelEx17")
        Me.LabelEx17.Name = "LabelEx17"
        '
        'LabelEx18
        '
        resources.ApplyResources(Me.LabelEx18, "LabelEx18")
        Me.LabelEx18.Name = "LabelEx18"
        '
        'LabelEx19
        '
        resources.ApplyResources(Me.LabelEx19, "LabelEx19")
        Me.LabelEx19.Name = "LabelEx19"
        '
        'LabelEx20
        '
        resources.ApplyResources(Me.LabelEx20, "LabelEx20")
        Me.LabelEx20.Name = "LabelEx20"
        '
        'LabelEx21
        '
        resources.ApplyResources(Me.LabelEx21, "LabelEx21")
        Me.LabelEx21.Name = "LabelEx21"
        '
        'pnlValvolaMot
        '
        Me.pnlValvolaMot.Controls.Add(Me.LabelEx10)
        Me.pnlValvolaMot.Controls.Add(Me.LabelEx11)
        Me.pnlValvolaMot.Controls.Add(Me.LabelEx12)
        Me.pnlValvolaMot.Controls.Add(Me.LabelEx13)
        Me.pnlValvolaMot.Controls.Add(Me.LabelEx14)
        Me.pnlValvolaMot.Controls.Add(Me.LabelEx15)
        resources.ApplyResources(Me.pnlValvolaMot, "pnlValvolaMot")
        Me.pnlValvolaMot.Name = "pnlValvolaMot"
        '
        'LabelEx10
        '
        resources.ApplyResources(Me.LabelEx10, "LabelEx10")
        Me.LabelEx10.Name = "LabelEx10"
        '
        'LabelEx11
        '
        resources.ApplyResources(Me.LabelEx11, "LabelEx11")
        Me.LabelEx11.Name = "LabelEx11"
        '
        'LabelEx12
        '
        resources.ApplyResources(Me.LabelEx12, "LabelEx12")
        Me.LabelEx12.Name = "LabelEx12"
        '
        'LabelEx13
        '
        resources.ApplyResources(Me.LabelEx13, "LabelEx13")
        Me.LabelEx13.Name = "LabelEx13"
        '
        'LabelEx14
        '
        resources.ApplyResources(Me.LabelEx14, "LabelEx14")
        Me.LabelEx14.Name = "LabelEx14"
        '
        'LabelEx15
        '
        resources.ApplyResources(Me.LabelEx15, "LabelEx15")
        Me.LabelEx15.Name = "LabelEx15"
        '
        'pnlMotore
        '
        Me.pnlMotore.Controls.Add(Me.LabelEx1)
        Me.pnlMotore.Controls.Add(Me.LabelEx5)
        Me.pnlMotore.Controls.Add(Me.LabelEx6)
        Me.pnlMotore.Controls.Add(Me.LabelEx7)
        Me.pnlMotore.Controls.Add(Me.LabelEx8)
        Me.pnlMotore.Controls.Add(Me.LabelEx9)
        resources.ApplyResources(Me.pnlMotore, "pnlMotore")
        Me.pnlMotore.Name = "pnlMotore"
        '
        'LabelEx1
        '
        resources.ApplyResources(Me.LabelEx1, "LabelEx1")
        Me.LabelEx1.Name = "LabelEx1"
        '
        'LabelEx5
        '
        resources.ApplyResources(Me.LabelEx5, "LabelEx5")
        Me.LabelEx5.Name = "LabelEx5"
        '
        'LabelEx6
        '
        resources.ApplyResources(Me.LabelEx6, "LabelEx6")
        Me.LabelEx6.Name = "LabelEx6"
        '
        'LabelEx7
        '
        resources.ApplyResources(Me.LabelEx7, "LabelEx7")
        Me.LabelEx7.Name = "LabelEx7"
        '
        'LabelEx8
        '
        resources.ApplyResources(Me.LabelEx8, "LabelEx8")
        Me.LabelEx8.Name = "LabelEx8"
        '
        'LabelEx9
        '
        resources.ApplyResources(Me.LabelEx9, "LabelEx9")
        Me.LabelEx9.Name = "LabelEx9"
        '
        'gbAllarme
        '
        Me.gbAllarme.Controls.Add(Me.lblRitardoAllarme)
        Me.gbAllarme.Controls.Add(Me.Label6)
        resources.ApplyResources(Me.gbAllarme, "gbAllarme")
        Me.gbAllarme.Name = "gbAllarme"
        Me.gbAllarme.TabStop = False
        '
        'lblRitardoAllarme
        '
        Me.lblRitardoAllarme.BackColor = System.Drawing.SystemColors.Window
        Me.lblRitardoAllarme.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblRitardoAllarme, "lblRitardoAllarme")
        Me.lblRitardoAllarme.Name = "lblRitardoAllarme"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'btnOfflineTest
        '
        resources.ApplyResources(Me.btnOfflineTest, "btnOfflineTest")
        Me.btnOfflineTest.Name = "btnOfflineTest"
        Me.btnOfflineTest.UseVisualStyleBackColor = True
        '
        'LEDAllarmePannello
        '
        resources.ApplyResources(Me.LEDAllarmePannello, "LEDAllarmePannello")
        Me.LEDAllarmePannello.BackColor = System.Drawing.Color.Silver
        Me.LEDAllarmePannello.Name = "LEDAllarmePannello"
        Me.LEDAllarmePannello.UseVisualStyleBackColor = False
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
        'Ingresso5
        '
        resources.ApplyResources(Me.Ingresso5, "Ingresso5")
        Me.Ingresso5.BackColor = System.Drawing.Color.Silver
        Me.Ingresso5.Name = "Ingresso5"
        Me.Ingresso5.UseVisualStyleBackColor = False
        '
        'Ingresso6
        '
        resources.ApplyResources(Me.Ingresso6, "Ingresso6")
        Me.Ingresso6.BackColor = System.Drawing.Color.Silver
        Me.Ingresso6.Name = "Ingresso6"
        Me.Ingresso6.UseVisualStyleBackColor = False
        '
        'Ingresso4
        '
        resources.ApplyResources(Me.Ingresso4, "Ingresso4")
        Me.Ingresso4.BackColor = System.Drawing.Color.Silver
        Me.Ingresso4.Name = "Ingresso4"
        Me.Ingresso4.UseVisualStyleBackColor = False
        '
        'Ingresso3
        '
        resources.ApplyResources(Me.Ingresso3, "Ingresso3")
        Me.Ingresso3.BackColor = System.Drawing.Color.Silver
        Me.Ingresso3.Name = "Ingresso3"
        Me.Ingresso3.UseVisualStyleBackColor = False
        '
        'Ingresso2
        '
        resources.ApplyResources(Me.Ingresso2, "Ingresso2")
        Me.Ingresso2.BackColor = System.Drawing.Color.Silver
        Me.Ingresso2.Name = "Ingresso2"
        Me.Ingresso2.UseVisualStyleBackColor = False
        '
        'Ingresso1
        '
        resources.ApplyResources(Me.Ingresso1, "Ingresso1")
        Me.Ingresso1.BackColor = System.Drawing.Color.Silver
        Me.Ingresso1.Name = "Ingresso1"
        Me.Ingresso1.UseVisualStyleBackColor = False
        '
        'ctlZDIO_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnOfflineTest)
        Me.Controls.Add(Me.pnl2IO)
        Me.Controls.Add(Me.pnlValvolaMot)
        Me.Controls.Add(Me.pnlValvolaPneumatica)
        Me.Controls.Add(Me.pnlMotore)
        Me.Controls.Add(Me.pnl2ValvolaPneumatica)
        Me.Controls.Add(Me.pnl2ValvolaMot)
        Me.Controls.Add(Me.pnl2Motore)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.pnlIO)
        Me.Controls.Add(Me.gbIngressi)
        Me.Controls.Add(Me.gbAllarme)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlZDIO_Test"
        Me.GroupBox4.ResumeLayout(False)
        Me.pnl2IO.ResumeLayout(False)
        Me.pnl2ValvolaPneumatica.ResumeLayout(False)
        Me.pnl2ValvolaMot.ResumeLayout(False)
        Me.pnl2Motore.ResumeLayout(False)
        Me.gbIngressi.ResumeLayout(False)
        Me.pnlIO.ResumeLayout(False)
        Me.pnlValvolaPneumatica.ResumeLayout(False)
        Me.pnlValvolaMot.ResumeLayout(False)
        Me.pnlMotore.ResumeLayout(False)
        Me.gbAllarme.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents LEDAllarmePannello As ZNET.CheckBoxONOFF
    Friend WithEvents pnl2ValvolaPneumatica As System.Windows.Forms.Panel
    Friend WithEvents LabelEx31 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx32 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx33 As Landador.Controlli.LabelEx
    Friend WithEvents pnl2ValvolaMot As System.Windows.Forms.Panel
    Friend WithEvents LabelEx28 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx29 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx30 As Landador.Controlli.LabelEx
    Friend WithEvents pnl2Motore As System.Windows.Forms.Panel
    Friend WithEvents LabelEx23 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx25 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx27 As Landador.Controlli.LabelEx
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Uscita2 As ZNET.CheckBoxONOFF
    Friend WithEvents Uscita1 As ZNET.CheckBoxONOFF
    Friend WithEvents pnl2IO As System.Windows.Forms.Panel
    Friend WithEvents LabelEx22 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx24 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx26 As Landador.Controlli.LabelEx
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents Ingresso5 As ZNET.CheckBoxONOFF
    Friend WithEvents Ingresso6 As ZNET.CheckBoxONOFF
    Friend WithEvents Ingresso4 As ZNET.CheckBoxONOFF
    Friend WithEvents Ingresso3 As ZNET.CheckBoxONOFF
    Friend WithEvents Ingresso2 As ZNET.CheckBoxONOFF
    Friend WithEvents Ingresso1 As ZNET.CheckBoxONOFF
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents pnlIO As System.Windows.Forms.Panel
    Friend WithEvents lblInput4 As Landador.Controlli.LabelEx
    Friend WithEvents lblInput3 As Landador.Controlli.LabelEx
    Friend WithEvents lblInput2 As Landador.Controlli.LabelEx
    Friend WithEvents lblInput6 As Landador.Controlli.LabelEx
    Friend WithEvents lblInput1 As Landador.Controlli.LabelEx
    Friend WithEvents lblInput5 As Landador.Controlli.LabelEx
    Friend WithEvents pnlValvolaPneumatica As System.Windows.Forms.Panel
    Friend WithEvents LabelEx16 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx17 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx18 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx19 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx20 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx21 As Landador.Controlli.LabelEx
    Friend WithEvents pnlValvolaMot As System.Windows.Forms.Panel
    Friend WithEvents LabelEx10 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx11 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx12 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx13 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx14 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx15 As Landador.Controlli.LabelEx
    Friend WithEvents pnlMotore As System.Windows.Forms.Panel
    Friend WithEvents LabelEx1 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx5 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx6 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx7 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx8 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx9 As Landador.Controlli.LabelEx
    Friend WithEvents gbAllarme As System.Windows.Forms.GroupBox
    Friend WithEvents lblRitardoAllarme As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnOfflineTest As System.Windows.Forms.Button
End Class
