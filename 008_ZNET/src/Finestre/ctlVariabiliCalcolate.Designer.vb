Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlVariabiliCalcolate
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlVariabiliCalcolate))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnApplica = New System.Windows.Forms.Button()
        Me.lblNomeModulo = New System.Windows.Forms.Label()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.tc = New System.Windows.Forms.TabControl()
        Me.tpVariabiliCalcolate = New System.Windows.Forms.TabPage()
        Me.grd = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.cms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miCancella = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSep = New System.Windows.Forms.ToolStripSeparator()
        Me.miEsporta = New System.Windows.Forms.ToolStripMenuItem()
        Me.miImporta = New System.Windows.Forms.ToolStripMenuItem()
        Me.DsVar = New ZNET.DS.DsVariabili()
        Me.ZnetImageList = New Dratefen.Controlli.ZnetImageList()
        Me.pnlBottom.SuspendLayout()
        Me.tc.SuspendLayout()
        Me.tpVariabiliCalcolate.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cms.SuspendLayout()
        CType(Me.DsVar, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.btnNuovo)
        Me.pnlBottom.Controls.Add(Me.btnHelp)
        Me.pnlBottom.Controls.Add(Me.btnOK)
        Me.pnlBottom.Controls.Add(Me.btnAnnulla)
        Me.pnlBottom.Controls.Add(Me.btnApplica)
        Me.pnlBottom.Controls.Add(Me.lblNomeModulo)
        resources.ApplyResources(Me.pnlBottom, "pnlBottom")
        Me.pnlBottom.Name = "pnlBottom"
        '
        'btnNuovo
        '
        resources.ApplyResources(Me.btnNuovo, "btnNuovo")
        Me.btnNuovo.Name = "btnNuovo"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'tc
        '
        Me.tc.Controls.Add(Me.tpVariabiliCalcolate)
        resources.ApplyResources(Me.tc, "tc")
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        '
        'tpVariabiliCalcolate
        '
        Me.tpVariabiliCalcolate.BackColor = System.Drawing.SystemColors.Control
        Me.tpVariabiliCalcolate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpVariabiliCalcolate.Controls.Add(Me.grd)
        resources.ApplyResources(Me.tpVariabiliCalcolate, "tpVariabiliCalcolate")
        Me.tpVariabiliCalcolate.Name = "tpVariabiliCalcolate"
        Me.tpVariabiliCalcolate.Tag = "Guida/VariabiliCalcolate.htm"
        '
        'grd
        '
        resources.ApplyResources(Me.grd, "grd")
        Me.grd.ContextMenuStrip = Me.cms
        Me.grd.DataMember = "VarCalcolata"
        Me.grd.DataSource = Me.DsVar
        Me.grd.Images.Add(CType(resources.GetObject("grd.Images"), System.Drawing.Image))
        Me.grd.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.Simple
        Me.grd.Name = "grd"
        Me.grd.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.grd.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.grd.PreviewInfo.ZoomFactor = 75.0R
        Me.grd.PrintInfo.PageSettings = CType(resources.GetObject("grd.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.grd.UseCompatibleTextRendering = False
        Me.grd.PropBag = resources.GetString("grd.PropBag")
        '
        'cms
        '
        Me.ZnetImageList.SetImageList(Me.cms, CType(resources.GetObject("cms.ImageList"), Boolean))
        Me.cms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miCancella, Me.miSep, Me.miEsporta, Me.miImporta})
        Me.cms.Name = "cms"
        resources.ApplyResources(Me.cms, "cms")
        '
        'miCancella
        '
        resources.ApplyResources(Me.miCancella, "miCancella")
        Me.ZnetImageList.SetImageKeyTSI(Me.miCancella, resources.GetString("miCancella.ImageKeyTSI"))
        Me.miCancella.Name = "miCancella"
        '
        'miSep
        '
        Me.miSep.Name = "miSep"
        resources.ApplyResources(Me.miSep, "miSep")
        '
        'miEsporta
        '
        resources.ApplyResources(Me.miEsporta, "miEsporta")
        Me.ZnetImageList.SetImageKeyTSI(Me.miEsporta, resources.GetString("miEsporta.ImageKeyTSI"))
        Me.miEsporta.Name = "miEsporta"
        '
        'miImporta
        '
        resources.ApplyResources(Me.miImporta, "miImporta")
        Me.ZnetImageList.SetImageKeyTSI(Me.miImporta, resources.GetString("miImporta.ImageKeyTSI"))
        Me.miImporta.Name = "miImporta"
        '
        'DsVar
        '
        Me.DsVar.DataSetName = "DsVariabili"
        Me.DsVar.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsVar.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ZnetImageList
        '
        '
        'ctlVariabiliCalcolate
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.pnlBottom)
        Me.Name = "ctlVariabiliCalcolate"
        Me.Tag = ""
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.tc.ResumeLayout(False)
        Me.tpVariabiliCalcolate.ResumeLayout(False)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cms.ResumeLayout(False)
        CType(Me.DsVar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Protected WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents tpVariabiliCalcolate As System.Windows.Forms.TabPage
    Friend WithEvents grd As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Protected WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents ZnetImageList As Dratefen.Controlli.ZnetImageList
    Friend WithEvents cms As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents miCancella As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSep As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miEsporta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miImporta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DsVar As ZNET.DS.DsVariabili
End Class
End Namespace
