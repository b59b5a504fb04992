<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRichiestaSovrascrivi
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRichiestaSovrascrivi))
        Me.btnSi = New System.Windows.Forms.Button
        Me.btnSiTutti = New System.Windows.Forms.Button
        Me.btnNo = New System.Windows.Forms.Button
        Me.btnNoTutti = New System.Windows.Forms.Button
        Me.lbl = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnSi
        '
        resources.ApplyResources(Me.btnSi, "btnSi")
        Me.btnSi.Name = "btnSi"
        Me.btnSi.UseVisualStyleBackColor = True
        '
        'btnSiTutti
        '
        resources.ApplyResources(Me.btnSiTutti, "btnSiTutti")
        Me.btnSiTutti.Name = "btnSiTutti"
        Me.btnSiTutti.UseVisualStyleBackColor = True
        '
        'btnNo
        '
        resources.ApplyResources(Me.btnNo, "btnNo")
        Me.btnNo.Name = "btnNo"
        Me.btnNo.UseVisualStyleBackColor = True
        '
        'btnNoTutti
        '
        resources.ApplyResources(Me.btnNoTutti, "btnNoTutti")
        Me.btnNoTutti.Name = "btnNoTutti"
        Me.btnNoTutti.UseVisualStyleBackColor = True
        '
        'lbl
        '
        resources.ApplyResources(Me.lbl, "lbl")
        Me.lbl.Name = "lbl"
        '
        'frmRichiestaSovrascrivi
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl)
        Me.Controls.Add(Me.btnNoTutti)
        Me.Controls.Add(Me.btnNo)
        Me.Controls.Add(Me.btnSiTutti)
        Me.Controls.Add(Me.btnSi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmRichiestaSovrascrivi"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSi As System.Windows.Forms.Button
    Friend WithEvents btnSiTutti As System.Windows.Forms.Button
    Friend WithEvents btnNo As System.Windows.Forms.Button
    Friend WithEvents btnNoTutti As System.Windows.Forms.Button
    Friend WithEvents lbl As System.Windows.Forms.Label
End Class
