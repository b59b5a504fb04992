Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmWizardMod
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWizardMod))
        Me.wizard = New Landador.Controlli.Wizard()
        Me.pgImpostazioniBaudRate = New Landador.Controlli.WizardPage()
        Me.lblBaudrate = New System.Windows.Forms.Label()
        Me.grpComunicazione = New System.Windows.Forms.GroupBox()
        Me.cmbBaudRateFinale = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbBaudRateAttuale = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pgAttesaInserimento = New Landador.Controlli.WizardPage()
        Me.txtIndirizzoAttuale = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblNoModulo = New System.Windows.Forms.Label()
        Me.lblInserimentoModuli = New System.Windows.Forms.Label()
        Me.pgConfigurazioneIndirizzo = New Landador.Controlli.WizardPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblTipoModulo = New System.Windows.Forms.Label()
        Me.txtIndirizzo = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pgFine = New Landador.Controlli.WizardPage()
        Me.lblNota = New System.Windows.Forms.Label()
        Me.lblFine = New System.Windows.Forms.Label()
        Me.lblModuloConfigurato = New System.Windows.Forms.Label()
        Me.wizard.SuspendLayout()
        Me.pgImpostazioniBaudRate.SuspendLayout()
        Me.grpComunicazione.SuspendLayout()
        Me.pgAttesaInserimento.SuspendLayout()
        CType(Me.txtIndirizzoAttuale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgConfigurazioneIndirizzo.SuspendLayout()
        CType(Me.txtIndirizzo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgFine.SuspendLayout()
        Me.SuspendLayout()
        '
        'wizard
        '
        Me.wizard.BannerImage = CType(resources.GetObject("wizard.BannerImage"), System.Drawing.Image)
        resources.ApplyResources(Me.wizard, "wizard")
        Me.wizard.Controls.Add(Me.pgImpostazioniBaudRate)
        Me.wizard.Controls.Add(Me.pgFine)
        Me.wizard.Controls.Add(Me.pgConfigurazioneIndirizzo)
        Me.wizard.Controls.Add(Me.pgAttesaInserimento)
        Me.wizard.Name = "wizard"
        Me.wizard.Pages.Add(Me.pgImpostazioniBaudRate)
        Me.wizard.Pages.Add(Me.pgAttesaInserimento)
        Me.wizard.Pages.Add(Me.pgConfigurazioneIndirizzo)
        Me.wizard.Pages.Add(Me.pgFine)
        '
        'pgImpostazioniBaudRate
        '
        Me.pgImpostazioniBaudRate.Controls.Add(Me.lblBaudrate)
        Me.pgImpostazioniBaudRate.Controls.Add(Me.grpComunicazione)
        Me.pgImpostazioniBaudRate.HasPreviousButton = False
        resources.ApplyResources(Me.pgImpostazioniBaudRate, "pgImpostazioniBaudRate")
        Me.pgImpostazioniBaudRate.Name = "pgImpostazioniBaudRate"
        '
        'lblBaudrate
        '
        resources.ApplyResources(Me.lblBaudrate, "lblBaudrate")
        Me.lblBaudrate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBaudrate.Name = "lblBaudrate"
        '
        'grpComunicazione
        '
        resources.ApplyResources(Me.grpComunicazione, "grpComunicazione")
        Me.grpComunicazione.Controls.Add(Me.cmbBaudRateFinale)
        Me.grpComunicazione.Controls.Add(Me.Label3)
        Me.grpComunicazione.Controls.Add(Me.cmbBaudRateAttuale)
        Me.grpComunicazione.Controls.Add(Me.Label1)
        Me.grpComunicazione.Name = "grpComunicazione"
        Me.grpComunicazione.TabStop = False
        '
        'cmbBaudRateFinale
        '
        Me.cmbBaudRateFinale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbBaudRateFinale, "cmbBaudRateFinale")
        Me.cmbBaudRateFinale.Name = "cmbBaudRateFinale"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'cmbBaudRateAttuale
        '
        Me.cmbBaudRateAttuale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbBaudRateAttuale, "cmbBaudRateAttuale")
        Me.cmbBaudRateAttuale.Name = "cmbBaudRateAttuale"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'pgAttesaInserimento
        '
        Me.pgAttesaInserimento.Controls.Add(Me.txtIndirizzoAttuale)
        Me.pgAttesaInserimento.Controls.Add(Me.Label6)
        Me.pgAttesaInserimento.Controls.Add(Me.lblNoModulo)
        Me.pgAttesaInserimento.Controls.Add(Me.lblInserimentoModuli)
        Me.pgAttesaInserimento.HasPreviousButton = False
        resources.ApplyResources(Me.pgAttesaInserimento, "pgAttesaInserimento")
        Me.pgAttesaInserimento.Name = "pgAttesaInserimento"
        '
        'txtIndirizzoAttuale
        '
        resources.ApplyResources(Me.txtIndirizzoAttuale, "txtIndirizzoAttuale")
        Me.txtIndirizzoAttuale.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtIndirizzoAttuale.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIndirizzoAttuale.Name = "txtIndirizzoAttuale"
        Me.txtIndirizzoAttuale.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'lblNoModulo
        '
        resources.ApplyResources(Me.lblNoModulo, "lblNoModulo")
        Me.lblNoModulo.BackColor = System.Drawing.Color.Yellow
        Me.lblNoModulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNoModulo.ForeColor = System.Drawing.Color.Blue
        Me.lblNoModulo.Name = "lblNoModulo"
        '
        'lblInserimentoModuli
        '
        resources.ApplyResources(Me.lblInserimentoModuli, "lblInserimentoModuli")
        Me.lblInserimentoModuli.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInserimentoModuli.Name = "lblInserimentoModuli"
        '
        'pgConfigurazioneIndirizzo
        '
        Me.pgConfigurazioneIndirizzo.Controls.Add(Me.Label4)
        Me.pgConfigurazioneIndirizzo.Controls.Add(Me.lblTipoModulo)
        Me.pgConfigurazioneIndirizzo.Controls.Add(Me.txtIndirizzo)
        Me.pgConfigurazioneIndirizzo.Controls.Add(Me.Label5)
        Me.pgConfigurazioneIndirizzo.Controls.Add(Me.Label2)
        resources.ApplyResources(Me.pgConfigurazioneIndirizzo, "pgConfigurazioneIndirizzo")
        Me.pgConfigurazioneIndirizzo.Name = "pgConfigurazioneIndirizzo"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Name = "Label4"
        '
        'lblTipoModulo
        '
        resources.ApplyResources(Me.lblTipoModulo, "lblTipoModulo")
        Me.lblTipoModulo.BackColor = System.Drawing.SystemColors.Window
        Me.lblTipoModulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTipoModulo.Name = "lblTipoModulo"
        '
        'txtIndirizzo
        '
        resources.ApplyResources(Me.txtIndirizzo, "txtIndirizzo")
        Me.txtIndirizzo.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtIndirizzo.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'pgFine
        '
        Me.pgFine.Controls.Add(Me.lblNota)
        Me.pgFine.Controls.Add(Me.lblFine)
        Me.pgFine.Controls.Add(Me.lblModuloConfigurato)
        Me.pgFine.HasPreviousButton = False
        resources.ApplyResources(Me.pgFine, "pgFine")
        Me.pgFine.Name = "pgFine"
        Me.pgFine.NextPage = Me.pgAttesaInserimento
        '
        'lblNota
        '
        resources.ApplyResources(Me.lblNota, "lblNota")
        Me.lblNota.BackColor = System.Drawing.Color.Yellow
        Me.lblNota.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNota.ForeColor = System.Drawing.Color.Blue
        Me.lblNota.Name = "lblNota"
        '
        'lblFine
        '
        resources.ApplyResources(Me.lblFine, "lblFine")
        Me.lblFine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFine.Name = "lblFine"
        '
        'lblModuloConfigurato
        '
        resources.ApplyResources(Me.lblModuloConfigurato, "lblModuloConfigurato")
        Me.lblModuloConfigurato.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblModuloConfigurato.Name = "lblModuloConfigurato"
        '
        'frmWizardMod
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.wizard)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWizardMod"
        Me.ShowInTaskbar = False
        Me.Tag = "Guida\Configuratore\WizardInserimento.htm"
        Me.wizard.ResumeLayout(False)
        Me.pgImpostazioniBaudRate.ResumeLayout(False)
        Me.grpComunicazione.ResumeLayout(False)
        Me.pgAttesaInserimento.ResumeLayout(False)
        CType(Me.txtIndirizzoAttuale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgConfigurazioneIndirizzo.ResumeLayout(False)
        CType(Me.txtIndirizzo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgFine.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents wizard As Landador.Controlli.Wizard
    Friend WithEvents pgConfigurazioneIndirizzo As Landador.Controlli.WizardPage
    Friend WithEvents pgAttesaInserimento As Landador.Controlli.WizardPage
    Friend WithEvents pgImpostazioniBaudRate As Landador.Controlli.WizardPage
    Friend WithEvents pgFine As Landador.Controlli.WizardPage
    Friend WithEvents lblBaudrate As System.Windows.Forms.Label
    Friend WithEvents grpComunicazione As System.Windows.Forms.GroupBox
    Friend WithEvents cmbBaudRateFinale As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbBaudRateAttuale As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Protected WithEvents txtIndirizzoAttuale As System.Windows.Forms.NumericUpDown
    Protected WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblNoModulo As System.Windows.Forms.Label
    Friend WithEvents lblInserimentoModuli As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblTipoModulo As System.Windows.Forms.Label
    Protected WithEvents txtIndirizzo As System.Windows.Forms.NumericUpDown
    Protected WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblNota As System.Windows.Forms.Label
    Friend WithEvents lblFine As System.Windows.Forms.Label
    Friend WithEvents lblModuloConfigurato As System.Windows.Forms.Label
End Class
End Namespace
