Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlTeleCommon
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
    'Può essere modificata utilizzando Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlTeleCommon))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnApplica = New System.Windows.Forms.Button()
        Me.lblNomeModulo = New System.Windows.Forms.Label()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.tc = New System.Windows.Forms.TabControl()
        Me.tpInvioFile = New System.Windows.Forms.TabPage()
        Me.gbParametriSd = New System.Windows.Forms.GroupBox()
        Me.cmbDeleteAfter = New System.Windows.Forms.ComboBox()
        Me.lblDeleteAfter = New System.Windows.Forms.Label()
        Me.gbInvioAllarmi = New System.Windows.Forms.GroupBox()
        Me.cmbPeriodoAllarmi = New System.Windows.Forms.ComboBox()
        Me.txtNumMaxAllarmi = New System.Windows.Forms.NumericUpDown()
        Me.lblNumMaxAllarmi = New System.Windows.Forms.Label()
        Me.lblDebugAllarmi = New System.Windows.Forms.Label()
        Me.lblInvioTramiteAllarmi = New System.Windows.Forms.Label()
        Me.dtpOraInvioAllarmi = New System.Windows.Forms.DateTimePicker()
        Me.chkDebugAllarmi = New System.Windows.Forms.CheckBox()
        Me.chkIsEmailAllarmi = New System.Windows.Forms.CheckBox()
        Me.chkIsFtpAllarmi = New System.Windows.Forms.CheckBox()
        Me.chkIsSdAllarmi = New System.Windows.Forms.CheckBox()
        Me.lblOraInvioAllarmi = New System.Windows.Forms.Label()
        Me.lblPeriodoAllarmi = New System.Windows.Forms.Label()
        Me.gbParamFunzionamento = New System.Windows.Forms.GroupBox()
        Me.txtNomeRTU = New Landador.Controlli.RegExTextBox2()
        Me.lblNomeRTU = New System.Windows.Forms.Label()
        Me.gbParametriFtp = New System.Windows.Forms.GroupBox()
        Me.txtPathFtp = New Landador.Controlli.RegExTextBox2()
        Me.lblPathFtp = New System.Windows.Forms.Label()
        Me.txtPortFtp = New System.Windows.Forms.NumericUpDown()
        Me.lblPortFtp = New System.Windows.Forms.Label()
        Me.txtServerFTP = New Landador.Controlli.RegExTextBox2()
        Me.txtUserFTP = New Landador.Controlli.RegExTextBox2()
        Me.txtPasswordFTP = New Landador.Controlli.RegExTextBox2()
        Me.lblPasswordFTP = New System.Windows.Forms.Label()
        Me.lblUtenteFTP = New System.Windows.Forms.Label()
        Me.lblServerFTP = New System.Windows.Forms.Label()
        Me.gbParametriEmail = New System.Windows.Forms.GroupBox()
        Me.txtUserEmail = New Landador.Controlli.RegExTextBox2()
        Me.txtPasswordEmail = New Landador.Controlli.RegExTextBox2()
        Me.lblPasswordEmail = New System.Windows.Forms.Label()
        Me.lblUserEmail = New System.Windows.Forms.Label()
        Me.chkEmailEncryption = New System.Windows.Forms.CheckBox()
        Me.lblEmailEncryption = New System.Windows.Forms.Label()
        Me.txtPortEmail = New System.Windows.Forms.NumericUpDown()
        Me.lblPortEmail = New System.Windows.Forms.Label()
        Me.txtServerEmail = New Landador.Controlli.RegExTextBox2()
        Me.lblServerEmail = New System.Windows.Forms.Label()
        Me.txtOggetto = New Landador.Controlli.RegExTextBox2()
        Me.lblEmailTo = New System.Windows.Forms.Label()
        Me.txtEmailTo = New Landador.Controlli.RegExTextBox2()
        Me.lblEmailFrom = New System.Windows.Forms.Label()
        Me.txtEmailFrom = New Landador.Controlli.RegExTextBox2()
        Me.lblOggetto = New System.Windows.Forms.Label()
        Me.gbInvioLogDati = New System.Windows.Forms.GroupBox()
        Me.cmbPeriodoDati = New System.Windows.Forms.ComboBox()
        Me.lblDebugDati = New System.Windows.Forms.Label()
        Me.lblInvioTramiteDati = New System.Windows.Forms.Label()
        Me.dtpOraInvioDati = New System.Windows.Forms.DateTimePicker()
        Me.chkDebugDati = New System.Windows.Forms.CheckBox()
        Me.chkIsEmailDati = New System.Windows.Forms.CheckBox()
        Me.chkIsFtpDati = New System.Windows.Forms.CheckBox()
        Me.chkIsSdDati = New System.Windows.Forms.CheckBox()
        Me.lblOraInvioDati = New System.Windows.Forms.Label()
        Me.lblPeriodoDati = New System.Windows.Forms.Label()
        Me.tpImpostazioniSMS = New System.Windows.Forms.TabPage()
        Me.ctlSettingSMS = New ZNET.Finestre.ctlSettingSMS()
        Me.tpInvioAllarmi = New System.Windows.Forms.TabPage()
        Me.ctlAlarmiSmsImpostazioni = New ZNET.Finestre.ctlImpInvioAlarmi()
        Me.pnlBottom.SuspendLayout()
        Me.tc.SuspendLayout()
        Me.tpInvioFile.SuspendLayout()
        Me.gbParametriSd.SuspendLayout()
        Me.gbInvioAllarmi.SuspendLayout()
        CType(Me.txtNumMaxAllarmi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbParamFunzionamento.SuspendLayout()
        Me.gbParametriFtp.SuspendLayout()
        CType(Me.txtPortFtp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbParametriEmail.SuspendLayout()
        CType(Me.txtPortEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbInvioLogDati.SuspendLayout()
        Me.tpImpostazioniSMS.SuspendLayout()
        Me.tpInvioAllarmi.SuspendLayout()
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
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.btnHelp)
        Me.pnlBottom.Controls.Add(Me.btnOK)
        Me.pnlBottom.Controls.Add(Me.btnAnnulla)
        Me.pnlBottom.Controls.Add(Me.btnApplica)
        Me.pnlBottom.Controls.Add(Me.lblNomeModulo)
        resources.ApplyResources(Me.pnlBottom, "pnlBottom")
        Me.pnlBottom.Name = "pnlBottom"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'tc
        '
        Me.tc.Controls.Add(Me.tpInvioFile)
        Me.tc.Controls.Add(Me.tpImpostazioniSMS)
        Me.tc.Controls.Add(Me.tpInvioAllarmi)
        resources.ApplyResources(Me.tc, "tc")
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        '
        'tpInvioFile
        '
        resources.ApplyResources(Me.tpInvioFile, "tpInvioFile")
        Me.tpInvioFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpInvioFile.Controls.Add(Me.gbParametriSd)
        Me.tpInvioFile.Controls.Add(Me.gbInvioAllarmi)
        Me.tpInvioFile.Controls.Add(Me.gbParamFunzionamento)
        Me.tpInvioFile.Controls.Add(Me.gbParametriFtp)
        Me.tpInvioFile.Controls.Add(Me.gbParametriEmail)
        Me.tpInvioFile.Controls.Add(Me.gbInvioLogDati)
        Me.tpInvioFile.Name = "tpInvioFile"
        Me.tpInvioFile.Tag = "Guida/Telecontrollo.html"
        '
        'gbParametriSd
        '
        Me.gbParametriSd.Controls.Add(Me.cmbDeleteAfter)
        Me.gbParametriSd.Controls.Add(Me.lblDeleteAfter)
        resources.ApplyResources(Me.gbParametriSd, "gbParametriSd")
        Me.gbParametriSd.Name = "gbParametriSd"
        Me.gbParametriSd.TabStop = False
        '
        'cmbDeleteAfter
        '
        Me.cmbDeleteAfter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbDeleteAfter, "cmbDeleteAfter")
        Me.cmbDeleteAfter.FormattingEnabled = True
        Me.cmbDeleteAfter.Name = "cmbDeleteAfter"
        '
        'lblDeleteAfter
        '
        resources.ApplyResources(Me.lblDeleteAfter, "lblDeleteAfter")
        Me.lblDeleteAfter.Name = "lblDeleteAfter"
        '
        'gbInvioAllarmi
        '
        Me.gbInvioAllarmi.Controls.Add(Me.cmbPeriodoAllarmi)
        Me.gbInvioAllarmi.Controls.Add(Me.txtNumMaxAllarmi)
        Me.gbInvioAllarmi.Controls.Add(Me.lblNumMaxAllarmi)
        Me.gbInvioAllarmi.Controls.Add(Me.lblDebugAllarmi)
        Me.gbInvioAllarmi.Controls.Add(Me.lblInvioTramiteAllarmi)
        Me.gbInvioAllarmi.Controls.Add(Me.dtpOraInvioAllarmi)
        Me.gbInvioAllarmi.Controls.Add(Me.chkDebugAllarmi)
        Me.gbInvioAllarmi.Controls.Add(Me.chkIsEmailAllarmi)
        Me.gbInvioAllarmi.Controls.Add(Me.chkIsFtpAllarmi)
        Me.gbInvioAllarmi.Controls.Add(Me.chkIsSdAllarmi)
        Me.gbInvioAllarmi.Controls.Add(Me.lblOraInvioAllarmi)
        Me.gbInvioAllarmi.Controls.Add(Me.lblPeriodoAllarmi)
        resources.ApplyResources(Me.gbInvioAllarmi, "gbInvioAllarmi")
        Me.gbInvioAllarmi.Name = "gbInvioAllarmi"
        Me.gbInvioAllarmi.TabStop = False
        '
        'cmbPeriodoAllarmi
        '
        Me.cmbPeriodoAllarmi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbPeriodoAllarmi, "cmbPeriodoAllarmi")
        Me.cmbPeriodoAllarmi.FormattingEnabled = True
        Me.cmbPeriodoAllarmi.Name = "cmbPeriodoAllarmi"
        '
        'txtNumMaxAllarmi
        '
        resources.ApplyResources(Me.txtNumMaxAllarmi, "txtNumMaxAllarmi")
        Me.txtNumMaxAllarmi.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtNumMaxAllarmi.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtNumMaxAllarmi.Name = "txtNumMaxAllarmi"
        Me.txtNumMaxAllarmi.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'lblNumMaxAllarmi
        '
        resources.ApplyResources(Me.lblNumMaxAllarmi, "lblNumMaxAllarmi")
        Me.lblNumMaxAllarmi.Name = "lblNumMaxAllarmi"
        '
        'lblDebugAllarmi
        '
        resources.ApplyResources(Me.lblDebugAllarmi, "lblDebugAllarmi")
        Me.lblDebugAllarmi.Name = "lblDebugAllarmi"
        '
        'lblInvioTramiteAllarmi
        '
        resources.ApplyResources(Me.lblInvioTramiteAllarmi, "lblInvioTramiteAllarmi")
        Me.lblInvioTramiteAllarmi.Name = "lblInvioTramiteAllarmi"
        '
        'dtpOraInvioAllarmi
        '
        resources.ApplyResources(Me.dtpOraInvioAllarmi, "dtpOraInvioAllarmi")
        Me.dtpOraInvioAllarmi.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOraInvioAllarmi.Name = "dtpOraInvioAllarmi"
        Me.dtpOraInvioAllarmi.ShowUpDown = True
        '
        'chkDebugAllarmi
        '
        resources.ApplyResources(Me.chkDebugAllarmi, "chkDebugAllarmi")
        Me.chkDebugAllarmi.Name = "chkDebugAllarmi"
        '
        'chkIsEmailAllarmi
        '
        resources.ApplyResources(Me.chkIsEmailAllarmi, "chkIsEmailAllarmi")
        Me.chkIsEmailAllarmi.Name = "chkIsEmailAllarmi"
        '
        'chkIsFtpAllarmi
        '
        resources.ApplyResources(Me.chkIsFtpAllarmi, "chkIsFtpAllarmi")
        Me.chkIsFtpAllarmi.Name = "chkIsFtpAllarmi"
        '
        'chkIsSdAllarmi
        '
        resources.ApplyResources(Me.chkIsSdAllarmi, "chkIsSdAllarmi")
        Me.chkIsSdAllarmi.Name = "chkIsSdAllarmi"
        '
        'lblOraInvioAllarmi
        '
        resources.ApplyResources(Me.lblOraInvioAllarmi, "lblOraInvioAllarmi")
        Me.lblOraInvioAllarmi.Name = "lblOraInvioAllarmi"
        '
        'lblPeriodoAllarmi
        '
        resources.ApplyResources(Me.lblPeriodoAllarmi, "lblPeriodoAllarmi")
        Me.lblPeriodoAllarmi.Name = "lblPeriodoAllarmi"
        '
        'gbParamFunzionamento
        '
        Me.gbParamFunzionamento.Controls.Add(Me.txtNomeRTU)
        Me.gbParamFunzionamento.Controls.Add(Me.lblNomeRTU)
        resources.ApplyResources(Me.gbParamFunzionamento, "gbParamFunzionamento")
        Me.gbParamFunzionamento.Name = "gbParamFunzionamento"
        Me.gbParamFunzionamento.TabStop = False
        '
        'txtNomeRTU
        '
        resources.ApplyResources(Me.txtNomeRTU, "txtNomeRTU")
        Me.txtNomeRTU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNomeRTU.Name = "txtNomeRTU"
        Me.txtNomeRTU.Pattern = "^((\w{1,15}))$"
        '
        'lblNomeRTU
        '
        resources.ApplyResources(Me.lblNomeRTU, "lblNomeRTU")
        Me.lblNomeRTU.Name = "lblNomeRTU"
        '
        'gbParametriFtp
        '
        Me.gbParametriFtp.Controls.Add(Me.txtPathFtp)
        Me.gbParametriFtp.Controls.Add(Me.lblPathFtp)
        Me.gbParametriFtp.Controls.Add(Me.txtPortFtp)
        Me.gbParametriFtp.Controls.Add(Me.lblPortFtp)
        Me.gbParametriFtp.Controls.Add(Me.txtServerFTP)
        Me.gbParametriFtp.Controls.Add(Me.txtUserFTP)
        Me.gbParametriFtp.Controls.Add(Me.txtPasswordFTP)
        Me.gbParametriFtp.Controls.Add(Me.lblPasswordFTP)
        Me.gbParametriFtp.Controls.Add(Me.lblUtenteFTP)
        Me.gbParametriFtp.Controls.Add(Me.lblServerFTP)
        resources.ApplyResources(Me.gbParametriFtp, "gbParametriFtp")
        Me.gbParametriFtp.Name = "gbParametriFtp"
        Me.gbParametriFtp.TabStop = False
        '
        'txtPathFtp
        '
        resources.ApplyResources(Me.txtPathFtp, "txtPathFtp")
        Me.txtPathFtp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPathFtp.Name = "txtPathFtp"
        Me.txtPathFtp.Pattern = "^(.{1,64})?$"
        Me.txtPathFtp.ZeroOrOne = True
        '
        'lblPathFtp
        '
        resources.ApplyResources(Me.lblPathFtp, "lblPathFtp")
        Me.lblPathFtp.Name = "lblPathFtp"
        '
        'txtPortFtp
        '
        resources.ApplyResources(Me.txtPortFtp, "txtPortFtp")
        Me.txtPortFtp.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtPortFtp.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtPortFtp.Name = "txtPortFtp"
        Me.txtPortFtp.Value = New Decimal(New Integer() {21, 0, 0, 0})
        '
        'lblPortFtp
        '
        resources.ApplyResources(Me.lblPortFtp, "lblPortFtp")
        Me.lblPortFtp.Name = "lblPortFtp"
        '
        'txtServerFTP
        '
        resources.ApplyResources(Me.txtServerFTP, "txtServerFTP")
        Me.txtServerFTP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtServerFTP.Name = "txtServerFTP"
        Me.txtServerFTP.Pattern = resources.GetString("txtServerFTP.Pattern")
        Me.txtServerFTP.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.HostName
        Me.txtServerFTP.RegExType = Landador.RegularExpressions.RegExp.Patterns.HostName
        Me.txtServerFTP.ZeroOrOne = True
        '
        'txtUserFTP
        '
        resources.ApplyResources(Me.txtUserFTP, "txtUserFTP")
        Me.txtUserFTP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtUserFTP.Name = "txtUserFTP"
        Me.txtUserFTP.Pattern = "^(.{1,64})?$"
        Me.txtUserFTP.ZeroOrOne = True
        '
        'txtPasswordFTP
        '
        resources.ApplyResources(Me.txtPasswordFTP, "txtPasswordFTP")
        Me.txtPasswordFTP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPasswordFTP.Name = "txtPasswordFTP"
        Me.txtPasswordFTP.Pattern = "^(.{1,64})?$"
        Me.txtPasswordFTP.ZeroOrOne = True
        '
        'lblPasswordFTP
        '
        resources.ApplyResources(Me.lblPasswordFTP, "lblPasswordFTP")
        Me.lblPasswordFTP.Name = "lblPasswordFTP"
        '
        'lblUtenteFTP
        '
        resources.ApplyResources(Me.lblUtenteFTP, "lblUtenteFTP")
        Me.lblUtenteFTP.Name = "lblUtenteFTP"
        '
        'lblServerFTP
        '
        resources.ApplyResources(Me.lblServerFTP, "lblServerFTP")
        Me.lblServerFTP.Name = "lblServerFTP"
        '
        'gbParametriEmail
        '
        Me.gbParametriEmail.Controls.Add(Me.txtUserEmail)
        Me.gbParametriEmail.Controls.Add(Me.txtPasswordEmail)
        Me.gbParametriEmail.Controls.Add(Me.lblPasswordEmail)
        Me.gbParametriEmail.Controls.Add(Me.lblUserEmail)
        Me.gbParametriEmail.Controls.Add(Me.chkEmailEncryption)
        Me.gbParametriEmail.Controls.Add(Me.lblEmailEncryption)
        Me.gbParametriEmail.Controls.Add(Me.txtPortEmail)
        Me.gbParametriEmail.Controls.Add(Me.lblPortEmail)
        Me.gbParametriEmail.Controls.Add(Me.txtServerEmail)
        Me.gbParametriEmail.Controls.Add(Me.lblServerEmail)
        Me.gbParametriEmail.Controls.Add(Me.txtOggetto)
        Me.gbParametriEmail.Controls.Add(Me.lblEmailTo)
        Me.gbParametriEmail.Controls.Add(Me.txtEmailTo)
        Me.gbParametriEmail.Controls.Add(Me.lblEmailFrom)
        Me.gbParametriEmail.Controls.Add(Me.txtEmailFrom)
        Me.gbParametriEmail.Controls.Add(Me.lblOggetto)
        resources.ApplyResources(Me.gbParametriEmail, "gbParametriEmail")
        Me.gbParametriEmail.Name = "gbParametriEmail"
        Me.gbParametriEmail.TabStop = False
        '
        'txtUserEmail
        '
        resources.ApplyResources(Me.txtUserEmail, "txtUserEmail")
        Me.txtUserEmail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtUserEmail.Name = "txtUserEmail"
        Me.txtUserEmail.Pattern = "^(.{1,64})?$"
        Me.txtUserEmail.ZeroOrOne = True
        '
        'txtPasswordEmail
        '
        resources.ApplyResources(Me.txtPasswordEmail, "txtPasswordEmail")
        Me.txtPasswordEmail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPasswordEmail.Name = "txtPasswordEmail"
        Me.txtPasswordEmail.Pattern = "^(.{1,64})?$"
        Me.txtPasswordEmail.ZeroOrOne = True
        '
        'lblPasswordEmail
        '
        resources.ApplyResources(Me.lblPasswordEmail, "lblPasswordEmail")
        Me.lblPasswordEmail.Name = "lblPasswordEmail"
        '
        'lblUserEmail
        '
        resources.ApplyResources(Me.lblUserEmail, "lblUserEmail")
        Me.lblUserEmail.Name = "lblUserEmail"
        '
        'chkEmailEncryption
        '
        resources.ApplyResources(Me.chkEmailEncryption, "chkEmailEncryption")
        Me.chkEmailEncryption.Name = "chkEmailEncryption"
        '
        'lblEmailEncryption
        '
        resources.ApplyResources(Me.lblEmailEncryption, "lblEmailEncryption")
        Me.lblEmailEncryption.Name = "lblEmailEncryption"
        '
        'txtPortEmail
        '
        resources.ApplyResources(Me.txtPortEmail, "txtPortEmail")
        Me.txtPortEmail.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtPortEmail.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtPortEmail.Name = "txtPortEmail"
        Me.txtPortEmail.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'lblPortEmail
        '
        resources.ApplyResources(Me.lblPortEmail, "lblPortEmail")
        Me.lblPortEmail.Name = "lblPortEmail"
        '
        'txtServerEmail
        '
        resources.ApplyResources(Me.txtServerEmail, "txtServerEmail")
        Me.txtServerEmail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtServerEmail.Name = "txtServerEmail"
        Me.txtServerEmail.Pattern = resources.GetString("txtServerEmail.Pattern")
        Me.txtServerEmail.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.HostName
        Me.txtServerEmail.RegExType = Landador.RegularExpressions.RegExp.Patterns.HostName
        Me.txtServerEmail.ZeroOrOne = True
        '
        'lblServerEmail
        '
        resources.ApplyResources(Me.lblServerEmail, "lblServerEmail")
        Me.lblServerEmail.Name = "lblServerEmail"
        '
        'txtOggetto
        '
        resources.ApplyResources(Me.txtOggetto, "txtOggetto")
        Me.txtOggetto.Name = "txtOggetto"
        Me.txtOggetto.Pattern = "^(.{1,64})?$"
        Me.txtOggetto.ZeroOrOne = True
        '
        'lblEmailTo
        '
        resources.ApplyResources(Me.lblEmailTo, "lblEmailTo")
        Me.lblEmailTo.Name = "lblEmailTo"
        '
        'txtEmailTo
        '
        resources.ApplyResources(Me.txtEmailTo, "txtEmailTo")
        Me.txtEmailTo.Name = "txtEmailTo"
        Me.txtEmailTo.Pattern = "^(\w[-._\w]*\w@\w[-._\w]*\w\.\w{2,6}(,\w[-._\w]*\w@\w[-._\w]*\w\.\w{2,6}){0,5})?$"
        '
        'lblEmailFrom
        '
        resources.ApplyResources(Me.lblEmailFrom, "lblEmailFrom")
        Me.lblEmailFrom.Name = "lblEmailFrom"
        '
        'txtEmailFrom
        '
        resources.ApplyResources(Me.txtEmailFrom, "txtEmailFrom")
        Me.txtEmailFrom.Name = "txtEmailFrom"
        Me.txtEmailFrom.Pattern = "^(\w[-._\w]*\w@\w[-._\w]*\w\.\w{2,6})?$"
        '
        'lblOggetto
        '
        resources.ApplyResources(Me.lblOggetto, "lblOggetto")
        Me.lblOggetto.Name = "lblOggetto"
        '
        'gbInvioLogDati
        '
        Me.gbInvioLogDati.Controls.Add(Me.cmbPeriodoDati)
        Me.gbInvioLogDati.Controls.Add(Me.lblDebugDati)
        Me.gbInvioLogDati.Controls.Add(Me.lblInvioTramiteDati)
        Me.gbInvioLogDati.Controls.Add(Me.dtpOraInvioDati)
        Me.gbInvioLogDati.Controls.Add(Me.chkDebugDati)
        Me.gbInvioLogDati.Controls.Add(Me.chkIsEmailDati)
        Me.gbInvioLogDati.Controls.Add(Me.chkIsFtpDati)
        Me.gbInvioLogDati.Controls.Add(Me.chkIsSdDati)
        Me.gbInvioLogDati.Controls.Add(Me.lblOraInvioDati)
        Me.gbInvioLogDati.Controls.Add(Me.lblPeriodoDati)
        resources.ApplyResources(Me.gbInvioLogDati, "gbInvioLogDati")
        Me.gbInvioLogDati.Name = "gbInvioLogDati"
        Me.gbInvioLogDati.TabStop = False
        '
        'cmbPeriodoDati
        '
        Me.cmbPeriodoDati.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbPeriodoDati, "cmbPeriodoDati")
        Me.cmbPeriodoDati.FormattingEnabled = True
        Me.cmbPeriodoDati.Name = "cmbPeriodoDati"
        '
        'lblDebugDati
        '
        resources.ApplyResources(Me.lblDebugDati, "lblDebugDati")
        Me.lblDebugDati.Name = "lblDebugDati"
        '
        'lblInvioTramiteDati
        '
        resources.ApplyResources(Me.lblInvioTramiteDati, "lblInvioTramiteDati")
        Me.lblInvioTramiteDati.Name = "lblInvioTramiteDati"
        '
        'dtpOraInvioDati
        '
        resources.ApplyResources(Me.dtpOraInvioDati, "dtpOraInvioDati")
        Me.dtpOraInvioDati.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOraInvioDati.Name = "dtpOraInvioDati"
        Me.dtpOraInvioDati.ShowUpDown = True
        '
        'chkDebugDati
        '
        resources.ApplyResources(Me.chkDebugDati, "chkDebugDati")
        Me.chkDebugDati.Name = "chkDebugDati"
        '
        'chkIsEmailDati
        '
        resources.ApplyResources(Me.chkIsEmailDati, "chkIsEmailDati")
        Me.chkIsEmailDati.Name = "chkIsEmailDati"
        '
        'chkIsFtpDati
        '
        resources.ApplyResources(Me.chkIsFtpDati, "chkIsFtpDati")
        Me.chkIsFtpDati.Name = "chkIsFtpDati"
        '
        'chkIsSdDati
        '
        resources.ApplyResources(Me.chkIsSdDati, "chkIsSdDati")
        Me.chkIsSdDati.Name = "chkIsSdDati"
        '
        'lblOraInvioDati
        '
        resources.ApplyResources(Me.lblOraInvioDati, "lblOraInvioDati")
        Me.lblOraInvioDati.Name = "lblOraInvioDati"
        '
        'lblPeriodoDati
        '
        resources.ApplyResources(Me.lblPeriodoDati, "lblPeriodoDati")
        Me.lblPeriodoDati.Name = "lblPeriodoDati"
        '
        'tpImpostazioniSMS
        '
        Me.tpImpostazioniSMS.BackColor = System.Drawing.SystemColors.Control
        Me.tpImpostazioniSMS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpImpostazioniSMS.Controls.Add(Me.ctlSettingSMS)
        resources.ApplyResources(Me.tpImpostazioniSMS, "tpImpostazioniSMS")
        Me.tpImpostazioniSMS.Name = "tpImpostazioniSMS"
        Me.tpImpostazioniSMS.Tag = "Guida/Telecontrollo.html"
        '
        'ctlSettingSMS
        '
        resources.ApplyResources(Me.ctlSettingSMS, "ctlSettingSMS")
        Me.ctlSettingSMS.Name = "ctlSettingSMS"
        '
        'tpInvioAllarmi
        '
        Me.tpInvioAllarmi.BackColor = System.Drawing.SystemColors.Control
        Me.tpInvioAllarmi.Controls.Add(Me.ctlAlarmiSmsImpostazioni)
        resources.ApplyResources(Me.tpInvioAllarmi, "tpInvioAllarmi")
        Me.tpInvioAllarmi.Name = "tpInvioAllarmi"
        Me.tpInvioAllarmi.Tag = "Guida/Telecontrollo.html"
        '
        'ctlAlarmiSmsImpostazioni
        '
        resources.ApplyResources(Me.ctlAlarmiSmsImpostazioni, "ctlAlarmiSmsImpostazioni")
        Me.ctlAlarmiSmsImpostazioni.Name = "ctlAlarmiSmsImpostazioni"
        '
        'ctlTeleCommon
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.pnlBottom)
        Me.Name = "ctlTeleCommon"
        Me.Tag = ""
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.tc.ResumeLayout(False)
        Me.tpInvioFile.ResumeLayout(False)
        Me.gbParametriSd.ResumeLayout(False)
        Me.gbInvioAllarmi.ResumeLayout(False)
        CType(Me.txtNumMaxAllarmi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbParamFunzionamento.ResumeLayout(False)
        Me.gbParamFunzionamento.PerformLayout()
        Me.gbParametriFtp.ResumeLayout(False)
        Me.gbParametriFtp.PerformLayout()
        CType(Me.txtPortFtp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbParametriEmail.ResumeLayout(False)
        Me.gbParametriEmail.PerformLayout()
        CType(Me.txtPortEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbInvioLogDati.ResumeLayout(False)
        Me.tpImpostazioniSMS.ResumeLayout(False)
        Me.tpInvioAllarmi.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Protected WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents tpInvioFile As System.Windows.Forms.TabPage
    Friend WithEvents gbParametriFtp As System.Windows.Forms.GroupBox
    Friend WithEvents txtServerFTP As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtUserFTP As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtPasswordFTP As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblPasswordFTP As System.Windows.Forms.Label
    Friend WithEvents lblUtenteFTP As System.Windows.Forms.Label
    Friend WithEvents lblServerFTP As System.Windows.Forms.Label
    Friend WithEvents gbParametriEmail As System.Windows.Forms.GroupBox
    Friend WithEvents txtOggetto As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblEmailTo As System.Windows.Forms.Label
    Friend WithEvents txtEmailTo As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblEmailFrom As System.Windows.Forms.Label
    Friend WithEvents txtEmailFrom As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblOggetto As System.Windows.Forms.Label
    Friend WithEvents gbInvioLogDati As System.Windows.Forms.GroupBox
    Friend WithEvents dtpOraInvioDati As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkIsEmailDati As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsFtpDati As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsSdDati As System.Windows.Forms.CheckBox
    Friend WithEvents chkDebugDati As System.Windows.Forms.CheckBox
    Friend WithEvents lblOraInvioDati As System.Windows.Forms.Label
    Friend WithEvents lblPeriodoDati As System.Windows.Forms.Label
    Friend WithEvents gbParamFunzionamento As System.Windows.Forms.GroupBox
    Friend WithEvents txtNomeRTU As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblNomeRTU As System.Windows.Forms.Label
    Friend WithEvents lblDebugDati As System.Windows.Forms.Label
    Friend WithEvents lblInvioTramiteDati As System.Windows.Forms.Label
    Friend WithEvents gbInvioAllarmi As System.Windows.Forms.GroupBox
    Friend WithEvents txtNumMaxAllarmi As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNumMaxAllarmi As System.Windows.Forms.Label
    Friend WithEvents lblDebugAllarmi As System.Windows.Forms.Label
    Friend WithEvents lblInvioTramiteAllarmi As System.Windows.Forms.Label
    Friend WithEvents dtpOraInvioAllarmi As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkDebugAllarmi As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsEmailAllarmi As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsFtpAllarmi As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsSdAllarmi As System.Windows.Forms.CheckBox
    Friend WithEvents lblOraInvioAllarmi As System.Windows.Forms.Label
    Friend WithEvents lblPeriodoAllarmi As System.Windows.Forms.Label
    Friend WithEvents gbParametriSd As System.Windows.Forms.GroupBox
    Friend WithEvents lblDeleteAfter As System.Windows.Forms.Label
    Friend WithEvents txtPathFtp As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblPathFtp As System.Windows.Forms.Label
    Friend WithEvents txtPortFtp As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPortFtp As System.Windows.Forms.Label
    Friend WithEvents txtUserEmail As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtPasswordEmail As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblPasswordEmail As System.Windows.Forms.Label
    Friend WithEvents lblUserEmail As System.Windows.Forms.Label
    Friend WithEvents chkEmailEncryption As System.Windows.Forms.CheckBox
    Friend WithEvents lblEmailEncryption As System.Windows.Forms.Label
    Friend WithEvents txtPortEmail As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPortEmail As System.Windows.Forms.Label
    Friend WithEvents txtServerEmail As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblServerEmail As System.Windows.Forms.Label
    Friend WithEvents cmbDeleteAfter As System.Windows.Forms.ComboBox
    Friend WithEvents tpImpostazioniSMS As System.Windows.Forms.TabPage
    Friend WithEvents ctlSettingSMS As ZNET.Finestre.ctlSettingSMS
    Friend WithEvents tpInvioAllarmi As System.Windows.Forms.TabPage
    Friend WithEvents ctlAlarmiSmsImpostazioni As ZNET.Finestre.ctlImpInvioAlarmi
    Friend WithEvents cmbPeriodoAllarmi As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPeriodoDati As System.Windows.Forms.ComboBox
End Class
End Namespace
