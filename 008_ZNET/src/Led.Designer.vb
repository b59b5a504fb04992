<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Partial Class Led
    Inherits System.Windows.Forms.UserControl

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
    Friend WithEvents lblLed As System.Windows.Forms.Label
    Friend WithEvents lblTesto As System.Windows.Forms.Label

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblLed = New System.Windows.Forms.Label
        Me.lblTesto = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblLed
        '
        Me.lblLed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLed.Location = New System.Drawing.Point(0, 0)
        Me.lblLed.Name = "lblLed"
        Me.lblLed.Size = New System.Drawing.Size(16, 16)
        Me.lblLed.TabIndex = 0
        '
        'lblTesto
        '
        Me.lblTesto.Location = New System.Drawing.Point(17, 0)
        Me.lblTesto.Name = "lblTesto"
        Me.lblTesto.Size = New System.Drawing.Size(200, 16)
        Me.lblTesto.TabIndex = 1
        Me.lblTesto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Led
        '
        Me.Controls.Add(Me.lblTesto)
        Me.Controls.Add(Me.lblLed)
        Me.Name = "Led"
        Me.Size = New System.Drawing.Size(220, 16)
        Me.ResumeLayout(False)

    End Sub

End Class
