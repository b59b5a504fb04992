Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlFileTws5
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents txtProtocolsXml As System.Windows.Forms.TextBox
    Friend WithEvents tpProtocolsXml As System.Windows.Forms.TabPage
    Friend WithEvents tpTagsXml As System.Windows.Forms.TabPage
    Friend WithEvents txtTagsXml As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtProtocolsXml = New System.Windows.Forms.TextBox()
        Me.tc = New System.Windows.Forms.TabControl()
        Me.tpProtocolsXml = New System.Windows.Forms.TabPage()
        Me.tpTagsXml = New System.Windows.Forms.TabPage()
        Me.txtTagsXml = New System.Windows.Forms.TextBox()
        Me.tpUniGatewayCfg = New System.Windows.Forms.TabPage()
        Me.txtUniGatewayCfg = New System.Windows.Forms.TextBox()
        Me.tpZGatewayCfg = New System.Windows.Forms.TabPage()
        Me.txtZGatewayCfg = New System.Windows.Forms.TextBox()
        Me.tc.SuspendLayout()
        Me.tpProtocolsXml.SuspendLayout()
        Me.tpTagsXml.SuspendLayout()
        Me.tpUniGatewayCfg.SuspendLayout()
        Me.tpZGatewayCfg.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtProtocolsXml
        '
        Me.txtProtocolsXml.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtProtocolsXml.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtProtocolsXml.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProtocolsXml.Location = New System.Drawing.Point(0, 0)
        Me.txtProtocolsXml.Multiline = True
        Me.txtProtocolsXml.Name = "txtProtocolsXml"
        Me.txtProtocolsXml.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtProtocolsXml.Size = New System.Drawing.Size(719, 404)
        Me.txtProtocolsXml.TabIndex = 0
        '
        'tc
        '
        Me.tc.Controls.Add(Me.tpProtocolsXml)
        Me.tc.Controls.Add(Me.tpTagsXml)
        Me.tc.Controls.Add(Me.tpUniGatewayCfg)
        Me.tc.Controls.Add(Me.tpZGatewayCfg)
        Me.tc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tc.Location = New System.Drawing.Point(0, 0)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(727, 430)
        Me.tc.TabIndex = 17
        '
        'tpProtocolsXml
        '
        Me.tpProtocolsXml.Controls.Add(Me.txtProtocolsXml)
        Me.tpProtocolsXml.Location = New System.Drawing.Point(4, 22)
        Me.tpProtocolsXml.Name = "tpProtocolsXml"
        Me.tpProtocolsXml.Size = New System.Drawing.Size(719, 404)
        Me.tpProtocolsXml.TabIndex = 3
        Me.tpProtocolsXml.Text = "protocols.xml"
        '
        'tpTagsXml
        '
        Me.tpTagsXml.Controls.Add(Me.txtTagsXml)
        Me.tpTagsXml.Location = New System.Drawing.Point(4, 22)
        Me.tpTagsXml.Name = "tpTagsXml"
        Me.tpTagsXml.Size = New System.Drawing.Size(719, 404)
        Me.tpTagsXml.TabIndex = 4
        Me.tpTagsXml.Text = "Tags.xml"
        Me.tpTagsXml.Visible = False
        '
        'txtTagsXml
        '
        Me.txtTagsXml.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtTagsXml.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTagsXml.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTagsXml.Location = New System.Drawing.Point(0, 0)
        Me.txtTagsXml.Multiline = True
        Me.txtTagsXml.Name = "txtTagsXml"
        Me.txtTagsXml.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTagsXml.Size = New System.Drawing.Size(719, 404)
        Me.txtTagsXml.TabIndex = 18
        '
        'tpUniGatewayCfg
        '
        Me.tpUniGatewayCfg.Controls.Add(Me.txtUniGatewayCfg)
        Me.tpUniGatewayCfg.Location = New System.Drawing.Point(4, 22)
        Me.tpUniGatewayCfg.Name = "tpUniGatewayCfg"
        Me.tpUniGatewayCfg.Size = New System.Drawing.Size(719, 404)
        Me.tpUniGatewayCfg.TabIndex = 5
        Me.tpUniGatewayCfg.Text = "UniGateway.cfg"
        '
        'txtUniGatewayCfg
        '
        Me.txtUniGatewayCfg.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtUniGatewayCfg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtUniGatewayCfg.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUniGatewayCfg.Location = New System.Drawing.Point(0, 0)
        Me.txtUniGatewayCfg.Multiline = True
        Me.txtUniGatewayCfg.Name = "txtUniGatewayCfg"
        Me.txtUniGatewayCfg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUniGatewayCfg.Size = New System.Drawing.Size(719, 404)
        Me.txtUniGatewayCfg.TabIndex = 1
        '
        'tpZGatewayCfg
        '
        Me.tpZGatewayCfg.Controls.Add(Me.txtZGatewayCfg)
        Me.tpZGatewayCfg.Location = New System.Drawing.Point(4, 22)
        Me.tpZGatewayCfg.Name = "tpZGatewayCfg"
        Me.tpZGatewayCfg.Size = New System.Drawing.Size(719, 404)
        Me.tpZGatewayCfg.TabIndex = 6
        Me.tpZGatewayCfg.Text = "zGateway.cfg"
        '
        'txtZGatewayCfg
        '
        Me.txtZGatewayCfg.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtZGatewayCfg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtZGatewayCfg.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZGatewayCfg.Location = New System.Drawing.Point(0, 0)
        Me.txtZGatewayCfg.Multiline = True
        Me.txtZGatewayCfg.Name = "txtZGatewayCfg"
        Me.txtZGatewayCfg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtZGatewayCfg.Size = New System.Drawing.Size(719, 404)
        Me.txtZGatewayCfg.TabIndex = 2
        '
        'ctlFileTws5
        '
        Me.Controls.Add(Me.tc)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlFileTws5"
        Me.Size = New System.Drawing.Size(727, 430)
        Me.tc.ResumeLayout(False)
        Me.tpProtocolsXml.ResumeLayout(False)
        Me.tpProtocolsXml.PerformLayout()
        Me.tpTagsXml.ResumeLayout(False)
        Me.tpTagsXml.PerformLayout()
        Me.tpUniGatewayCfg.ResumeLayout(False)
        Me.tpUniGatewayCfg.PerformLayout()
        Me.tpZGatewayCfg.ResumeLayout(False)
        Me.tpZGatewayCfg.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tpUniGatewayCfg As System.Windows.Forms.TabPage
    Friend WithEvents txtUniGatewayCfg As System.Windows.Forms.TextBox
    Friend WithEvents tpZGatewayCfg As System.Windows.Forms.TabPage
    Friend WithEvents txtZGatewayCfg As System.Windows.Forms.TextBox

End Class
End Namespace
