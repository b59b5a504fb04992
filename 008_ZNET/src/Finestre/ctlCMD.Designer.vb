Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlCMD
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

    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Protected WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents btnHelp As System.Windows.Forms.Button

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlCMD))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnApplica = New System.Windows.Forms.Button()
        Me.lblNomeModulo = New System.Windows.Forms.Label()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.tc = New System.Windows.Forms.TabControl()
        Me.tpComandiSMS = New System.Windows.Forms.TabPage()
        Me.ctlComandiSMS = New ZNET.Finestre.ctlComandiSMS()
        Me.pnlBottom.SuspendLayout()
        Me.tc.SuspendLayout()
        Me.tpComandiSMS.SuspendLayout()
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
        Me.tc.Controls.Add(Me.tpComandiSMS)
        resources.ApplyResources(Me.tc, "tc")
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        '
        'tpComandiSMS
        '
        resources.ApplyResources(Me.tpComandiSMS, "tpComandiSMS")
        Me.tpComandiSMS.BackColor = System.Drawing.SystemColors.Control
        Me.tpComandiSMS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpComandiSMS.Controls.Add(Me.ctlComandiSMS)
        Me.tpComandiSMS.Name = "tpComandiSMS"
        Me.tpComandiSMS.Tag = "Guida/Telecontrollo.html"
        '
        'ctlComandiSMS
        '
        resources.ApplyResources(Me.ctlComandiSMS, "ctlComandiSMS")
        Me.ctlComandiSMS.Name = "ctlComandiSMS"
        '
        'ctlCMD
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.pnlBottom)
        Me.Name = "ctlCMD"
        Me.Tag = ""
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.tc.ResumeLayout(False)
        Me.tpComandiSMS.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tpComandiSMS As System.Windows.Forms.TabPage
    Friend WithEvents ctlComandiSMS As ctlComandiSMS

End Class
End Namespace
