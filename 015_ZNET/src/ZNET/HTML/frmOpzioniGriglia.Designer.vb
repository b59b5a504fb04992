Namespace ZNET.HTML
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOpzioniGriglia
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOpzioniGriglia))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblDimAttuali = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnCancelSet = New System.Windows.Forms.Button
        Me.btnSet = New System.Windows.Forms.Button
        Me.txtVerticale = New Landador.Controlli.RegExTextBox2
        Me.txtOrizzontale = New Landador.Controlli.RegExTextBox2
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.lblDimAttuali)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.btnCancelSet)
        Me.GroupBox1.Controls.Add(Me.btnSet)
        Me.GroupBox1.Controls.Add(Me.txtVerticale)
        Me.GroupBox1.Controls.Add(Me.txtOrizzontale)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'lblDimAttuali
        '
        Me.lblDimAttuali.BackColor = System.Drawing.Color.White
        Me.lblDimAttuali.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblDimAttuali, "lblDimAttuali")
        Me.lblDimAttuali.Name = "lblDimAttuali"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'btnCancelSet
        '
        resources.ApplyResources(Me.btnCancelSet, "btnCancelSet")
        Me.btnCancelSet.Name = "btnCancelSet"
        Me.btnCancelSet.UseVisualStyleBackColor = True
        '
        'btnSet
        '
        resources.ApplyResources(Me.btnSet, "btnSet")
        Me.btnSet.Name = "btnSet"
        Me.btnSet.UseVisualStyleBackColor = True
        '
        'txtVerticale
        '
        resources.ApplyResources(Me.txtVerticale, "txtVerticale")
        Me.txtVerticale.MaxValue = "200"
        Me.txtVerticale.MinValue = "2"
        Me.txtVerticale.Name = "txtVerticale"
        Me.txtVerticale.Pattern = "^(-?[0-9]+)$"
        Me.txtVerticale.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Number_Integer
        Me.txtVerticale.RegExType = Landador.RegularExpressions.RegExp.Patterns.Number_Integer
        '
        'txtOrizzontale
        '
        resources.ApplyResources(Me.txtOrizzontale, "txtOrizzontale")
        Me.txtOrizzontale.MaxValue = "200"
        Me.txtOrizzontale.MinValue = "2"
        Me.txtOrizzontale.Name = "txtOrizzontale"
        Me.txtOrizzontale.Pattern = "^(-?[0-9]+)$"
        Me.txtOrizzontale.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Number_Integer
        Me.txtOrizzontale.RegExType = Landador.RegularExpressions.RegExp.Patterns.Number_Integer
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
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmOpzioniGriglia
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmOpzioniGriglia"
        Me.ShowInTaskbar = False
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtVerticale As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtOrizzontale As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblDimAttuali As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnCancelSet As System.Windows.Forms.Button
    Friend WithEvents btnSet As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class
End Namespace
