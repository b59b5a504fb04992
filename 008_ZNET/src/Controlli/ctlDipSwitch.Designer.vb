Namespace Controlli
Partial Class ctlDipSwitch
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblNero As System.Windows.Forms.Label
    Friend WithEvents lblNum As System.Windows.Forms.Label
    Friend WithEvents lblON As System.Windows.Forms.Label

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblON = New System.Windows.Forms.Label()
        Me.lblNero = New System.Windows.Forms.Label()
        Me.lblNum = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblON
        '
        Me.lblON.BackColor = System.Drawing.Color.White
        Me.lblON.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblON.Location = New System.Drawing.Point(0, 14)
        Me.lblON.Name = "lblON"
        Me.lblON.Size = New System.Drawing.Size(16, 30)
        Me.lblON.TabIndex = 0
        '
        'lblNero
        '
        Me.lblNero.BackColor = System.Drawing.Color.Black
        Me.lblNero.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNero.Location = New System.Drawing.Point(2, 30)
        Me.lblNero.Name = "lblNero"
        Me.lblNero.Size = New System.Drawing.Size(12, 12)
        Me.lblNero.TabIndex = 1
        '
        'lblNum
        '
        Me.lblNum.Location = New System.Drawing.Point(1, 0)
        Me.lblNum.Name = "lblNum"
        Me.lblNum.Size = New System.Drawing.Size(16, 13)
        Me.lblNum.TabIndex = 2
        Me.lblNum.Text = "1"
        Me.lblNum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ctlDipSwitch
        '
        Me.Controls.Add(Me.lblNero)
        Me.Controls.Add(Me.lblNum)
        Me.Controls.Add(Me.lblON)
        Me.MaximumSize = New System.Drawing.Size(16, 44)
        Me.MinimumSize = New System.Drawing.Size(16, 44)
        Me.Name = "ctlDipSwitch"
        Me.Size = New System.Drawing.Size(16, 44)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
