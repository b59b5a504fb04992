<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTelecontrollo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTelecontrollo))
        Me.tc = New TD.SandDock.TabControl
        Me.tpLogDati = New TD.SandDock.TabPage
        Me.CtlLogDati = New Finestre.ctlLogDati(mPlcTWS)
        Me.tpChiamata = New TD.SandDock.TabPage
        Me.CtlChiamataSuAllarme = New ZNET.ctlChiamataSuAllarme
        Me.tpCmdSMS = New TD.SandDock.TabPage
        Me.CtlComandiSMS = New ZNET.ctlSMSCommon
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnApplica = New System.Windows.Forms.Button
        Me.lblNomeModulo = New System.Windows.Forms.Label
        Me.tc.SuspendLayout()
        Me.tpLogDati.SuspendLayout()
        Me.tpChiamata.SuspendLayout()
        Me.tpCmdSMS.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tc
        '
        Me.tc.Controls.Add(Me.tpLogDati)
        Me.tc.Controls.Add(Me.tpChiamata)
        Me.tc.Controls.Add(Me.tpCmdSMS)
        resources.ApplyResources(Me.tc, "tc")
        Me.tc.Name = "tc"
        Me.tc.Renderer = New TD.SandDock.Rendering.WhidbeyRenderer
        '
        'tpLogDati
        '
        resources.ApplyResources(Me.tpLogDati, "tpLogDati")
        Me.tpLogDati.Controls.Add(Me.CtlLogDati)
        Me.tpLogDati.Name = "tpLogDati"
        Me.tpLogDati.Tag = "Guida\Telecontrollo\Funzioni.htm"
        '
        'CtlLogDati
        '
        resources.ApplyResources(Me.CtlLogDati, "CtlLogDati")
        Me.CtlLogDati.Name = "CtlLogDati"
        Me.CtlLogDati.Tag = ""
        '
        'tpChiamata
        '
        resources.ApplyResources(Me.tpChiamata, "tpChiamata")
        Me.tpChiamata.Controls.Add(Me.CtlChiamataSuAllarme)
        Me.tpChiamata.Name = "tpChiamata"
        Me.tpChiamata.Tag = "Guida/Telecontrollo/Funzioni.htm#CHIALLAR"
        '
        'CtlChiamataSuAllarme
        '
        resources.ApplyResources(Me.CtlChiamataSuAllarme, "CtlChiamataSuAllarme")
        Me.CtlChiamataSuAllarme.Name = "CtlChiamataSuAllarme"
        '
        'tpCmdSMS
        '
        resources.ApplyResources(Me.tpCmdSMS, "tpCmdSMS")
        Me.tpCmdSMS.Controls.Add(Me.CtlComandiSMS)
        Me.tpCmdSMS.Name = "tpCmdSMS"
        Me.tpCmdSMS.Tag = "Guida/Telecontrollo/Funzioni.htm#CMDSMS"
        '
        'CtlComandiSMS
        '
        resources.ApplyResources(Me.CtlComandiSMS, "CtlComandiSMS")
        Me.CtlComandiSMS.Name = "CtlComandiSMS"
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
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        '
        'btnAnnulla
        '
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
        Me.lblNomeModulo.Name = "lblNomeModulo"
        '
        'frmTelecontrollo
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmTelecontrollo"
        Me.tc.ResumeLayout(False)
        Me.tpLogDati.ResumeLayout(False)
        Me.tpChiamata.ResumeLayout(False)
        Me.tpCmdSMS.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tc As TD.SandDock.TabControl
    Friend WithEvents tpLogDati As TD.SandDock.TabPage
    Friend WithEvents CtlLogDati As Finestre.ctlLogDati
    Friend WithEvents tpChiamata As TD.SandDock.TabPage
    Friend WithEvents tpCmdSMS As TD.SandDock.TabPage
    Friend WithEvents CtlComandiSMS As ctlSMSCommon
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Protected WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
    Friend WithEvents CtlChiamataSuAllarme As ZNET.ctlChiamataSuAllarme
End Class
