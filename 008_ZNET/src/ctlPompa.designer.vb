<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPompa
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlPompa))
		Me.gbImpostazioniPompa = New System.Windows.Forms.GroupBox
		Me.gbContatoriPompa = New System.Windows.Forms.GroupBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.txtVarInputContatore = New Landador.Controlli.RegExTextBox2
		Me.btnVarInputContatore = New System.Windows.Forms.Button
		Me.gbSetpoint = New System.Windows.Forms.GroupBox
		Me.chkGN = New System.Windows.Forms.CheckBox
		Me.gbEI = New System.Windows.Forms.GroupBox
		Me.nudMeseFineEstate = New System.Windows.Forms.NumericUpDown
		Me.nudGiornoFineEstate = New System.Windows.Forms.NumericUpDown
		Me.nudMeseInizioEstate = New System.Windows.Forms.NumericUpDown
		Me.nudGiornoInizioEstate = New System.Windows.Forms.NumericUpDown
		Me.lblGiornoFineEstate2 = New System.Windows.Forms.Label
		Me.nudSetpointInverno = New System.Windows.Forms.NumericUpDown
		Me.Label45 = New System.Windows.Forms.Label
		Me.nudSetpointEstate = New System.Windows.Forms.NumericUpDown
		Me.lblSetpointInverno = New System.Windows.Forms.Label
		Me.Label47 = New System.Windows.Forms.Label
		Me.lblGiornoInizioEstate = New System.Windows.Forms.Label
		Me.lblSetpointEstate = New System.Windows.Forms.Label
		Me.gbGN = New System.Windows.Forms.GroupBox
		Me.lblInizioGiorno = New System.Windows.Forms.Label
		Me.lblSetpointNotte = New System.Windows.Forms.Label
		Me.lblSetpointGiorno = New System.Windows.Forms.Label
		Me.lblFineGiorno = New System.Windows.Forms.Label
		Me.nudInizioGiorno = New System.Windows.Forms.NumericUpDown
		Me.nudSetpointNotte = New System.Windows.Forms.NumericUpDown
		Me.nudSetpointGiorno = New System.Windows.Forms.NumericUpDown
		Me.nudFineGiorno = New System.Windows.Forms.NumericUpDown
		Me.chkEI = New System.Windows.Forms.CheckBox
		Me.chkAbilitaSetpoint = New System.Windows.Forms.CheckBox
		Me.nudSetpoint = New System.Windows.Forms.NumericUpDown
		Me.lblSetpoint = New System.Windows.Forms.Label
		Me.gbPriorita = New System.Windows.Forms.GroupBox
		Me.nudPriorita = New System.Windows.Forms.NumericUpDown
		Me.Label55 = New System.Windows.Forms.Label
		Me.gbOUT = New System.Windows.Forms.GroupBox
		Me.txtVarCMD = New Landador.Controlli.RegExTextBox2
		Me.Label58 = New System.Windows.Forms.Label
		Me.btnVarSTATUS = New System.Windows.Forms.Button
		Me.Label59 = New System.Windows.Forms.Label
		Me.btnVarDISC = New System.Windows.Forms.Button
		Me.txtVarDISC = New Landador.Controlli.RegExTextBox2
		Me.btnVarCMD = New System.Windows.Forms.Button
		Me.Label60 = New System.Windows.Forms.Label
		Me.txtVarSTATUS = New Landador.Controlli.RegExTextBox2
		Me.gbIN = New System.Windows.Forms.GroupBox
		Me.cmbTS1 = New System.Windows.Forms.ComboBox
		Me.cmbTMAXPAUSE = New System.Windows.Forms.ComboBox
		Me.cmbTMAXWORK = New System.Windows.Forms.ComboBox
		Me.cmbTDISC = New System.Windows.Forms.ComboBox
		Me.Label62 = New System.Windows.Forms.Label
		Me.txtVarAM = New Landador.Controlli.RegExTextBox2
		Me.btnVarTMAXPAUSE = New System.Windows.Forms.Button
		Me.btnVarTDISC = New System.Windows.Forms.Button
		Me.btnVarTMAXWORK = New System.Windows.Forms.Button
		Me.btnVarRST = New System.Windows.Forms.Button
		Me.Label63 = New System.Windows.Forms.Label
		Me.btnVarRUN = New System.Windows.Forms.Button
		Me.txtVarTERM = New Landador.Controlli.RegExTextBox2
		Me.btnVarCMDON = New System.Windows.Forms.Button
		Me.Label64 = New System.Windows.Forms.Label
		Me.btnVarPLCON = New System.Windows.Forms.Button
		Me.txtVarAUX1 = New Landador.Controlli.RegExTextBox2
		Me.btnVarSCADA = New System.Windows.Forms.Button
		Me.Label65 = New System.Windows.Forms.Label
		Me.btnVarAUX2 = New System.Windows.Forms.Button
		Me.txtVarAUX2 = New Landador.Controlli.RegExTextBox2
		Me.btnVarAUX1 = New System.Windows.Forms.Button
		Me.Label66 = New System.Windows.Forms.Label
		Me.btnVarTERM = New System.Windows.Forms.Button
		Me.txtVarSCADA = New Landador.Controlli.RegExTextBox2
		Me.btnVarAM = New System.Windows.Forms.Button
		Me.Label67 = New System.Windows.Forms.Label
		Me.Label68 = New System.Windows.Forms.Label
		Me.txtVarPLCON = New Landador.Controlli.RegExTextBox2
		Me.Label69 = New System.Windows.Forms.Label
		Me.Label70 = New System.Windows.Forms.Label
		Me.Label71 = New System.Windows.Forms.Label
		Me.txtVarCMDON = New Landador.Controlli.RegExTextBox2
		Me.Label72 = New System.Windows.Forms.Label
		Me.Label73 = New System.Windows.Forms.Label
		Me.txtVarRUN = New Landador.Controlli.RegExTextBox2
		Me.Label74 = New System.Windows.Forms.Label
		Me.txtVarTMAXPAUSE = New Landador.Controlli.RegExTextBox2
		Me.txtVarTDISC = New Landador.Controlli.RegExTextBox2
		Me.txtVarTMAXWORK = New Landador.Controlli.RegExTextBox2
		Me.txtVarRST = New Landador.Controlli.RegExTextBox2
		Me.gbImpostazioniPompa.SuspendLayout()
		Me.gbContatoriPompa.SuspendLayout()
		Me.gbSetpoint.SuspendLayout()
		Me.gbEI.SuspendLayout()
		CType(Me.nudMeseFineEstate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nudGiornoFineEstate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nudMeseInizioEstate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nudGiornoInizioEstate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nudSetpointInverno, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nudSetpointEstate, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.gbGN.SuspendLayout()
		CType(Me.nudInizioGiorno, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nudSetpointNotte, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nudSetpointGiorno, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nudFineGiorno, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nudSetpoint, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.gbPriorita.SuspendLayout()
		CType(Me.nudPriorita, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.gbOUT.SuspendLayout()
		Me.gbIN.SuspendLayout()
		Me.SuspendLayout()
		'
		'gbImpostazioniPompa
		'
		Me.gbImpostazioniPompa.Controls.Add(Me.gbContatoriPompa)
		Me.gbImpostazioniPompa.Controls.Add(Me.gbSetpoint)
		Me.gbImpostazioniPompa.Controls.Add(Me.gbPriorita)
		Me.gbImpostazioniPompa.Controls.Add(Me.gbOUT)
		Me.gbImpostazioniPompa.Controls.Add(Me.gbIN)
		resources.ApplyResources(Me.gbImpostazioniPompa, "gbImpostazioniPompa")
		Me.gbImpostazioniPompa.Name = "gbImpostazioniPompa"
		Me.gbImpostazioniPompa.TabStop = False
		'
		'gbContatoriPompa
		'
		Me.gbContatoriPompa.Controls.Add(Me.Label1)
		Me.gbContatoriPompa.Controls.Add(Me.txtVarInputContatore)
		Me.gbContatoriPompa.Controls.Add(Me.btnVarInputContatore)
		resources.ApplyResources(Me.gbContatoriPompa, "gbContatoriPompa")
		Me.gbContatoriPompa.Name = "gbContatoriPompa"
		Me.gbContatoriPompa.TabStop = False
		'
		'Label1
		'
		resources.ApplyResources(Me.Label1, "Label1")
		Me.Label1.Name = "Label1"
		'
		'txtVarInputContatore
		'
		resources.ApplyResources(Me.txtVarInputContatore, "txtVarInputContatore")
		Me.txtVarInputContatore.Name = "txtVarInputContatore"
		Me.txtVarInputContatore.Pattern = "^(\w{1,32})$"
		Me.txtVarInputContatore.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		Me.txtVarInputContatore.RegExType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		'
		'btnVarInputContatore
		'
		resources.ApplyResources(Me.btnVarInputContatore, "btnVarInputContatore")
		Me.btnVarInputContatore.Name = "btnVarInputContatore"
		Me.btnVarInputContatore.UseVisualStyleBackColor = True
		'
		'gbSetpoint
		'
		Me.gbSetpoint.Controls.Add(Me.chkGN)
		Me.gbSetpoint.Controls.Add(Me.gbEI)
		Me.gbSetpoint.Controls.Add(Me.gbGN)
		Me.gbSetpoint.Controls.Add(Me.chkEI)
		Me.gbSetpoint.Controls.Add(Me.chkAbilitaSetpoint)
		Me.gbSetpoint.Controls.Add(Me.nudSetpoint)
		Me.gbSetpoint.Controls.Add(Me.lblSetpoint)
		resources.ApplyResources(Me.gbSetpoint, "gbSetpoint")
		Me.gbSetpoint.Name = "gbSetpoint"
		Me.gbSetpoint.TabStop = False
		'
		'chkGN
		'
		resources.ApplyResources(Me.chkGN, "chkGN")
		Me.chkGN.Name = "chkGN"
		Me.chkGN.UseVisualStyleBackColor = True
		'
		'gbEI
		'
		Me.gbEI.Controls.Add(Me.nudMeseFineEstate)
		Me.gbEI.Controls.Add(Me.nudGiornoFineEstate)
		Me.gbEI.Controls.Add(Me.nudMeseInizioEstate)
		Me.gbEI.Controls.Add(Me.nudGiornoInizioEstate)
		Me.gbEI.Controls.Add(Me.lblGiornoFineEstate2)
		Me.gbEI.Controls.Add(Me.nudSetpointInverno)
		Me.gbEI.Controls.Add(Me.Label45)
		Me.gbEI.Controls.Add(Me.nudSetpointEstate)
		Me.gbEI.Controls.Add(Me.lblSetpointInverno)
		Me.gbEI.Controls.Add(Me.Label47)
		Me.gbEI.Controls.Add(Me.lblGiornoInizioEstate)
		Me.gbEI.Controls.Add(Me.lblSetpointEstate)
		resources.ApplyResources(Me.gbEI, "gbEI")
		Me.gbEI.Name = "gbEI"
		Me.gbEI.TabStop = False
		'
		'nudMeseFineEstate
		'
		resources.ApplyResources(Me.nudMeseFineEstate, "nudMeseFineEstate")
		Me.nudMeseFineEstate.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
		Me.nudMeseFineEstate.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.nudMeseFineEstate.Name = "nudMeseFineEstate"
		Me.nudMeseFineEstate.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'nudGiornoFineEstate
		'
		resources.ApplyResources(Me.nudGiornoFineEstate, "nudGiornoFineEstate")
		Me.nudGiornoFineEstate.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
		Me.nudGiornoFineEstate.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.nudGiornoFineEstate.Name = "nudGiornoFineEstate"
		Me.nudGiornoFineEstate.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'nudMeseInizioEstate
		'
		resources.ApplyResources(Me.nudMeseInizioEstate, "nudMeseInizioEstate")
		Me.nudMeseInizioEstate.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
		Me.nudMeseInizioEstate.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.nudMeseInizioEstate.Name = "nudMeseInizioEstate"
		Me.nudMeseInizioEstate.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'nudGiornoInizioEstate
		'
		resources.ApplyResources(Me.nudGiornoInizioEstate, "nudGiornoInizioEstate")
		Me.nudGiornoInizioEstate.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
		Me.nudGiornoInizioEstate.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.nudGiornoInizioEstate.Name = "nudGiornoInizioEstate"
		Me.nudGiornoInizioEstate.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'lblGiornoFineEstate2
		'
		resources.ApplyResources(Me.lblGiornoFineEstate2, "lblGiornoFineEstate2")
		Me.lblGiornoFineEstate2.Name = "lblGiornoFineEstate2"
		'
		'nudSetpointInverno
		'
		Me.nudSetpointInverno.DecimalPlaces = 2
		resources.ApplyResources(Me.nudSetpointInverno, "nudSetpointInverno")
		Me.nudSetpointInverno.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
		Me.nudSetpointInverno.Name = "nudSetpointInverno"
		'
		'Label45
		'
		resources.ApplyResources(Me.Label45, "Label45")
		Me.Label45.Name = "Label45"
		'
		'nudSetpointEstate
		'
		Me.nudSetpointEstate.DecimalPlaces = 2
		resources.ApplyResources(Me.nudSetpointEstate, "nudSetpointEstate")
		Me.nudSetpointEstate.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
		Me.nudSetpointEstate.Name = "nudSetpointEstate"
		'
		'lblSetpointInverno
		'
		resources.ApplyResources(Me.lblSetpointInverno, "lblSetpointInverno")
		Me.lblSetpointInverno.Name = "lblSetpointInverno"
		'
		'Label47
		'
		resources.ApplyResources(Me.Label47, "Label47")
		Me.Label47.Name = "Label47"
		'
		'lblGiornoInizioEstate
		'
		resources.ApplyResources(Me.lblGiornoInizioEstate, "lblGiornoInizioEstate")
		Me.lblGiornoInizioEstate.Name = "lblGiornoInizioEstate"
		'
		'lblSetpointEstate
		'
		resources.ApplyResources(Me.lblSetpointEstate, "lblSetpointEstate")
		Me.lblSetpointEstate.Name = "lblSetpointEstate"
		'
		'gbGN
		'
		Me.gbGN.Controls.Add(Me.lblInizioGiorno)
		Me.gbGN.Controls.Add(Me.lblSetpointNotte)
		Me.gbGN.Controls.Add(Me.lblSetpointGiorno)
		Me.gbGN.Controls.Add(Me.lblFineGiorno)
		Me.gbGN.Controls.Add(Me.nudInizioGiorno)
		Me.gbGN.Controls.Add(Me.nudSetpointNotte)
		Me.gbGN.Controls.Add(Me.nudSetpointGiorno)
		Me.gbGN.Controls.Add(Me.nudFineGiorno)
		resources.ApplyResources(Me.gbGN, "gbGN")
		Me.gbGN.Name = "gbGN"
		Me.gbGN.TabStop = False
		'
		'lblInizioGiorno
		'
		resources.ApplyResources(Me.lblInizioGiorno, "lblInizioGiorno")
		Me.lblInizioGiorno.Name = "lblInizioGiorno"
		'
		'lblSetpointNotte
		'
		resources.ApplyResources(Me.lblSetpointNotte, "lblSetpointNotte")
		Me.lblSetpointNotte.Name = "lblSetpointNotte"
		'
		'lblSetpointGiorno
		'
		resources.ApplyResources(Me.lblSetpointGiorno, "lblSetpointGiorno")
		Me.lblSetpointGiorno.Name = "lblSetpointGiorno"
		'
		'lblFineGiorno
		'
		resources.ApplyResources(Me.lblFineGiorno, "lblFineGiorno")
		Me.lblFineGiorno.Name = "lblFineGiorno"
		'
		'nudInizioGiorno
		'
		resources.ApplyResources(Me.nudInizioGiorno, "nudInizioGiorno")
		Me.nudInizioGiorno.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
		Me.nudInizioGiorno.Name = "nudInizioGiorno"
		'
		'nudSetpointNotte
		'
		Me.nudSetpointNotte.DecimalPlaces = 2
		resources.ApplyResources(Me.nudSetpointNotte, "nudSetpointNotte")
		Me.nudSetpointNotte.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
		Me.nudSetpointNotte.Name = "nudSetpointNotte"
		'
		'nudSetpointGiorno
		'
		Me.nudSetpointGiorno.DecimalPlaces = 2
		resources.ApplyResources(Me.nudSetpointGiorno, "nudSetpointGiorno")
		Me.nudSetpointGiorno.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
		Me.nudSetpointGiorno.Name = "nudSetpointGiorno"
		'
		'nudFineGiorno
		'
		resources.ApplyResources(Me.nudFineGiorno, "nudFineGiorno")
		Me.nudFineGiorno.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
		Me.nudFineGiorno.Name = "nudFineGiorno"
		'
		'chkEI
		'
		resources.ApplyResources(Me.chkEI, "chkEI")
		Me.chkEI.Name = "chkEI"
		Me.chkEI.UseVisualStyleBackColor = True
		'
		'chkAbilitaSetpoint
		'
		resources.ApplyResources(Me.chkAbilitaSetpoint, "chkAbilitaSetpoint")
		Me.chkAbilitaSetpoint.Name = "chkAbilitaSetpoint"
		Me.chkAbilitaSetpoint.UseVisualStyleBackColor = True
		'
		'nudSetpoint
		'
		Me.nudSetpoint.DecimalPlaces = 2
		resources.ApplyResources(Me.nudSetpoint, "nudSetpoint")
		Me.nudSetpoint.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
		Me.nudSetpoint.Name = "nudSetpoint"
		'
		'lblSetpoint
		'
		resources.ApplyResources(Me.lblSetpoint, "lblSetpoint")
		Me.lblSetpoint.Name = "lblSetpoint"
		'
		'gbPriorita
		'
		Me.gbPriorita.Controls.Add(Me.nudPriorita)
		Me.gbPriorita.Controls.Add(Me.Label55)
		resources.ApplyResources(Me.gbPriorita, "gbPriorita")
		Me.gbPriorita.Name = "gbPriorita"
		Me.gbPriorita.TabStop = False
		'
		'nudPriorita
		'
		resources.ApplyResources(Me.nudPriorita, "nudPriorita")
		Me.nudPriorita.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
		Me.nudPriorita.Name = "nudPriorita"
		'
		'Label55
		'
		resources.ApplyResources(Me.Label55, "Label55")
		Me.Label55.Name = "Label55"
		'
		'gbOUT
		'
		Me.gbOUT.Controls.Add(Me.txtVarCMD)
		Me.gbOUT.Controls.Add(Me.Label58)
		Me.gbOUT.Controls.Add(Me.btnVarSTATUS)
		Me.gbOUT.Controls.Add(Me.Label59)
		Me.gbOUT.Controls.Add(Me.btnVarDISC)
		Me.gbOUT.Controls.Add(Me.txtVarDISC)
		Me.gbOUT.Controls.Add(Me.btnVarCMD)
		Me.gbOUT.Controls.Add(Me.Label60)
		Me.gbOUT.Controls.Add(Me.txtVarSTATUS)
		resources.ApplyResources(Me.gbOUT, "gbOUT")
		Me.gbOUT.Name = "gbOUT"
		Me.gbOUT.TabStop = False
		'
		'txtVarCMD
		'
		resources.ApplyResources(Me.txtVarCMD, "txtVarCMD")
		Me.txtVarCMD.Name = "txtVarCMD"
		Me.txtVarCMD.Pattern = "^(\w{1,32})$"
		Me.txtVarCMD.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		Me.txtVarCMD.RegExType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		'
		'Label58
		'
		resources.ApplyResources(Me.Label58, "Label58")
		Me.Label58.Name = "Label58"
		'
		'btnVarSTATUS
		'
		resources.ApplyResources(Me.btnVarSTATUS, "btnVarSTATUS")
		Me.btnVarSTATUS.Name = "btnVarSTATUS"
		Me.btnVarSTATUS.UseVisualStyleBackColor = True
		'
		'Label59
		'
		resources.ApplyResources(Me.Label59, "Label59")
		Me.Label59.Name = "Label59"
		'
		'btnVarDISC
		'
		resources.ApplyResources(Me.btnVarDISC, "btnVarDISC")
		Me.btnVarDISC.Name = "btnVarDISC"
		Me.btnVarDISC.UseVisualStyleBackColor = True
		'
		'txtVarDISC
		'
		resources.ApplyResources(Me.txtVarDISC, "txtVarDISC")
		Me.txtVarDISC.Name = "txtVarDISC"
		Me.txtVarDISC.Pattern = "^(\w{1,32})$"
		Me.txtVarDISC.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		Me.txtVarDISC.RegExType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		'
		'btnVarCMD
		'
		resources.ApplyResources(Me.btnVarCMD, "btnVarCMD")
		Me.btnVarCMD.Name = "btnVarCMD"
		Me.btnVarCMD.UseVisualStyleBackColor = True
		'
		'Label60
		'
		resources.ApplyResources(Me.Label60, "Label60")
		Me.Label60.Name = "Label60"
		'
		'txtVarSTATUS
		'
		resources.ApplyResources(Me.txtVarSTATUS, "txtVarSTATUS")
		Me.txtVarSTATUS.Name = "txtVarSTATUS"
		Me.txtVarSTATUS.Pattern = "^(\w{1,32})$"
		Me.txtVarSTATUS.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		Me.txtVarSTATUS.RegExType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		'
		'gbIN
		'
		Me.gbIN.Controls.Add(Me.cmbTS1)
		Me.gbIN.Controls.Add(Me.cmbTMAXPAUSE)
		Me.gbIN.Controls.Add(Me.cmbTMAXWORK)
		Me.gbIN.Controls.Add(Me.cmbTDISC)
		Me.gbIN.Controls.Add(Me.Label62)
		Me.gbIN.Controls.Add(Me.txtVarAM)
		Me.gbIN.Controls.Add(Me.btnVarTMAXPAUSE)
		Me.gbIN.Controls.Add(Me.btnVarTDISC)
		Me.gbIN.Controls.Add(Me.btnVarTMAXWORK)
		Me.gbIN.Controls.Add(Me.btnVarRST)
		Me.gbIN.Controls.Add(Me.Label63)
		Me.gbIN.Controls.Add(Me.btnVarRUN)
		Me.gbIN.Controls.Add(Me.txtVarTERM)
		Me.gbIN.Controls.Add(Me.btnVarCMDON)
		Me.gbIN.Controls.Add(Me.Label64)
		Me.gbIN.Controls.Add(Me.btnVarPLCON)
		Me.gbIN.Controls.Add(Me.txtVarAUX1)
		Me.gbIN.Controls.Add(Me.btnVarSCADA)
		Me.gbIN.Controls.Add(Me.Label65)
		Me.gbIN.Controls.Add(Me.btnVarAUX2)
		Me.gbIN.Controls.Add(Me.txtVarAUX2)
		Me.gbIN.Controls.Add(Me.btnVarAUX1)
		Me.gbIN.Controls.Add(Me.Label66)
		Me.gbIN.Controls.Add(Me.btnVarTERM)
		Me.gbIN.Controls.Add(Me.txtVarSCADA)
		Me.gbIN.Controls.Add(Me.btnVarAM)
		Me.gbIN.Controls.Add(Me.Label67)
		Me.gbIN.Controls.Add(Me.Label68)
		Me.gbIN.Controls.Add(Me.txtVarPLCON)
		Me.gbIN.Controls.Add(Me.Label69)
		Me.gbIN.Controls.Add(Me.Label70)
		Me.gbIN.Controls.Add(Me.Label71)
		Me.gbIN.Controls.Add(Me.txtVarCMDON)
		Me.gbIN.Controls.Add(Me.Label72)
		Me.gbIN.Controls.Add(Me.Label73)
		Me.gbIN.Controls.Add(Me.txtVarRUN)
		Me.gbIN.Controls.Add(Me.Label74)
		Me.gbIN.Controls.Add(Me.txtVarTMAXPAUSE)
		Me.gbIN.Controls.Add(Me.txtVarTDISC)
		Me.gbIN.Controls.Add(Me.txtVarTMAXWORK)
		Me.gbIN.Controls.Add(Me.txtVarRST)
		resources.ApplyResources(Me.gbIN, "gbIN")
		Me.gbIN.Name = "gbIN"
		Me.gbIN.TabStop = False
		'
		'cmbTS1
		'
		Me.cmbTS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbTS1.FormattingEnabled = True
		resources.ApplyResources(Me.cmbTS1, "cmbTS1")
		Me.cmbTS1.Name = "cmbTS1"
		'
		'cmbTMAXPAUSE
		'
		Me.cmbTMAXPAUSE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbTMAXPAUSE.FormattingEnabled = True
		resources.ApplyResources(Me.cmbTMAXPAUSE, "cmbTMAXPAUSE")
		Me.cmbTMAXPAUSE.Name = "cmbTMAXPAUSE"
		'
		'cmbTMAXWORK
		'
		Me.cmbTMAXWORK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbTMAXWORK.FormattingEnabled = True
		resources.ApplyResources(Me.cmbTMAXWORK, "cmbTMAXWORK")
		Me.cmbTMAXWORK.Name = "cmbTMAXWORK"
		'
		'cmbTDISC
		'
		Me.cmbTDISC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbTDISC.FormattingEnabled = True
		resources.ApplyResources(Me.cmbTDISC, "cmbTDISC")
		Me.cmbTDISC.Name = "cmbTDISC"
		'
		'Label62
		'
		resources.ApplyResources(Me.Label62, "Label62")
		Me.Label62.Name = "Label62"
		'
		'txtVarAM
		'
		resources.ApplyResources(Me.txtVarAM, "txtVarAM")
		Me.txtVarAM.Name = "txtVarAM"
		Me.txtVarAM.Pattern = "^(\w{1,32})$"
		Me.txtVarAM.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		Me.txtVarAM.RegExType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		'
		'btnVarTMAXPAUSE
		'
		resources.ApplyResources(Me.btnVarTMAXPAUSE, "btnVarTMAXPAUSE")
		Me.btnVarTMAXPAUSE.Name = "btnVarTMAXPAUSE"
		Me.btnVarTMAXPAUSE.UseVisualStyleBackColor = True
		'
		'btnVarTDISC
		'
		resources.ApplyResources(Me.btnVarTDISC, "btnVarTDISC")
		Me.btnVarTDISC.Name = "btnVarTDISC"
		Me.btnVarTDISC.UseVisualStyleBackColor = True
		'
		'btnVarTMAXWORK
		'
		resources.ApplyResources(Me.btnVarTMAXWORK, "btnVarTMAXWORK")
		Me.btnVarTMAXWORK.Name = "btnVarTMAXWORK"
		Me.btnVarTMAXWORK.UseVisualStyleBackColor = True
		'
		'btnVarRST
		'
		resources.ApplyResources(Me.btnVarRST, "btnVarRST")
		Me.btnVarRST.Name = "btnVarRST"
		Me.btnVarRST.UseVisualStyleBackColor = True
		'
		'Label63
		'
		resources.ApplyResources(Me.Label63, "Label63")
		Me.Label63.Name = "Label63"
		'
		'btnVarRUN
		'
		resources.ApplyResources(Me.btnVarRUN, "btnVarRUN")
		Me.btnVarRUN.Name = "btnVarRUN"
		Me.btnVarRUN.UseVisualStyleBackColor = True
		'
		'txtVarTERM
		'
		resources.ApplyResources(Me.txtVarTERM, "txtVarTERM")
		Me.txtVarTERM.Name = "txtVarTERM"
		Me.txtVarTERM.Pattern = "^(\w{1,32})$"
		Me.txtVarTERM.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		Me.txtVarTERM.RegExType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		'
		'btnVarCMDON
		'
		resources.ApplyResources(Me.btnVarCMDON, "btnVarCMDON")
		Me.btnVarCMDON.Name = "btnVarCMDON"
		Me.btnVarCMDON.UseVisualStyleBackColor = True
		'
		'Label64
		'
		resources.ApplyResources(Me.Label64, "Label64")
		Me.Label64.Name = "Label64"
		'
		'btnVarPLCON
		'
		resources.ApplyResources(Me.btnVarPLCON, "btnVarPLCON")
		Me.btnVarPLCON.Name = "btnVarPLCON"
		Me.btnVarPLCON.UseVisualStyleBackColor = True
		'
		'txtVarAUX1
		'
		resources.ApplyResources(Me.txtVarAUX1, "txtVarAUX1")
		Me.txtVarAUX1.Name = "txtVarAUX1"
		Me.txtVarAUX1.Pattern = "^(\w{1,32})?$"
		Me.txtVarAUX1.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		Me.txtVarAUX1.RegExType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		Me.txtVarAUX1.ZeroOrOne = True
		'
		'btnVarSCADA
		'
		resources.ApplyResources(Me.btnVarSCADA, "btnVarSCADA")
		Me.btnVarSCADA.Name = "btnVarSCADA"
		Me.btnVarSCADA.UseVisualStyleBackColor = True
		'
		'Label65
		'
		resources.ApplyResources(Me.Label65, "Label65")
		Me.Label65.Name = "Label65"
		'
		'btnVarAUX2
		'
		resources.ApplyResources(Me.btnVarAUX2, "btnVarAUX2")
		Me.btnVarAUX2.Name = "btnVarAUX2"
		Me.btnVarAUX2.UseVisualStyleBackColor = True
		'
		'txtVarAUX2
		'
		resources.ApplyResources(Me.txtVarAUX2, "txtVarAUX2")
		Me.txtVarAUX2.Name = "txtVarAUX2"
		Me.txtVarAUX2.Pattern = "^(\w{1,32})?$"
		Me.txtVarAUX2.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		Me.txtVarAUX2.RegExType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		Me.txtVarAUX2.ZeroOrOne = True
		'
		'btnVarAUX1
		'
		resources.ApplyResources(Me.btnVarAUX1, "btnVarAUX1")
		Me.btnVarAUX1.Name = "btnVarAUX1"
		Me.btnVarAUX1.UseVisualStyleBackColor = True
		'
		'Label66
		'
		resources.ApplyResources(Me.Label66, "Label66")
		Me.Label66.Name = "Label66"
		'
		'btnVarTERM
		'
		resources.ApplyResources(Me.btnVarTERM, "btnVarTERM")
		Me.btnVarTERM.Name = "btnVarTERM"
		Me.btnVarTERM.UseVisualStyleBackColor = True
		'
		'txtVarSCADA
		'
		resources.ApplyResources(Me.txtVarSCADA, "txtVarSCADA")
		Me.txtVarSCADA.Name = "txtVarSCADA"
		Me.txtVarSCADA.Pattern = "^(\w{1,32})$"
		Me.txtVarSCADA.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		Me.txtVarSCADA.RegExType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		'
		'btnVarAM
		'
		resources.ApplyResources(Me.btnVarAM, "btnVarAM")
		Me.btnVarAM.Name = "btnVarAM"
		Me.btnVarAM.UseVisualStyleBackColor = True
		'
		'Label67
		'
		resources.ApplyResources(Me.Label67, "Label67")
		Me.Label67.Name = "Label67"
		'
		'Label68
		'
		resources.ApplyResources(Me.Label68, "Label68")
		Me.Label68.Name = "Label68"
		'
		'txtVarPLCON
		'
		resources.ApplyResources(Me.txtVarPLCON, "txtVarPLCON")
		Me.txtVarPLCON.Name = "txtVarPLCON"
		Me.txtVarPLCON.Pattern = "^(\w{1,32})$"
		Me.txtVarPLCON.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		Me.txtVarPLCON.RegExType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		'
		'Label69
		'
		resources.ApplyResources(Me.Label69, "Label69")
		Me.Label69.Name = "Label69"
		'
		'Label70
		'
		resources.ApplyResources(Me.Label70, "Label70")
		Me.Label70.Name = "Label70"
		'
		'Label71
		'
		resources.ApplyResources(Me.Label71, "Label71")
		Me.Label71.Name = "Label71"
		'
		'txtVarCMDON
		'
		resources.ApplyResources(Me.txtVarCMDON, "txtVarCMDON")
		Me.txtVarCMDON.Name = "txtVarCMDON"
		Me.txtVarCMDON.Pattern = "^(\w{1,32})$"
		Me.txtVarCMDON.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		Me.txtVarCMDON.RegExType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		'
		'Label72
		'
		resources.ApplyResources(Me.Label72, "Label72")
		Me.Label72.Name = "Label72"
		'
		'Label73
		'
		resources.ApplyResources(Me.Label73, "Label73")
		Me.Label73.Name = "Label73"
		'
		'txtVarRUN
		'
		resources.ApplyResources(Me.txtVarRUN, "txtVarRUN")
		Me.txtVarRUN.Name = "txtVarRUN"
		Me.txtVarRUN.Pattern = "^(\w{1,32})$"
		Me.txtVarRUN.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		Me.txtVarRUN.RegExType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		'
		'Label74
		'
		resources.ApplyResources(Me.Label74, "Label74")
		Me.Label74.Name = "Label74"
		'
		'txtVarTMAXPAUSE
		'
		resources.ApplyResources(Me.txtVarTMAXPAUSE, "txtVarTMAXPAUSE")
		Me.txtVarTMAXPAUSE.Name = "txtVarTMAXPAUSE"
		Me.txtVarTMAXPAUSE.Pattern = "^(\w{1,32})$"
		Me.txtVarTMAXPAUSE.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		Me.txtVarTMAXPAUSE.RegExType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		'
		'txtVarTDISC
		'
		resources.ApplyResources(Me.txtVarTDISC, "txtVarTDISC")
		Me.txtVarTDISC.Name = "txtVarTDISC"
		Me.txtVarTDISC.Pattern = "^(\w{1,32})$"
		Me.txtVarTDISC.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		Me.txtVarTDISC.RegExType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		'
		'txtVarTMAXWORK
		'
		resources.ApplyResources(Me.txtVarTMAXWORK, "txtVarTMAXWORK")
		Me.txtVarTMAXWORK.Name = "txtVarTMAXWORK"
		Me.txtVarTMAXWORK.Pattern = "^(\w{1,32})$"
		Me.txtVarTMAXWORK.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		Me.txtVarTMAXWORK.RegExType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		'
		'txtVarRST
		'
		resources.ApplyResources(Me.txtVarRST, "txtVarRST")
		Me.txtVarRST.Name = "txtVarRST"
		Me.txtVarRST.Pattern = "^(\w{1,32})$"
		Me.txtVarRST.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		Me.txtVarRST.RegExType = Landador.RegularExpressions.RegExp.Patterns.nome_variabile
		'
		'ctlPompa
		'
		resources.ApplyResources(Me, "$this")
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.gbImpostazioniPompa)
		Me.Name = "ctlPompa"
		Me.gbImpostazioniPompa.ResumeLayout(False)
		Me.gbContatoriPompa.ResumeLayout(False)
		Me.gbContatoriPompa.PerformLayout()
		Me.gbSetpoint.ResumeLayout(False)
		Me.gbSetpoint.PerformLayout()
		Me.gbEI.ResumeLayout(False)
		Me.gbEI.PerformLayout()
		CType(Me.nudMeseFineEstate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nudGiornoFineEstate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nudMeseInizioEstate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nudGiornoInizioEstate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nudSetpointInverno, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nudSetpointEstate, System.ComponentModel.ISupportInitialize).EndInit()
		Me.gbGN.ResumeLayout(False)
		Me.gbGN.PerformLayout()
		CType(Me.nudInizioGiorno, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nudSetpointNotte, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nudSetpointGiorno, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nudFineGiorno, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nudSetpoint, System.ComponentModel.ISupportInitialize).EndInit()
		Me.gbPriorita.ResumeLayout(False)
		Me.gbPriorita.PerformLayout()
		CType(Me.nudPriorita, System.ComponentModel.ISupportInitialize).EndInit()
		Me.gbOUT.ResumeLayout(False)
		Me.gbOUT.PerformLayout()
		Me.gbIN.ResumeLayout(False)
		Me.gbIN.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents gbImpostazioniPompa As System.Windows.Forms.GroupBox
    Friend WithEvents gbSetpoint As System.Windows.Forms.GroupBox
    Friend WithEvents chkGN As System.Windows.Forms.CheckBox
    Friend WithEvents gbEI As System.Windows.Forms.GroupBox
    Friend WithEvents nudMeseFineEstate As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudGiornoFineEstate As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMeseInizioEstate As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudGiornoInizioEstate As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblGiornoFineEstate2 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents lblSetpointInverno As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents lblGiornoInizioEstate As System.Windows.Forms.Label
    Friend WithEvents lblSetpointEstate As System.Windows.Forms.Label
    Friend WithEvents gbGN As System.Windows.Forms.GroupBox
    Friend WithEvents lblInizioGiorno As System.Windows.Forms.Label
    Friend WithEvents lblSetpointNotte As System.Windows.Forms.Label
    Friend WithEvents lblSetpointGiorno As System.Windows.Forms.Label
    Friend WithEvents lblFineGiorno As System.Windows.Forms.Label
    Friend WithEvents nudInizioGiorno As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudFineGiorno As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkEI As System.Windows.Forms.CheckBox
    Friend WithEvents chkAbilitaSetpoint As System.Windows.Forms.CheckBox
    Friend WithEvents lblSetpoint As System.Windows.Forms.Label
    Friend WithEvents gbPriorita As System.Windows.Forms.GroupBox
    Friend WithEvents nudPriorita As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents gbOUT As System.Windows.Forms.GroupBox
    Friend WithEvents txtVarCMD As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents btnVarSTATUS As System.Windows.Forms.Button
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents btnVarDISC As System.Windows.Forms.Button
    Friend WithEvents txtVarDISC As Landador.Controlli.RegExTextBox2
    Friend WithEvents btnVarCMD As System.Windows.Forms.Button
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents txtVarSTATUS As Landador.Controlli.RegExTextBox2
    Friend WithEvents gbIN As System.Windows.Forms.GroupBox
    Friend WithEvents cmbTS1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTMAXPAUSE As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTMAXWORK As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTDISC As System.Windows.Forms.ComboBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents txtVarAM As Landador.Controlli.RegExTextBox2
    Friend WithEvents btnVarRST As System.Windows.Forms.Button
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents btnVarRUN As System.Windows.Forms.Button
    Friend WithEvents txtVarTERM As Landador.Controlli.RegExTextBox2
    Friend WithEvents btnVarCMDON As System.Windows.Forms.Button
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents btnVarPLCON As System.Windows.Forms.Button
    Friend WithEvents txtVarAUX1 As Landador.Controlli.RegExTextBox2
    Friend WithEvents btnVarSCADA As System.Windows.Forms.Button
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents btnVarAUX2 As System.Windows.Forms.Button
    Friend WithEvents txtVarAUX2 As Landador.Controlli.RegExTextBox2
    Friend WithEvents btnVarAUX1 As System.Windows.Forms.Button
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents btnVarTERM As System.Windows.Forms.Button
    Friend WithEvents txtVarSCADA As Landador.Controlli.RegExTextBox2
    Friend WithEvents btnVarAM As System.Windows.Forms.Button
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents txtVarPLCON As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents txtVarCMDON As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents txtVarRUN As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents txtVarRST As Landador.Controlli.RegExTextBox2
    Friend WithEvents nudSetpointInverno As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSetpointEstate As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSetpointNotte As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSetpointGiorno As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSetpoint As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbContatoriPompa As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtVarInputContatore As Landador.Controlli.RegExTextBox2
    Friend WithEvents btnVarInputContatore As System.Windows.Forms.Button
    Friend WithEvents btnVarTMAXPAUSE As System.Windows.Forms.Button
    Friend WithEvents btnVarTMAXWORK As System.Windows.Forms.Button
    Friend WithEvents txtVarTMAXPAUSE As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtVarTMAXWORK As Landador.Controlli.RegExTextBox2
    Friend WithEvents btnVarTDISC As System.Windows.Forms.Button
    Friend WithEvents txtVarTDISC As Landador.Controlli.RegExTextBox2

End Class
