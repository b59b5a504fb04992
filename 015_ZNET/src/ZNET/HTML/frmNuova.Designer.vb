Namespace ZNET.HTML
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNuova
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
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNomePagina As Landador.Controlli.RegExTextBox2
    Friend WithEvents rbPaginaGrafico As System.Windows.Forms.RadioButton
    Friend WithEvents rbPaginaVuota As System.Windows.Forms.RadioButton
    Friend WithEvents rbPaginaWebcam As System.Windows.Forms.RadioButton
    Friend WithEvents rbPaginaTotalizzatori As System.Windows.Forms.RadioButton
    Friend WithEvents lblNuova As System.Windows.Forms.Label

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNuova))
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbPaginaGrafico = New System.Windows.Forms.RadioButton
        Me.rbPaginaWebcam = New System.Windows.Forms.RadioButton
        Me.rbPaginaVuota = New System.Windows.Forms.RadioButton
        Me.txtNomePagina = New Landador.Controlli.RegExTextBox2
        Me.lblNuova = New System.Windows.Forms.Label
        Me.rbPaginaTotalizzatori = New System.Windows.Forms.RadioButton
        Me.GroupBox2.SuspendLayout()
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
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.rbPaginaTotalizzatori)
        Me.GroupBox2.Controls.Add(Me.rbPaginaGrafico)
        Me.GroupBox2.Controls.Add(Me.rbPaginaWebcam)
        Me.GroupBox2.Controls.Add(Me.rbPaginaVuota)
        Me.GroupBox2.Controls.Add(Me.txtNomePagina)
        Me.GroupBox2.Controls.Add(Me.lblNuova)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'rbPaginaGrafico
        '
        resources.ApplyResources(Me.rbPaginaGrafico, "rbPaginaGrafico")
        Me.rbPaginaGrafico.Name = "rbPaginaGrafico"
        Me.rbPaginaGrafico.UseVisualStyleBackColor = True
        '
        'rbPaginaWebcam
        '
        resources.ApplyResources(Me.rbPaginaWebcam, "rbPaginaWebcam")
        Me.rbPaginaWebcam.Name = "rbPaginaWebcam"
        Me.rbPaginaWebcam.UseVisualStyleBackColor = True
        '
        'rbPaginaVuota
        '
        resources.ApplyResources(Me.rbPaginaVuota, "rbPaginaVuota")
        Me.rbPaginaVuota.Checked = True
        Me.rbPaginaVuota.Name = "rbPaginaVuota"
        Me.rbPaginaVuota.TabStop = True
        Me.rbPaginaVuota.UseVisualStyleBackColor = True
        '
        'txtNomePagina
        '
        Me.txtNomePagina.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtNomePagina, "txtNomePagina")
        Me.txtNomePagina.Name = "txtNomePagina"
        Me.txtNomePagina.Pattern = "^((\w{1,32}))$"
        Me.txtNomePagina.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IdentHTMN
        Me.txtNomePagina.RegExType = Landador.RegularExpressions.RegExp.Patterns.IdentHTMN
        '
        'lblNuova
        '
        resources.ApplyResources(Me.lblNuova, "lblNuova")
        Me.lblNuova.Name = "lblNuova"
        '
        'rbPaginaTotalizzatori
        '
        resources.ApplyResources(Me.rbPaginaTotalizzatori, "rbPaginaTotalizzatori")
        Me.rbPaginaTotalizzatori.Name = "rbPaginaTotalizzatori"
        Me.rbPaginaTotalizzatori.UseVisualStyleBackColor = True
        '
        'frmNuova
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNuova"
        Me.ShowInTaskbar = False
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
