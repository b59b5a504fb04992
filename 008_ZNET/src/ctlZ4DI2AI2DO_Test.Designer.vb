<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ4DI2AI2DO_Test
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ4DI2AI2DO_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox
        Me.ps = New Landador.Controlli.ProgressSpinning
        Me.gbAI = New System.Windows.Forms.GroupBox
        Me.lblAIvaloreIng = New System.Windows.Forms.Label
        Me.lblAIvaloreElettrico = New System.Windows.Forms.Label
        Me.lblAIN2Ing = New System.Windows.Forms.Label
        Me.lblAIN1Ing = New System.Windows.Forms.Label
        Me.lblUdm2 = New System.Windows.Forms.Label
        Me.lblAIN2lbl = New System.Windows.Forms.Label
        Me.lblAIN2 = New System.Windows.Forms.Label
        Me.lblUdm1 = New System.Windows.Forms.Label
        Me.lblAIN1lbl = New System.Windows.Forms.Label
        Me.lblAIN1 = New System.Windows.Forms.Label
        Me.lblAIN1underflow = New System.Windows.Forms.Label
        Me.lblOutputFail = New System.Windows.Forms.Label
        Me.lblAIN1overflow = New System.Windows.Forms.Label
        Me.lblAIN2overflow = New System.Windows.Forms.Label
        Me.lblAIN2underflow = New System.Windows.Forms.Label
        Me.gbStato = New System.Windows.Forms.GroupBox
        Me.ledAIN2overflow = New ZNET.Led
        Me.ledOutputFail = New ZNET.Led
        Me.ledAIN2underflow = New ZNET.Led
        Me.ledAIN1underflow = New ZNET.Led
        Me.ledAIN1overflow = New ZNET.Led
        Me.gbDI = New System.Windows.Forms.GroupBox
        Me.lblContatore4 = New System.Windows.Forms.Label
        Me.lblContatore3 = New System.Windows.Forms.Label
        Me.lblContatore2 = New System.Windows.Forms.Label
        Me.lblContatore1 = New System.Windows.Forms.Label
        Me.lblContatori = New System.Windows.Forms.Label
        Me.lblTotalizzatore4 = New System.Windows.Forms.Label
        Me.lblTotalizzatore3 = New System.Windows.Forms.Label
        Me.lblTotalizzatore2 = New System.Windows.Forms.Label
        Me.lblTotalizzatore1 = New System.Windows.Forms.Label
        Me.lblTotalizzatori = New System.Windows.Forms.Label
        Me.lblStato = New System.Windows.Forms.Label
        Me.Led2 = New ZNET.Led
        Me.Led3 = New ZNET.Led
        Me.Led1 = New ZNET.Led
        Me.Led4 = New ZNET.Led
        Me.gbDO = New System.Windows.Forms.GroupBox
        Me.lblUscita1 = New System.Windows.Forms.Label
        Me.chkUscita1 = New ZNET.CheckBoxONOFF
        Me.lblUscita2 = New System.Windows.Forms.Label
        Me.chkUscita2 = New ZNET.CheckBoxONOFF
        Me.gbCounterInit = New System.Windows.Forms.GroupBox
        Me.lblInitInput4 = New System.Windows.Forms.Label
        Me.lblInitInput3 = New System.Windows.Forms.Label
        Me.txtContatore4 = New System.Windows.Forms.NumericUpDown
        Me.txtTotalizzatore4 = New System.Windows.Forms.NumericUpDown
        Me.txtContatore3 = New System.Windows.Forms.NumericUpDown
        Me.txtTotalizzatore3 = New System.Windows.Forms.NumericUpDown
        Me.lblInitInput2 = New System.Windows.Forms.Label
        Me.lblInitInput1 = New System.Windows.Forms.Label
        Me.txtContatore2 = New System.Windows.Forms.NumericUpDown
        Me.txtTotalizzatore2 = New System.Windows.Forms.NumericUpDown
        Me.txtContatore1 = New System.Windows.Forms.NumericUpDown
        Me.txtTotalizzatore1 = New System.Windows.Forms.NumericUpDown
        Me.lblContatori2 = New System.Windows.Forms.Label
        Me.lblTotalizzatori2 = New System.Windows.Forms.Label
        Me.btnResetEnergia = New System.Windows.Forms.Button
        Me.gbAI.SuspendLayout()
        Me.gbStato.SuspendLayout()
        Me.gbDI.SuspendLayout()
        Me.gbDO.SuspendLayout()
        Me.gbCounterInit.SuspendLayout()
        CType(Me.txtContatore4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalizzatore4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContatore3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalizzatore3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContatore2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalizzatore2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContatore1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalizzatore1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'gbAI
        '
        Me.gbAI.Controls.Add(Me.lblAIvaloreIng)
        Me.gbAI.Controls.Add(Me.lblAIvaloreElettrico)
        Me.gbAI.Controls.Add(Me.lblAIN2Ing)
        Me.gbAI.Controls.Add(Me.lblAIN1Ing)
        Me.gbAI.Controls.Add(Me.lblUdm2)
        Me.gbAI.Controls.Add(Me.lblAIN2lbl)
        Me.gbAI.Controls.Add(Me.lblAIN2)
        Me.gbAI.Controls.Add(Me.lblUdm1)
        Me.gbAI.Controls.Add(Me.lblAIN1lbl)
        Me.gbAI.Controls.Add(Me.lblAIN1)
        resources.ApplyResources(Me.gbAI, "gbAI")
        Me.gbAI.Name = "gbAI"
        Me.gbAI.TabStop = False
        '
        'lblAIvaloreIng
        '
        resources.ApplyResources(Me.lblAIvaloreIng, "lblAIvaloreIng")
        Me.lblAIvaloreIng.Name = "lblAIvaloreIng"
        '
        'lblAIvaloreElettrico
        '
        resources.ApplyResources(Me.lblAIvaloreElettrico, "lblAIvaloreElettrico")
        Me.lblAIvaloreElettrico.Name = "lblAIvaloreElettrico"
        '
        'lblAIN2Ing
        '
        Me.lblAIN2Ing.BackColor = System.Drawing.SystemColors.Window
        Me.lblAIN2Ing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblAIN2Ing, "lblAIN2Ing")
        Me.lblAIN2Ing.Name = "lblAIN2Ing"
        '
        'lblAIN1Ing
        '
        Me.lblAIN1Ing.BackColor = System.Drawing.SystemColors.Window
        Me.lblAIN1Ing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblAIN1Ing, "lblAIN1Ing")
        Me.lblAIN1Ing.Name = "lblAIN1Ing"
        '
        'lblUdm2
        '
        resources.ApplyResources(Me.lblUdm2, "lblUdm2")
        Me.lblUdm2.Name = "lblUdm2"
        '
        'lblAIN2lbl
        '
        resources.ApplyResources(Me.lblAIN2lbl, "lblAIN2lbl")
        Me.lblAIN2lbl.Name = "lblAIN2lbl"
        '
        'lblAIN2
        '
        Me.lblAIN2.BackColor = System.Drawing.SystemColors.Window
        Me.lblAIN2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblAIN2, "lblAIN2")
        Me.lblAIN2.Name = "lblAIN2"
        '
        'lblUdm1
        '
        resources.ApplyResources(Me.lblUdm1, "lblUdm1")
        Me.lblUdm1.Name = "lblUdm1"
        '
        'lblAIN1lbl
        '
        resources.ApplyResources(Me.lblAIN1lbl, "lblAIN1lbl")
        Me.lblAIN1lbl.Name = "lblAIN1lbl"
        '
        'lblAIN1
        '
        Me.lblAIN1.BackColor = System.Drawing.SystemColors.Window
        Me.lblAIN1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblAIN1, "lblAIN1")
        Me.lblAIN1.Name = "lblAIN1"
        '
        'lblAIN1underflow
        '
        resources.ApplyResources(Me.lblAIN1underflow, "lblAIN1underflow")
        Me.lblAIN1underflow.Name = "lblAIN1underflow"
        '
        'lblOutputFail
        '
        resources.ApplyResources(Me.lblOutputFail, "lblOutputFail")
        Me.lblOutputFail.Name = "lblOutputFail"
        '
        'lblAIN1overflow
        '
        resources.ApplyResources(Me.lblAIN1overflow, "lblAIN1overflow")
        Me.lblAIN1overflow.Name = "lblAIN1overflow"
        '
        'lblAIN2overflow
        '
        resources.ApplyResources(Me.lblAIN2overflow, "lblAIN2overflow")
        Me.lblAIN2overflow.Name = "lblAIN2overflow"
        '
        'lblAIN2underflow
        '
        resources.ApplyResources(Me.lblAIN2underflow, "lblAIN2underflow")
        Me.lblAIN2underflow.Name = "lblAIN2underflow"
        '
        'gbStato
        '
        Me.gbStato.Controls.Add(Me.ledAIN2overflow)
        Me.gbStato.Controls.Add(Me.lblOutputFail)
        Me.gbStato.Controls.Add(Me.lblAIN2overflow)
        Me.gbStato.Controls.Add(Me.ledOutputFail)
        Me.gbStato.Controls.Add(Me.ledAIN2underflow)
        Me.gbStato.Controls.Add(Me.lblAIN1underflow)
        Me.gbStato.Controls.Add(Me.lblAIN2underflow)
        Me.gbStato.Controls.Add(Me.ledAIN1underflow)
        Me.gbStato.Controls.Add(Me.ledAIN1overflow)
        Me.gbStato.Controls.Add(Me.lblAIN1overflow)
        resources.ApplyResources(Me.gbStato, "gbStato")
        Me.gbStato.Name = "gbStato"
        Me.gbStato.TabStop = False
        '
        'ledAIN2overflow
        '
        resources.ApplyResources(Me.ledAIN2overflow, "ledAIN2overflow")
        Me.ledAIN2overflow.Name = "ledAIN2overflow"
        '
        'ledOutputFail
        '
        resources.ApplyResources(Me.ledOutputFail, "ledOutputFail")
        Me.ledOutputFail.Name = "ledOutputFail"
        '
        'ledAIN2underflow
        '
        resources.ApplyResources(Me.ledAIN2underflow, "ledAIN2underflow")
        Me.ledAIN2underflow.Name = "ledAIN2underflow"
        '
        'ledAIN1underflow
        '
        resources.ApplyResources(Me.ledAIN1underflow, "ledAIN1underflow")
        Me.ledAIN1underflow.Name = "ledAIN1underflow"
        '
        'ledAIN1overflow
        '
        resources.ApplyResources(Me.ledAIN1overflow, "ledAIN1overflow")
        Me.ledAIN1overflow.Name = "ledAIN1overflow"
        '
        'gbDI
        '
        Me.gbDI.Controls.Add(Me.lblContatore4)
        Me.gbDI.Controls.Add(Me.lblContatore3)
        Me.gbDI.Controls.Add(Me.lblContatore2)
        Me.gbDI.Controls.Add(Me.lblContatore1)
        Me.gbDI.Controls.Add(Me.lblContatori)
        Me.gbDI.Controls.Add(Me.lblTotalizzatore4)
        Me.gbDI.Controls.Add(Me.lblTotalizzatore3)
        Me.gbDI.Controls.Add(Me.lblTotalizzatore2)
        Me.gbDI.Controls.Add(Me.lblTotalizzatore1)
        Me.gbDI.Controls.Add(Me.lblTotalizzatori)
        Me.gbDI.Controls.Add(Me.lblStato)
        Me.gbDI.Controls.Add(Me.Led2)
        Me.gbDI.Controls.Add(Me.Led3)
        Me.gbDI.Controls.Add(Me.Led1)
        Me.gbDI.Controls.Add(Me.Led4)
        resources.ApplyResources(Me.gbDI, "gbDI")
        Me.gbDI.Name = "gbDI"
        Me.gbDI.TabStop = False
        '
        'lblContatore4
        '
        Me.lblContatore4.BackColor = System.Drawing.SystemColors.Window
        Me.lblContatore4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblContatore4, "lblContatore4")
        Me.lblContatore4.Name = "lblContatore4"
        '
        'lblContatore3
        '
        Me.lblContatore3.BackColor = System.Drawing.SystemColors.Window
        Me.lblContatore3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblContatore3, "lblContatore3")
        Me.lblContatore3.Name = "lblContatore3"
        '
        'lblContatore2
        '
        Me.lblContatore2.BackColor = System.Drawing.SystemColors.Window
        Me.lblContatore2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblContatore2, "lblContatore2")
        Me.lblContatore2.Name = "lblContatore2"
        '
        'lblContatore1
        '
        Me.lblContatore1.BackColor = System.Drawing.SystemColors.Window
        Me.lblContatore1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblContatore1, "lblContatore1")
        Me.lblContatore1.Name = "lblContatore1"
        '
        'lblContatori
        '
        resources.ApplyResources(Me.lblContatori, "lblContatori")
        Me.lblContatori.Name = "lblContatori"
        '
        'lblTotalizzatore4
        '
        Me.lblTotalizzatore4.BackColor = System.Drawing.SystemColors.Window
        Me.lblTotalizzatore4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTotalizzatore4, "lblTotalizzatore4")
        Me.lblTotalizzatore4.Name = "lblTotalizzatore4"
        '
        'lblTotalizzatore3
        '
        Me.lblTotalizzatore3.BackColor = System.Drawing.SystemColors.Window
        Me.lblTotalizzatore3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTotalizzatore3, "lblTotalizzatore3")
        Me.lblTotalizzatore3.Name = "lblTotalizzatore3"
        '
        'lblTotalizzatore2
        '
        Me.lblTotalizzatore2.BackColor = System.Drawing.SystemColors.Window
        Me.lblTotalizzatore2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTotalizzatore2, "lblTotalizzatore2")
        Me.lblTotalizzatore2.Name = "lblTotalizzatore2"
        '
        'lblTotalizzatore1
        '
        Me.lblTotalizzatore1.BackColor = System.Drawing.SystemColors.Window
        Me.lblTotalizzatore1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTotalizzatore1, "lblTotalizzatore1")
        Me.lblTotalizzatore1.Name = "lblTotalizzatore1"
        '
        'lblTotalizzatori
        '
        resources.ApplyResources(Me.lblTotalizzatori, "lblTotalizzatori")
        Me.lblTotalizzatori.Name = "lblTotalizzatori"
        '
        'lblStato
        '
        resources.ApplyResources(Me.lblStato, "lblStato")
        Me.lblStato.Name = "lblStato"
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
        'Led4
        '
        resources.ApplyResources(Me.Led4, "Led4")
        Me.Led4.Name = "Led4"
        Me.Led4.TestoSX = True
        '
        'gbDO
        '
        Me.gbDO.Controls.Add(Me.lblUscita1)
        Me.gbDO.Controls.Add(Me.chkUscita1)
        Me.gbDO.Controls.Add(Me.lblUscita2)
        Me.gbDO.Controls.Add(Me.chkUscita2)
        resources.ApplyResources(Me.gbDO, "gbDO")
        Me.gbDO.Name = "gbDO"
        Me.gbDO.TabStop = False
        '
        'lblUscita1
        '
        resources.ApplyResources(Me.lblUscita1, "lblUscita1")
        Me.lblUscita1.Name = "lblUscita1"
        '
        'chkUscita1
        '
        resources.ApplyResources(Me.chkUscita1, "chkUscita1")
        Me.chkUscita1.BackColor = System.Drawing.Color.Silver
        Me.chkUscita1.Name = "chkUscita1"
        Me.chkUscita1.UseVisualStyleBackColor = False
        '
        'lblUscita2
        '
        resources.ApplyResources(Me.lblUscita2, "lblUscita2")
        Me.lblUscita2.Name = "lblUscita2"
        '
        'chkUscita2
        '
        resources.ApplyResources(Me.chkUscita2, "chkUscita2")
        Me.chkUscita2.BackColor = System.Drawing.Color.Silver
        Me.chkUscita2.Name = "chkUscita2"
        Me.chkUscita2.UseVisualStyleBackColor = False
        '
        'gbCounterInit
        '
        Me.gbCounterInit.Controls.Add(Me.lblInitInput4)
        Me.gbCounterInit.Controls.Add(Me.lblInitInput3)
        Me.gbCounterInit.Controls.Add(Me.txtContatore4)
        Me.gbCounterInit.Controls.Add(Me.txtTotalizzatore4)
        Me.gbCounterInit.Controls.Add(Me.txtContatore3)
        Me.gbCounterInit.Controls.Add(Me.txtTotalizzatore3)
        Me.gbCounterInit.Controls.Add(Me.lblInitInput2)
        Me.gbCounterInit.Controls.Add(Me.lblInitInput1)
        Me.gbCounterInit.Controls.Add(Me.txtContatore2)
        Me.gbCounterInit.Controls.Add(Me.txtTotalizzatore2)
        Me.gbCounterInit.Controls.Add(Me.txtContatore1)
        Me.gbCounterInit.Controls.Add(Me.txtTotalizzatore1)
        Me.gbCounterInit.Controls.Add(Me.lblContatori2)
        Me.gbCounterInit.Controls.Add(Me.lblTotalizzatori2)
        resources.ApplyResources(Me.gbCounterInit, "gbCounterInit")
        Me.gbCounterInit.Name = "gbCounterInit"
        Me.gbCounterInit.TabStop = False
        '
        'lblInitInput4
        '
        resources.ApplyResources(Me.lblInitInput4, "lblInitInput4")
        Me.lblInitInput4.Name = "lblInitInput4"
        '
        'lblInitInput3
        '
        resources.ApplyResources(Me.lblInitInput3, "lblInitInput3")
        Me.lblInitInput3.Name = "lblInitInput3"
        '
        'txtContatore4
        '
        resources.ApplyResources(Me.txtContatore4, "txtContatore4")
        Me.txtContatore4.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtContatore4.Name = "txtContatore4"
        '
        'txtTotalizzatore4
        '
        resources.ApplyResources(Me.txtTotalizzatore4, "txtTotalizzatore4")
        Me.txtTotalizzatore4.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtTotalizzatore4.Name = "txtTotalizzatore4"
        '
        'txtContatore3
        '
        resources.ApplyResources(Me.txtContatore3, "txtContatore3")
        Me.txtContatore3.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtContatore3.Name = "txtContatore3"
        '
        'txtTotalizzatore3
        '
        resources.ApplyResources(Me.txtTotalizzatore3, "txtTotalizzatore3")
        Me.txtTotalizzatore3.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtTotalizzatore3.Name = "txtTotalizzatore3"
        '
        'lblInitInput2
        '
        resources.ApplyResources(Me.lblInitInput2, "lblInitInput2")
        Me.lblInitInput2.Name = "lblInitInput2"
        '
        'lblInitInput1
        '
        resources.ApplyResources(Me.lblInitInput1, "lblInitInput1")
        Me.lblInitInput1.Name = "lblInitInput1"
        '
        'txtContatore2
        '
        resources.ApplyResources(Me.txtContatore2, "txtContatore2")
        Me.txtContatore2.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtContatore2.Name = "txtContatore2"
        '
        'txtTotalizzatore2
        '
        resources.ApplyResources(Me.txtTotalizzatore2, "txtTotalizzatore2")
        Me.txtTotalizzatore2.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtTotalizzatore2.Name = "txtTotalizzatore2"
        '
        'txtContatore1
        '
        resources.ApplyResources(Me.txtContatore1, "txtContatore1")
        Me.txtContatore1.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtContatore1.Name = "txtContatore1"
        '
        'txtTotalizzatore1
        '
        resources.ApplyResources(Me.txtTotalizzatore1, "txtTotalizzatore1")
        Me.txtTotalizzatore1.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.txtTotalizzatore1.Name = "txtTotalizzatore1"
        '
        'lblContatori2
        '
        resources.ApplyResources(Me.lblContatori2, "lblContatori2")
        Me.lblContatori2.Name = "lblContatori2"
        '
        'lblTotalizzatori2
        '
        resources.ApplyResources(Me.lblTotalizzatori2, "lblTotalizzatori2")
        Me.lblTotalizzatori2.Name = "lblTotalizzatori2"
        '
        'btnResetEnergia
        '
        resources.ApplyResources(Me.btnResetEnergia, "btnResetEnergia")
        Me.btnResetEnergia.Name = "btnResetEnergia"
        '
        'ctlZ4DI2AI2DO_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbCounterInit)
        Me.Controls.Add(Me.btnResetEnergia)
        Me.Controls.Add(Me.gbDO)
        Me.Controls.Add(Me.gbDI)
        Me.Controls.Add(Me.gbStato)
        Me.Controls.Add(Me.gbAI)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlZ4DI2AI2DO_Test"
        Me.gbAI.ResumeLayout(False)
        Me.gbStato.ResumeLayout(False)
        Me.gbDI.ResumeLayout(False)
        Me.gbDO.ResumeLayout(False)
        Me.gbCounterInit.ResumeLayout(False)
        CType(Me.txtContatore4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalizzatore4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContatore3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalizzatore3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContatore2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalizzatore2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContatore1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalizzatore1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents gbAI As System.Windows.Forms.GroupBox
    Friend WithEvents lblUdm1 As System.Windows.Forms.Label
    Friend WithEvents ledAIN1underflow As ZNET.Led
    Friend WithEvents lblAIN1underflow As System.Windows.Forms.Label
    Friend WithEvents lblOutputFail As System.Windows.Forms.Label
    Friend WithEvents lblAIN1lbl As System.Windows.Forms.Label
    Friend WithEvents ledOutputFail As ZNET.Led
    Friend WithEvents lblAIN1 As System.Windows.Forms.Label
    Friend WithEvents ledAIN2overflow As ZNET.Led
    Friend WithEvents lblAIN2overflow As System.Windows.Forms.Label
    Friend WithEvents ledAIN2underflow As ZNET.Led
    Friend WithEvents lblAIN2underflow As System.Windows.Forms.Label
    Friend WithEvents ledAIN1overflow As ZNET.Led
    Friend WithEvents lblAIN1overflow As System.Windows.Forms.Label
    Friend WithEvents gbStato As System.Windows.Forms.GroupBox
    Friend WithEvents lblAIvaloreIng As System.Windows.Forms.Label
    Friend WithEvents lblAIvaloreElettrico As System.Windows.Forms.Label
    Friend WithEvents lblAIN2Ing As System.Windows.Forms.Label
    Friend WithEvents lblAIN1Ing As System.Windows.Forms.Label
    Friend WithEvents lblUdm2 As System.Windows.Forms.Label
    Friend WithEvents lblAIN2lbl As System.Windows.Forms.Label
    Friend WithEvents lblAIN2 As System.Windows.Forms.Label
    Friend WithEvents gbDI As System.Windows.Forms.GroupBox
    Friend WithEvents Led2 As ZNET.Led
    Friend WithEvents Led3 As ZNET.Led
    Friend WithEvents Led1 As ZNET.Led
    Friend WithEvents Led4 As ZNET.Led
    Friend WithEvents gbDO As System.Windows.Forms.GroupBox
    Friend WithEvents lblUscita1 As System.Windows.Forms.Label
    Friend WithEvents chkUscita1 As ZNET.CheckBoxONOFF
    Friend WithEvents lblUscita2 As System.Windows.Forms.Label
    Friend WithEvents chkUscita2 As ZNET.CheckBoxONOFF
    Friend WithEvents lblContatore4 As System.Windows.Forms.Label
    Friend WithEvents lblContatore3 As System.Windows.Forms.Label
    Friend WithEvents lblContatore2 As System.Windows.Forms.Label
    Friend WithEvents lblContatore1 As System.Windows.Forms.Label
    Friend WithEvents lblContatori As System.Windows.Forms.Label
    Friend WithEvents lblTotalizzatore4 As System.Windows.Forms.Label
    Friend WithEvents lblTotalizzatore3 As System.Windows.Forms.Label
    Friend WithEvents lblTotalizzatore2 As System.Windows.Forms.Label
    Friend WithEvents lblTotalizzatore1 As System.Windows.Forms.Label
    Friend WithEvents lblTotalizzatori As System.Windows.Forms.Label
    Friend WithEvents lblStato As System.Windows.Forms.Label
    Friend WithEvents gbCounterInit As System.Windows.Forms.GroupBox
    Friend WithEvents lblInitInput4 As System.Windows.Forms.Label
    Friend WithEvents lblInitInput3 As System.Windows.Forms.Label
    Protected WithEvents txtContatore4 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtTotalizzatore4 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtContatore3 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtTotalizzatore3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblInitInput2 As System.Windows.Forms.Label
    Friend WithEvents lblInitInput1 As System.Windows.Forms.Label
    Protected WithEvents txtContatore2 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtTotalizzatore2 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtContatore1 As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtTotalizzatore1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblContatori2 As System.Windows.Forms.Label
    Friend WithEvents lblTotalizzatori2 As System.Windows.Forms.Label
    Protected WithEvents btnResetEnergia As System.Windows.Forms.Button

End Class
