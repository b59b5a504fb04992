Namespace ZNET
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlCalibRiga2
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mai nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblRow = New Landador.Controlli.LabelEx
        Me.lblCalib = New Landador.Controlli.LabelEx
        Me.lblErr = New Landador.Controlli.LabelEx
        Me.SuspendLayout()
        '
        'lblRow
        '
        Me.lblRow.BackColor = System.Drawing.SystemColors.Window
        Me.lblRow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRow.Location = New System.Drawing.Point(0, 0)
        Me.lblRow.Name = "lblRow"
        Me.lblRow.Size = New System.Drawing.Size(55, 25)
        Me.lblRow.Style.Border3DType = Landador.Controlli.Border3DTypes.Flat
        Me.lblRow.TabIndex = 9
        Me.lblRow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCalib
        '
        Me.lblCalib.BackColor = System.Drawing.SystemColors.Window
        Me.lblCalib.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalib.Location = New System.Drawing.Point(55, 0)
        Me.lblCalib.Name = "lblCalib"
        Me.lblCalib.Size = New System.Drawing.Size(55, 25)
        Me.lblCalib.Style.Border3DType = Landador.Controlli.Border3DTypes.Flat
        Me.lblCalib.TabIndex = 10
        Me.lblCalib.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblErr
        '
        Me.lblErr.BackColor = System.Drawing.SystemColors.Window
        Me.lblErr.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErr.Location = New System.Drawing.Point(110, 0)
        Me.lblErr.Name = "lblErr"
        Me.lblErr.Size = New System.Drawing.Size(55, 25)
        Me.lblErr.Style.Border3DType = Landador.Controlli.Border3DTypes.Flat
        Me.lblErr.TabIndex = 11
        Me.lblErr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ctlCalibRiga2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblErr)
        Me.Controls.Add(Me.lblCalib)
        Me.Controls.Add(Me.lblRow)
        Me.MaximumSize = New System.Drawing.Size(165, 25)
        Me.MinimumSize = New System.Drawing.Size(165, 25)
        Me.Name = "ctlCalibRiga2"
        Me.Size = New System.Drawing.Size(165, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblRow As Landador.Controlli.LabelEx
    Friend WithEvents lblCalib As Landador.Controlli.LabelEx
    Friend WithEvents lblErr As Landador.Controlli.LabelEx

End Class
End Namespace
