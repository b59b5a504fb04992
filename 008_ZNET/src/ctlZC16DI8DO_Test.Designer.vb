<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZC16DI8DO_Test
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
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZC16DI8DO_Test))
      Me.chkAggiorna = New System.Windows.Forms.CheckBox
      Me.ps = New Landador.Controlli.ProgressSpinning
      Me.gbIngressi = New System.Windows.Forms.GroupBox
      Me.Led8 = New Led
      Me.Led9 = New Led
      Me.Led10 = New Led
      Me.Led11 = New Led
      Me.Led12 = New Led
      Me.Led13 = New Led
      Me.Led14 = New Led
      Me.Led15 = New Led
      Me.Led4 = New Led
      Me.Led5 = New Led
      Me.Led6 = New Led
      Me.Led7 = New Led
      Me.Led2 = New Led
      Me.Led3 = New Led
      Me.Led1 = New Led
      Me.Led0 = New Led
      Me.gbContatori = New System.Windows.Forms.GroupBox
      Me.Overflow7 = New Led
      Me.Overflow6 = New Led
      Me.Overflow5 = New Led
      Me.lblTot7 = New System.Windows.Forms.Label
      Me.lblTot6 = New System.Windows.Forms.Label
      Me.lblTot5 = New System.Windows.Forms.Label
      Me.lblCont7 = New System.Windows.Forms.Label
      Me.lblCont6 = New System.Windows.Forms.Label
      Me.lblCont5 = New System.Windows.Forms.Label
      Me.Overflow4 = New Led
      Me.Overflow3 = New Led
      Me.Overflow2 = New Led
      Me.Overflow1 = New Led
      Me.Overflow0 = New Led
      Me.lblTot4 = New System.Windows.Forms.Label
      Me.lblTot3 = New System.Windows.Forms.Label
      Me.lblTot2 = New System.Windows.Forms.Label
      Me.lblTot1 = New System.Windows.Forms.Label
      Me.lblTot0 = New System.Windows.Forms.Label
      Me.Label10 = New System.Windows.Forms.Label
      Me.lblCont4 = New System.Windows.Forms.Label
      Me.lblCont3 = New System.Windows.Forms.Label
      Me.lblCont2 = New System.Windows.Forms.Label
      Me.lblCont1 = New System.Windows.Forms.Label
      Me.lblCont0 = New System.Windows.Forms.Label
      Me.btnCaricaContatori = New System.Windows.Forms.Button
      Me.btnAzzeraContatori = New System.Windows.Forms.Button
      Me.btnResetOverflow = New System.Windows.Forms.Button
      Me.gbSafetyValues = New System.Windows.Forms.GroupBox
      Me.lblUscita7 = New System.Windows.Forms.Label
      Me.chkSafety7 = New CheckBoxONOFF
      Me.lblUscita6 = New System.Windows.Forms.Label
      Me.chkSafety6 = New CheckBoxONOFF
      Me.lblUscita5 = New System.Windows.Forms.Label
      Me.chkSafety5 = New CheckBoxONOFF
      Me.lblUscita4 = New System.Windows.Forms.Label
      Me.chkSafety4 = New CheckBoxONOFF
      Me.lblUscita3 = New System.Windows.Forms.Label
      Me.chkSafety3 = New CheckBoxONOFF
      Me.lblUscita2 = New System.Windows.Forms.Label
      Me.chkSafety2 = New CheckBoxONOFF
      Me.lblUscita1 = New System.Windows.Forms.Label
      Me.chkSafety1 = New CheckBoxONOFF
      Me.lblUscita0 = New System.Windows.Forms.Label
      Me.chkSafety0 = New CheckBoxONOFF
      Me.gbIngressi.SuspendLayout()
      Me.gbContatori.SuspendLayout()
      Me.gbSafetyValues.SuspendLayout()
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
      Me.gbIngressi.Controls.Add(Me.Led8)
      Me.gbIngressi.Controls.Add(Me.Led9)
      Me.gbIngressi.Controls.Add(Me.Led10)
      Me.gbIngressi.Controls.Add(Me.Led11)
      Me.gbIngressi.Controls.Add(Me.Led12)
      Me.gbIngressi.Controls.Add(Me.Led13)
      Me.gbIngressi.Controls.Add(Me.Led14)
      Me.gbIngressi.Controls.Add(Me.Led15)
      Me.gbIngressi.Controls.Add(Me.Led4)
      Me.gbIngressi.Controls.Add(Me.Led5)
      Me.gbIngressi.Controls.Add(Me.Led6)
      Me.gbIngressi.Controls.Add(Me.Led7)
      Me.gbIngressi.Controls.Add(Me.Led2)
      Me.gbIngressi.Controls.Add(Me.Led3)
      Me.gbIngressi.Controls.Add(Me.Led1)
      Me.gbIngressi.Controls.Add(Me.Led0)
      resources.ApplyResources(Me.gbIngressi, "gbIngressi")
      Me.gbIngressi.Name = "gbIngressi"
      Me.gbIngressi.TabStop = False
      '
      'Led8
      '
      resources.ApplyResources(Me.Led8, "Led8")
      Me.Led8.Name = "Led8"
      Me.Led8.TestoSX = True
      '
      'Led9
      '
      resources.ApplyResources(Me.Led9, "Led9")
      Me.Led9.Name = "Led9"
      Me.Led9.TestoSX = True
      '
      'Led10
      '
      resources.ApplyResources(Me.Led10, "Led10")
      Me.Led10.Name = "Led10"
      Me.Led10.TestoSX = True
      '
      'Led11
      '
      resources.ApplyResources(Me.Led11, "Led11")
      Me.Led11.Name = "Led11"
      Me.Led11.TestoSX = True
      '
      'Led12
      '
      resources.ApplyResources(Me.Led12, "Led12")
      Me.Led12.Name = "Led12"
      Me.Led12.TestoSX = True
      '
      'Led13
      '
      resources.ApplyResources(Me.Led13, "Led13")
      Me.Led13.Name = "Led13"
      Me.Led13.TestoSX = True
      '
      'Led14
      '
      resources.ApplyResources(Me.Led14, "Led14")
      Me.Led14.Name = "Led14"
      Me.Led14.TestoSX = True
      '
      'Led15
      '
      resources.ApplyResources(Me.Led15, "Led15")
      Me.Led15.Name = "Led15"
      Me.Led15.TestoSX = True
      '
      'Led4
      '
      resources.ApplyResources(Me.Led4, "Led4")
      Me.Led4.Name = "Led4"
      Me.Led4.TestoSX = True
      '
      'Led5
      '
      resources.ApplyResources(Me.Led5, "Led5")
      Me.Led5.Name = "Led5"
      Me.Led5.TestoSX = True
      '
      'Led6
      '
      resources.ApplyResources(Me.Led6, "Led6")
      Me.Led6.Name = "Led6"
      Me.Led6.TestoSX = True
      '
      'Led7
      '
      resources.ApplyResources(Me.Led7, "Led7")
      Me.Led7.Name = "Led7"
      Me.Led7.TestoSX = True
      '
      'Led2
      '
      resources.ApplyResources(Me.Led2, "Led2")
      Me.Led2.Name = "Led2"
      Me.Led2.TestoSX = True
      '
      'Led3
      '
      resources.ApplyResources(Me.Led3, "Led3")
      Me.Led3.Name = "Led3"
      Me.Led3.TestoSX = True
      '
      'Led1
      '
      resources.ApplyResources(Me.Led1, "Led1")
      Me.Led1.Name = "Led1"
      Me.Led1.TestoSX = True
      '
      'Led0
      '
      resources.ApplyResources(Me.Led0, "Led0")
      Me.Led0.Name = "Led0"
      Me.Led0.TestoSX = True
      '
      'gbContatori
      '
      Me.gbContatori.Controls.Add(Me.Overflow7)
      Me.gbContatori.Controls.Add(Me.Overflow6)
      Me.gbContatori.Controls.Add(Me.Overflow5)
      Me.gbContatori.Controls.Add(Me.lblTot7)
      Me.gbContatori.Controls.Add(Me.lblTot6)
      Me.gbContatori.Controls.Add(Me.lblTot5)
      Me.gbContatori.Controls.Add(Me.lblCont7)
      Me.gbContatori.Controls.Add(Me.lblCont6)
      Me.gbContatori.Controls.Add(Me.lblCont5)
      Me.gbContatori.Controls.Add(Me.Overflow4)
      Me.gbContatori.Controls.Add(Me.Overflow3)
      Me.gbContatori.Controls.Add(Me.Overflow2)
      Me.gbContatori.Controls.Add(Me.Overflow1)
      Me.gbContatori.Controls.Add(Me.Overflow0)
      Me.gbContatori.Controls.Add(Me.lblTot4)
      Me.gbContatori.Controls.Add(Me.lblTot3)
      Me.gbContatori.Controls.Add(Me.lblTot2)
      Me.gbContatori.Controls.Add(Me.lblTot1)
      Me.gbContatori.Controls.Add(Me.lblTot0)
      Me.gbContatori.Controls.Add(Me.Label10)
      Me.gbContatori.Controls.Add(Me.lblCont4)
      Me.gbContatori.Controls.Add(Me.lblCont3)
      Me.gbContatori.Controls.Add(Me.lblCont2)
      Me.gbContatori.Controls.Add(Me.lblCont1)
      Me.gbContatori.Controls.Add(Me.lblCont0)
      resources.ApplyResources(Me.gbContatori, "gbContatori")
      Me.gbContatori.Name = "gbContatori"
      Me.gbContatori.TabStop = False
      '
      'Overflow7
      '
      resources.ApplyResources(Me.Overflow7, "Overflow7")
      Me.Overflow7.Name = "Overflow7"
      '
      'Overflow6
      '
      resources.ApplyResources(Me.Overflow6, "Overflow6")
      Me.Overflow6.Name = "Overflow6"
      '
      'Overflow5
      '
      resources.ApplyResources(Me.Overflow5, "Overflow5")
      Me.Overflow5.Name = "Overflow5"
      '
      'lblTot7
      '
      Me.lblTot7.BackColor = System.Drawing.SystemColors.Window
      Me.lblTot7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      resources.ApplyResources(Me.lblTot7, "lblTot7")
      Me.lblTot7.Name = "lblTot7"
      '
      'lblTot6
      '
      Me.lblTot6.BackColor = System.Drawing.SystemColors.Window
      Me.lblTot6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      resources.ApplyResources(Me.lblTot6, "lblTot6")
      Me.lblTot6.Name = "lblTot6"
      '
      'lblTot5
      '
      Me.lblTot5.BackColor = System.Drawing.SystemColors.Window
      Me.lblTot5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      resources.ApplyResources(Me.lblTot5, "lblTot5")
      Me.lblTot5.Name = "lblTot5"
      '
      'lblCont7
      '
      resources.ApplyResources(Me.lblCont7, "lblCont7")
      Me.lblCont7.Name = "lblCont7"
      '
      'lblCont6
      '
      resources.ApplyResources(Me.lblCont6, "lblCont6")
      Me.lblCont6.Name = "lblCont6"
      '
      'lblCont5
      '
      resources.ApplyResources(Me.lblCont5, "lblCont5")
      Me.lblCont5.Name = "lblCont5"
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
      'Overflow1
      '
      resources.ApplyResources(Me.Overflow1, "Overflow1")
      Me.Overflow1.Name = "Overflow1"
      '
      'Overflow0
      '
      resources.ApplyResources(Me.Overflow0, "Overflow0")
      Me.Overflow0.Name = "Overflow0"
      '
      'lblTot4
      '
      Me.lblTot4.BackColor = System.Drawing.SystemColors.Window
      Me.lblTot4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      resources.ApplyResources(Me.lblTot4, "lblTot4")
      Me.lblTot4.Name = "lblTot4"
      '
      'lblTot3
      '
      Me.lblTot3.BackColor = System.Drawing.SystemColors.Window
      Me.lblTot3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      resources.ApplyResources(Me.lblTot3, "lblTot3")
      Me.lblTot3.Name = "lblTot3"
      '
      'lblTot2
      '
      Me.lblTot2.BackColor = System.Drawing.SystemColors.Window
      Me.lblTot2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      resources.ApplyResources(Me.lblTot2, "lblTot2")
      Me.lblTot2.Name = "lblTot2"
      '
      'lblTot1
      '
      Me.lblTot1.BackColor = System.Drawing.SystemColors.Window
      Me.lblTot1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      resources.ApplyResources(Me.lblTot1, "lblTot1")
      Me.lblTot1.Name = "lblTot1"
      '
      'lblTot0
      '
      Me.lblTot0.BackColor = System.Drawing.SystemColors.Window
      Me.lblTot0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      resources.ApplyResources(Me.lblTot0, "lblTot0")
      Me.lblTot0.Name = "lblTot0"
      '
      'Label10
      '
      resources.ApplyResources(Me.Label10, "Label10")
      Me.Label10.Name = "Label10"
      '
      'lblCont4
      '
      resources.ApplyResources(Me.lblCont4, "lblCont4")
      Me.lblCont4.Name = "lblCont4"
      '
      'lblCont3
      '
      resources.ApplyResources(Me.lblCont3, "lblCont3")
      Me.lblCont3.Name = "lblCont3"
      '
      'lblCont2
      '
      resources.ApplyResources(Me.lblCont2, "lblCont2")
      Me.lblCont2.Name = "lblCont2"
      '
      'lblCont1
      '
      resources.ApplyResources(Me.lblCont1, "lblCont1")
      Me.lblCont1.Name = "lblCont1"
      '
      'lblCont0
      '
      resources.ApplyResources(Me.lblCont0, "lblCont0")
      Me.lblCont0.Name = "lblCont0"
      '
      'btnCaricaContatori
      '
      resources.ApplyResources(Me.btnCaricaContatori, "btnCaricaContatori")
      Me.btnCaricaContatori.Name = "btnCaricaContatori"
      Me.btnCaricaContatori.UseVisualStyleBackColor = True
      '
      'btnAzzeraContatori
      '
      resources.ApplyResources(Me.btnAzzeraContatori, "btnAzzeraContatori")
      Me.btnAzzeraContatori.Name = "btnAzzeraContatori"
      Me.btnAzzeraContatori.UseVisualStyleBackColor = True
      '
      'btnResetOverflow
      '
      resources.ApplyResources(Me.btnResetOverflow, "btnResetOverflow")
      Me.btnResetOverflow.Name = "btnResetOverflow"
      Me.btnResetOverflow.UseVisualStyleBackColor = True
      '
      'gbSafetyValues
      '
      Me.gbSafetyValues.Controls.Add(Me.lblUscita7)
      Me.gbSafetyValues.Controls.Add(Me.chkSafety7)
      Me.gbSafetyValues.Controls.Add(Me.lblUscita6)
      Me.gbSafetyValues.Controls.Add(Me.chkSafety6)
      Me.gbSafetyValues.Controls.Add(Me.lblUscita5)
      Me.gbSafetyValues.Controls.Add(Me.chkSafety5)
      Me.gbSafetyValues.Controls.Add(Me.lblUscita4)
      Me.gbSafetyValues.Controls.Add(Me.chkSafety4)
      Me.gbSafetyValues.Controls.Add(Me.lblUscita3)
      Me.gbSafetyValues.Controls.Add(Me.chkSafety3)
      Me.gbSafetyValues.Controls.Add(Me.lblUscita2)
      Me.gbSafetyValues.Controls.Add(Me.chkSafety2)
      Me.gbSafetyValues.Controls.Add(Me.lblUscita1)
      Me.gbSafetyValues.Controls.Add(Me.chkSafety1)
      Me.gbSafetyValues.Controls.Add(Me.lblUscita0)
      Me.gbSafetyValues.Controls.Add(Me.chkSafety0)
      resources.ApplyResources(Me.gbSafetyValues, "gbSafetyValues")
      Me.gbSafetyValues.Name = "gbSafetyValues"
      Me.gbSafetyValues.TabStop = False
      '
      'lblUscita7
      '
      resources.ApplyResources(Me.lblUscita7, "lblUscita7")
      Me.lblUscita7.Name = "lblUscita7"
      '
      'chkSafety7
      '
      resources.ApplyResources(Me.chkSafety7, "chkSafety7")
      Me.chkSafety7.BackColor = System.Drawing.Color.Silver
      Me.chkSafety7.Name = "chkSafety7"
      Me.chkSafety7.UseVisualStyleBackColor = False
      '
      'lblUscita6
      '
      resources.ApplyResources(Me.lblUscita6, "lblUscita6")
      Me.lblUscita6.Name = "lblUscita6"
      '
      'chkSafety6
      '
      resources.ApplyResources(Me.chkSafety6, "chkSafety6")
      Me.chkSafety6.BackColor = System.Drawing.Color.Silver
      Me.chkSafety6.Name = "chkSafety6"
      Me.chkSafety6.UseVisualStyleBackColor = False
      '
      'lblUscita5
      '
      resources.ApplyResources(Me.lblUscita5, "lblUscita5")
      Me.lblUscita5.Name = "lblUscita5"
      '
      'chkSafety5
      '
      resources.ApplyResources(Me.chkSafety5, "chkSafety5")
      Me.chkSafety5.BackColor = System.Drawing.Color.Silver
      Me.chkSafety5.Name = "chkSafety5"
      Me.chkSafety5.UseVisualStyleBackColor = False
      '
      'lblUscita4
      '
      resources.ApplyResources(Me.lblUscita4, "lblUscita4")
      Me.lblUscita4.Name = "lblUscita4"
      '
      'chkSafety4
      '
      resources.ApplyResources(Me.chkSafety4, "chkSafety4")
      Me.chkSafety4.BackColor = System.Drawing.Color.Silver
      Me.chkSafety4.Name = "chkSafety4"
      Me.chkSafety4.UseVisualStyleBackColor = False
      '
      'lblUscita3
      '
      resources.ApplyResources(Me.lblUscita3, "lblUscita3")
      Me.lblUscita3.Name = "lblUscita3"
      '
      'chkSafety3
      '
      resources.ApplyResources(Me.chkSafety3, "chkSafety3")
      Me.chkSafety3.BackColor = System.Drawing.Color.Silver
      Me.chkSafety3.Name = "chkSafety3"
      Me.chkSafety3.UseVisualStyleBackColor = False
      '
      'lblUscita2
      '
      resources.ApplyResources(Me.lblUscita2, "lblUscita2")
      Me.lblUscita2.Name = "lblUscita2"
      '
      'chkSafety2
      '
      resources.ApplyResources(Me.chkSafety2, "chkSafety2")
      Me.chkSafety2.BackColor = System.Drawing.Color.Silver
      Me.chkSafety2.Name = "chkSafety2"
      Me.chkSafety2.UseVisualStyleBackColor = False
      '
      'lblUscita1
      '
      resources.ApplyResources(Me.lblUscita1, "lblUscita1")
      Me.lblUscita1.Name = "lblUscita1"
      '
      'chkSafety1
      '
      resources.ApplyResources(Me.chkSafety1, "chkSafety1")
      Me.chkSafety1.BackColor = System.Drawing.Color.Silver
      Me.chkSafety1.Name = "chkSafety1"
      Me.chkSafety1.UseVisualStyleBackColor = False
      '
      'lblUscita0
      '
      resources.ApplyResources(Me.lblUscita0, "lblUscita0")
      Me.lblUscita0.Name = "lblUscita0"
      '
      'chkSafety0
      '
      resources.ApplyResources(Me.chkSafety0, "chkSafety0")
      Me.chkSafety0.BackColor = System.Drawing.Color.Silver
      Me.chkSafety0.Name = "chkSafety0"
      Me.chkSafety0.UseVisualStyleBackColor = False
      '
      'ctlZC16DI8DO_Test
      '
      resources.ApplyResources(Me, "$this")
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.Controls.Add(Me.gbSafetyValues)
      Me.Controls.Add(Me.btnResetOverflow)
      Me.Controls.Add(Me.btnAzzeraContatori)
      Me.Controls.Add(Me.btnCaricaContatori)
      Me.Controls.Add(Me.gbContatori)
      Me.Controls.Add(Me.gbIngressi)
      Me.Controls.Add(Me.ps)
      Me.Controls.Add(Me.chkAggiorna)
      Me.Name = "ctlZC16DI8DO_Test"
      Me.gbIngressi.ResumeLayout(False)
      Me.gbContatori.ResumeLayout(False)
      Me.gbSafetyValues.ResumeLayout(False)
      Me.ResumeLayout(False)

   End Sub
   Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
   Friend WithEvents ps As Landador.Controlli.ProgressSpinning
   Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
   Friend WithEvents Led0 As Led
   Friend WithEvents Led1 As Led
   Friend WithEvents Led8 As Led
   Friend WithEvents Led9 As Led
   Friend WithEvents Led10 As Led
   Friend WithEvents Led11 As Led
   Friend WithEvents Led12 As Led
   Friend WithEvents Led13 As Led
   Friend WithEvents Led14 As Led
   Friend WithEvents Led15 As Led
   Friend WithEvents Led4 As Led
   Friend WithEvents Led5 As Led
   Friend WithEvents Led6 As Led
   Friend WithEvents Led7 As Led
   Friend WithEvents Led2 As Led
   Friend WithEvents Led3 As Led
   Friend WithEvents gbContatori As System.Windows.Forms.GroupBox
   Friend WithEvents Overflow7 As Led
   Friend WithEvents Overflow6 As Led
   Friend WithEvents Overflow5 As Led
   Friend WithEvents lblTot7 As System.Windows.Forms.Label
   Friend WithEvents lblTot6 As System.Windows.Forms.Label
   Friend WithEvents lblTot5 As System.Windows.Forms.Label
   Friend WithEvents lblCont7 As System.Windows.Forms.Label
   Friend WithEvents lblCont6 As System.Windows.Forms.Label
   Friend WithEvents lblCont5 As System.Windows.Forms.Label
   Friend WithEvents Overflow4 As Led
   Friend WithEvents Overflow3 As Led
   Friend WithEvents Overflow2 As Led
   Friend WithEvents Overflow1 As Led
   Friend WithEvents Overflow0 As Led
   Friend WithEvents lblTot4 As System.Windows.Forms.Label
   Friend WithEvents lblTot3 As System.Windows.Forms.Label
   Friend WithEvents lblTot2 As System.Windows.Forms.Label
   Friend WithEvents lblTot1 As System.Windows.Forms.Label
   Friend WithEvents lblTot0 As System.Windows.Forms.Label
   Friend WithEvents Label10 As System.Windows.Forms.Label
   Friend WithEvents lblCont4 As System.Windows.Forms.Label
   Friend WithEvents lblCont3 As System.Windows.Forms.Label
   Friend WithEvents lblCont2 As System.Windows.Forms.Label
   Friend WithEvents lblCont1 As System.Windows.Forms.Label
   Friend WithEvents lblCont0 As System.Windows.Forms.Label
   Friend WithEvents btnCaricaContatori As System.Windows.Forms.Button
   Friend WithEvents btnAzzeraContatori As System.Windows.Forms.Button
   Friend WithEvents btnResetOverflow As System.Windows.Forms.Button
   Friend WithEvents gbSafetyValues As System.Windows.Forms.GroupBox
   Friend WithEvents lblUscita7 As System.Windows.Forms.Label
   Friend WithEvents chkSafety7 As CheckBoxONOFF
   Friend WithEvents lblUscita6 As System.Windows.Forms.Label
   Friend WithEvents chkSafety6 As CheckBoxONOFF
   Friend WithEvents lblUscita5 As System.Windows.Forms.Label
   Friend WithEvents chkSafety5 As CheckBoxONOFF
   Friend WithEvents lblUscita4 As System.Windows.Forms.Label
   Friend WithEvents chkSafety4 As CheckBoxONOFF
   Friend WithEvents lblUscita3 As System.Windows.Forms.Label
   Friend WithEvents chkSafety3 As CheckBoxONOFF
   Friend WithEvents lblUscita2 As System.Windows.Forms.Label
   Friend WithEvents chkSafety2 As CheckBoxONOFF
   Friend WithEvents lblUscita1 As System.Windows.Forms.Label
   Friend WithEvents chkSafety1 As CheckBoxONOFF
   Friend WithEvents lblUscita0 As System.Windows.Forms.Label
   Friend WithEvents chkSafety0 As CheckBoxONOFF
End Class
