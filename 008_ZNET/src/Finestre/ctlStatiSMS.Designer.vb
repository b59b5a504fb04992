Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlStatiSMS
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlStatiSMS))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnApplica = New System.Windows.Forms.Button()
        Me.lblNomeModulo = New System.Windows.Forms.Label()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.tc = New System.Windows.Forms.TabControl()
        Me.tpStatiSMS = New System.Windows.Forms.TabPage()
        Me.lblDescrizioni = New System.Windows.Forms.Label()
        Me.lblVariabili = New System.Windows.Forms.Label()
        Me.ctlStatoSMS2 = New ZNET.Finestre.ctlStatoSMS()
        Me.ctlStatoSMS1 = New ZNET.Finestre.ctlStatoSMS()
        Me.ctlStatoSMS0 = New ZNET.Finestre.ctlStatoSMS()
        Me.pnlBottom.SuspendLayout()
        Me.tc.SuspendLayout()
        Me.tpStatiSMS.SuspendLayout()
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
        Me.tc.Controls.Add(Me.tpStatiSMS)
        resources.ApplyResources(Me.tc, "tc")
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        '
        'tpStatiSMS
        '
        resources.ApplyResources(Me.tpStatiSMS, "tpStatiSMS")
        Me.tpStatiSMS.BackColor = System.Drawing.SystemColors.Control
        Me.tpStatiSMS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpStatiSMS.Controls.Add(Me.lblDescrizioni)
        Me.tpStatiSMS.Controls.Add(Me.lblVariabili)
        Me.tpStatiSMS.Controls.Add(Me.ctlStatoSMS2)
        Me.tpStatiSMS.Controls.Add(Me.ctlStatoSMS1)
        Me.tpStatiSMS.Controls.Add(Me.ctlStatoSMS0)
        Me.tpStatiSMS.Name = "tpStatiSMS"
        Me.tpStatiSMS.Tag = "Guida/Telecontrollo.html"
        '
        'lblDescrizioni
        '
        resources.ApplyResources(Me.lblDescrizioni, "lblDescrizioni")
        Me.lblDescrizioni.Name = "lblDescrizioni"
        '
        'lblVariabili
        '
        resources.ApplyResources(Me.lblVariabili, "lblVariabili")
        Me.lblVariabili.Name = "lblVariabili"
        '
        'ctlStatoSMS2
        '
        resources.ApplyResources(Me.ctlStatoSMS2, "ctlStatoSMS2")
        Me.ctlStatoSMS2.Name = "ctlStatoSMS2"
        '
        'ctlStatoSMS1
        '
        resources.ApplyResources(Me.ctlStatoSMS1, "ctlStatoSMS1")
        Me.ctlStatoSMS1.Name = "ctlStatoSMS1"
        '
        'ctlStatoSMS0
        '
        resources.ApplyResources(Me.ctlStatoSMS0, "ctlStatoSMS0")
        Me.ctlStatoSMS0.Name = "ctlStatoSMS0"
        '
        'ctlStatiSMS
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.pnlBottom)
        Me.Name = "ctlStatiSMS"
        Me.Tag = ""
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.tc.ResumeLayout(False)
        Me.tpStatiSMS.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Protected WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents tpStatiSMS As TabPage
    Friend WithEvents ctlStatoSMS1 As ctlStatoSMS
    Friend WithEvents ctlStatoSMS0 As ctlStatoSMS
    Friend WithEvents ctlStatoSMS2 As ctlStatoSMS
    Friend WithEvents lblDescrizioni As Label
    Friend WithEvents lblVariabili As Label
End Class
End Namespace
