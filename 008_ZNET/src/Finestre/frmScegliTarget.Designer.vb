Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScegliTarget
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScegliTarget))
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.rbTWS4 = New System.Windows.Forms.RadioButton
        Me.rbPASS2S = New System.Windows.Forms.RadioButton
        Me.rbMINIRTU = New System.Windows.Forms.RadioButton
        Me.rbS6001RTU = New System.Windows.Forms.RadioButton
        Me.rbTWS5 = New System.Windows.Forms.RadioButton
        Me.rbTWS11 = New System.Windows.Forms.RadioButton
        Me.rbPASS2S_1 = New System.Windows.Forms.RadioButton
        Me.rbTWS4_2 = New System.Windows.Forms.RadioButton
        Me.rbPASS2S_2 = New System.Windows.Forms.RadioButton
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
        'rbTWS4
        '
        resources.ApplyResources(Me.rbTWS4, "rbTWS4")
        Me.rbTWS4.Name = "rbTWS4"
        Me.rbTWS4.TabStop = True
        Me.rbTWS4.UseVisualStyleBackColor = True
        '
        'rbPASS2S
        '
        resources.ApplyResources(Me.rbPASS2S, "rbPASS2S")
        Me.rbPASS2S.Name = "rbPASS2S"
        Me.rbPASS2S.TabStop = True
        Me.rbPASS2S.UseVisualStyleBackColor = True
        '
        'rbMINIRTU
        '
        resources.ApplyResources(Me.rbMINIRTU, "rbMINIRTU")
        Me.rbMINIRTU.Name = "rbMINIRTU"
        Me.rbMINIRTU.TabStop = True
        Me.rbMINIRTU.UseVisualStyleBackColor = True
        '
        'rbS6001RTU
        '
        resources.ApplyResources(Me.rbS6001RTU, "rbS6001RTU")
        Me.rbS6001RTU.Name = "rbS6001RTU"
        Me.rbS6001RTU.TabStop = True
        Me.rbS6001RTU.UseVisualStyleBackColor = True
        '
        'rbTWS5
        '
        resources.ApplyResources(Me.rbTWS5, "rbTWS5")
        Me.rbTWS5.Name = "rbTWS5"
        Me.rbTWS5.TabStop = True
        Me.rbTWS5.UseVisualStyleBackColor = True
        '
        'rbTWS11
        '
        resources.ApplyResources(Me.rbTWS11, "rbTWS11")
        Me.rbTWS11.Name = "rbTWS11"
        Me.rbTWS11.TabStop = True
        Me.rbTWS11.UseVisualStyleBackColor = True
        '
        'rbPASS2S_1
        '
        resources.ApplyResources(Me.rbPASS2S_1, "rbPASS2S_1")
        Me.rbPASS2S_1.Name = "rbPASS2S_1"
        Me.rbPASS2S_1.TabStop = True
        Me.rbPASS2S_1.UseVisualStyleBackColor = True
        '
        'rbTWS4_2
        '
        resources.ApplyResources(Me.rbTWS4_2, "rbTWS4_2")
        Me.rbTWS4_2.Name = "rbTWS4_2"
        Me.rbTWS4_2.TabStop = True
        Me.rbTWS4_2.UseVisualStyleBackColor = True
        '
        'rbPASS2S_2
        '
        resources.ApplyResources(Me.rbPASS2S_2, "rbPASS2S_2")
        Me.rbPASS2S_2.Name = "rbPASS2S_2"
        Me.rbPASS2S_2.TabStop = True
        Me.rbPASS2S_2.UseVisualStyleBackColor = True
        '
        'frmScegliTarget
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.rbPASS2S_2)
        Me.Controls.Add(Me.rbTWS4_2)
        Me.Controls.Add(Me.rbPASS2S_1)
        Me.Controls.Add(Me.rbTWS5)
        Me.Controls.Add(Me.rbTWS11)
        Me.Controls.Add(Me.rbMINIRTU)
        Me.Controls.Add(Me.rbS6001RTU)
        Me.Controls.Add(Me.rbPASS2S)
        Me.Controls.Add(Me.rbTWS4)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScegliTarget"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents rbTWS4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbPASS2S As System.Windows.Forms.RadioButton
    Friend WithEvents rbMINIRTU As System.Windows.Forms.RadioButton
    Friend WithEvents rbS6001RTU As System.Windows.Forms.RadioButton
    Friend WithEvents rbTWS5 As System.Windows.Forms.RadioButton
    Friend WithEvents rbTWS11 As System.Windows.Forms.RadioButton
    Friend WithEvents rbPASS2S_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbTWS4_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbPASS2S_2 As System.Windows.Forms.RadioButton
End Class
End Namespace
