Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlFileIO
    Inherits System.Windows.Forms.UserControl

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

    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents tpOPCio As System.Windows.Forms.TabPage
    Friend WithEvents txtOPCio As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tc = New System.Windows.Forms.TabControl()
        Me.tpOPCio = New System.Windows.Forms.TabPage()
        Me.txtOPCio = New System.Windows.Forms.TextBox()
        Me.tc.SuspendLayout()
        Me.tpOPCio.SuspendLayout()
        Me.SuspendLayout()
        '
        'tc
        '
        Me.tc.Controls.Add(Me.tpOPCio)
        Me.tc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tc.Location = New System.Drawing.Point(0, 0)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(548, 239)
        Me.tc.TabIndex = 17
        '
        'tpOPCio
        '
        Me.tpOPCio.Controls.Add(Me.txtOPCio)
        Me.tpOPCio.Location = New System.Drawing.Point(4, 22)
        Me.tpOPCio.Name = "tpOPCio"
        Me.tpOPCio.Size = New System.Drawing.Size(540, 213)
        Me.tpOPCio.TabIndex = 14
        Me.tpOPCio.Text = "OPC_IO.INI"
        '
        'txtOPCio
        '
        Me.txtOPCio.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOPCio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOPCio.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOPCio.Location = New System.Drawing.Point(0, 0)
        Me.txtOPCio.Multiline = True
        Me.txtOPCio.Name = "txtOPCio"
        Me.txtOPCio.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOPCio.Size = New System.Drawing.Size(540, 213)
        Me.txtOPCio.TabIndex = 22
        '
        'frmFileINI2
        '
        Me.ClientSize = New System.Drawing.Size(548, 239)
        Me.Controls.Add(Me.tc)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmFileINI2"
        Me.Text = " File INI"
        Me.tc.ResumeLayout(False)
        Me.tpOPCio.ResumeLayout(False)
        Me.tpOPCio.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
