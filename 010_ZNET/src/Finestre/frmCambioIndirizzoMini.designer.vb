Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCambioIndirizzoMini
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCambioIndirizzoMini))
        Me.lblIndirizzoProgetto = New System.Windows.Forms.Label()
        Me.gbSet = New System.Windows.Forms.GroupBox()
        Me.txtPortaHttp = New Landador.Controlli.NumericUpDownEx()
        Me.lblPortaHttp2 = New System.Windows.Forms.Label()
        Me.txtGateway = New Landador.Controlli.RegExTextBox2()
        Me.txtNetmask = New Landador.Controlli.RegExTextBox2()
        Me.lblGateway2 = New System.Windows.Forms.Label()
        Me.lblNetmask2 = New System.Windows.Forms.Label()
        Me.lblIndirizzoIP2 = New System.Windows.Forms.Label()
        Me.txtIndirizzo = New Landador.Controlli.RegExTextBox2()
        Me.btnSetIP = New System.Windows.Forms.Button()
        Me.gbGet = New System.Windows.Forms.GroupBox()
        Me.lblPortaHttp = New System.Windows.Forms.Label()
        Me.lblPortaHttp1 = New System.Windows.Forms.Label()
        Me.lblGateway = New System.Windows.Forms.Label()
        Me.lblGateway1 = New System.Windows.Forms.Label()
        Me.lblNetmask = New System.Windows.Forms.Label()
        Me.lblNetmask1 = New System.Windows.Forms.Label()
        Me.lblIndirizzoIP = New System.Windows.Forms.Label()
        Me.lblIndirizzoIP1 = New System.Windows.Forms.Label()
        Me.btnGetIP = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.lblIndirizzoProgettoLbl = New System.Windows.Forms.Label()
        Me.lblPortaHttpProgetto = New System.Windows.Forms.Label()
        Me.lblPortaHttpProgettoLbl = New System.Windows.Forms.Label()
        Me.gbSet.SuspendLayout()
        CType(Me.txtPortaHttp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbGet.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblIndirizzoProgetto
        '
        Me.lblIndirizzoProgetto.BackColor = System.Drawing.SystemColors.Window
        Me.lblIndirizzoProgetto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblIndirizzoProgetto, "lblIndirizzoProgetto")
        Me.lblIndirizzoProgetto.Name = "lblIndirizzoProgetto"
        '
        'gbSet
        '
        Me.gbSet.Controls.Add(Me.txtPortaHttp)
        Me.gbSet.Controls.Add(Me.lblPortaHttp2)
        Me.gbSet.Controls.Add(Me.txtGateway)
        Me.gbSet.Controls.Add(Me.txtNetmask)
        Me.gbSet.Controls.Add(Me.lblGateway2)
        Me.gbSet.Controls.Add(Me.lblNetmask2)
        Me.gbSet.Controls.Add(Me.lblIndirizzoIP2)
        Me.gbSet.Controls.Add(Me.txtIndirizzo)
        resources.ApplyResources(Me.gbSet, "gbSet")
        Me.gbSet.Name = "gbSet"
        Me.gbSet.TabStop = False
        '
        'txtPortaHttp
        '
        resources.ApplyResources(Me.txtPortaHttp, "txtPortaHttp")
        Me.txtPortaHttp.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtPortaHttp.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtPortaHttp.Name = "txtPortaHttp"
        Me.txtPortaHttp.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblPortaHttp2
        '
        resources.ApplyResources(Me.lblPortaHttp2, "lblPortaHttp2")
        Me.lblPortaHttp2.Name = "lblPortaHttp2"
        '
        'txtGateway
        '
        resources.ApplyResources(Me.txtGateway, "txtGateway")
        Me.txtGateway.Name = "txtGateway"
        Me.txtGateway.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1" &
    "[0-9][0-9]|[1-9][0-9]|[0-9])))$"
        Me.txtGateway.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Indirizzamento_IP
        Me.txtGateway.RegExType = Landador.RegularExpressions.RegExp.Patterns.Indirizzamento_IP
        '
        'txtNetmask
        '
        resources.ApplyResources(Me.txtNetmask, "txtNetmask")
        Me.txtNetmask.Name = "txtNetmask"
        Me.txtNetmask.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1" &
    "[0-9][0-9]|[1-9][0-9]|[0-9])))$"
        Me.txtNetmask.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Indirizzamento_IP
        Me.txtNetmask.RegExType = Landador.RegularExpressions.RegExp.Patterns.Indirizzamento_IP
        '
        'lblGateway2
        '
        resources.ApplyResources(Me.lblGateway2, "lblGateway2")
        Me.lblGateway2.Name = "lblGateway2"
        '
        'lblNetmask2
        '
        resources.ApplyResources(Me.lblNetmask2, "lblNetmask2")
        Me.lblNetmask2.Name = "lblNetmask2"
        '
        'lblIndirizzoIP2
        '
        resources.ApplyResources(Me.lblIndirizzoIP2, "lblIndirizzoIP2")
        Me.lblIndirizzoIP2.Name = "lblIndirizzoIP2"
        '
        'txtIndirizzo
        '
        Me.txtIndirizzo.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtIndirizzo, "txtIndirizzo")
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Pattern = "^((((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1" &
    "[0-9][0-9]|[1-9][0-9]|[0-9])))$"
        Me.txtIndirizzo.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Indirizzamento_IP
        Me.txtIndirizzo.RegExType = Landador.RegularExpressions.RegExp.Patterns.Indirizzamento_IP
        '
        'btnSetIP
        '
        resources.ApplyResources(Me.btnSetIP, "btnSetIP")
        Me.btnSetIP.Name = "btnSetIP"
        '
        'gbGet
        '
        Me.gbGet.Controls.Add(Me.lblPortaHttp)
        Me.gbGet.Controls.Add(Me.lblPortaHttp1)
        Me.gbGet.Controls.Add(Me.lblGateway)
        Me.gbGet.Controls.Add(Me.lblGateway1)
        Me.gbGet.Controls.Add(Me.lblNetmask)
        Me.gbGet.Controls.Add(Me.lblNetmask1)
        Me.gbGet.Controls.Add(Me.lblIndirizzoIP)
        Me.gbGet.Controls.Add(Me.lblIndirizzoIP1)
        resources.ApplyResources(Me.gbGet, "gbGet")
        Me.gbGet.Name = "gbGet"
        Me.gbGet.TabStop = False
        '
        'lblPortaHttp
        '
        Me.lblPortaHttp.BackColor = System.Drawing.SystemColors.Window
        Me.lblPortaHttp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblPortaHttp, "lblPortaHttp")
        Me.lblPortaHttp.Name = "lblPortaHttp"
        '
        'lblPortaHttp1
        '
        resources.ApplyResources(Me.lblPortaHttp1, "lblPortaHttp1")
        Me.lblPortaHttp1.Name = "lblPortaHttp1"
        '
        'lblGateway
        '
        Me.lblGateway.BackColor = System.Drawing.SystemColors.Window
        Me.lblGateway.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblGateway, "lblGateway")
        Me.lblGateway.Name = "lblGateway"
        '
        'lblGateway1
        '
        resources.ApplyResources(Me.lblGateway1, "lblGateway1")
        Me.lblGateway1.Name = "lblGateway1"
        '
        'lblNetmask
        '
        Me.lblNetmask.BackColor = System.Drawing.SystemColors.Window
        Me.lblNetmask.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblNetmask, "lblNetmask")
        Me.lblNetmask.Name = "lblNetmask"
        '
        'lblNetmask1
        '
        resources.ApplyResources(Me.lblNetmask1, "lblNetmask1")
        Me.lblNetmask1.Name = "lblNetmask1"
        '
        'lblIndirizzoIP
        '
        Me.lblIndirizzoIP.BackColor = System.Drawing.SystemColors.Window
        Me.lblIndirizzoIP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblIndirizzoIP, "lblIndirizzoIP")
        Me.lblIndirizzoIP.Name = "lblIndirizzoIP"
        '
        'lblIndirizzoIP1
        '
        resources.ApplyResources(Me.lblIndirizzoIP1, "lblIndirizzoIP1")
        Me.lblIndirizzoIP1.Name = "lblIndirizzoIP1"
        '
        'btnGetIP
        '
        resources.ApplyResources(Me.btnGetIP, "btnGetIP")
        Me.btnGetIP.Name = "btnGetIP"
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'lblIndirizzoProgettoLbl
        '
        resources.ApplyResources(Me.lblIndirizzoProgettoLbl, "lblIndirizzoProgettoLbl")
        Me.lblIndirizzoProgettoLbl.Name = "lblIndirizzoProgettoLbl"
        '
        'lblPortaHttpProgetto
        '
        Me.lblPortaHttpProgetto.BackColor = System.Drawing.SystemColors.Window
        Me.lblPortaHttpProgetto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblPortaHttpProgetto, "lblPortaHttpProgetto")
        Me.lblPortaHttpProgetto.Name = "lblPortaHttpProgetto"
        '
        'lblPortaHttpProgettoLbl
        '
        resources.ApplyResources(Me.lblPortaHttpProgettoLbl, "lblPortaHttpProgettoLbl")
        Me.lblPortaHttpProgettoLbl.Name = "lblPortaHttpProgettoLbl"
        '
        'frmCambioIndirizzoMini
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.lblPortaHttpProgetto)
        Me.Controls.Add(Me.lblPortaHttpProgettoLbl)
        Me.Controls.Add(Me.lblIndirizzoProgetto)
        Me.Controls.Add(Me.gbSet)
        Me.Controls.Add(Me.btnSetIP)
        Me.Controls.Add(Me.gbGet)
        Me.Controls.Add(Me.btnGetIP)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.lblIndirizzoProgettoLbl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCambioIndirizzoMini"
        Me.ShowInTaskbar = False
        Me.gbSet.ResumeLayout(False)
        Me.gbSet.PerformLayout()
        CType(Me.txtPortaHttp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbGet.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblIndirizzoProgetto As Label
    Friend WithEvents gbSet As GroupBox
    Friend WithEvents txtGateway As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtNetmask As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblGateway2 As Label
    Friend WithEvents lblNetmask2 As Label
    Friend WithEvents lblIndirizzoIP2 As Label
    Friend WithEvents txtIndirizzo As Landador.Controlli.RegExTextBox2
    Protected WithEvents btnSetIP As Button
    Friend WithEvents gbGet As GroupBox
    Friend WithEvents lblGateway As Label
    Friend WithEvents lblGateway1 As Label
    Friend WithEvents lblNetmask As Label
    Friend WithEvents lblNetmask1 As Label
    Friend WithEvents lblIndirizzoIP As Label
    Friend WithEvents lblIndirizzoIP1 As Label
    Protected WithEvents btnGetIP As Button
    Protected WithEvents btnAnnulla As Button
    Friend WithEvents lblIndirizzoProgettoLbl As Label
    Friend WithEvents lblPortaHttpProgetto As Label
    Friend WithEvents lblPortaHttpProgettoLbl As Label
    Friend WithEvents lblPortaHttp2 As Label
    Friend WithEvents lblPortaHttp As Label
    Friend WithEvents lblPortaHttp1 As Label
    Friend WithEvents txtPortaHttp As Landador.Controlli.NumericUpDownEx
End Class
End Namespace
