Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlLogDati
    Inherits System.Windows.Forms.UserControl

    '''<summary>
    '''Required designer variable.
    '''</summary>
    Private components As System.ComponentModel.IContainer

    '''<summary>
    '''Clean up any resources being used.
    '''</summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlLogDati))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnApplica = New System.Windows.Forms.Button()
        Me.lblNomeModulo = New System.Windows.Forms.Label()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.tc = New System.Windows.Forms.TabControl()
        Me.tpConfigurazioneGenerale = New System.Windows.Forms.TabPage()
        Me.gb = New System.Windows.Forms.GroupBox()
        Me.lblCsvSeparator = New System.Windows.Forms.Label()
        Me.lblDecimalSeparator = New System.Windows.Forms.Label()
        Me.lblMaxSampleNumber = New System.Windows.Forms.Label()
        Me.lblInverted = New System.Windows.Forms.Label()
        Me.lblDelay = New System.Windows.Forms.Label()
        Me.lblVariabileTrigger = New System.Windows.Forms.Label()
        Me.lblCampionamentoSuTrigger = New System.Windows.Forms.Label()
        Me.lblPeriodo = New System.Windows.Forms.Label()
        Me.lblInvioTramiteAllarmi = New System.Windows.Forms.Label()
        Me.CtlImpVarLogGroup4 = New ZNET.Finestre.ctlImpVarLogGroup()
        Me.CtlImpVarLogGroup3 = New ZNET.Finestre.ctlImpVarLogGroup()
        Me.CtlImpVarLogGroup2 = New ZNET.Finestre.ctlImpVarLogGroup()
        Me.CtlImpVarLogGroup1 = New ZNET.Finestre.ctlImpVarLogGroup()
        Me.tpGruppo0 = New System.Windows.Forms.TabPage()
        Me.ctlImpVarLog1 = New ZNET.Finestre.ctlImpVarLog()
        Me.tpGruppo1 = New System.Windows.Forms.TabPage()
        Me.ctlImpVarLog2 = New ZNET.Finestre.ctlImpVarLog()
        Me.tpGruppo2 = New System.Windows.Forms.TabPage()
        Me.ctlImpVarLog3 = New ZNET.Finestre.ctlImpVarLog()
        Me.tpGruppo3 = New System.Windows.Forms.TabPage()
        Me.ctlImpVarLog4 = New ZNET.Finestre.ctlImpVarLog()
        Me.ctlLogFormat = New ZNET.Finestre.ctlLogFormat()
        Me.pnlBottom.SuspendLayout()
        Me.tc.SuspendLayout()
        Me.tpConfigurazioneGenerale.SuspendLayout()
        Me.gb.SuspendLayout()
        Me.tpGruppo0.SuspendLayout()
        Me.tpGruppo1.SuspendLayout()
        Me.tpGruppo2.SuspendLayout()
        Me.tpGruppo3.SuspendLayout()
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
        Me.tc.Controls.Add(Me.tpConfigurazioneGenerale)
        Me.tc.Controls.Add(Me.tpGruppo0)
        Me.tc.Controls.Add(Me.tpGruppo1)
        Me.tc.Controls.Add(Me.tpGruppo2)
        Me.tc.Controls.Add(Me.tpGruppo3)
        resources.ApplyResources(Me.tc, "tc")
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        '
        'tpConfigurazioneGenerale
        '
        resources.ApplyResources(Me.tpConfigurazioneGenerale, "tpConfigurazioneGenerale")
        Me.tpConfigurazioneGenerale.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpConfigurazioneGenerale.Controls.Add(Me.ctlLogFormat)
        Me.tpConfigurazioneGenerale.Controls.Add(Me.gb)
        Me.tpConfigurazioneGenerale.Controls.Add(Me.CtlImpVarLogGroup4)
        Me.tpConfigurazioneGenerale.Controls.Add(Me.CtlImpVarLogGroup3)
        Me.tpConfigurazioneGenerale.Controls.Add(Me.CtlImpVarLogGroup2)
        Me.tpConfigurazioneGenerale.Controls.Add(Me.CtlImpVarLogGroup1)
        Me.tpConfigurazioneGenerale.Name = "tpConfigurazioneGenerale"
        Me.tpConfigurazioneGenerale.Tag = "Guida/Telecontrollo.html"
        '
        'gb
        '
        Me.gb.Controls.Add(Me.lblCsvSeparator)
        Me.gb.Controls.Add(Me.lblDecimalSeparator)
        Me.gb.Controls.Add(Me.lblMaxSampleNumber)
        Me.gb.Controls.Add(Me.lblInverted)
        Me.gb.Controls.Add(Me.lblDelay)
        Me.gb.Controls.Add(Me.lblVariabileTrigger)
        Me.gb.Controls.Add(Me.lblCampionamentoSuTrigger)
        Me.gb.Controls.Add(Me.lblPeriodo)
        Me.gb.Controls.Add(Me.lblInvioTramiteAllarmi)
        resources.ApplyResources(Me.gb, "gb")
        Me.gb.Name = "gb"
        Me.gb.TabStop = False
        '
        'lblCsvSeparator
        '
        resources.ApplyResources(Me.lblCsvSeparator, "lblCsvSeparator")
        Me.lblCsvSeparator.Name = "lblCsvSeparator"
        '
        'lblDecimalSeparator
        '
        resources.ApplyResources(Me.lblDecimalSeparator, "lblDecimalSeparator")
        Me.lblDecimalSeparator.Name = "lblDecimalSeparator"
        '
        'lblMaxSampleNumber
        '
        resources.ApplyResources(Me.lblMaxSampleNumber, "lblMaxSampleNumber")
        Me.lblMaxSampleNumber.Name = "lblMaxSampleNumber"
        '
        'lblInverted
        '
        resources.ApplyResources(Me.lblInverted, "lblInverted")
        Me.lblInverted.Name = "lblInverted"
        '
        'lblDelay
        '
        resources.ApplyResources(Me.lblDelay, "lblDelay")
        Me.lblDelay.Name = "lblDelay"
        '
        'lblVariabileTrigger
        '
        resources.ApplyResources(Me.lblVariabileTrigger, "lblVariabileTrigger")
        Me.lblVariabileTrigger.Name = "lblVariabileTrigger"
        '
        'lblCampionamentoSuTrigger
        '
        resources.ApplyResources(Me.lblCampionamentoSuTrigger, "lblCampionamentoSuTrigger")
        Me.lblCampionamentoSuTrigger.Name = "lblCampionamentoSuTrigger"
        '
        'lblPeriodo
        '
        resources.ApplyResources(Me.lblPeriodo, "lblPeriodo")
        Me.lblPeriodo.Name = "lblPeriodo"
        '
        'lblInvioTramiteAllarmi
        '
        resources.ApplyResources(Me.lblInvioTramiteAllarmi, "lblInvioTramiteAllarmi")
        Me.lblInvioTramiteAllarmi.Name = "lblInvioTramiteAllarmi"
        '
        'CtlImpVarLogGroup4
        '
        resources.ApplyResources(Me.CtlImpVarLogGroup4, "CtlImpVarLogGroup4")
        Me.CtlImpVarLogGroup4.Name = "CtlImpVarLogGroup4"
        '
        'CtlImpVarLogGroup3
        '
        resources.ApplyResources(Me.CtlImpVarLogGroup3, "CtlImpVarLogGroup3")
        Me.CtlImpVarLogGroup3.Name = "CtlImpVarLogGroup3"
        '
        'CtlImpVarLogGroup2
        '
        resources.ApplyResources(Me.CtlImpVarLogGroup2, "CtlImpVarLogGroup2")
        Me.CtlImpVarLogGroup2.Name = "CtlImpVarLogGroup2"
        '
        'CtlImpVarLogGroup1
        '
        resources.ApplyResources(Me.CtlImpVarLogGroup1, "CtlImpVarLogGroup1")
        Me.CtlImpVarLogGroup1.Name = "CtlImpVarLogGroup1"
        '
        'tpGruppo0
        '
        Me.tpGruppo0.BackColor = System.Drawing.SystemColors.Control
        Me.tpGruppo0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpGruppo0.Controls.Add(Me.ctlImpVarLog1)
        resources.ApplyResources(Me.tpGruppo0, "tpGruppo0")
        Me.tpGruppo0.Name = "tpGruppo0"
        Me.tpGruppo0.Tag = "Guida/Telecontrollo.html"
        '
        'ctlImpVarLog1
        '
        resources.ApplyResources(Me.ctlImpVarLog1, "ctlImpVarLog1")
        Me.ctlImpVarLog1.Name = "ctlImpVarLog1"
        '
        'tpGruppo1
        '
        Me.tpGruppo1.BackColor = System.Drawing.SystemColors.Control
        Me.tpGruppo1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpGruppo1.Controls.Add(Me.ctlImpVarLog2)
        resources.ApplyResources(Me.tpGruppo1, "tpGruppo1")
        Me.tpGruppo1.Name = "tpGruppo1"
        Me.tpGruppo1.Tag = "Guida/Telecontrollo.html"
        '
        'ctlImpVarLog2
        '
        resources.ApplyResources(Me.ctlImpVarLog2, "ctlImpVarLog2")
        Me.ctlImpVarLog2.Name = "ctlImpVarLog2"
        '
        'tpGruppo2
        '
        Me.tpGruppo2.BackColor = System.Drawing.SystemColors.Control
        Me.tpGruppo2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpGruppo2.Controls.Add(Me.ctlImpVarLog3)
        resources.ApplyResources(Me.tpGruppo2, "tpGruppo2")
        Me.tpGruppo2.Name = "tpGruppo2"
        Me.tpGruppo2.Tag = "Guida/Telecontrollo.html"
        '
        'ctlImpVarLog3
        '
        resources.ApplyResources(Me.ctlImpVarLog3, "ctlImpVarLog3")
        Me.ctlImpVarLog3.Name = "ctlImpVarLog3"
        '
        'tpGruppo3
        '
        Me.tpGruppo3.BackColor = System.Drawing.SystemColors.Control
        Me.tpGruppo3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpGruppo3.Controls.Add(Me.ctlImpVarLog4)
        resources.ApplyResources(Me.tpGruppo3, "tpGruppo3")
        Me.tpGruppo3.Name = "tpGruppo3"
        Me.tpGruppo3.Tag = "Guida/Telecontrollo.html"
        '
        'ctlImpVarLog4
        '
        resources.ApplyResources(Me.ctlImpVarLog4, "ctlImpVarLog4")
        Me.ctlImpVarLog4.Name = "ctlImpVarLog4"
        '
        'ctlLogFormat
        '
        resources.ApplyResources(Me.ctlLogFormat, "ctlLogFormat")
        Me.ctlLogFormat.Name = "ctlLogFormat"
        '
        'ctlLogDati
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.pnlBottom)
        Me.Name = "ctlLogDati"
        Me.Tag = ""
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.tc.ResumeLayout(False)
        Me.tpConfigurazioneGenerale.ResumeLayout(False)
        Me.gb.ResumeLayout(False)
        Me.tpGruppo0.ResumeLayout(False)
        Me.tpGruppo1.ResumeLayout(False)
        Me.tpGruppo2.ResumeLayout(False)
        Me.tpGruppo3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Protected WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents tc As TabControl
    Friend WithEvents btnHelp As Button
    Friend WithEvents tpConfigurazioneGenerale As System.Windows.Forms.TabPage
    Friend WithEvents tpGruppo0 As System.Windows.Forms.TabPage
    Friend WithEvents tpGruppo1 As System.Windows.Forms.TabPage
    Friend WithEvents tpGruppo2 As System.Windows.Forms.TabPage
    Friend WithEvents tpGruppo3 As System.Windows.Forms.TabPage
    Friend WithEvents CtlImpVarLogGroup4 As ZNET.Finestre.ctlImpVarLogGroup
    Friend WithEvents CtlImpVarLogGroup3 As ZNET.Finestre.ctlImpVarLogGroup
    Friend WithEvents CtlImpVarLogGroup2 As ZNET.Finestre.ctlImpVarLogGroup
    Friend WithEvents CtlImpVarLogGroup1 As ZNET.Finestre.ctlImpVarLogGroup
    Friend WithEvents gb As GroupBox
    Friend WithEvents lblPeriodo As Label
    Friend WithEvents lblInvioTramiteAllarmi As Label
    Friend WithEvents lblInverted As Label
    Friend WithEvents lblDelay As Label
    Friend WithEvents lblVariabileTrigger As Label
    Friend WithEvents lblCampionamentoSuTrigger As Label
    Friend WithEvents lblCsvSeparator As Label
    Friend WithEvents lblDecimalSeparator As Label
    Friend WithEvents lblMaxSampleNumber As Label
    Friend WithEvents ctlImpVarLog1 As ZNET.Finestre.ctlImpVarLog
    Friend WithEvents ctlImpVarLog2 As ZNET.Finestre.ctlImpVarLog
    Friend WithEvents ctlImpVarLog3 As ZNET.Finestre.ctlImpVarLog
    Friend WithEvents ctlImpVarLog4 As ZNET.Finestre.ctlImpVarLog
    Friend WithEvents ctlLogFormat As ZNET.Finestre.ctlLogFormat
End Class
End Namespace
