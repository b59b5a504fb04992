Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigurazioneRete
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfigurazioneRete))
        Me.gbSetting = New System.Windows.Forms.GroupBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblIndirizzoTWS = New System.Windows.Forms.Label
        Me.lbSchede = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbIndirizzo = New System.Windows.Forms.ListBox
        Me.lbSubnet = New System.Windows.Forms.ListBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblDHCP = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnSetIEProxySettings = New System.Windows.Forms.Button
        Me.chkIgnoraProxy = New System.Windows.Forms.CheckBox
        Me.chkAbilitaProxy = New System.Windows.Forms.CheckBox
        Me.btnDeleteAddress = New System.Windows.Forms.Button
        Me.btnAddStatic = New System.Windows.Forms.Button
        Me.btnSetStatic = New System.Windows.Forms.Button
        Me.btnSetDHCP = New System.Windows.Forms.Button
        Me.txtIndirizzo = New Landador.Controlli.RegExTextBox2
        Me.txtSubnet = New Landador.Controlli.RegExTextBox2
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnChiudi = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnRendiCompatibile = New System.Windows.Forms.Button
        Me.btnVerifica = New System.Windows.Forms.Button
        Me.btnRipristina = New System.Windows.Forms.Button
        Me.btnSalva = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.gbSetting.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbSetting
        '
        Me.gbSetting.Controls.Add(Me.Label17)
        Me.gbSetting.Controls.Add(Me.lblIndirizzoTWS)
        resources.ApplyResources(Me.gbSetting, "gbSetting")
        Me.gbSetting.Name = "gbSetting"
        Me.gbSetting.TabStop = False
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'lblIndirizzoTWS
        '
        Me.lblIndirizzoTWS.BackColor = System.Drawing.Color.White
        Me.lblIndirizzoTWS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblIndirizzoTWS, "lblIndirizzoTWS")
        Me.lblIndirizzoTWS.Name = "lblIndirizzoTWS"
        '
        'lbSchede
        '
        resources.ApplyResources(Me.lbSchede, "lbSchede")
        Me.lbSchede.Name = "lbSchede"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'lbIndirizzo
        '
        resources.ApplyResources(Me.lbIndirizzo, "lbIndirizzo")
        Me.lbIndirizzo.Name = "lbIndirizzo"
        '
        'lbSubnet
        '
        resources.ApplyResources(Me.lbSubnet, "lbSubnet")
        Me.lbSubnet.Name = "lbSubnet"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'lblDHCP
        '
        Me.lblDHCP.BackColor = System.Drawing.Color.White
        Me.lblDHCP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblDHCP, "lblDHCP")
        Me.lblDHCP.Name = "lblDHCP"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnSetIEProxySettings)
        Me.GroupBox2.Controls.Add(Me.chkIgnoraProxy)
        Me.GroupBox2.Controls.Add(Me.chkAbilitaProxy)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'btnSetIEProxySettings
        '
        resources.ApplyResources(Me.btnSetIEProxySettings, "btnSetIEProxySettings")
        Me.btnSetIEProxySettings.Name = "btnSetIEProxySettings"
        '
        'chkIgnoraProxy
        '
        resources.ApplyResources(Me.chkIgnoraProxy, "chkIgnoraProxy")
        Me.chkIgnoraProxy.Name = "chkIgnoraProxy"
        '
        'chkAbilitaProxy
        '
        resources.ApplyResources(Me.chkAbilitaProxy, "chkAbilitaProxy")
        Me.chkAbilitaProxy.Name = "chkAbilitaProxy"
        '
        'btnDeleteAddress
        '
        resources.ApplyResources(Me.btnDeleteAddress, "btnDeleteAddress")
        Me.btnDeleteAddress.Name = "btnDeleteAddress"
        '
        'btnAddStatic
        '
        resources.ApplyResources(Me.btnAddStatic, "btnAddStatic")
        Me.btnAddStatic.Name = "btnAddStatic"
        '
        'btnSetStatic
        '
        resources.ApplyResources(Me.btnSetStatic, "btnSetStatic")
        Me.btnSetStatic.Name = "btnSetStatic"
        '
        'btnSetDHCP
        '
        resources.ApplyResources(Me.btnSetDHCP, "btnSetDHCP")
        Me.btnSetDHCP.Name = "btnSetDHCP"
        '
        'txtIndirizzo
        '
        resources.ApplyResources(Me.txtIndirizzo, "txtIndirizzo")
        Me.txtIndirizzo.ForeColor = System.Drawing.Color.Red
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Pattern = "^(((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9" & _
            "]|1[0-9][0-9]|[1-9][0-9]|[0-9]))$"
        Me.txtIndirizzo.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IP_Address
        Me.txtIndirizzo.RegExType = Landador.RegularExpressions.RegExp.Patterns.IP_Address
        '
        'txtSubnet
        '
        resources.ApplyResources(Me.txtSubnet, "txtSubnet")
        Me.txtSubnet.Name = "txtSubnet"
        Me.txtSubnet.Pattern = "^(((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}(25[0-5]|2[0-4][0-9" & _
            "]|1[0-9][0-9]|[1-9][0-9]|[0-9]))$"
        Me.txtSubnet.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IP_Address
        Me.txtSubnet.RegExType = Landador.RegularExpressions.RegExp.Patterns.IP_Address
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'btnChiudi
        '
        Me.btnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnChiudi, "btnChiudi")
        Me.btnChiudi.Name = "btnChiudi"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtIndirizzo)
        Me.GroupBox3.Controls.Add(Me.btnSetDHCP)
        Me.GroupBox3.Controls.Add(Me.btnSetStatic)
        Me.GroupBox3.Controls.Add(Me.btnAddStatic)
        Me.GroupBox3.Controls.Add(Me.btnDeleteAddress)
        Me.GroupBox3.Controls.Add(Me.lbSchede)
        Me.GroupBox3.Controls.Add(Me.lbIndirizzo)
        Me.GroupBox3.Controls.Add(Me.lblDHCP)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.lbSubnet)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.txtSubnet)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnRendiCompatibile)
        Me.GroupBox4.Controls.Add(Me.btnVerifica)
        Me.GroupBox4.Controls.Add(Me.btnRipristina)
        Me.GroupBox4.Controls.Add(Me.btnSalva)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'btnRendiCompatibile
        '
        resources.ApplyResources(Me.btnRendiCompatibile, "btnRendiCompatibile")
        Me.btnRendiCompatibile.Name = "btnRendiCompatibile"
        '
        'btnVerifica
        '
        resources.ApplyResources(Me.btnVerifica, "btnVerifica")
        Me.btnVerifica.Name = "btnVerifica"
        '
        'btnRipristina
        '
        resources.ApplyResources(Me.btnRipristina, "btnRipristina")
        Me.btnRipristina.Name = "btnRipristina"
        '
        'btnSalva
        '
        resources.ApplyResources(Me.btnSalva, "btnSalva")
        Me.btnSalva.Name = "btnSalva"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'frmConfigurazioneRete
        '
        Me.AcceptButton = Me.btnChiudi
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnChiudi
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btnChiudi)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.gbSetting)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigurazioneRete"
        Me.ShowInTaskbar = False
        Me.Tag = "Guida/Menu/ConfigurazioneRete.htm"
        Me.gbSetting.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblIndirizzoTWS As System.Windows.Forms.Label
    Friend WithEvents lbSchede As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbIndirizzo As System.Windows.Forms.ListBox
    Friend WithEvents lbSubnet As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblDHCP As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSetIEProxySettings As System.Windows.Forms.Button
    Friend WithEvents chkIgnoraProxy As System.Windows.Forms.CheckBox
    Friend WithEvents chkAbilitaProxy As System.Windows.Forms.CheckBox
    Friend WithEvents btnDeleteAddress As System.Windows.Forms.Button
    Friend WithEvents btnAddStatic As System.Windows.Forms.Button
    Friend WithEvents btnSetStatic As System.Windows.Forms.Button
    Friend WithEvents btnSetDHCP As System.Windows.Forms.Button
    Friend WithEvents txtIndirizzo As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtSubnet As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnRipristina As System.Windows.Forms.Button
    Friend WithEvents btnVerifica As System.Windows.Forms.Button
    Friend WithEvents btnRendiCompatibile As System.Windows.Forms.Button
    Friend WithEvents gbSetting As System.Windows.Forms.GroupBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button

End Class
End Namespace
