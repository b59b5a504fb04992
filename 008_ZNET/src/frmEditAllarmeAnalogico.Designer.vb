<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditAllarmeAnalogico
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents txtDescrizione As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblNome As System.Windows.Forms.Label
    Friend WithEvents lblDescrizione As System.Windows.Forms.Label
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkInvioSMS As System.Windows.Forms.CheckBox
    Friend WithEvents btnSceltaVariabile As System.Windows.Forms.Button
    Friend WithEvents lblNomeVar As System.Windows.Forms.Label
    Friend WithEvents txtNomeVar As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtNome As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblAlarmDelay As System.Windows.Forms.Label
    Friend WithEvents lblInvioSMS As System.Windows.Forms.Label
    Friend WithEvents txtDurataFiltro As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblInvioSuRientro As System.Windows.Forms.Label
    Friend WithEvents chkInvioEmail As System.Windows.Forms.CheckBox
    Friend WithEvents lblInvioEmail As System.Windows.Forms.Label
    Friend WithEvents chkInvioSuRietro As System.Windows.Forms.CheckBox

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditAllarmeAnalogico))
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.txtDescrizione = New Landador.Controlli.RegExTextBox2()
        Me.txtNomeVar = New Landador.Controlli.RegExTextBox2()
        Me.lblNome = New System.Windows.Forms.Label()
        Me.lblDescrizione = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.chkInvioSMS = New System.Windows.Forms.CheckBox()
        Me.btnSceltaVariabile = New System.Windows.Forms.Button()
        Me.lblNomeVar = New System.Windows.Forms.Label()
        Me.txtNome = New Landador.Controlli.RegExTextBox2()
        Me.txtDurataFiltro = New System.Windows.Forms.NumericUpDown()
        Me.lblAlarmDelay = New System.Windows.Forms.Label()
        Me.lblInvioSMS = New System.Windows.Forms.Label()
        Me.chkInvioSuRietro = New System.Windows.Forms.CheckBox()
        Me.lblInvioSuRientro = New System.Windows.Forms.Label()
        Me.chkInvioEmail = New System.Windows.Forms.CheckBox()
        Me.lblInvioEmail = New System.Windows.Forms.Label()
        Me.lblEnabled = New System.Windows.Forms.Label()
        Me.chkEnabled = New System.Windows.Forms.CheckBox()
        Me.gbInvio = New System.Windows.Forms.GroupBox()
        Me.lblInvioGruppo = New System.Windows.Forms.Label()
        Me.cmbInvioGruppo = New System.Windows.Forms.ComboBox()
        Me.btnApplica = New System.Windows.Forms.Button()
        Me.txtSogliaInferiore = New C1.Win.C1Input.C1NumericEdit()
        Me.lblSogliaSuperiore = New System.Windows.Forms.Label()
        Me.lblSogliaInferiore = New System.Windows.Forms.Label()
        Me.txtSogliaSuperiore = New C1.Win.C1Input.C1NumericEdit()
        CType(Me.txtDurataFiltro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbInvio.SuspendLayout()
        CType(Me.txtSogliaInferiore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSogliaSuperiore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'txtDescrizione
        '
        resources.ApplyResources(Me.txtDescrizione, "txtDescrizione")
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Pattern = "^(.{0,64})$"
        '
        'txtNomeVar
        '
        resources.ApplyResources(Me.txtNomeVar, "txtNomeVar")
        Me.txtNomeVar.Name = "txtNomeVar"
        Me.txtNomeVar.Pattern = "^((\w{1,32}))$"
        Me.txtNomeVar.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.TagNameWithBlanks
        Me.txtNomeVar.RegExType = Landador.RegularExpressions.RegExp.Patterns.TagNameWithBlanks
        '
        'lblNome
        '
        resources.ApplyResources(Me.lblNome, "lblNome")
        Me.lblNome.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblNome.Name = "lblNome"
        '
        'lblDescrizione
        '
        resources.ApplyResources(Me.lblDescrizione, "lblDescrizione")
        Me.lblDescrizione.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDescrizione.Name = "lblDescrizione"
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Name = "btnOK"
        '
        'chkInvioSMS
        '
        resources.ApplyResources(Me.chkInvioSMS, "chkInvioSMS")
        Me.chkInvioSMS.Name = "chkInvioSMS"
        '
        'btnSceltaVariabile
        '
        resources.ApplyResources(Me.btnSceltaVariabile, "btnSceltaVariabile")
        Me.btnSceltaVariabile.Name = "btnSceltaVariabile"
        '
        'lblNomeVar
        '
        resources.ApplyResources(Me.lblNomeVar, "lblNomeVar")
        Me.lblNomeVar.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblNomeVar.Name = "lblNomeVar"
        '
        'txtNome
        '
        resources.ApplyResources(Me.txtNome, "txtNome")
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Pattern = "^((\w{1,32}))$"
        Me.txtNome.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.TagNameWithBlanks
        Me.txtNome.RegExType = Landador.RegularExpressions.RegExp.Patterns.TagNameWithBlanks
        '
        'txtDurataFiltro
        '
        resources.ApplyResources(Me.txtDurataFiltro, "txtDurataFiltro")
        Me.txtDurataFiltro.Maximum = New Decimal(New Integer() {1800, 0, 0, 0})
        Me.txtDurataFiltro.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtDurataFiltro.Name = "txtDurataFiltro"
        Me.txtDurataFiltro.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblAlarmDelay
        '
        resources.ApplyResources(Me.lblAlarmDelay, "lblAlarmDelay")
        Me.lblAlarmDelay.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAlarmDelay.Name = "lblAlarmDelay"
        '
        'lblInvioSMS
        '
        resources.ApplyResources(Me.lblInvioSMS, "lblInvioSMS")
        Me.lblInvioSMS.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblInvioSMS.Name = "lblInvioSMS"
        '
        'chkInvioSuRietro
        '
        resources.ApplyResources(Me.chkInvioSuRietro, "chkInvioSuRietro")
        Me.chkInvioSuRietro.Name = "chkInvioSuRietro"
        '
        'lblInvioSuRientro
        '
        resources.ApplyResources(Me.lblInvioSuRientro, "lblInvioSuRientro")
        Me.lblInvioSuRientro.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblInvioSuRientro.Name = "lblInvioSuRientro"
        '
        'chkInvioEmail
        '
        resources.ApplyResources(Me.chkInvioEmail, "chkInvioEmail")
        Me.chkInvioEmail.Name = "chkInvioEmail"
        '
        'lblInvioEmail
        '
        resources.ApplyResources(Me.lblInvioEmail, "lblInvioEmail")
        Me.lblInvioEmail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblInvioEmail.Name = "lblInvioEmail"
        '
        'lblEnabled
        '
        resources.ApplyResources(Me.lblEnabled, "lblEnabled")
        Me.lblEnabled.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblEnabled.Name = "lblEnabled"
        '
        'chkEnabled
        '
        resources.ApplyResources(Me.chkEnabled, "chkEnabled")
        Me.chkEnabled.Name = "chkEnabled"
        '
        'gbInvio
        '
        resources.ApplyResources(Me.gbInvio, "gbInvio")
        Me.gbInvio.Controls.Add(Me.lblInvioGruppo)
        Me.gbInvio.Controls.Add(Me.cmbInvioGruppo)
        Me.gbInvio.Controls.Add(Me.lblInvioSMS)
        Me.gbInvio.Controls.Add(Me.chkInvioSMS)
        Me.gbInvio.Controls.Add(Me.chkInvioEmail)
        Me.gbInvio.Controls.Add(Me.lblInvioEmail)
        Me.gbInvio.Controls.Add(Me.lblInvioSuRientro)
        Me.gbInvio.Controls.Add(Me.chkInvioSuRietro)
        Me.gbInvio.Name = "gbInvio"
        Me.gbInvio.TabStop = False
        '
        'lblInvioGruppo
        '
        resources.ApplyResources(Me.lblInvioGruppo, "lblInvioGruppo")
        Me.lblInvioGruppo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblInvioGruppo.Name = "lblInvioGruppo"
        '
        'cmbInvioGruppo
        '
        resources.ApplyResources(Me.cmbInvioGruppo, "cmbInvioGruppo")
        Me.cmbInvioGruppo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInvioGruppo.Name = "cmbInvioGruppo"
        '
        'btnApplica
        '
        resources.ApplyResources(Me.btnApplica, "btnApplica")
        Me.btnApplica.Name = "btnApplica"
        '
        'txtSogliaInferiore
        '
        resources.ApplyResources(Me.txtSogliaInferiore, "txtSogliaInferiore")
        '
        '
        '
        Me.txtSogliaInferiore.Calculator.AccessibleDescription = resources.GetString("txtSogliaInferiore.Calculator.AccessibleDescription")
        Me.txtSogliaInferiore.Calculator.AccessibleName = resources.GetString("txtSogliaInferiore.Calculator.AccessibleName")
        Me.txtSogliaInferiore.Calculator.BackgroundImage = CType(resources.GetObject("txtSogliaInferiore.Calculator.BackgroundImage"), System.Drawing.Image)
        Me.txtSogliaInferiore.Calculator.BackgroundImageLayout = CType(resources.GetObject("txtSogliaInferiore.Calculator.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.txtSogliaInferiore.Calculator.ButtonFlatStyle = CType(resources.GetObject("txtSogliaInferiore.Calculator.ButtonFlatStyle"), System.Windows.Forms.FlatStyle)
        Me.txtSogliaInferiore.Calculator.DisplayFormat = resources.GetString("txtSogliaInferiore.Calculator.DisplayFormat")
        Me.txtSogliaInferiore.Calculator.Font = CType(resources.GetObject("txtSogliaInferiore.Calculator.Font"), System.Drawing.Font)
        Me.txtSogliaInferiore.Calculator.FormatOnClose = CType(resources.GetObject("txtSogliaInferiore.Calculator.FormatOnClose"), Boolean)
        Me.txtSogliaInferiore.Calculator.RightToLeft = CType(resources.GetObject("txtSogliaInferiore.Calculator.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtSogliaInferiore.Calculator.StoredFormat = resources.GetString("txtSogliaInferiore.Calculator.StoredFormat")
        Me.txtSogliaInferiore.Calculator.UIStrings.Content = CType(resources.GetObject("txtSogliaInferiore.Calculator.UIStrings.Content"), String())
        Me.txtSogliaInferiore.DisplayFormat.Inherit = CType(resources.GetObject("txtSogliaInferiore.DisplayFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtSogliaInferiore.DropDownFormClassName = "ZNET.Finestre.KeyPadDropDown"
        Me.txtSogliaInferiore.EditFormat.Inherit = CType(resources.GetObject("txtSogliaInferiore.EditFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtSogliaInferiore.ErrorInfo.BeepOnError = CType(resources.GetObject("txtSogliaInferiore.ErrorInfo.BeepOnError"), Boolean)
        Me.txtSogliaInferiore.ErrorInfo.ErrorMessage = resources.GetString("txtSogliaInferiore.ErrorInfo.ErrorMessage")
        Me.txtSogliaInferiore.ErrorInfo.ErrorMessageCaption = resources.GetString("txtSogliaInferiore.ErrorInfo.ErrorMessageCaption")
        Me.txtSogliaInferiore.ErrorInfo.ShowErrorMessage = CType(resources.GetObject("txtSogliaInferiore.ErrorInfo.ShowErrorMessage"), Boolean)
        Me.txtSogliaInferiore.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.txtSogliaInferiore.MaskInfo.AutoTabWhenFilled = CType(resources.GetObject("txtSogliaInferiore.MaskInfo.AutoTabWhenFilled"), Boolean)
        Me.txtSogliaInferiore.MaskInfo.CopyWithLiterals = CType(resources.GetObject("txtSogliaInferiore.MaskInfo.CopyWithLiterals"), Boolean)
        Me.txtSogliaInferiore.MaskInfo.Inherit = CType(resources.GetObject("txtSogliaInferiore.MaskInfo.Inherit"), C1.Win.C1Input.MaskInfoInheritFlags)
        Me.txtSogliaInferiore.MaskInfo.PromptChar = CType(resources.GetObject("txtSogliaInferiore.MaskInfo.PromptChar"), Char)
        Me.txtSogliaInferiore.MaskInfo.ShowLiterals = CType(resources.GetObject("txtSogliaInferiore.MaskInfo.ShowLiterals"), C1.Win.C1Input.ShowLiteralsEnum)
        Me.txtSogliaInferiore.MaskInfo.StoredEmptyChar = CType(resources.GetObject("txtSogliaInferiore.MaskInfo.StoredEmptyChar"), Char)
        Me.txtSogliaInferiore.Name = "txtSogliaInferiore"
        Me.txtSogliaInferiore.ParseInfo.Inherit = CType(resources.GetObject("txtSogliaInferiore.ParseInfo.Inherit"), C1.Win.C1Input.ParseInfoInheritFlags)
        Me.txtSogliaInferiore.ParseInfo.NumberStyle = CType(resources.GetObject("txtSogliaInferiore.ParseInfo.NumberStyle"), C1.Win.C1Input.NumberStyleFlags)
        Me.txtSogliaInferiore.PostValidation.Inherit = CType(resources.GetObject("txtSogliaInferiore.PostValidation.Inherit"), C1.Win.C1Input.PostValidationInheritFlags)
        Me.txtSogliaInferiore.PostValidation.Validation = CType(resources.GetObject("txtSogliaInferiore.PostValidation.Validation"), C1.Win.C1Input.PostValidationTypeEnum)
        Me.txtSogliaInferiore.PreValidation.Inherit = CType(resources.GetObject("txtSogliaInferiore.PreValidation.Inherit"), C1.Win.C1Input.PreValidationInheritFlags)
        Me.txtSogliaInferiore.PreValidation.ItemSeparator = resources.GetString("txtSogliaInferiore.PreValidation.ItemSeparator")
        Me.txtSogliaInferiore.PreValidation.PatternString = resources.GetString("txtSogliaInferiore.PreValidation.PatternString")
        Me.txtSogliaInferiore.PreValidation.RegexOptions = CType(resources.GetObject("txtSogliaInferiore.PreValidation.RegexOptions"), C1.Win.C1Input.RegexOptionFlags)
        Me.txtSogliaInferiore.PreValidation.Validation = CType(resources.GetObject("txtSogliaInferiore.PreValidation.Validation"), C1.Win.C1Input.PreValidationTypeEnum)
        '
        'lblSogliaSuperiore
        '
        resources.ApplyResources(Me.lblSogliaSuperiore, "lblSogliaSuperiore")
        Me.lblSogliaSuperiore.Name = "lblSogliaSuperiore"
        '
        'lblSogliaInferiore
        '
        resources.ApplyResources(Me.lblSogliaInferiore, "lblSogliaInferiore")
        Me.lblSogliaInferiore.Name = "lblSogliaInferiore"
        '
        'txtSogliaSuperiore
        '
        resources.ApplyResources(Me.txtSogliaSuperiore, "txtSogliaSuperiore")
        '
        '
        '
        Me.txtSogliaSuperiore.Calculator.AccessibleDescription = resources.GetString("txtSogliaSuperiore.Calculator.AccessibleDescription")
        Me.txtSogliaSuperiore.Calculator.AccessibleName = resources.GetString("txtSogliaSuperiore.Calculator.AccessibleName")
        Me.txtSogliaSuperiore.Calculator.BackgroundImage = CType(resources.GetObject("txtSogliaSuperiore.Calculator.BackgroundImage"), System.Drawing.Image)
        Me.txtSogliaSuperiore.Calculator.BackgroundImageLayout = CType(resources.GetObject("txtSogliaSuperiore.Calculator.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.txtSogliaSuperiore.Calculator.ButtonFlatStyle = CType(resources.GetObject("txtSogliaSuperiore.Calculator.ButtonFlatStyle"), System.Windows.Forms.FlatStyle)
        Me.txtSogliaSuperiore.Calculator.DisplayFormat = resources.GetString("txtSogliaSuperiore.Calculator.DisplayFormat")
        Me.txtSogliaSuperiore.Calculator.Font = CType(resources.GetObject("txtSogliaSuperiore.Calculator.Font"), System.Drawing.Font)
        Me.txtSogliaSuperiore.Calculator.FormatOnClose = CType(resources.GetObject("txtSogliaSuperiore.Calculator.FormatOnClose"), Boolean)
        Me.txtSogliaSuperiore.Calculator.RightToLeft = CType(resources.GetObject("txtSogliaSuperiore.Calculator.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtSogliaSuperiore.Calculator.StoredFormat = resources.GetString("txtSogliaSuperiore.Calculator.StoredFormat")
        Me.txtSogliaSuperiore.Calculator.UIStrings.Content = CType(resources.GetObject("txtSogliaSuperiore.Calculator.UIStrings.Content"), String())
        Me.txtSogliaSuperiore.DisplayFormat.Inherit = CType(resources.GetObject("txtSogliaSuperiore.DisplayFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtSogliaSuperiore.DropDownFormClassName = "ZNET.Finestre.KeyPadDropDown"
        Me.txtSogliaSuperiore.EditFormat.Inherit = CType(resources.GetObject("txtSogliaSuperiore.EditFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtSogliaSuperiore.ErrorInfo.BeepOnError = CType(resources.GetObject("txtSogliaSuperiore.ErrorInfo.BeepOnError"), Boolean)
        Me.txtSogliaSuperiore.ErrorInfo.ErrorMessage = resources.GetString("txtSogliaSuperiore.ErrorInfo.ErrorMessage")
        Me.txtSogliaSuperiore.ErrorInfo.ErrorMessageCaption = resources.GetString("txtSogliaSuperiore.ErrorInfo.ErrorMessageCaption")
        Me.txtSogliaSuperiore.ErrorInfo.ShowErrorMessage = CType(resources.GetObject("txtSogliaSuperiore.ErrorInfo.ShowErrorMessage"), Boolean)
        Me.txtSogliaSuperiore.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.txtSogliaSuperiore.MaskInfo.AutoTabWhenFilled = CType(resources.GetObject("txtSogliaSuperiore.MaskInfo.AutoTabWhenFilled"), Boolean)
        Me.txtSogliaSuperiore.MaskInfo.CopyWithLiterals = CType(resources.GetObject("txtSogliaSuperiore.MaskInfo.CopyWithLiterals"), Boolean)
        Me.txtSogliaSuperiore.MaskInfo.Inherit = CType(resources.GetObject("txtSogliaSuperiore.MaskInfo.Inherit"), C1.Win.C1Input.MaskInfoInheritFlags)
        Me.txtSogliaSuperiore.MaskInfo.PromptChar = CType(resources.GetObject("txtSogliaSuperiore.MaskInfo.PromptChar"), Char)
        Me.txtSogliaSuperiore.MaskInfo.ShowLiterals = CType(resources.GetObject("txtSogliaSuperiore.MaskInfo.ShowLiterals"), C1.Win.C1Input.ShowLiteralsEnum)
        Me.txtSogliaSuperiore.MaskInfo.StoredEmptyChar = CType(resources.GetObject("txtSogliaSuperiore.MaskInfo.StoredEmptyChar"), Char)
        Me.txtSogliaSuperiore.Name = "txtSogliaSuperiore"
        Me.txtSogliaSuperiore.ParseInfo.Inherit = CType(resources.GetObject("txtSogliaSuperiore.ParseInfo.Inherit"), C1.Win.C1Input.ParseInfoInheritFlags)
        Me.txtSogliaSuperiore.ParseInfo.NumberStyle = CType(resources.GetObject("txtSogliaSuperiore.ParseInfo.NumberStyle"), C1.Win.C1Input.NumberStyleFlags)
        Me.txtSogliaSuperiore.PostValidation.Inherit = CType(resources.GetObject("txtSogliaSuperiore.PostValidation.Inherit"), C1.Win.C1Input.PostValidationInheritFlags)
        Me.txtSogliaSuperiore.PostValidation.Validation = CType(resources.GetObject("txtSogliaSuperiore.PostValidation.Validation"), C1.Win.C1Input.PostValidationTypeEnum)
        Me.txtSogliaSuperiore.PreValidation.Inherit = CType(resources.GetObject("txtSogliaSuperiore.PreValidation.Inherit"), C1.Win.C1Input.PreValidationInheritFlags)
        Me.txtSogliaSuperiore.PreValidation.ItemSeparator = resources.GetString("txtSogliaSuperiore.PreValidation.ItemSeparator")
        Me.txtSogliaSuperiore.PreValidation.PatternString = resources.GetString("txtSogliaSuperiore.PreValidation.PatternString")
        Me.txtSogliaSuperiore.PreValidation.RegexOptions = CType(resources.GetObject("txtSogliaSuperiore.PreValidation.RegexOptions"), C1.Win.C1Input.RegexOptionFlags)
        Me.txtSogliaSuperiore.PreValidation.Validation = CType(resources.GetObject("txtSogliaSuperiore.PreValidation.Validation"), C1.Win.C1Input.PreValidationTypeEnum)
        '
        'frmEditAllarmeAnalogico
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.txtSogliaInferiore)
        Me.Controls.Add(Me.lblSogliaSuperiore)
        Me.Controls.Add(Me.lblSogliaInferiore)
        Me.Controls.Add(Me.txtSogliaSuperiore)
        Me.Controls.Add(Me.btnApplica)
        Me.Controls.Add(Me.gbInvio)
        Me.Controls.Add(Me.lblEnabled)
        Me.Controls.Add(Me.chkEnabled)
        Me.Controls.Add(Me.txtDurataFiltro)
        Me.Controls.Add(Me.lblAlarmDelay)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.txtDescrizione)
        Me.Controls.Add(Me.txtNomeVar)
        Me.Controls.Add(Me.lblNomeVar)
        Me.Controls.Add(Me.btnSceltaVariabile)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblNome)
        Me.Controls.Add(Me.lblDescrizione)
        Me.Controls.Add(Me.btnAnnulla)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditAllarmeAnalogico"
        Me.ShowInTaskbar = False
        CType(Me.txtDurataFiltro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbInvio.ResumeLayout(False)
        CType(Me.txtSogliaInferiore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSogliaSuperiore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblEnabled As System.Windows.Forms.Label
    Friend WithEvents chkEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents gbInvio As System.Windows.Forms.GroupBox
    Friend WithEvents lblInvioGruppo As System.Windows.Forms.Label
    Friend WithEvents cmbInvioGruppo As System.Windows.Forms.ComboBox
    Friend WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents txtSogliaInferiore As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblSogliaSuperiore As System.Windows.Forms.Label
    Friend WithEvents lblSogliaInferiore As System.Windows.Forms.Label
    Friend WithEvents txtSogliaSuperiore As C1.Win.C1Input.C1NumericEdit
End Class
