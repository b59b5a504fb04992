Partial Class frmRotazionePompe
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRotazionePompe))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnApplica = New System.Windows.Forms.Button
        Me.lblNomeModulo = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnHelp = New System.Windows.Forms.Button
        Me.tc = New TD.SandDock.TabControl
        Me.tpRotazionePompe1 = New TD.SandDock.TabPage
        Me.gbImpostazioniSoglie = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtSogliaAnaOFF0 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaAnaOFF1 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaAnaOFF2 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaAnaOFF3 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaAnaOFF4 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaAnaOFF5 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaAnaOFF6 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaAnaOFF7 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaAnaON1 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaAnaON2 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaAnaON3 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaAnaON4 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaAnaON5 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaAnaON6 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaAnaON7 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaAnaON8 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaDigON1 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaDigON2 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaDigON3 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaDigON4 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaDigON5 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaDigON6 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaDigON7 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaDigON8 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaDigOFF0 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaDigOFF1 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaDigOFF2 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaDigOFF3 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaDigOFF4 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaDigOFF5 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaDigOFF6 = New Landador.Controlli.RegExTextBox2
        Me.txtSogliaDigOFF7 = New Landador.Controlli.RegExTextBox2
        Me.btnGeneraVariabili = New System.Windows.Forms.Button
        Me.gbFunzionamentoSoglie = New System.Windows.Forms.GroupBox
        Me.txtVarGallMin = New Landador.Controlli.RegExTextBox2
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtVarSoglia = New Landador.Controlli.RegExTextBox2
        Me.txtVarGallMax = New Landador.Controlli.RegExTextBox2
        Me.btnVarGallMin = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.btnVarSoglia = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnVarGallMax = New System.Windows.Forms.Button
        Me.gbGenerali = New System.Windows.Forms.GroupBox
        Me.chkVarINTRUSIONE = New System.Windows.Forms.CheckBox
        Me.chkVarFAULT = New System.Windows.Forms.CheckBox
        Me.btnVarRitardoOFF = New System.Windows.Forms.Button
        Me.btnVarRitardoON = New System.Windows.Forms.Button
        Me.btnVarINTRUSIONE = New System.Windows.Forms.Button
        Me.btnVarFAULT = New System.Windows.Forms.Button
        Me.btnVarAUTSTAZ = New System.Windows.Forms.Button
        Me.btnVarBATT = New System.Windows.Forms.Button
        Me.btnVarNOEE = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtVarRitardoOFF = New Landador.Controlli.RegExTextBox2
        Me.txtVarRitardoON = New Landador.Controlli.RegExTextBox2
        Me.txtVarINTRUSIONE = New Landador.Controlli.RegExTextBox2
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtVarFAULT = New Landador.Controlli.RegExTextBox2
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtVarAUTSTAZ = New Landador.Controlli.RegExTextBox2
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtVarBATT = New Landador.Controlli.RegExTextBox2
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtVarNOEE = New Landador.Controlli.RegExTextBox2
        Me.Label5 = New System.Windows.Forms.Label
        Me.gbAbilitazione = New System.Windows.Forms.GroupBox
        Me.chkAbilitazione = New System.Windows.Forms.CheckBox
        Me.gbLogicaFunzionamento = New System.Windows.Forms.GroupBox
        Me.rbAlgPriorita = New System.Windows.Forms.RadioButton
        Me.rbAlgAvviamenti = New System.Windows.Forms.RadioButton
        Me.rbAlgTempo = New System.Windows.Forms.RadioButton
        Me.gbNumPompe = New System.Windows.Forms.GroupBox
        Me.nudNumeroPompe = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.tpRotazionePompe2 = New TD.SandDock.TabPage
        Me.CtlPompa1 = New ctlPompa
        Me.tpRotazionePompe3 = New TD.SandDock.TabPage
        Me.CtlPompa2 = New ctlPompa
        Me.tpRotazionePompe4 = New TD.SandDock.TabPage
        Me.CtlPompa3 = New ctlPompa
        Me.tpRotazionePompe5 = New TD.SandDock.TabPage
        Me.CtlPompa4 = New ctlPompa
        Me.tpRotazionePompe6 = New TD.SandDock.TabPage
        Me.CtlPompa5 = New ctlPompa
        Me.tpRotazionePompe7 = New TD.SandDock.TabPage
        Me.CtlPompa6 = New ctlPompa
        Me.tpRotazionePompe8 = New TD.SandDock.TabPage
        Me.CtlPompa7 = New ctlPompa
        Me.tpRotazionePompe9 = New TD.SandDock.TabPage
        Me.CtlPompa8 = New ctlPompa
        Me.Panel1.SuspendLayout()
        Me.tc.SuspendLayout()
        Me.tpRotazionePompe1.SuspendLayout()
        Me.gbImpostazioniSoglie.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbFunzionamentoSoglie.SuspendLayout()
        Me.gbGenerali.SuspendLayout()
        Me.gbAbilitazione.SuspendLayout()
        Me.gbLogicaFunzionamento.SuspendLayout()
        Me.gbNumPompe.SuspendLayout()
        CType(Me.nudNumeroPompe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpRotazionePompe2.SuspendLayout()
        Me.tpRotazionePompe3.SuspendLayout()
        Me.tpRotazionePompe4.SuspendLayout()
        Me.tpRotazionePompe5.SuspendLayout()
        Me.tpRotazionePompe6.SuspendLayout()
        Me.tpRotazionePompe7.SuspendLayout()
        Me.tpRotazionePompe8.SuspendLayout()
        Me.tpRotazionePompe9.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'btnApplica
        '
        resources.ApplyResources(Me.btnApplica, "btnApplica")
        Me.btnApplica.Name = "btnApplica"
        '
        'lblNomeModulo
        '
        resources.ApplyResources(Me.lblNomeModulo, "lblNomeModulo")
        Me.lblNomeModulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblNomeModulo.Name = "lblNomeModulo"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnHelp)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Controls.Add(Me.btnApplica)
        Me.Panel1.Controls.Add(Me.lblNomeModulo)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'tc
        '
        Me.tc.Controls.Add(Me.tpRotazionePompe1)
        Me.tc.Controls.Add(Me.tpRotazionePompe2)
        Me.tc.Controls.Add(Me.tpRotazionePompe3)
        Me.tc.Controls.Add(Me.tpRotazionePompe4)
        Me.tc.Controls.Add(Me.tpRotazionePompe5)
        Me.tc.Controls.Add(Me.tpRotazionePompe6)
        Me.tc.Controls.Add(Me.tpRotazionePompe7)
        Me.tc.Controls.Add(Me.tpRotazionePompe8)
        Me.tc.Controls.Add(Me.tpRotazionePompe9)
        resources.ApplyResources(Me.tc, "tc")
        Me.tc.Name = "tc"
        Me.tc.Renderer = New TD.SandDock.Rendering.WhidbeyRenderer
        Me.tc.TabLayout = TD.SandDock.TabLayout.Scrolling
        '
        'tpRotazionePompe1
        '
        resources.ApplyResources(Me.tpRotazionePompe1, "tpRotazionePompe1")
        Me.tpRotazionePompe1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpRotazionePompe1.Controls.Add(Me.gbImpostazioniSoglie)
        Me.tpRotazionePompe1.Controls.Add(Me.btnGeneraVariabili)
        Me.tpRotazionePompe1.Controls.Add(Me.gbFunzionamentoSoglie)
        Me.tpRotazionePompe1.Controls.Add(Me.gbGenerali)
        Me.tpRotazionePompe1.Controls.Add(Me.gbAbilitazione)
        Me.tpRotazionePompe1.Controls.Add(Me.gbLogicaFunzionamento)
        Me.tpRotazionePompe1.Controls.Add(Me.gbNumPompe)
        Me.tpRotazionePompe1.Name = "tpRotazionePompe1"
        Me.tpRotazionePompe1.Tag = "Guida/index.htm"
        '
        'gbImpostazioniSoglie
        '
        Me.gbImpostazioniSoglie.Controls.Add(Me.TableLayoutPanel1)
        resources.ApplyResources(Me.gbImpostazioniSoglie, "gbImpostazioniSoglie")
        Me.gbImpostazioniSoglie.Name = "gbImpostazioniSoglie"
        Me.gbImpostazioniSoglie.TabStop = False
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Label15, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label17, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label19, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label20, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label22, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label23, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label24, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label25, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label26, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label27, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label28, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label29, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label30, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaAnaOFF0, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaAnaOFF1, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaAnaOFF2, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaAnaOFF3, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaAnaOFF4, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaAnaOFF5, 3, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaAnaOFF6, 3, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaAnaOFF7, 3, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaAnaON1, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaAnaON2, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaAnaON3, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaAnaON4, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaAnaON5, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaAnaON6, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaAnaON7, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaAnaON8, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaDigON1, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaDigON2, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaDigON3, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaDigON4, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaDigON5, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaDigON6, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaDigON7, 2, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaDigON8, 2, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaDigOFF0, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaDigOFF1, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaDigOFF2, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaDigOFF3, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaDigOFF4, 4, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaDigOFF5, 4, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaDigOFF6, 4, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSogliaDigOFF7, 4, 9)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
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
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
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
        'txtSogliaAnaOFF0
        '
        resources.ApplyResources(Me.txtSogliaAnaOFF0, "txtSogliaAnaOFF0")
        Me.txtSogliaAnaOFF0.Name = "txtSogliaAnaOFF0"
        Me.txtSogliaAnaOFF0.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaAnaOFF1
        '
        resources.ApplyResources(Me.txtSogliaAnaOFF1, "txtSogliaAnaOFF1")
        Me.txtSogliaAnaOFF1.Name = "txtSogliaAnaOFF1"
        Me.txtSogliaAnaOFF1.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaAnaOFF2
        '
        resources.ApplyResources(Me.txtSogliaAnaOFF2, "txtSogliaAnaOFF2")
        Me.txtSogliaAnaOFF2.Name = "txtSogliaAnaOFF2"
        Me.txtSogliaAnaOFF2.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaAnaOFF3
        '
        resources.ApplyResources(Me.txtSogliaAnaOFF3, "txtSogliaAnaOFF3")
        Me.txtSogliaAnaOFF3.Name = "txtSogliaAnaOFF3"
        Me.txtSogliaAnaOFF3.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaAnaOFF4
        '
        resources.ApplyResources(Me.txtSogliaAnaOFF4, "txtSogliaAnaOFF4")
        Me.txtSogliaAnaOFF4.Name = "txtSogliaAnaOFF4"
        Me.txtSogliaAnaOFF4.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaAnaOFF5
        '
        resources.ApplyResources(Me.txtSogliaAnaOFF5, "txtSogliaAnaOFF5")
        Me.txtSogliaAnaOFF5.Name = "txtSogliaAnaOFF5"
        Me.txtSogliaAnaOFF5.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaAnaOFF6
        '
        resources.ApplyResources(Me.txtSogliaAnaOFF6, "txtSogliaAnaOFF6")
        Me.txtSogliaAnaOFF6.Name = "txtSogliaAnaOFF6"
        Me.txtSogliaAnaOFF6.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaAnaOFF7
        '
        resources.ApplyResources(Me.txtSogliaAnaOFF7, "txtSogliaAnaOFF7")
        Me.txtSogliaAnaOFF7.Name = "txtSogliaAnaOFF7"
        Me.txtSogliaAnaOFF7.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaAnaON1
        '
        resources.ApplyResources(Me.txtSogliaAnaON1, "txtSogliaAnaON1")
        Me.txtSogliaAnaON1.Name = "txtSogliaAnaON1"
        Me.txtSogliaAnaON1.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaAnaON2
        '
        resources.ApplyResources(Me.txtSogliaAnaON2, "txtSogliaAnaON2")
        Me.txtSogliaAnaON2.Name = "txtSogliaAnaON2"
        Me.txtSogliaAnaON2.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaAnaON3
        '
        resources.ApplyResources(Me.txtSogliaAnaON3, "txtSogliaAnaON3")
        Me.txtSogliaAnaON3.Name = "txtSogliaAnaON3"
        Me.txtSogliaAnaON3.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaAnaON4
        '
        resources.ApplyResources(Me.txtSogliaAnaON4, "txtSogliaAnaON4")
        Me.txtSogliaAnaON4.Name = "txtSogliaAnaON4"
        Me.txtSogliaAnaON4.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaAnaON5
        '
        resources.ApplyResources(Me.txtSogliaAnaON5, "txtSogliaAnaON5")
        Me.txtSogliaAnaON5.Name = "txtSogliaAnaON5"
        Me.txtSogliaAnaON5.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaAnaON6
        '
        resources.ApplyResources(Me.txtSogliaAnaON6, "txtSogliaAnaON6")
        Me.txtSogliaAnaON6.Name = "txtSogliaAnaON6"
        Me.txtSogliaAnaON6.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaAnaON7
        '
        resources.ApplyResources(Me.txtSogliaAnaON7, "txtSogliaAnaON7")
        Me.txtSogliaAnaON7.Name = "txtSogliaAnaON7"
        Me.txtSogliaAnaON7.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaAnaON8
        '
        resources.ApplyResources(Me.txtSogliaAnaON8, "txtSogliaAnaON8")
        Me.txtSogliaAnaON8.Name = "txtSogliaAnaON8"
        Me.txtSogliaAnaON8.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaDigON1
        '
        resources.ApplyResources(Me.txtSogliaDigON1, "txtSogliaDigON1")
        Me.txtSogliaDigON1.Name = "txtSogliaDigON1"
        Me.txtSogliaDigON1.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaDigON2
        '
        resources.ApplyResources(Me.txtSogliaDigON2, "txtSogliaDigON2")
        Me.txtSogliaDigON2.Name = "txtSogliaDigON2"
        Me.txtSogliaDigON2.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaDigON3
        '
        resources.ApplyResources(Me.txtSogliaDigON3, "txtSogliaDigON3")
        Me.txtSogliaDigON3.Name = "txtSogliaDigON3"
        Me.txtSogliaDigON3.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaDigON4
        '
        resources.ApplyResources(Me.txtSogliaDigON4, "txtSogliaDigON4")
        Me.txtSogliaDigON4.Name = "txtSogliaDigON4"
        Me.txtSogliaDigON4.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaDigON5
        '
        resources.ApplyResources(Me.txtSogliaDigON5, "txtSogliaDigON5")
        Me.txtSogliaDigON5.Name = "txtSogliaDigON5"
        Me.txtSogliaDigON5.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaDigON6
        '
        resources.ApplyResources(Me.txtSogliaDigON6, "txtSogliaDigON6")
        Me.txtSogliaDigON6.Name = "txtSogliaDigON6"
        Me.txtSogliaDigON6.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaDigON7
        '
        resources.ApplyResources(Me.txtSogliaDigON7, "txtSogliaDigON7")
        Me.txtSogliaDigON7.Name = "txtSogliaDigON7"
        Me.txtSogliaDigON7.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaDigON8
        '
        resources.ApplyResources(Me.txtSogliaDigON8, "txtSogliaDigON8")
        Me.txtSogliaDigON8.Name = "txtSogliaDigON8"
        Me.txtSogliaDigON8.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaDigOFF0
        '
        resources.ApplyResources(Me.txtSogliaDigOFF0, "txtSogliaDigOFF0")
        Me.txtSogliaDigOFF0.Name = "txtSogliaDigOFF0"
        Me.txtSogliaDigOFF0.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaDigOFF1
        '
        resources.ApplyResources(Me.txtSogliaDigOFF1, "txtSogliaDigOFF1")
        Me.txtSogliaDigOFF1.Name = "txtSogliaDigOFF1"
        Me.txtSogliaDigOFF1.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaDigOFF2
        '
        resources.ApplyResources(Me.txtSogliaDigOFF2, "txtSogliaDigOFF2")
        Me.txtSogliaDigOFF2.Name = "txtSogliaDigOFF2"
        Me.txtSogliaDigOFF2.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaDigOFF3
        '
        resources.ApplyResources(Me.txtSogliaDigOFF3, "txtSogliaDigOFF3")
        Me.txtSogliaDigOFF3.Name = "txtSogliaDigOFF3"
        Me.txtSogliaDigOFF3.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaDigOFF4
        '
        resources.ApplyResources(Me.txtSogliaDigOFF4, "txtSogliaDigOFF4")
        Me.txtSogliaDigOFF4.Name = "txtSogliaDigOFF4"
        Me.txtSogliaDigOFF4.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaDigOFF5
        '
        resources.ApplyResources(Me.txtSogliaDigOFF5, "txtSogliaDigOFF5")
        Me.txtSogliaDigOFF5.Name = "txtSogliaDigOFF5"
        Me.txtSogliaDigOFF5.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaDigOFF6
        '
        resources.ApplyResources(Me.txtSogliaDigOFF6, "txtSogliaDigOFF6")
        Me.txtSogliaDigOFF6.Name = "txtSogliaDigOFF6"
        Me.txtSogliaDigOFF6.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'txtSogliaDigOFF7
        '
        resources.ApplyResources(Me.txtSogliaDigOFF7, "txtSogliaDigOFF7")
        Me.txtSogliaDigOFF7.Name = "txtSogliaDigOFF7"
        Me.txtSogliaDigOFF7.Pattern = "^[-+]?(\w{1,32})?$"
        '
        'btnGeneraVariabili
        '
        resources.ApplyResources(Me.btnGeneraVariabili, "btnGeneraVariabili")
        Me.btnGeneraVariabili.Name = "btnGeneraVariabili"
        Me.btnGeneraVariabili.UseVisualStyleBackColor = True
        '
        'gbFunzionamentoSoglie
        '
        Me.gbFunzionamentoSoglie.Controls.Add(Me.txtVarGallMin)
        Me.gbFunzionamentoSoglie.Controls.Add(Me.Label8)
        Me.gbFunzionamentoSoglie.Controls.Add(Me.txtVarSoglia)
        Me.gbFunzionamentoSoglie.Controls.Add(Me.txtVarGallMax)
        Me.gbFunzionamentoSoglie.Controls.Add(Me.btnVarGallMin)
        Me.gbFunzionamentoSoglie.Controls.Add(Me.Label12)
        Me.gbFunzionamentoSoglie.Controls.Add(Me.btnVarSoglia)
        Me.gbFunzionamentoSoglie.Controls.Add(Me.Label4)
        Me.gbFunzionamentoSoglie.Controls.Add(Me.btnVarGallMax)
        resources.ApplyResources(Me.gbFunzionamentoSoglie, "gbFunzionamentoSoglie")
        Me.gbFunzionamentoSoglie.Name = "gbFunzionamentoSoglie"
        Me.gbFunzionamentoSoglie.TabStop = False
        '
        'txtVarGallMin
        '
        resources.ApplyResources(Me.txtVarGallMin, "txtVarGallMin")
        Me.txtVarGallMin.Name = "txtVarGallMin"
        Me.txtVarGallMin.Pattern = "^((\w{1,32}))?$"
        Me.txtVarGallMin.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        Me.txtVarGallMin.RegExType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        Me.txtVarGallMin.ZeroOrOne = True
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'txtVarSoglia
        '
        resources.ApplyResources(Me.txtVarSoglia, "txtVarSoglia")
        Me.txtVarSoglia.Name = "txtVarSoglia"
        Me.txtVarSoglia.Pattern = "^((\w{1,32}))$"
        Me.txtVarSoglia.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        Me.txtVarSoglia.RegExType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        '
        'txtVarGallMax
        '
        resources.ApplyResources(Me.txtVarGallMax, "txtVarGallMax")
        Me.txtVarGallMax.Name = "txtVarGallMax"
        Me.txtVarGallMax.Pattern = "^((\w{1,32}))?$"
        Me.txtVarGallMax.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        Me.txtVarGallMax.RegExType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        Me.txtVarGallMax.ZeroOrOne = True
        '
        'btnVarGallMin
        '
        resources.ApplyResources(Me.btnVarGallMin, "btnVarGallMin")
        Me.btnVarGallMin.Name = "btnVarGallMin"
        Me.btnVarGallMin.UseVisualStyleBackColor = True
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'btnVarSoglia
        '
        resources.ApplyResources(Me.btnVarSoglia, "btnVarSoglia")
        Me.btnVarSoglia.Name = "btnVarSoglia"
        Me.btnVarSoglia.UseVisualStyleBackColor = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'btnVarGallMax
        '
        resources.ApplyResources(Me.btnVarGallMax, "btnVarGallMax")
        Me.btnVarGallMax.Name = "btnVarGallMax"
        Me.btnVarGallMax.UseVisualStyleBackColor = True
        '
        'gbGenerali
        '
        Me.gbGenerali.Controls.Add(Me.chkVarINTRUSIONE)
        Me.gbGenerali.Controls.Add(Me.chkVarFAULT)
        Me.gbGenerali.Controls.Add(Me.btnVarRitardoOFF)
        Me.gbGenerali.Controls.Add(Me.btnVarRitardoON)
        Me.gbGenerali.Controls.Add(Me.btnVarINTRUSIONE)
        Me.gbGenerali.Controls.Add(Me.btnVarFAULT)
        Me.gbGenerali.Controls.Add(Me.btnVarAUTSTAZ)
        Me.gbGenerali.Controls.Add(Me.btnVarBATT)
        Me.gbGenerali.Controls.Add(Me.btnVarNOEE)
        Me.gbGenerali.Controls.Add(Me.Label10)
        Me.gbGenerali.Controls.Add(Me.txtVarRitardoOFF)
        Me.gbGenerali.Controls.Add(Me.txtVarRitardoON)
        Me.gbGenerali.Controls.Add(Me.txtVarINTRUSIONE)
        Me.gbGenerali.Controls.Add(Me.Label3)
        Me.gbGenerali.Controls.Add(Me.txtVarFAULT)
        Me.gbGenerali.Controls.Add(Me.Label9)
        Me.gbGenerali.Controls.Add(Me.Label2)
        Me.gbGenerali.Controls.Add(Me.txtVarAUTSTAZ)
        Me.gbGenerali.Controls.Add(Me.Label7)
        Me.gbGenerali.Controls.Add(Me.txtVarBATT)
        Me.gbGenerali.Controls.Add(Me.Label6)
        Me.gbGenerali.Controls.Add(Me.txtVarNOEE)
        Me.gbGenerali.Controls.Add(Me.Label5)
        resources.ApplyResources(Me.gbGenerali, "gbGenerali")
        Me.gbGenerali.Name = "gbGenerali"
        Me.gbGenerali.TabStop = False
        '
        'chkVarINTRUSIONE
        '
        resources.ApplyResources(Me.chkVarINTRUSIONE, "chkVarINTRUSIONE")
        Me.chkVarINTRUSIONE.Name = "chkVarINTRUSIONE"
        Me.chkVarINTRUSIONE.UseVisualStyleBackColor = True
        '
        'chkVarFAULT
        '
        resources.ApplyResources(Me.chkVarFAULT, "chkVarFAULT")
        Me.chkVarFAULT.Name = "chkVarFAULT"
        Me.chkVarFAULT.UseVisualStyleBackColor = True
        '
        'btnVarRitardoOFF
        '
        resources.ApplyResources(Me.btnVarRitardoOFF, "btnVarRitardoOFF")
        Me.btnVarRitardoOFF.Name = "btnVarRitardoOFF"
        Me.btnVarRitardoOFF.UseVisualStyleBackColor = True
        '
        'btnVarRitardoON
        '
        resources.ApplyResources(Me.btnVarRitardoON, "btnVarRitardoON")
        Me.btnVarRitardoON.Name = "btnVarRitardoON"
        Me.btnVarRitardoON.UseVisualStyleBackColor = True
        '
        'btnVarINTRUSIONE
        '
        resources.ApplyResources(Me.btnVarINTRUSIONE, "btnVarINTRUSIONE")
        Me.btnVarINTRUSIONE.Name = "btnVarINTRUSIONE"
        Me.btnVarINTRUSIONE.UseVisualStyleBackColor = True
        '
        'btnVarFAULT
        '
        resources.ApplyResources(Me.btnVarFAULT, "btnVarFAULT")
        Me.btnVarFAULT.Name = "btnVarFAULT"
        Me.btnVarFAULT.UseVisualStyleBackColor = True
        '
        'btnVarAUTSTAZ
        '
        resources.ApplyResources(Me.btnVarAUTSTAZ, "btnVarAUTSTAZ")
        Me.btnVarAUTSTAZ.Name = "btnVarAUTSTAZ"
        Me.btnVarAUTSTAZ.UseVisualStyleBackColor = True
        '
        'btnVarBATT
        '
        resources.ApplyResources(Me.btnVarBATT, "btnVarBATT")
        Me.btnVarBATT.Name = "btnVarBATT"
        Me.btnVarBATT.UseVisualStyleBackColor = True
        '
        'btnVarNOEE
        '
        resources.ApplyResources(Me.btnVarNOEE, "btnVarNOEE")
        Me.btnVarNOEE.Name = "btnVarNOEE"
        Me.btnVarNOEE.UseVisualStyleBackColor = True
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'txtVarRitardoOFF
        '
        resources.ApplyResources(Me.txtVarRitardoOFF, "txtVarRitardoOFF")
        Me.txtVarRitardoOFF.Name = "txtVarRitardoOFF"
        Me.txtVarRitardoOFF.Pattern = "^((\w{1,32}))$"
        Me.txtVarRitardoOFF.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        Me.txtVarRitardoOFF.RegExType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        '
        'txtVarRitardoON
        '
        resources.ApplyResources(Me.txtVarRitardoON, "txtVarRitardoON")
        Me.txtVarRitardoON.Name = "txtVarRitardoON"
        Me.txtVarRitardoON.Pattern = "^((\w{1,32}))$"
        Me.txtVarRitardoON.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        Me.txtVarRitardoON.RegExType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        '
        'txtVarINTRUSIONE
        '
        resources.ApplyResources(Me.txtVarINTRUSIONE, "txtVarINTRUSIONE")
        Me.txtVarINTRUSIONE.Name = "txtVarINTRUSIONE"
        Me.txtVarINTRUSIONE.Pattern = "^((\w{1,32}))$"
        Me.txtVarINTRUSIONE.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        Me.txtVarINTRUSIONE.RegExType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'txtVarFAULT
        '
        resources.ApplyResources(Me.txtVarFAULT, "txtVarFAULT")
        Me.txtVarFAULT.Name = "txtVarFAULT"
        Me.txtVarFAULT.Pattern = "^((\w{1,32}))$"
        Me.txtVarFAULT.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        Me.txtVarFAULT.RegExType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtVarAUTSTAZ
        '
        resources.ApplyResources(Me.txtVarAUTSTAZ, "txtVarAUTSTAZ")
        Me.txtVarAUTSTAZ.Name = "txtVarAUTSTAZ"
        Me.txtVarAUTSTAZ.Pattern = "^((\w{1,32}))$"
        Me.txtVarAUTSTAZ.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        Me.txtVarAUTSTAZ.RegExType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'txtVarBATT
        '
        resources.ApplyResources(Me.txtVarBATT, "txtVarBATT")
        Me.txtVarBATT.Name = "txtVarBATT"
        Me.txtVarBATT.Pattern = "^((\w{1,32}))$"
        Me.txtVarBATT.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        Me.txtVarBATT.RegExType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'txtVarNOEE
        '
        resources.ApplyResources(Me.txtVarNOEE, "txtVarNOEE")
        Me.txtVarNOEE.Name = "txtVarNOEE"
        Me.txtVarNOEE.Pattern = "^((\w{1,32}))$"
        Me.txtVarNOEE.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        Me.txtVarNOEE.RegExType = Landador.RegularExpressions.RegExp.Patterns.Variabile
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'gbAbilitazione
        '
        Me.gbAbilitazione.Controls.Add(Me.chkAbilitazione)
        resources.ApplyResources(Me.gbAbilitazione, "gbAbilitazione")
        Me.gbAbilitazione.Name = "gbAbilitazione"
        Me.gbAbilitazione.TabStop = False
        '
        'chkAbilitazione
        '
        resources.ApplyResources(Me.chkAbilitazione, "chkAbilitazione")
        Me.chkAbilitazione.Name = "chkAbilitazione"
        Me.chkAbilitazione.UseVisualStyleBackColor = True
        '
        'gbLogicaFunzionamento
        '
        Me.gbLogicaFunzionamento.Controls.Add(Me.rbAlgPriorita)
        Me.gbLogicaFunzionamento.Controls.Add(Me.rbAlgAvviamenti)
        Me.gbLogicaFunzionamento.Controls.Add(Me.rbAlgTempo)
        resources.ApplyResources(Me.gbLogicaFunzionamento, "gbLogicaFunzionamento")
        Me.gbLogicaFunzionamento.Name = "gbLogicaFunzionamento"
        Me.gbLogicaFunzionamento.TabStop = False
        '
        'rbAlgPriorita
        '
        resources.ApplyResources(Me.rbAlgPriorita, "rbAlgPriorita")
        Me.rbAlgPriorita.Name = "rbAlgPriorita"
        Me.rbAlgPriorita.UseVisualStyleBackColor = True
        '
        'rbAlgAvviamenti
        '
        resources.ApplyResources(Me.rbAlgAvviamenti, "rbAlgAvviamenti")
        Me.rbAlgAvviamenti.Checked = True
        Me.rbAlgAvviamenti.Name = "rbAlgAvviamenti"
        Me.rbAlgAvviamenti.TabStop = True
        Me.rbAlgAvviamenti.UseVisualStyleBackColor = True
        '
        'rbAlgTempo
        '
        resources.ApplyResources(Me.rbAlgTempo, "rbAlgTempo")
        Me.rbAlgTempo.Name = "rbAlgTempo"
        Me.rbAlgTempo.UseVisualStyleBackColor = True
        '
        'gbNumPompe
        '
        Me.gbNumPompe.Controls.Add(Me.nudNumeroPompe)
        Me.gbNumPompe.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.gbNumPompe, "gbNumPompe")
        Me.gbNumPompe.Name = "gbNumPompe"
        Me.gbNumPompe.TabStop = False
        '
        'nudNumeroPompe
        '
        resources.ApplyResources(Me.nudNumeroPompe, "nudNumeroPompe")
        Me.nudNumeroPompe.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.nudNumeroPompe.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudNumeroPompe.Name = "nudNumeroPompe"
        Me.nudNumeroPompe.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'tpRotazionePompe2
        '
        resources.ApplyResources(Me.tpRotazionePompe2, "tpRotazionePompe2")
        Me.tpRotazionePompe2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpRotazionePompe2.Controls.Add(Me.CtlPompa1)
        Me.tpRotazionePompe2.Name = "tpRotazionePompe2"
        Me.tpRotazionePompe2.Tag = "Guida/index.htm"
        '
        'CtlPompa1
        '
        Me.CtlPompa1.Abilitazione = False
        Me.CtlPompa1.Algoritmo = ctlPompa.EnumTipoAlgoritmo.AlternanzaSemplice
        resources.ApplyResources(Me.CtlPompa1, "CtlPompa1")
        Me.CtlPompa1.Name = "CtlPompa1"
        '
        'tpRotazionePompe3
        '
        resources.ApplyResources(Me.tpRotazionePompe3, "tpRotazionePompe3")
        Me.tpRotazionePompe3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpRotazionePompe3.Controls.Add(Me.CtlPompa2)
        Me.tpRotazionePompe3.Name = "tpRotazionePompe3"
        '
        'CtlPompa2
        '
        Me.CtlPompa2.Abilitazione = False
        Me.CtlPompa2.Algoritmo = ctlPompa.EnumTipoAlgoritmo.AlternanzaSemplice
        resources.ApplyResources(Me.CtlPompa2, "CtlPompa2")
        Me.CtlPompa2.Name = "CtlPompa2"
        '
        'tpRotazionePompe4
        '
        resources.ApplyResources(Me.tpRotazionePompe4, "tpRotazionePompe4")
        Me.tpRotazionePompe4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpRotazionePompe4.Controls.Add(Me.CtlPompa3)
        Me.tpRotazionePompe4.Name = "tpRotazionePompe4"
        '
        'CtlPompa3
        '
        Me.CtlPompa3.Abilitazione = False
        Me.CtlPompa3.Algoritmo = ctlPompa.EnumTipoAlgoritmo.AlternanzaSemplice
        resources.ApplyResources(Me.CtlPompa3, "CtlPompa3")
        Me.CtlPompa3.Name = "CtlPompa3"
        '
        'tpRotazionePompe5
        '
        resources.ApplyResources(Me.tpRotazionePompe5, "tpRotazionePompe5")
        Me.tpRotazionePompe5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpRotazionePompe5.Controls.Add(Me.CtlPompa4)
        Me.tpRotazionePompe5.Name = "tpRotazionePompe5"
        '
        'CtlPompa4
        '
        Me.CtlPompa4.Abilitazione = False
        Me.CtlPompa4.Algoritmo = ctlPompa.EnumTipoAlgoritmo.AlternanzaSemplice
        resources.ApplyResources(Me.CtlPompa4, "CtlPompa4")
        Me.CtlPompa4.Name = "CtlPompa4"
        '
        'tpRotazionePompe6
        '
        resources.ApplyResources(Me.tpRotazionePompe6, "tpRotazionePompe6")
        Me.tpRotazionePompe6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpRotazionePompe6.Controls.Add(Me.CtlPompa5)
        Me.tpRotazionePompe6.Name = "tpRotazionePompe6"
        '
        'CtlPompa5
        '
        Me.CtlPompa5.Abilitazione = False
        Me.CtlPompa5.Algoritmo = ctlPompa.EnumTipoAlgoritmo.AlternanzaSemplice
        resources.ApplyResources(Me.CtlPompa5, "CtlPompa5")
        Me.CtlPompa5.Name = "CtlPompa5"
        '
        'tpRotazionePompe7
        '
        resources.ApplyResources(Me.tpRotazionePompe7, "tpRotazionePompe7")
        Me.tpRotazionePompe7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpRotazionePompe7.Controls.Add(Me.CtlPompa6)
        Me.tpRotazionePompe7.Name = "tpRotazionePompe7"
        '
        'CtlPompa6
        '
        Me.CtlPompa6.Abilitazione = False
        Me.CtlPompa6.Algoritmo = ctlPompa.EnumTipoAlgoritmo.AlternanzaSemplice
        resources.ApplyResources(Me.CtlPompa6, "CtlPompa6")
        Me.CtlPompa6.Name = "CtlPompa6"
        '
        'tpRotazionePompe8
        '
        resources.ApplyResources(Me.tpRotazionePompe8, "tpRotazionePompe8")
        Me.tpRotazionePompe8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpRotazionePompe8.Controls.Add(Me.CtlPompa7)
        Me.tpRotazionePompe8.Name = "tpRotazionePompe8"
        '
        'CtlPompa7
        '
        Me.CtlPompa7.Abilitazione = False
        Me.CtlPompa7.Algoritmo = ctlPompa.EnumTipoAlgoritmo.AlternanzaSemplice
        resources.ApplyResources(Me.CtlPompa7, "CtlPompa7")
        Me.CtlPompa7.Name = "CtlPompa7"
        '
        'tpRotazionePompe9
        '
        resources.ApplyResources(Me.tpRotazionePompe9, "tpRotazionePompe9")
        Me.tpRotazionePompe9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpRotazionePompe9.Controls.Add(Me.CtlPompa8)
        Me.tpRotazionePompe9.Name = "tpRotazionePompe9"
        '
        'CtlPompa8
        '
        Me.CtlPompa8.Abilitazione = False
        Me.CtlPompa8.Algoritmo = ctlPompa.EnumTipoAlgoritmo.AlternanzaSemplice
        resources.ApplyResources(Me.CtlPompa8, "CtlPompa8")
        Me.CtlPompa8.Name = "CtlPompa8"
        '
        'frmRotazionePompe
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRotazionePompe"
        Me.ShowInTaskbar = False
        Me.Tag = "Guida/Variables.htm"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tc.ResumeLayout(False)
        Me.tpRotazionePompe1.ResumeLayout(False)
        Me.gbImpostazioniSoglie.ResumeLayout(False)
        Me.gbImpostazioniSoglie.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.gbFunzionamentoSoglie.ResumeLayout(False)
        Me.gbFunzionamentoSoglie.PerformLayout()
        Me.gbGenerali.ResumeLayout(False)
        Me.gbGenerali.PerformLayout()
        Me.gbAbilitazione.ResumeLayout(False)
        Me.gbAbilitazione.PerformLayout()
        Me.gbLogicaFunzionamento.ResumeLayout(False)
        Me.gbLogicaFunzionamento.PerformLayout()
        Me.gbNumPompe.ResumeLayout(False)
        Me.gbNumPompe.PerformLayout()
        CType(Me.nudNumeroPompe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpRotazionePompe2.ResumeLayout(False)
        Me.tpRotazionePompe3.ResumeLayout(False)
        Me.tpRotazionePompe4.ResumeLayout(False)
        Me.tpRotazionePompe5.ResumeLayout(False)
        Me.tpRotazionePompe6.ResumeLayout(False)
        Me.tpRotazionePompe7.ResumeLayout(False)
        Me.tpRotazionePompe8.ResumeLayout(False)
        Me.tpRotazionePompe9.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents tpRotazionePompe1 As TD.SandDock.TabPage
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtSogliaAnaOFF0 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaAnaOFF1 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaAnaOFF2 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaAnaOFF3 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaAnaOFF4 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaAnaOFF5 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaAnaOFF6 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaAnaOFF7 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaAnaON1 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaAnaON2 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaAnaON3 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaAnaON4 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaAnaON5 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaAnaON6 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaAnaON7 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaAnaON8 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaDigON1 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaDigON2 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaDigON3 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaDigON4 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSogliaDigON5 As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkVarINTRUSIONE As System.Windows.Forms.CheckBox
    Friend WithEvents chkVarFAULT As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents gbAbilitazione As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tpRotazionePompe2 As TD.SandDock.TabPage
    Friend WithEvents CtlPompa1 As ctlPompa
    Friend WithEvents tpRotazionePompe3 As TD.SandDock.TabPage
    Friend WithEvents CtlPompa2 As ctlPompa
    Friend WithEvents tpRotazionePompe4 As TD.SandDock.TabPage
    Friend WithEvents CtlPompa3 As ctlPompa
    Friend WithEvents tpRotazionePompe5 As TD.SandDock.TabPage
    Friend WithEvents CtlPompa4 As ctlPompa
    Friend WithEvents tpRotazionePompe6 As TD.SandDock.TabPage
    Friend WithEvents CtlPompa5 As ctlPompa
    Friend WithEvents tpRotazionePompe7 As TD.SandDock.TabPage
    Friend WithEvents CtlPompa6 As ctlPompa
    Friend WithEvents tpRotazionePompe8 As TD.SandDock.TabPage
    Friend WithEvents CtlPompa7 As ctlPompa
    Friend WithEvents tpRotazionePompe9 As TD.SandDock.TabPage
    Friend WithEvents CtlPompa8 As ctlPompa
End Class
