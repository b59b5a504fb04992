Imports ZNET.Config

Partial Public Class frmSetCOM
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents gb4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAttesaInvioComandi As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ctlPsMaster As ZNET.ctlPortaSeriale
    Friend WithEvents ctlPsSlave As ZNET.ctlPortaSeriale
    Friend WithEvents ctlPsJackFrontale As ZNET.ctlPortaSeriale
    Friend WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetCOM))
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.gb4 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtAttesaInvioComandi = New Landador.Controlli.RegExTextBox2
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnApplica = New System.Windows.Forms.Button
        Me.ctlPsSlave = New ZNET.ctlPortaSeriale
        Me.ctlPsJackFrontale = New ZNET.ctlPortaSeriale
        Me.ctlPsMaster = New ZNET.ctlPortaSeriale
        Me.gb4.SuspendLayout()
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
        Me.txtAttesaInvioComandi.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Generico
        Me.txtAttesaInvioComandi.RegExType = Landador.RegularExpressions.RegExp.Patterns.Generico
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
        Me.ResumeLayout(False)

    End Sub

End Class
