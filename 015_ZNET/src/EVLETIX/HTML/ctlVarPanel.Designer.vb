Namespace EVLETIX.HTML
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlVarPanel
    Inherits ctlBase

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    Friend WithEvents btnSET As System.Windows.Forms.Button
    Friend WithEvents lblVariabile As System.Windows.Forms.Label
    Friend WithEvents lblTitolo As System.Windows.Forms.Label
    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnSET = New System.Windows.Forms.Button
        Me.lblVariabile = New System.Windows.Forms.Label
        Me.lblTitolo = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnSET
        '
        Me.btnSET.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnSET.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSET.Location = New System.Drawing.Point(138, 66)
        Me.btnSET.Name = "btnSET"
        Me.btnSET.Size = New System.Drawing.Size(70, 32)
        Me.btnSET.TabIndex = 0
        Me.btnSET.Text = "SET"
        Me.btnSET.UseVisualStyleBackColor = False
        '
        'lblVariabile
        '
        Me.lblVariabile.BackColor = System.Drawing.Color.White
        Me.lblVariabile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVariabile.Location = New System.Drawing.Point(28, 66)
        Me.lblVariabile.Name = "lblVariabile"
        Me.lblVariabile.Size = New System.Drawing.Size(2, 15)
        Me.lblVariabile.TabIndex = 1
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lblTitolo.Location = New System.Drawing.Point(88, 14)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(0, 13)
        Me.lblTitolo.TabIndex = 2
        '
        'ctlVarPanel
        '
        Me.Controls.Add(Me.lblTitolo)
        Me.Controls.Add(Me.lblVariabile)
        Me.Controls.Add(Me.btnSET)
        Me.Name = "ctlVarPanel"
        Me.Size = New System.Drawing.Size(338, 206)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
