Partial Class frmFileINI2
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tc As TD.SandDock.TabControl
    Friend WithEvents tpOPC As TD.SandDock.TabPage
    Friend WithEvents txtOPC As System.Windows.Forms.TextBox
    Friend WithEvents tpCNX As TD.SandDock.TabPage
    Friend WithEvents txtCNX As System.Windows.Forms.TextBox
    Friend WithEvents tpDCO As TD.SandDock.TabPage
    Friend WithEvents tpDLO As TD.SandDock.TabPage
    Friend WithEvents tpDRV As TD.SandDock.TabPage
    Friend WithEvents tpOPCXml As TD.SandDock.TabPage
    Friend WithEvents tpVariabiliXML As TD.SandDock.TabPage
    Friend WithEvents txtDCO As System.Windows.Forms.TextBox
    Friend WithEvents txtDLO As System.Windows.Forms.TextBox
    Friend WithEvents txtDRV As System.Windows.Forms.TextBox
    Friend WithEvents txtOPCXml As System.Windows.Forms.TextBox
    Friend WithEvents tpOPCio As TD.SandDock.TabPage
    Friend WithEvents txtOPCio As System.Windows.Forms.TextBox
    Friend WithEvents txtVariabiliXML As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tc = New TD.SandDock.TabControl
        Me.tpOPC = New TD.SandDock.TabPage
        Me.txtOPC = New System.Windows.Forms.TextBox
        Me.tpOPCio = New TD.SandDock.TabPage
        Me.txtOPCio = New System.Windows.Forms.TextBox
        Me.tpCNX = New TD.SandDock.TabPage
        Me.txtCNX = New System.Windows.Forms.TextBox
        Me.tpDCO = New TD.SandDock.TabPage
        Me.txtDCO = New System.Windows.Forms.TextBox
        Me.tpDLO = New TD.SandDock.TabPage
        Me.txtDLO = New System.Windows.Forms.TextBox
        Me.tpDRV = New TD.SandDock.TabPage
        Me.txtDRV = New System.Windows.Forms.TextBox
        Me.tpOPCXml = New TD.SandDock.TabPage
        Me.txtOPCXml = New System.Windows.Forms.TextBox
        Me.tpVariabiliXML = New TD.SandDock.TabPage
        Me.txtVariabiliXML = New System.Windows.Forms.TextBox
        Me.tc.SuspendLayout()
        Me.tpOPC.SuspendLayout()
        Me.tpOPCio.SuspendLayout()
        Me.tpCNX.SuspendLayout()
        Me.tpDCO.SuspendLayout()
        Me.tpDLO.SuspendLayout()
        Me.tpDRV.SuspendLayout()
        Me.tpOPCXml.SuspendLayout()
        Me.tpVariabiliXML.SuspendLayout()
        Me.SuspendLayout()
        '
        'tc
        '
        Me.tc.Controls.Add(Me.tpOPC)
        Me.tc.Controls.Add(Me.tpOPCio)
        Me.tc.Controls.Add(Me.tpCNX)
        Me.tc.Controls.Add(Me.tpDCO)
        Me.tc.Controls.Add(Me.tpDLO)
        Me.tc.Controls.Add(Me.tpDRV)
        Me.tc.Controls.Add(Me.tpOPCXml)
        Me.tc.Controls.Add(Me.tpVariabiliXML)
        Me.tc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tc.Location = New System.Drawing.Point(0, 0)
        Me.tc.Name = "tc"
        Me.tc.Renderer = New TD.SandDock.Rendering.WhidbeyRenderer
        Me.tc.Size = New System.Drawing.Size(704, 536)
        Me.tc.TabIndex = 17
        '
        'tpOPC
        '
        Me.tpOPC.Controls.Add(Me.txtOPC)
        Me.tpOPC.Location = New System.Drawing.Point(4, 24)
        Me.tpOPC.Name = "tpOPC"
        Me.tpOPC.Size = New System.Drawing.Size(696, 508)
        Me.tpOPC.TabIndex = 6
        Me.tpOPC.Text = "OPC.INI"
        '
        'txtOPC
        '
        Me.txtOPC.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOPC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOPC.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOPC.Location = New System.Drawing.Point(0, 0)
        Me.txtOPC.Multiline = True
        Me.txtOPC.Name = "txtOPC"
        Me.txtOPC.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOPC.Size = New System.Drawing.Size(696, 508)
        Me.txtOPC.TabIndex = 21
        '
        'tpOPCio
        '
        Me.tpOPCio.Controls.Add(Me.txtOPCio)
        Me.tpOPCio.Location = New System.Drawing.Point(4, 24)
        Me.tpOPCio.Name = "tpOPCio"
        Me.tpOPCio.Size = New System.Drawing.Size(696, 508)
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
        Me.txtOPCio.Size = New System.Drawing.Size(696, 508)
        Me.txtOPCio.TabIndex = 22
        '
        'tpCNX
        '
        Me.tpCNX.Controls.Add(Me.txtCNX)
        Me.tpCNX.Location = New System.Drawing.Point(4, 24)
        Me.tpCNX.Name = "tpCNX"
        Me.tpCNX.Size = New System.Drawing.Size(696, 508)
        Me.tpCNX.TabIndex = 8
        Me.tpCNX.Text = "Appli.cnx"
        '
        'txtCNX
        '
        Me.txtCNX.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtCNX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCNX.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCNX.Location = New System.Drawing.Point(0, 0)
        Me.txtCNX.Multiline = True
        Me.txtCNX.Name = "txtCNX"
        Me.txtCNX.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCNX.Size = New System.Drawing.Size(696, 508)
        Me.txtCNX.TabIndex = 22
        '
        'tpDCO
        '
        Me.tpDCO.Controls.Add(Me.txtDCO)
        Me.tpDCO.Location = New System.Drawing.Point(4, 24)
        Me.tpDCO.Name = "tpDCO"
        Me.tpDCO.Size = New System.Drawing.Size(696, 508)
        Me.tpDCO.TabIndex = 9
        Me.tpDCO.Text = "Appli.dco"
        '
        'txtDCO
        '
        Me.txtDCO.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtDCO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDCO.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDCO.Location = New System.Drawing.Point(0, 0)
        Me.txtDCO.Multiline = True
        Me.txtDCO.Name = "txtDCO"
        Me.txtDCO.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDCO.Size = New System.Drawing.Size(696, 508)
        Me.txtDCO.TabIndex = 23
        '
        'tpDLO
        '
        Me.tpDLO.Controls.Add(Me.txtDLO)
        Me.tpDLO.Location = New System.Drawing.Point(4, 24)
        Me.tpDLO.Name = "tpDLO"
        Me.tpDLO.Size = New System.Drawing.Size(696, 508)
        Me.tpDLO.TabIndex = 10
        Me.tpDLO.Text = "Appli.dlo"
        '
        'txtDLO
        '
        Me.txtDLO.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtDLO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDLO.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDLO.Location = New System.Drawing.Point(0, 0)
        Me.txtDLO.Multiline = True
        Me.txtDLO.Name = "txtDLO"
        Me.txtDLO.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDLO.Size = New System.Drawing.Size(696, 508)
        Me.txtDLO.TabIndex = 23
        '
        'tpDRV
        '
        Me.tpDRV.Controls.Add(Me.txtDRV)
        Me.tpDRV.Location = New System.Drawing.Point(4, 24)
        Me.tpDRV.Name = "tpDRV"
        Me.tpDRV.Size = New System.Drawing.Size(696, 508)
        Me.tpDRV.TabIndex = 11
        Me.tpDRV.Text = "Appli.drv"
        '
        'txtDRV
        '
        Me.txtDRV.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtDRV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDRV.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDRV.Location = New System.Drawing.Point(0, 0)
        Me.txtDRV.Multiline = True
        Me.txtDRV.Name = "txtDRV"
        Me.txtDRV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDRV.Size = New System.Drawing.Size(696, 508)
        Me.txtDRV.TabIndex = 23
        '
        'tpOPCXml
        '
        Me.tpOPCXml.Controls.Add(Me.txtOPCXml)
        Me.tpOPCXml.Location = New System.Drawing.Point(4, 24)
        Me.tpOPCXml.Name = "tpOPCXml"
        Me.tpOPCXml.Size = New System.Drawing.Size(696, 508)
        Me.tpOPCXml.TabIndex = 12
        Me.tpOPCXml.Text = "OPCXml.xml"
        '
        'txtOPCXml
        '
        Me.txtOPCXml.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOPCXml.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOPCXml.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOPCXml.Location = New System.Drawing.Point(0, 0)
        Me.txtOPCXml.Multiline = True
        Me.txtOPCXml.Name = "txtOPCXml"
        Me.txtOPCXml.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOPCXml.Size = New System.Drawing.Size(696, 508)
        Me.txtOPCXml.TabIndex = 23
        '
        'tpVariabiliXML
        '
        Me.tpVariabiliXML.Controls.Add(Me.txtVariabiliXML)
        Me.tpVariabiliXML.Location = New System.Drawing.Point(4, 24)
        Me.tpVariabiliXML.Name = "tpVariabiliXML"
        Me.tpVariabiliXML.Size = New System.Drawing.Size(696, 508)
        Me.tpVariabiliXML.TabIndex = 13
        Me.tpVariabiliXML.Text = "VariabiliXML.xml"
        '
        'txtVariabiliXML
        '
        Me.txtVariabiliXML.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtVariabiliXML.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtVariabiliXML.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVariabiliXML.Location = New System.Drawing.Point(0, 0)
        Me.txtVariabiliXML.Multiline = True
        Me.txtVariabiliXML.Name = "txtVariabiliXML"
        Me.txtVariabiliXML.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtVariabiliXML.Size = New System.Drawing.Size(696, 508)
        Me.txtVariabiliXML.TabIndex = 23
        '
        'frmFileINI2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(704, 536)
        Me.Controls.Add(Me.tc)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmFileINI2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = " File INI"
        Me.tc.ResumeLayout(False)
        Me.tpOPC.ResumeLayout(False)
        Me.tpOPC.PerformLayout()
        Me.tpOPCio.ResumeLayout(False)
        Me.tpOPCio.PerformLayout()
        Me.tpCNX.ResumeLayout(False)
        Me.tpCNX.PerformLayout()
        Me.tpDCO.ResumeLayout(False)
        Me.tpDCO.PerformLayout()
        Me.tpDLO.ResumeLayout(False)
        Me.tpDLO.PerformLayout()
        Me.tpDRV.ResumeLayout(False)
        Me.tpDRV.PerformLayout()
        Me.tpOPCXml.ResumeLayout(False)
        Me.tpOPCXml.PerformLayout()
        Me.tpVariabiliXML.ResumeLayout(False)
        Me.tpVariabiliXML.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
