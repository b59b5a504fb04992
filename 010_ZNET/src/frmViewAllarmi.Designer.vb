Partial Class frmViewAllarmi
    Inherits System.Windows.Forms.Form

	'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Richiesto da Progettazione Windows Form
	Private components As System.ComponentModel.IContainer

	Protected WithEvents btnOK As System.Windows.Forms.Button
	Protected WithEvents btnAnnulla As System.Windows.Forms.Button
	Protected WithEvents btnApplica As System.Windows.Forms.Button
	Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tc As TD.SandDock.TabControl
	Friend WithEvents btnHelp As System.Windows.Forms.Button
	Friend WithEvents tpDR As TD.SandDock.TabPage
	Friend WithEvents grd As C1.Win.C1TrueDBGrid.C1TrueDBGrid
	Friend WithEvents ViewDS As ZNET.DataRec.ViewDS

	'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
	'Può essere modificata in Progettazione Windows Form.  
	'Non modificarla mediante l'editor del codice.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmViewAllarmi))
    Me.btnOK = New System.Windows.Forms.Button()
    Me.btnAnnulla = New System.Windows.Forms.Button()
    Me.btnApplica = New System.Windows.Forms.Button()
    Me.lblNomeModulo = New System.Windows.Forms.Label()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.btnHelp = New System.Windows.Forms.Button()
    Me.tc = New TD.SandDock.TabControl()
    Me.tpDR = New TD.SandDock.TabPage()
    Me.grd = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
    Me.ViewDS = New ZNET.DataRec.ViewDS()
    Me.Panel1.SuspendLayout()
    Me.tc.SuspendLayout()
    Me.tpDR.SuspendLayout()
    CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ViewDS, System.ComponentModel.ISupportInitialize).BeginInit()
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
    Me.Panel1.Controls.Add(Me.lblNomeModulo)
    Me.Panel1.Controls.Add(Me.btnHelp)
    Me.Panel1.Controls.Add(Me.btnOK)
    Me.Panel1.Controls.Add(Me.btnAnnulla)
    Me.Panel1.Controls.Add(Me.btnApplica)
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
    Me.tc.Controls.Add(Me.tpDR)
    resources.ApplyResources(Me.tc, "tc")
    Me.tc.Name = "tc"
    Me.tc.Renderer = New TD.SandDock.Rendering.WhidbeyRenderer()
    Me.tc.TabLayout = TD.SandDock.TabLayout.ScrollingTabs
    '
    'tpDR
    '
    resources.ApplyResources(Me.tpDR, "tpDR")
    Me.tpDR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.tpDR.Controls.Add(Me.grd)
    Me.tpDR.Name = "tpDR"
    Me.tpDR.Tag = "Guida/Datarecorder/ViewAllarmi.html"
    '
    'grd
    '
    resources.ApplyResources(Me.grd, "grd")
    Me.grd.DataMember = "AlarmsView"
    Me.grd.DataSource = Me.ViewDS
    Me.grd.Images.Add(CType(resources.GetObject("grd.Images"), System.Drawing.Image))
    Me.grd.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.None
    Me.grd.Name = "grd"
    Me.grd.PreviewInfo.Caption = resources.GetString("grd.PreviewInfo.Caption")
    Me.grd.PreviewInfo.Location = New System.Drawing.Point(0, 0)
    Me.grd.PreviewInfo.Size = New System.Drawing.Size(0, 0)
    Me.grd.PreviewInfo.ZoomFactor = 75
    Me.grd.PrintInfo.PageSettings = CType(resources.GetObject("grd.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
    Me.grd.PropBag = resources.GetString("grd.PropBag")
    '
    'ViewDS
    '
    Me.ViewDS.DataSetName = "ViewDS"
    Me.ViewDS.Locale = New System.Globalization.CultureInfo("en-US")
    Me.ViewDS.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
    '
    'frmViewAllarmi
    '
    resources.ApplyResources(Me, "$this")
    Me.Controls.Add(Me.tc)
    Me.Controls.Add(Me.Panel1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.KeyPreview = True
    Me.Name = "frmViewAllarmi"
    Me.Tag = ""
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    Me.tc.ResumeLayout(False)
    Me.tpDR.ResumeLayout(False)
    CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ViewDS, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
