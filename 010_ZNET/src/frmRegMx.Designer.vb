<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegMx
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents btnTipoLicenza As System.Windows.Forms.Button
    Friend WithEvents lblOption1 As System.Windows.Forms.Label
    Friend WithEvents lblOp1 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegMx))
        Me.cmdOK = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblUser = New System.Windows.Forms.Label
        Me.btnTipoLicenza = New System.Windows.Forms.Button
        Me.lblOption1 = New System.Windows.Forms.Label
        Me.lblOp1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.AccessibleDescription = Nothing
        Me.cmdOK.AccessibleName = Nothing
        resources.ApplyResources(Me.cmdOK, "cmdOK")
        Me.cmdOK.BackgroundImage = Nothing
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Name = "cmdOK"
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Font = Nothing
        Me.Label1.Name = "Label1"
        '
        'lblUser
        '
        Me.lblUser.AccessibleDescription = Nothing
        Me.lblUser.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUser, "lblUser")
        Me.lblUser.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUser.Font = Nothing
        Me.lblUser.Name = "lblUser"
        '
        'btnTipoLicenza
        '
        Me.btnTipoLicenza.AccessibleDescription = Nothing
        Me.btnTipoLicenza.AccessibleName = Nothing
        resources.ApplyResources(Me.btnTipoLicenza, "btnTipoLicenza")
        Me.btnTipoLicenza.BackgroundImage = Nothing
        Me.btnTipoLicenza.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnTipoLicenza.Name = "btnTipoLicenza"
        '
        'lblOption1
        '
        Me.lblOption1.AccessibleDescription = Nothing
        Me.lblOption1.AccessibleName = Nothing
        resources.ApplyResources(Me.lblOption1, "lblOption1")
        Me.lblOption1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOption1.Font = Nothing
        Me.lblOption1.Name = "lblOption1"
        '
        'lblOp1
        '
        Me.lblOp1.AccessibleDescription = Nothing
        Me.lblOp1.AccessibleName = Nothing
        resources.ApplyResources(Me.lblOp1, "lblOp1")
        Me.lblOp1.Font = Nothing
        Me.lblOp1.Name = "lblOp1"
        '
        'frmRegMx
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.lblOption1)
        Me.Controls.Add(Me.lblOp1)
        Me.Controls.Add(Me.btnTipoLicenza)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = Nothing
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegMx"
        Me.ShowInTaskbar = False
        Me.Tag = "Licenza.htm"
        Me.ResumeLayout(False)

    End Sub

End Class
