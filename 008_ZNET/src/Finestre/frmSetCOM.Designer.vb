Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetCOM
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetCOM))
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.gb4 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAttesaInvioComandi = New Landador.Controlli.RegExTextBox2()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnApplica = New System.Windows.Forms.Button()
        Me.chkIsModbusTCP = New System.Windows.Forms.CheckBox()
        Me.gbConnessioneTCP = New System.Windows.Forms.GroupBox()
        Me.lblTimeoutTCP = New System.Windows.Forms.Label()
        Me.txtTimeoutTCP = New System.Windows.Forms.NumericUpDown()
        Me.txtPortTCP = New System.Windows.Forms.NumericUpDown()
        Me.lblPortTCP = New System.Windows.Forms.Label()
        Me.lblAddressTCP = New System.Windows.Forms.Label()
        Me.txtAddressTCP = New Landador.Controlli.RegExTextBox2()
        Me.ctlPsSlave = New ZNET.Controlli.ctlPortaSeriale()
        Me.ctlPsJackFrontale = New ZNET.Controlli.ctlPortaSeriale()
        Me.ctlPsMaster = New ZNET.Controlli.ctlPortaSeriale()
        Me.gb4.SuspendLayout()
        Me.gbConnessioneTCP.SuspendLayout()
        CType(Me.txtTimeoutTCP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPortTCP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Name = "btnOK"
        '
        'gb4
        '
        Me.gb4.Controls.Add(Me.Label5)
        Me.gb4.Controls.Add(Me.txtAttesaInvioComandi)
        resources.ApplyResources(Me.gb4, "gb4")
        Me.gb4.Name = "gb4"
        Me.gb4.TabStop = False
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'txtAttesaInvioComandi
        '
        resources.ApplyResources(Me.txtAttesaInvioComandi, "txtAttesaInvioComandi")
        Me.txtAttesaInvioComandi.MaxValue = "10000"
        Me.txtAttesaInvioComandi.MinValue = "0"
        Me.txtAttesaInvioComandi.Name = "txtAttesaInvioComandi"
        Me.txtAttesaInvioComandi.Pattern = "^((-?[0-9]+))$"
        Me.txtAttesaInvioComandi.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Positivo_Zero_o_Negativo
        Me.txtAttesaInvioComandi.RegExType = Landador.RegularExpressions.RegExp.Patterns.Positivo_Zero_o_Negativo
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'btnApplica
        '
        resources.ApplyResources(Me.btnApplica, "btnApplica")
        Me.btnApplica.Name = "btnApplica"
        '
        'chkIsModbusTCP
        '
        resources.ApplyResources(Me.chkIsModbusTCP, "chkIsModbusTCP")
        Me.chkIsModbusTCP.Name = "chkIsModbusTCP"
        Me.chkIsModbusTCP.UseVisualStyleBackColor = True
        '
        'gbConnessioneTCP
        '
        Me.gbConnessioneTCP.Controls.Add(Me.lblTimeoutTCP)
        Me.gbConnessioneTCP.Controls.Add(Me.txtTimeoutTCP)
        Me.gbConnessioneTCP.Controls.Add(Me.txtPortTCP)
        Me.gbConnessioneTCP.Controls.Add(Me.lblPortTCP)
        Me.gbConnessioneTCP.Controls.Add(Me.lblAddressTCP)
        Me.gbConnessioneTCP.Controls.Add(Me.txtAddressTCP)
        resources.ApplyResources(Me.gbConnessioneTCP, "gbConnessioneTCP")
        Me.gbConnessioneTCP.Name = "gbConnessioneTCP"
        Me.gbConnessioneTCP.TabStop = False
        '
        'lblTimeoutTCP
        '
        resources.ApplyResources(Me.lblTimeoutTCP, "lblTimeoutTCP")
        Me.lblTimeoutTCP.Name = "lblTimeoutTCP"
        '
        'txtTimeoutTCP
        '
        resources.ApplyResources(Me.txtTimeoutTCP, "txtTimeoutTCP")
        Me.txtTimeoutTCP.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtTimeoutTCP.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtTimeoutTCP.Name = "txtTimeoutTCP"
        Me.txtTimeoutTCP.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtPortTCP
        '
        resources.ApplyResources(Me.txtPortTCP, "txtPortTCP")
        Me.txtPortTCP.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtPortTCP.Name = "txtPortTCP"
        '
        'lblPortTCP
        '
        resources.ApplyResources(Me.lblPortTCP, "lblPortTCP")
        Me.lblPortTCP.Name = "lblPortTCP"
        '
        'lblAddressTCP
        '
        resources.ApplyResources(Me.lblAddressTCP, "lblAddressTCP")
        Me.lblAddressTCP.Name = "lblAddressTCP"
        '
        'txtAddressTCP
        '
        resources.ApplyResources(Me.txtAddressTCP, "txtAddressTCP")
        Me.txtAddressTCP.MaxValue = "10000"
        Me.txtAddressTCP.MinValue = "0"
        Me.txtAddressTCP.Name = "txtAddressTCP"
        Me.txtAddressTCP.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0" & _
    "-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9]))|(\\\\[a-zA-Z]\w*\\[a-zA" & _
    "-Z]\w*|[a-zA-Z]\w*))?$"
        Me.txtAddressTCP.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Nome_file_completa_di_percorso
        Me.txtAddressTCP.RegExType = Landador.RegularExpressions.RegExp.Patterns.Nome_file_completa_di_percorso
        Me.txtAddressTCP.ZeroOrOne = True
        '
        'ctlPsSlave
        '
        resources.ApplyResources(Me.ctlPsSlave, "ctlPsSlave")
        Me.ctlPsSlave.Name = "ctlPsSlave"
        '
        'ctlPsJackFrontale
        '
        resources.ApplyResources(Me.ctlPsJackFrontale, "ctlPsJackFrontale")
        Me.ctlPsJackFrontale.Name = "ctlPsJackFrontale"
        '
        'ctlPsMaster
        '
        resources.ApplyResources(Me.ctlPsMaster, "ctlPsMaster")
        Me.ctlPsMaster.Name = "ctlPsMaster"
        '
        'frmSetCOM
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.gbConnessioneTCP)
        Me.Controls.Add(Me.chkIsModbusTCP)
        Me.Controls.Add(Me.gb4)
        Me.Controls.Add(Me.btnApplica)
        Me.Controls.Add(Me.ctlPsSlave)
        Me.Controls.Add(Me.ctlPsJackFrontale)
        Me.Controls.Add(Me.ctlPsMaster)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetCOM"
        Me.ShowInTaskbar = False
        Me.Tag = "Guida/Opzioni/ParametriSeriale.htm"
        Me.gb4.ResumeLayout(False)
        Me.gb4.PerformLayout()
        Me.gbConnessioneTCP.ResumeLayout(False)
        Me.gbConnessioneTCP.PerformLayout()
        CType(Me.txtTimeoutTCP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPortTCP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents gb4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAttesaInvioComandi As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ctlPsMaster As ZNET.Controlli.ctlPortaSeriale
    Friend WithEvents ctlPsSlave As ZNET.Controlli.ctlPortaSeriale
    Friend WithEvents ctlPsJackFrontale As ZNET.Controlli.ctlPortaSeriale
    Friend WithEvents btnApplica As Button
    Friend WithEvents btnHelp As Button
    Friend WithEvents chkIsModbusTCP As CheckBox
    Friend WithEvents gbConnessioneTCP As GroupBox
    Friend WithEvents txtPortTCP As NumericUpDown
    Friend WithEvents lblPortTCP As Label
    Friend WithEvents lblAddressTCP As Label
    Friend WithEvents txtAddressTCP As Landador.Controlli.RegExTextBox2
    Protected WithEvents txtTimeoutTCP As NumericUpDown
    Friend WithEvents lblTimeoutTCP As Label
End Class
End Namespace
