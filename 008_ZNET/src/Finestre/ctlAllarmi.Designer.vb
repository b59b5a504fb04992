Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlAllarmi
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlAllarmi))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnApplica = New System.Windows.Forms.Button()
        Me.lblNomeModulo = New System.Windows.Forms.Label()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.btnNuovoAllarme = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.tc = New System.Windows.Forms.TabControl()
        Me.tpAllarmiDigitali = New System.Windows.Forms.TabPage()
        Me.grdDigitali = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.cms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miCancella = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSep = New System.Windows.Forms.ToolStripSeparator()
        Me.miEsporta = New System.Windows.Forms.ToolStripMenuItem()
        Me.miImporta = New System.Windows.Forms.ToolStripMenuItem()
        Me.bsAllarmeDigitale = New System.Windows.Forms.BindingSource(Me.components)
        Me.tpAllarmiAnalogici = New System.Windows.Forms.TabPage()
        Me.grdAnalogici = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.bsAllarmeAnalogico = New System.Windows.Forms.BindingSource(Me.components)
        Me.ZnetImageList = New Dratefen.Controlli.ZnetImageList()
        Me.pnlBottom.SuspendLayout()
        Me.tc.SuspendLayout()
        Me.tpAllarmiDigitali.SuspendLayout()
        CType(Me.grdDigitali, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cms.SuspendLayout()
        CType(Me.bsAllarmeDigitale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpAllarmiAnalogici.SuspendLayout()
        CType(Me.grdAnalogici, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsAllarmeAnalogico, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnlBottom.Controls.Add(Me.btnNuovoAllarme)
        Me.pnlBottom.Controls.Add(Me.btnHelp)
        Me.pnlBottom.Controls.Add(Me.btnOK)
        Me.pnlBottom.Controls.Add(Me.btnAnnulla)
        Me.pnlBottom.Controls.Add(Me.btnApplica)
        Me.pnlBottom.Controls.Add(Me.lblNomeModulo)
        resources.ApplyResources(Me.pnlBottom, "pnlBottom")
        Me.pnlBottom.Name = "pnlBottom"
        '
        'btnNuovoAllarme
        '
        resources.ApplyResources(Me.btnNuovoAllarme, "btnNuovoAllarme")
        Me.btnNuovoAllarme.Name = "btnNuovoAllarme"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'tc
        '
        Me.tc.Controls.Add(Me.tpAllarmiDigitali)
        Me.tc.Controls.Add(Me.tpAllarmiAnalogici)
        resources.ApplyResources(Me.tc, "tc")
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        '
        'tpAllarmiDigitali
        '
        resources.ApplyResources(Me.tpAllarmiDigitali, "tpAllarmiDigitali")
        Me.tpAllarmiDigitali.BackColor = System.Drawing.SystemColors.Control
        Me.tpAllarmiDigitali.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpAllarmiDigitali.Controls.Add(Me.grdDigitali)
        Me.tpAllarmiDigitali.Name = "tpAllarmiDigitali"
        Me.tpAllarmiDigitali.Tag = "Guida/Telecontrollo.html"
        '
        'grdDigitali
        '
        resources.ApplyResources(Me.grdDigitali, "grdDigitali")
        Me.grdDigitali.ContextMenuStrip = Me.cms
        Me.grdDigitali.DataSource = Me.bsAllarmeDigitale
        Me.grdDigitali.Images.Add(CType(resources.GetObject("grdDigitali.Images"), System.Drawing.Image))
        Me.grdDigitali.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.Simple
        Me.grdDigitali.Name = "grdDigitali"
        Me.grdDigitali.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.grdDigitali.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.grdDigitali.PreviewInfo.ZoomFactor = 75.0R
        Me.grdDigitali.PrintInfo.PageSettings = CType(resources.GetObject("grdDigitali.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.grdDigitali.UseCompatibleTextRendering = False
        Me.grdDigitali.PropBag = resources.GetString("grdDigitali.PropBag")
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
        'bsAllarmeDigitale
        '
        Me.bsAllarmeDigitale.DataSource = GetType(AllarmeDigitale)
        '
        'tpAllarmiAnalogici
        '
        resources.ApplyResources(Me.tpAllarmiAnalogici, "tpAllarmiAnalogici")
        Me.tpAllarmiAnalogici.BackColor = System.Drawing.SystemColors.Control
        Me.tpAllarmiAnalogici.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpAllarmiAnalogici.Controls.Add(Me.grdAnalogici)
        Me.tpAllarmiAnalogici.Name = "tpAllarmiAnalogici"
        Me.tpAllarmiAnalogici.Tag = "Guida/Telecontrollo.html"
        '
        'grdAnalogici
        '
        resources.ApplyResources(Me.grdAnalogici, "grdAnalogici")
        Me.grdAnalogici.ContextMenuStrip = Me.cms
        Me.grdAnalogici.DataSource = Me.bsAllarmeAnalogico
        Me.grdAnalogici.Images.Add(CType(resources.GetObject("grdAnalogici.Images"), System.Drawing.Image))
        Me.grdAnalogici.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.Simple
        Me.grdAnalogici.Name = "grdAnalogici"
        Me.grdAnalogici.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.grdAnalogici.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.grdAnalogici.PreviewInfo.ZoomFactor = 75.0R
        Me.grdAnalogici.PrintInfo.PageSettings = CType(resources.GetObject("grdAnalogici.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.grdAnalogici.UseCompatibleTextRendering = False
        Me.grdAnalogici.PropBag = resources.GetString("grdAnalogici.PropBag")
        '
        'bsAllarmeAnalogico
        '
        Me.bsAllarmeAnalogico.DataSource = GetType(AllarmeAnalogico)
        '
        'ctlAllarmi
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.pnlBottom)
        Me.Name = "ctlAllarmi"
        Me.Tag = ""
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.tc.ResumeLayout(False)
        Me.tpAllarmiDigitali.ResumeLayout(False)
        CType(Me.grdDigitali, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cms.ResumeLayout(False)
        CType(Me.bsAllarmeDigitale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpAllarmiAnalogici.ResumeLayout(False)
        CType(Me.grdAnalogici, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsAllarmeAnalogico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Protected WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents tpAllarmiDigitali As System.Windows.Forms.TabPage
    Friend WithEvents tpAllarmiAnalogici As System.Windows.Forms.TabPage
    Friend WithEvents grdDigitali As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents bsAllarmeDigitale As System.Windows.Forms.BindingSource
    Protected WithEvents btnNuovoAllarme As System.Windows.Forms.Button
    Friend WithEvents ZnetImageList As Dratefen.Controlli.ZnetImageList
    Friend WithEvents grdAnalogici As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents bsAllarmeAnalogico As System.Windows.Forms.BindingSource
    Friend WithEvents cms As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents miCancella As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSep As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miEsporta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miImporta As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
