<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNuovoProgettoWiz
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNuovoProgettoWiz))
        Me.wizard = New Landador.Controlli.Wizard
        Me.page4 = New Landador.Controlli.WizardPage
        Me.grpComunicazione = New System.Windows.Forms.GroupBox
        Me.txtTimeout = New Landador.Controlli.RegExTextBox2
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtPassword = New Landador.Controlli.RegExTextBox2
        Me.txtUser = New Landador.Controlli.RegExTextBox2
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.txtTimeoutTCP = New Landador.Controlli.RegExTextBox2
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtIndirizzoTCP = New Landador.Controlli.RegExTextBox2
        Me.Label32 = New System.Windows.Forms.Label
        Me.page3 = New Landador.Controlli.WizardPage
        Me.gbTarget = New System.Windows.Forms.GroupBox
        Me.rbTarget = New System.Windows.Forms.RadioButton
        Me.rbTargetDratefen = New System.Windows.Forms.RadioButton
        Me.pbCPU = New System.Windows.Forms.PictureBox
        Me.cmbTarget = New System.Windows.Forms.ComboBox
        Me.lblCPUDratefen = New System.Windows.Forms.Label
        Me.page5 = New Landador.Controlli.WizardPage
        Me.btnProgettoVuoto = New System.Windows.Forms.Button
        Me.btnInserimentoBus = New System.Windows.Forms.Button
        Me.btnInserimentoGuidato = New System.Windows.Forms.Button
        Me.btnInserimentoOffline = New System.Windows.Forms.Button
        Me.page2 = New Landador.Controlli.WizardPage
        Me.btnBridge = New System.Windows.Forms.Button
        Me.btnIsagraf = New System.Windows.Forms.Button
        Me.btnCodesys = New System.Windows.Forms.Button
        Me.page1 = New Landador.Controlli.WizardPage
        Me.btnProjectS401 = New System.Windows.Forms.Button
        Me.btnProjectIO = New System.Windows.Forms.Button
        Me.btnProjectCPU = New System.Windows.Forms.Button
        Me.btnCartellaProgetti = New System.Windows.Forms.Button
        Me.lblCartellaProgetti = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtNomeProgetto = New Landador.Controlli.RegExTextBox2
        Me.Label9 = New System.Windows.Forms.Label
        Me.SFB = New Landador.Controlli.ShellFolderBrowser
        Me.wizard.SuspendLayout()
        Me.page4.SuspendLayout()
        Me.grpComunicazione.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.page3.SuspendLayout()
        Me.gbTarget.SuspendLayout()
        CType(Me.pbCPU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.page5.SuspendLayout()
        Me.page2.SuspendLayout()
        Me.page1.SuspendLayout()
        Me.SuspendLayout()
        '
        'wizard
        '
        resources.ApplyResources(Me.wizard, "wizard")
        Me.wizard.BannerImage = CType(resources.GetObject("wizard.BannerImage"), System.Drawing.Image)
        Me.wizard.Controls.Add(Me.page5)
        Me.wizard.Controls.Add(Me.page4)
        Me.wizard.Controls.Add(Me.page3)
        Me.wizard.Controls.Add(Me.page2)
        Me.wizard.Controls.Add(Me.page1)
        Me.wizard.HasHelpButton = False
        Me.wizard.Name = "wizard"
        Me.wizard.Pages.Add(Me.page1)
        Me.wizard.Pages.Add(Me.page2)
        Me.wizard.Pages.Add(Me.page3)
        Me.wizard.Pages.Add(Me.page4)
        Me.wizard.Pages.Add(Me.page5)
        '
        'page4
        '
        resources.ApplyResources(Me.page4, "page4")
        Me.page4.Controls.Add(Me.grpComunicazione)
        Me.page4.Controls.Add(Me.GroupBox5)
        Me.page4.Controls.Add(Me.GroupBox11)
        Me.page4.HasPreviousButton = False
        Me.page4.Name = "page4"
        '
        'grpComunicazione
        '
        resources.ApplyResources(Me.grpComunicazione, "grpComunicazione")
        Me.grpComunicazione.Controls.Add(Me.txtTimeout)
        Me.grpComunicazione.Controls.Add(Me.Label3)
        Me.grpComunicazione.Controls.Add(Me.cmbBaudRate)
        Me.grpComunicazione.Controls.Add(Me.Label1)
        Me.grpComunicazione.Name = "grpComunicazione"
        Me.grpComunicazione.TabStop = False
        '
        'txtTimeout
        '
        resources.ApplyResources(Me.txtTimeout, "txtTimeout")
        Me.txtTimeout.MaxValue = "10000"
        Me.txtTimeout.MinValue = "10"
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Pattern = "^((-?[0-9]+))$"
        Me.txtTimeout.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Numeri
        Me.txtTimeout.RegExType = Landador.RegularExpressions.RegExp.Patterns.Numeri
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'cmbBaudRate
        '
        resources.ApplyResources(Me.cmbBaudRate, "cmbBaudRate")
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRate.Name = "cmbBaudRate"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'GroupBox5
        '
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Controls.Add(Me.txtPassword)
        Me.GroupBox5.Controls.Add(Me.txtUser)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'txtPassword
        '
        resources.ApplyResources(Me.txtPassword, "txtPassword")
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Pattern = "^(\w{0,64})$"
        '
        'txtUser
        '
        resources.ApplyResources(Me.txtUser, "txtUser")
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Pattern = "^(\w{0,64})$"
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
        'GroupBox11
        '
        resources.ApplyResources(Me.GroupBox11, "GroupBox11")
        Me.GroupBox11.Controls.Add(Me.txtTimeoutTCP)
        Me.GroupBox11.Controls.Add(Me.Label31)
        Me.GroupBox11.Controls.Add(Me.txtIndirizzoTCP)
        Me.GroupBox11.Controls.Add(Me.Label32)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.TabStop = False
        '
        'txtTimeoutTCP
        '
        resources.ApplyResources(Me.txtTimeoutTCP, "txtTimeoutTCP")
        Me.txtTimeoutTCP.MaxValue = "60000"
        Me.txtTimeoutTCP.MinValue = "100"
        Me.txtTimeoutTCP.Name = "txtTimeoutTCP"
        Me.txtTimeoutTCP.Pattern = "^((-?[0-9]+))$"
        Me.txtTimeoutTCP.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Numeri
        Me.txtTimeoutTCP.RegExType = Landador.RegularExpressions.RegExp.Patterns.Numeri
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'txtIndirizzoTCP
        '
        resources.ApplyResources(Me.txtIndirizzoTCP, "txtIndirizzoTCP")
        Me.txtIndirizzoTCP.Name = "txtIndirizzoTCP"
        Me.txtIndirizzoTCP.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9" & _
            "]|1[0-9][0-9]|[1-9][0-9]|[0-9])))$"
        Me.txtIndirizzoTCP.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IndirizzoIP
        Me.txtIndirizzoTCP.RegExType = Landador.RegularExpressions.RegExp.Patterns.IndirizzoIP
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        '
        'page3
        '
        resources.ApplyResources(Me.page3, "page3")
        Me.page3.Controls.Add(Me.gbTarget)
        Me.page3.Controls.Add(Me.pbCPU)
        Me.page3.Controls.Add(Me.cmbTarget)
        Me.page3.Controls.Add(Me.lblCPUDratefen)
        Me.page3.HasPreviousButton = False
        Me.page3.Name = "page3"
        '
        'gbTarget
        '
        resources.ApplyResources(Me.gbTarget, "gbTarget")
        Me.gbTarget.Controls.Add(Me.rbTarget)
        Me.gbTarget.Controls.Add(Me.rbTargetDratefen)
        Me.gbTarget.Name = "gbTarget"
        Me.gbTarget.TabStop = False
        '
        'rbTarget
        '
        resources.ApplyResources(Me.rbTarget, "rbTarget")
        Me.rbTarget.Name = "rbTarget"
        Me.rbTarget.UseVisualStyleBackColor = True
        '
        'rbTargetDratefen
        '
        resources.ApplyResources(Me.rbTargetDratefen, "rbTargetDratefen")
        Me.rbTargetDratefen.Checked = True
        Me.rbTargetDratefen.Name = "rbTargetDratefen"
        Me.rbTargetDratefen.TabStop = True
        Me.rbTargetDratefen.UseVisualStyleBackColor = True
        '
        'pbCPU
        '
        resources.ApplyResources(Me.pbCPU, "pbCPU")
        Me.pbCPU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbCPU.Name = "pbCPU"
        Me.pbCPU.TabStop = False
        '
        'cmbTarget
        '
        resources.ApplyResources(Me.cmbTarget, "cmbTarget")
        Me.cmbTarget.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTarget.Name = "cmbTarget"
        '
        'lblCPUDratefen
        '
        resources.ApplyResources(Me.lblCPUDratefen, "lblCPUDratefen")
        Me.lblCPUDratefen.Name = "lblCPUDratefen"
        '
        'page5
        '
        resources.ApplyResources(Me.page5, "page5")
        Me.page5.Controls.Add(Me.btnProgettoVuoto)
        Me.page5.Controls.Add(Me.btnInserimentoBus)
        Me.page5.Controls.Add(Me.btnInserimentoGuidato)
        Me.page5.Controls.Add(Me.btnInserimentoOffline)
        Me.page5.HasNextButton = False
        Me.page5.HasPreviousButton = False
        Me.page5.Name = "page5"
        '
        'btnProgettoVuoto
        '
        resources.ApplyResources(Me.btnProgettoVuoto, "btnProgettoVuoto")
        Me.btnProgettoVuoto.Name = "btnProgettoVuoto"
        '
        'btnInserimentoBus
        '
        resources.ApplyResources(Me.btnInserimentoBus, "btnInserimentoBus")
        Me.btnInserimentoBus.Name = "btnInserimentoBus"
        '
        'btnInserimentoGuidato
        '
        resources.ApplyResources(Me.btnInserimentoGuidato, "btnInserimentoGuidato")
        Me.btnInserimentoGuidato.Name = "btnInserimentoGuidato"
        '
        'btnInserimentoOffline
        '
        resources.ApplyResources(Me.btnInserimentoOffline, "btnInserimentoOffline")
        Me.btnInserimentoOffline.Name = "btnInserimentoOffline"
        '
        'page2
        '
        resources.ApplyResources(Me.page2, "page2")
        Me.page2.Controls.Add(Me.btnBridge)
        Me.page2.Controls.Add(Me.btnIsagraf)
        Me.page2.Controls.Add(Me.btnCodesys)
        Me.page2.HasNextButton = False
        Me.page2.HasPreviousButton = False
        Me.page2.Name = "page2"
        '
        'btnBridge
        '
        resources.ApplyResources(Me.btnBridge, "btnBridge")
        Me.btnBridge.Name = "btnBridge"
        '
        'btnIsagraf
        '
        resources.ApplyResources(Me.btnIsagraf, "btnIsagraf")
        Me.btnIsagraf.Name = "btnIsagraf"
        '
        'btnCodesys
        '
        resources.ApplyResources(Me.btnCodesys, "btnCodesys")
        Me.btnCodesys.Name = "btnCodesys"
        '
        'page1
        '
        resources.ApplyResources(Me.page1, "page1")
        Me.page1.Controls.Add(Me.btnProjectS401)
        Me.page1.Controls.Add(Me.btnProjectIO)
        Me.page1.Controls.Add(Me.btnProjectCPU)
        Me.page1.Controls.Add(Me.btnCartellaProgetti)
        Me.page1.Controls.Add(Me.lblCartellaProgetti)
        Me.page1.Controls.Add(Me.Label8)
        Me.page1.Controls.Add(Me.txtNomeProgetto)
        Me.page1.Controls.Add(Me.Label9)
        Me.page1.HasNextButton = False
        Me.page1.HasPreviousButton = False
        Me.page1.Name = "page1"
        '
        'btnProjectS401
        '
        resources.ApplyResources(Me.btnProjectS401, "btnProjectS401")
        Me.btnProjectS401.Name = "btnProjectS401"
        '
        'btnProjectIO
        '
        resources.ApplyResources(Me.btnProjectIO, "btnProjectIO")
        Me.btnProjectIO.Name = "btnProjectIO"
        '
        'btnProjectCPU
        '
        resources.ApplyResources(Me.btnProjectCPU, "btnProjectCPU")
        Me.btnProjectCPU.Name = "btnProjectCPU"
        '
        'btnCartellaProgetti
        '
        resources.ApplyResources(Me.btnCartellaProgetti, "btnCartellaProgetti")
        Me.btnCartellaProgetti.Name = "btnCartellaProgetti"
        '
        'lblCartellaProgetti
        '
        resources.ApplyResources(Me.lblCartellaProgetti, "lblCartellaProgetti")
        Me.lblCartellaProgetti.BackColor = System.Drawing.Color.White
        Me.lblCartellaProgetti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCartellaProgetti.Name = "lblCartellaProgetti"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'txtNomeProgetto
        '
        resources.ApplyResources(Me.txtNomeProgetto, "txtNomeProgetto")
        Me.txtNomeProgetto.Name = "txtNomeProgetto"
        Me.txtNomeProgetto.Pattern = "^((\w{1,32}))$"
        Me.txtNomeProgetto.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.NomeProgetto
        Me.txtNomeProgetto.RegExType = Landador.RegularExpressions.RegExp.Patterns.NomeProgetto
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'SFB
        '
        Me.SFB.BrowseFlags = CType((Landador.Controlli.BrowseFlags.BROWSE_ONLY_DIRS Or Landador.Controlli.BrowseFlags.SHOW_ONLY_SAFE_DIRS), Landador.Controlli.BrowseFlags)
        Me.SFB.Title = "TWS Projects Folder"
        '
        'frmNuovoProgettoWiz
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.wizard)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNuovoProgettoWiz"
        Me.ShowInTaskbar = False
        Me.Tag = "Guida\Configuratore\WizardInserimento.htm"
        Me.wizard.ResumeLayout(False)
        Me.page4.ResumeLayout(False)
        Me.grpComunicazione.ResumeLayout(False)
        Me.grpComunicazione.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.page3.ResumeLayout(False)
        Me.gbTarget.ResumeLayout(False)
        CType(Me.pbCPU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.page5.ResumeLayout(False)
        Me.page2.ResumeLayout(False)
        Me.page1.ResumeLayout(False)
        Me.page1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wizard As Landador.Controlli.Wizard
    Friend WithEvents page2 As Landador.Controlli.WizardPage
    Friend WithEvents page3 As Landador.Controlli.WizardPage
    Friend WithEvents lblCPUDratefen As System.Windows.Forms.Label
    Friend WithEvents cmbTarget As System.Windows.Forms.ComboBox
    Friend WithEvents page1 As Landador.Controlli.WizardPage
    Friend WithEvents btnCartellaProgetti As System.Windows.Forms.Button
    Friend WithEvents lblCartellaProgetti As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtNomeProgetto As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents SFB As Landador.Controlli.ShellFolderBrowser
    Friend WithEvents btnProjectS401 As System.Windows.Forms.Button
    Friend WithEvents btnProjectIO As System.Windows.Forms.Button
    Friend WithEvents btnProjectCPU As System.Windows.Forms.Button
    Friend WithEvents btnBridge As System.Windows.Forms.Button
    Friend WithEvents btnIsagraf As System.Windows.Forms.Button
    Friend WithEvents btnCodesys As System.Windows.Forms.Button
    Friend WithEvents page5 As Landador.Controlli.WizardPage
    Friend WithEvents btnInserimentoBus As System.Windows.Forms.Button
    Friend WithEvents btnInserimentoGuidato As System.Windows.Forms.Button
    Friend WithEvents btnInserimentoOffline As System.Windows.Forms.Button
    Friend WithEvents pbCPU As System.Windows.Forms.PictureBox
    Friend WithEvents btnProgettoVuoto As System.Windows.Forms.Button
    Friend WithEvents page4 As Landador.Controlli.WizardPage
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTimeoutTCP As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtIndirizzoTCP As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents grpComunicazione As System.Windows.Forms.GroupBox
    Friend WithEvents txtTimeout As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPassword As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtUser As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents gbTarget As System.Windows.Forms.GroupBox
    Friend WithEvents rbTarget As System.Windows.Forms.RadioButton
    Friend WithEvents rbTargetDratefen As System.Windows.Forms.RadioButton
End Class
