Imports ZNET.Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAllarmi
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Protected WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tc As TD.SandDock.TabControl
    Friend WithEvents tpG1 As TD.SandDock.TabPage
    Friend WithEvents tpG2 As TD.SandDock.TabPage
    Friend WithEvents CtlAllarmi1 As ctlAllarmi
    Friend WithEvents CtlAllarmi2 As ctlAllarmi
    Friend WithEvents rpG3 As TD.SandDock.TabPage
    Friend WithEvents rpG4 As TD.SandDock.TabPage
    Friend WithEvents rpG5 As TD.SandDock.TabPage
    Friend WithEvents rpG6 As TD.SandDock.TabPage
    Friend WithEvents rpG7 As TD.SandDock.TabPage
    Friend WithEvents rpG8 As TD.SandDock.TabPage
    Friend WithEvents CtlAllarmi3 As ctlAllarmi
    Friend WithEvents CtlAllarmi4 As ctlAllarmi
    Friend WithEvents CtlAllarmi5 As ctlAllarmi
    Friend WithEvents CtlAllarmi6 As ctlAllarmi
    Friend WithEvents CtlAllarmi7 As ctlAllarmi
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents tpAllarmi As TD.SandDock.TabPage
    Friend WithEvents CtlSMSAlarm As ctlSMSAlarm
    Friend WithEvents CtlAllarmi8 As ctlAllarmi

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAllarmi))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnApplica = New System.Windows.Forms.Button
        Me.lblNomeModulo = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnHelp = New System.Windows.Forms.Button
        Me.tc = New TD.SandDock.TabControl
        Me.tpAllarmi = New TD.SandDock.TabPage
        Me.CtlSMSAlarm = New ctlSMSAlarm
        Me.tpG1 = New TD.SandDock.TabPage
        Me.CtlAllarmi1 = New ctlAllarmi
        Me.tpG2 = New TD.SandDock.TabPage
        Me.CtlAllarmi2 = New ctlAllarmi
        Me.rpG3 = New TD.SandDock.TabPage
        Me.CtlAllarmi3 = New ctlAllarmi
        Me.rpG4 = New TD.SandDock.TabPage
        Me.CtlAllarmi4 = New ctlAllarmi
        Me.rpG5 = New TD.SandDock.TabPage
        Me.CtlAllarmi5 = New ctlAllarmi
        Me.rpG6 = New TD.SandDock.TabPage
        Me.CtlAllarmi6 = New ctlAllarmi
        Me.rpG7 = New TD.SandDock.TabPage
        Me.CtlAllarmi7 = New ctlAllarmi
        Me.rpG8 = New TD.SandDock.TabPage
        Me.CtlAllarmi8 = New ctlAllarmi
        Me.Panel1.SuspendLayout()
        Me.tc.SuspendLayout()
        Me.tpAllarmi.SuspendLayout()
        Me.tpG1.SuspendLayout()
        Me.tpG2.SuspendLayout()
        Me.rpG3.SuspendLayout()
        Me.rpG4.SuspendLayout()
        Me.rpG5.SuspendLayout()
        Me.rpG6.SuspendLayout()
        Me.rpG7.SuspendLayout()
        Me.rpG8.SuspendLayout()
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
        Me.tc.Controls.Add(Me.tpAllarmi)
        Me.tc.Controls.Add(Me.tpG1)
        Me.tc.Controls.Add(Me.tpG2)
        Me.tc.Controls.Add(Me.rpG3)
        Me.tc.Controls.Add(Me.rpG4)
        Me.tc.Controls.Add(Me.rpG5)
        Me.tc.Controls.Add(Me.rpG6)
        Me.tc.Controls.Add(Me.rpG7)
        Me.tc.Controls.Add(Me.rpG8)
        resources.ApplyResources(Me.tc, "tc")
        Me.tc.Name = "tc"
        Me.tc.Renderer = New TD.SandDock.Rendering.WhidbeyRenderer
        '
        'tpAllarmi
        '
        resources.ApplyResources(Me.tpAllarmi, "tpAllarmi")
        Me.tpAllarmi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpAllarmi.Controls.Add(Me.CtlSMSAlarm)
        Me.tpAllarmi.Name = "tpAllarmi"
        Me.tpAllarmi.Tag = "Guida/Telecontrollo/Funzioni.htm#ALLARMI"
        '
        'CtlSMSAlarm
        '
        resources.ApplyResources(Me.CtlSMSAlarm, "CtlSMSAlarm")
        Me.CtlSMSAlarm.Name = "CtlSMSAlarm"
        '
        'tpG1
        '
        resources.ApplyResources(Me.tpG1, "tpG1")
        Me.tpG1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpG1.Controls.Add(Me.CtlAllarmi1)
        Me.tpG1.Name = "tpG1"
        Me.tpG1.Tag = "Guida\Telecontrollo\AllarmiEventiSMS.htm"
        '
        'CtlAllarmi1
        '
        resources.ApplyResources(Me.CtlAllarmi1, "CtlAllarmi1")
        Me.CtlAllarmi1.Gruppo = 1
        Me.CtlAllarmi1.Name = "CtlAllarmi1"
        '
        'tpG2
        '
        resources.ApplyResources(Me.tpG2, "tpG2")
        Me.tpG2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpG2.Controls.Add(Me.CtlAllarmi2)
        Me.tpG2.Name = "tpG2"
        Me.tpG2.Tag = "Guida\Telecontrollo\AllarmiEventiSMS.htm"
        '
        'CtlAllarmi2
        '
        resources.ApplyResources(Me.CtlAllarmi2, "CtlAllarmi2")
        Me.CtlAllarmi2.Gruppo = 2
        Me.CtlAllarmi2.Name = "CtlAllarmi2"
        '
        'rpG3
        '
        Me.rpG3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.rpG3.Controls.Add(Me.CtlAllarmi3)
        resources.ApplyResources(Me.rpG3, "rpG3")
        Me.rpG3.Name = "rpG3"
        Me.rpG3.Tag = "Guida\Telecontrollo\AllarmiEventiSMS.htm"
        '
        'CtlAllarmi3
        '
        resources.ApplyResources(Me.CtlAllarmi3, "CtlAllarmi3")
        Me.CtlAllarmi3.Gruppo = 3
        Me.CtlAllarmi3.Name = "CtlAllarmi3"
        '
        'rpG4
        '
        Me.rpG4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.rpG4.Controls.Add(Me.CtlAllarmi4)
        resources.ApplyResources(Me.rpG4, "rpG4")
        Me.rpG4.Name = "rpG4"
        Me.rpG4.Tag = "Guida\Telecontrollo\AllarmiEventiSMS.htm"
        '
        'CtlAllarmi4
        '
        resources.ApplyResources(Me.CtlAllarmi4, "CtlAllarmi4")
        Me.CtlAllarmi4.Gruppo = 4
        Me.CtlAllarmi4.Name = "CtlAllarmi4"
        '
        'rpG5
        '
        Me.rpG5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.rpG5.Controls.Add(Me.CtlAllarmi5)
        resources.ApplyResources(Me.rpG5, "rpG5")
        Me.rpG5.Name = "rpG5"
        Me.rpG5.Tag = "Guida\Telecontrollo\AllarmiEventiSMS.htm"
        '
        'CtlAllarmi5
        '
        resources.ApplyResources(Me.CtlAllarmi5, "CtlAllarmi5")
        Me.CtlAllarmi5.Gruppo = 5
        Me.CtlAllarmi5.Name = "CtlAllarmi5"
        '
        'rpG6
        '
        Me.rpG6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.rpG6.Controls.Add(Me.CtlAllarmi6)
        resources.ApplyResources(Me.rpG6, "rpG6")
        Me.rpG6.Name = "rpG6"
        Me.rpG6.Tag = "Guida\Telecontrollo\AllarmiEventiSMS.htm"
        '
        'CtlAllarmi6
        '
        resources.ApplyResources(Me.CtlAllarmi6, "CtlAllarmi6")
        Me.CtlAllarmi6.Gruppo = 6
        Me.CtlAllarmi6.Name = "CtlAllarmi6"
        '
        'rpG7
        '
        Me.rpG7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.rpG7.Controls.Add(Me.CtlAllarmi7)
        resources.ApplyResources(Me.rpG7, "rpG7")
        Me.rpG7.Name = "rpG7"
        Me.rpG7.Tag = "Guida\Telecontrollo\AllarmiEventiSMS.htm"
        '
        'CtlAllarmi7
        '
        resources.ApplyResources(Me.CtlAllarmi7, "CtlAllarmi7")
        Me.CtlAllarmi7.Gruppo = 7
        Me.CtlAllarmi7.Name = "CtlAllarmi7"
        '
        'rpG8
        '
        Me.rpG8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.rpG8.Controls.Add(Me.CtlAllarmi8)
        resources.ApplyResources(Me.rpG8, "rpG8")
        Me.rpG8.Name = "rpG8"
        Me.rpG8.Tag = "Guida\Telecontrollo\AllarmiEventiSMS.htm"
        '
        'CtlAllarmi8
        '
        resources.ApplyResources(Me.CtlAllarmi8, "CtlAllarmi8")
        Me.CtlAllarmi8.Gruppo = 8
        Me.CtlAllarmi8.Name = "CtlAllarmi8"
        '
        'frmAllarmi
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAllarmi"
        Me.ShowInTaskbar = False
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tc.ResumeLayout(False)
        Me.tpAllarmi.ResumeLayout(False)
        Me.tpG1.ResumeLayout(False)
        Me.tpG2.ResumeLayout(False)
        Me.rpG3.ResumeLayout(False)
        Me.rpG4.ResumeLayout(False)
        Me.rpG5.ResumeLayout(False)
        Me.rpG6.ResumeLayout(False)
        Me.rpG7.ResumeLayout(False)
        Me.rpG8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
