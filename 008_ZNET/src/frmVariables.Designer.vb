<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVariables
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Protected WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tc As TD.SandDock.TabControl
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents tpAna As TD.SandDock.TabPage
    Friend WithEvents tpDig As TD.SandDock.TabPage
    Friend WithEvents grd As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents DsVar As ZNET.DS.DsVariabili
    Friend WithEvents grdD As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents grdO As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents DsVarOutput As ZNET.DS.DsVariabili
    Friend WithEvents sp As System.Windows.Forms.Splitter
    Friend WithEvents spD As System.Windows.Forms.Splitter
    Friend WithEvents grdDO As C1.Win.C1TrueDBGrid.C1TrueDBGrid

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVariables))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnApplica = New System.Windows.Forms.Button
        Me.lblNomeModulo = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnHelp = New System.Windows.Forms.Button
        Me.tc = New TD.SandDock.TabControl
        Me.tpAna = New TD.SandDock.TabPage
        Me.grdO = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.DsVarOutput = New ZNET.DS.DsVariabili
        Me.sp = New System.Windows.Forms.Splitter
        Me.grd = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.DsVar = New ZNET.DS.DsVariabili
        Me.tpDig = New TD.SandDock.TabPage
        Me.grdDO = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.spD = New System.Windows.Forms.Splitter
        Me.grdD = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.Panel1.SuspendLayout()
        Me.tc.SuspendLayout()
        Me.tpAna.SuspendLayout()
        CType(Me.grdO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsVarOutput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsVar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpDig.SuspendLayout()
        CType(Me.grdDO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'btnApplica
        '
        resources.ApplyResources(Me.btnApplica, "btnApplica")
        Me.btnApplica.Name = "btnApplica"
        '
        'lblNomeModulo
        '
        resources.ApplyResources(Me.lblNomeModulo, "lblNomeModulo")
        Me.lblNomeModulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblNomeModulo.Name = "lblNomeModulo"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnHelp)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Controls.Add(Me.btnApplica)
        Me.Panel1.Controls.Add(Me.lblNomeModulo)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'tc
        '
        Me.tc.Controls.Add(Me.tpAna)
        Me.tc.Controls.Add(Me.tpDig)
        resources.ApplyResources(Me.tc, "tc")
        Me.tc.Name = "tc"
        Me.tc.Renderer = New TD.SandDock.Rendering.WhidbeyRenderer
        Me.tc.TabLayout = TD.SandDock.TabLayout.Stacked
        '
        'tpAna
        '
        resources.ApplyResources(Me.tpAna, "tpAna")
        Me.tpAna.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpAna.Controls.Add(Me.grdO)
        Me.tpAna.Controls.Add(Me.sp)
        Me.tpAna.Controls.Add(Me.grd)
        Me.tpAna.Name = "tpAna"
        Me.tpAna.Tag = "Guida/Configuratore/Variabili.htm"
        '
        'grdO
        '
        resources.ApplyResources(Me.grdO, "grdO")
        Me.grdO.DataMember = "VarTable"
        Me.grdO.DataSource = Me.DsVarOutput
        Me.grdO.Images.Add(CType(resources.GetObject("grdO.Images"), System.Drawing.Image))
        Me.grdO.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.Simple
        Me.grdO.Name = "grdO"
        Me.grdO.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.grdO.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.grdO.PreviewInfo.ZoomFactor = 75.0R
        Me.grdO.PrintInfo.PageSettings = CType(resources.GetObject("grdO.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.grdO.PropBag = resources.GetString("grdO.PropBag")
        '
        'DsVarOutput
        '
        Me.DsVarOutput.DataSetName = "DsVariabili"
        Me.DsVarOutput.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsVarOutput.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'sp
        '
        Me.sp.BackColor = System.Drawing.SystemColors.ControlDark
        resources.ApplyResources(Me.sp, "sp")
        Me.sp.Name = "sp"
        Me.sp.TabStop = False
        '
        'grd
        '
        resources.ApplyResources(Me.grd, "grd")
        Me.grd.DataMember = "VarTable"
        Me.grd.DataSource = Me.DsVar
        Me.grd.Images.Add(CType(resources.GetObject("grd.Images"), System.Drawing.Image))
        Me.grd.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.Simple
        Me.grd.Name = "grd"
        Me.grd.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.grd.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.grd.PreviewInfo.ZoomFactor = 75.0R
        Me.grd.PrintInfo.PageSettings = CType(resources.GetObject("grd.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.grd.PropBag = resources.GetString("grd.PropBag")
        '
        'DsVar
        '
        Me.DsVar.DataSetName = "DsVariabili"
        Me.DsVar.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsVar.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'tpDig
        '
        resources.ApplyResources(Me.tpDig, "tpDig")
        Me.tpDig.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpDig.Controls.Add(Me.grdDO)
        Me.tpDig.Controls.Add(Me.spD)
        Me.tpDig.Controls.Add(Me.grdD)
        Me.tpDig.Name = "tpDig"
        Me.tpDig.Tag = "Guida/Configuratore/Variabili.htm"
        '
        'grdDO
        '
        resources.ApplyResources(Me.grdDO, "grdDO")
        Me.grdDO.DataMember = "VarDigital"
        Me.grdDO.DataSource = Me.DsVarOutput
        Me.grdDO.Images.Add(CType(resources.GetObject("grdDO.Images"), System.Drawing.Image))
        Me.grdDO.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.Simple
        Me.grdDO.Name = "grdDO"
        Me.grdDO.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.grdDO.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.grdDO.PreviewInfo.ZoomFactor = 75.0R
        Me.grdDO.PrintInfo.PageSettings = CType(resources.GetObject("grdDO.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.grdDO.PropBag = resources.GetString("grdDO.PropBag")
        '
        'spD
        '
        Me.spD.BackColor = System.Drawing.SystemColors.ControlDark
        resources.ApplyResources(Me.spD, "spD")
        Me.spD.Name = "spD"
        Me.spD.TabStop = False
        '
        'grdD
        '
        resources.ApplyResources(Me.grdD, "grdD")
        Me.grdD.DataMember = "VarDigital"
        Me.grdD.DataSource = Me.DsVar
        Me.grdD.Images.Add(CType(resources.GetObject("grdD.Images"), System.Drawing.Image))
        Me.grdD.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.Simple
        Me.grdD.Name = "grdD"
        Me.grdD.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.grdD.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.grdD.PreviewInfo.ZoomFactor = 75.0R
        Me.grdD.PrintInfo.PageSettings = CType(resources.GetObject("grdD.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.grdD.PropBag = resources.GetString("grdD.PropBag")
        '
        'frmVariables
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVariables"
        Me.ShowInTaskbar = False
        Me.Tag = "Guida/Variables.htm"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tc.ResumeLayout(False)
        Me.tpAna.ResumeLayout(False)
        CType(Me.grdO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsVarOutput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsVar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpDig.ResumeLayout(False)
        CType(Me.grdDO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
