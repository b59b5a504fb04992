<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditAllarmeDigitale
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblBit As System.Windows.Forms.Label
    Friend WithEvents txtDescrizione As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblNome As System.Windows.Forms.Label
    Friend WithEvents lblDescrizione As System.Windows.Forms.Label
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkInvioSMS As System.Windows.Forms.CheckBox
    Friend WithEvents btnSceltaVariabile As System.Windows.Forms.Button
    Friend WithEvents cmbBit As System.Windows.Forms.ComboBox
    Friend WithEvents lblNomeVar As System.Windows.Forms.Label
    Friend WithEvents txtNomeVar As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtNome As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblAlarmDelay As System.Windows.Forms.Label
    Friend WithEvents lblInvioSMS As System.Windows.Forms.Label
    Friend WithEvents txtDurataFiltro As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblInvioSuRientro As System.Windows.Forms.Label
    Friend WithEvents chkNegato As System.Windows.Forms.CheckBox
    Friend WithEvents chkInvioEmail As System.Windows.Forms.CheckBox
    Friend WithEvents lblInvioEmail As System.Windows.Forms.Label
    Friend WithEvents chkInvioSuRietro As System.Windows.Forms.CheckBox

    Friend WithEvents lblNegato As System.Windows.Forms.Label
    Friend WithEvents lblEnabled As System.Windows.Forms.Label
    Friend WithEvents chkEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents gbInvio As System.Windows.Forms.GroupBox
    Friend WithEvents lblInvioGruppo As System.Windows.Forms.Label
    Friend WithEvents cmbInvioGruppo As System.Windows.Forms.ComboBox
    Friend WithEvents btnApplica As System.Windows.Forms.Button

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditAllarmeDigitale))
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.lblBit = New System.Windows.Forms.Label()
        Me.txtDescrizione = New Landador.Controlli.RegExTextBox2()
        Me.txtNomeVar = New Landador.Controlli.RegExTextBox2()
        Me.lblNome = New System.Windows.Forms.Label()
        Me.lblDescrizione = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.chkInvioSMS = New System.Windows.Forms.CheckBox()
        Me.btnSceltaVariabile = New System.Windows.Forms.Button()
        Me.cmbBit = New System.Windows.Forms.ComboBox()
        Me.lblNomeVar = New System.Windows.Forms.Label()
        Me.txtNome = New Landador.Controlli.RegExTextBox2()
        Me.txtDurataFiltro = New System.Windows.Forms.NumericUpDown()
        Me.lblAlarmDelay = New System.Windows.Forms.Label()
        Me.lblInvioSMS = New System.Windows.Forms.Label()
        Me.chkNegato = New System.Windows.Forms.CheckBox()
        Me.chkInvioSuRietro = New System.Windows.Forms.CheckBox()
        Me.lblInvioSuRientro = New System.Windows.Forms.Label()
        Me.chkInvioEmail = New System.Windows.Forms.CheckBox()
        Me.lblInvioEmail = New System.Windows.Forms.Label()
        Me.lblNegato = New System.Windows.Forms.Label()
        Me.lblEnabled = New System.Windows.Forms.Label()
        Me.chkEnabled = New System.Windows.Forms.CheckBox()
        Me.gbInvio = New System.Windows.Forms.GroupBox()
        Me.lblInvioGruppo = New System.Windows.Forms.Label()
        Me.cmbInvioGruppo = New System.Windows.Forms.ComboBox()
        Me.btnApplica = New System.Windows.Forms.Button()
        CType(Me.txtDurataFiltro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbInvio.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'lblBit
        '
        resources.ApplyResources(Me.lblBit, "lblBit")
        Me.lblBit.Name = "lblBit"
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
        Me.txtNomeVar.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.VariableNetData
        Me.txtNomeVar.RegExType = Landador.RegularExpressions.RegExp.Patterns.VariableNetData
        '
        'lblNome
        '
        Me.lblNome.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblNome, "lblNome")
        Me.lblNome.Name = "lblNome"
        '
        'lblDescrizione
        '
        Me.lblDescrizione.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblDescrizione, "lblDescrizione")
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
        'cmbBit
        '
        resources.ApplyResources(Me.cmbBit, "cmbBit")
        Me.cmbBit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit.Name = "cmbBit"
        '
        'lblNomeVar
        '
        Me.lblNomeVar.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblNomeVar, "lblNomeVar")
        Me.lblNomeVar.Name = "lblNomeVar"
        '
        'txtNome
        '
        resources.ApplyResources(Me.txtNome, "txtNome")
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Pattern = "^((\w{1,32}))$"
        Me.txtNome.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.VariableNetData
        Me.txtNome.RegExType = Landador.RegularExpressions.RegExp.Patterns.VariableNetData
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
        Me.lblAlarmDelay.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblAlarmDelay, "lblAlarmDelay")
        Me.lblAlarmDelay.Name = "lblAlarmDelay"
        '
        'lblInvioSMS
        '
        Me.lblInvioSMS.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblInvioSMS, "lblInvioSMS")
        Me.lblInvioSMS.Name = "lblInvioSMS"
        '
        'chkNegato
        '
        resources.ApplyResources(Me.chkNegato, "chkNegato")
        Me.chkNegato.Name = "chkNegato"
        '
        'chkInvioSuRietro
        '
        resources.ApplyResources(Me.chkInvioSuRietro, "chkInvioSuRietro")
        Me.chkInvioSuRietro.Name = "chkInvioSuRietro"
        '
        'lblInvioSuRientro
        '
        Me.lblInvioSuRientro.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblInvioSuRientro, "lblInvioSuRientro")
        Me.lblInvioSuRientro.Name = "lblInvioSuRientro"
        '
        'chkInvioEmail
        '
        resources.ApplyResources(Me.chkInvioEmail, "chkInvioEmail")
        Me.chkInvioEmail.Name = "chkInvioEmail"
        '
        'lblInvioEmail
        '
        Me.lblInvioEmail.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblInvioEmail, "lblInvioEmail")
        Me.lblInvioEmail.Name = "lblInvioEmail"
        '
        'lblNegato
        '
        Me.lblNegato.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblNegato, "lblNegato")
        Me.lblNegato.Name = "lblNegato"
        '
        'lblEnabled
        '
        Me.lblEnabled.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblEnabled, "lblEnabled")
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
        Me.lblInvioGruppo.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblInvioGruppo, "lblInvioGruppo")
        Me.lblInvioGruppo.Name = "lblInvioGruppo"
        '
        'cmbInvioGruppo
        '
        Me.cmbInvioGruppo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbInvioGruppo, "cmbInvioGruppo")
        Me.cmbInvioGruppo.Name = "cmbInvioGruppo"
        '
        'btnApplica
        '
        resources.ApplyResources(Me.btnApplica, "btnApplica")
        Me.btnApplica.Name = "btnApplica"
        '
        'frmEditAllarmeDigitale
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.btnApplica)
        Me.Controls.Add(Me.gbInvio)
        Me.Controls.Add(Me.lblEnabled)
        Me.Controls.Add(Me.chkEnabled)
        Me.Controls.Add(Me.lblNegato)
        Me.Controls.Add(Me.chkNegato)
        Me.Controls.Add(Me.txtDurataFiltro)
        Me.Controls.Add(Me.lblAlarmDelay)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.txtDescrizione)
        Me.Controls.Add(Me.txtNomeVar)
        Me.Controls.Add(Me.lblNomeVar)
        Me.Controls.Add(Me.cmbBit)
        Me.Controls.Add(Me.btnSceltaVariabile)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblBit)
        Me.Controls.Add(Me.lblNome)
        Me.Controls.Add(Me.lblDescrizione)
        Me.Controls.Add(Me.btnAnnulla)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditAllarmeDigitale"
        Me.ShowInTaskbar = False
        CType(Me.txtDurataFiltro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbInvio.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
