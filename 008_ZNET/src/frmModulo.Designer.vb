<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModulo
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModulo))
        Me.pnlPulsanti = New System.Windows.Forms.Panel
        Me.btnHelp = New System.Windows.Forms.Button
        Me.chkShowAllVar = New System.Windows.Forms.CheckBox
        Me.lblNomeModulo = New System.Windows.Forms.Label
        Me.btnApplica = New System.Windows.Forms.Button
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.TC = New TD.SandDock.TabControl
        Me.tpProg = New TD.SandDock.TabPage
        Me.tpParametri = New TD.SandDock.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtRefreshTime = New Landador.Controlli.RegExTextBox2
        Me.chkInverted = New System.Windows.Forms.CheckBox
        Me.lblWordInvertite = New System.Windows.Forms.Label
        Me.txtBloccoMassimo = New System.Windows.Forms.NumericUpDown
        Me.lblBlocco = New System.Windows.Forms.Label
        Me.txtIndirizzo = New System.Windows.Forms.NumericUpDown
        Me.lblFrequenza = New System.Windows.Forms.Label
        Me.txtScanRate = New Landador.Controlli.RegExTextBox2
        Me.Label2 = New System.Windows.Forms.Label
        Me.tpVARS = New TD.SandDock.TabPage
        Me.dgVar = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.tpBits = New TD.SandDock.TabPage
        Me.dgVarDig = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.tpTest = New TD.SandDock.TabPage
        Me.mVarBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.mDsVarBase = New ZNET.DS.DsVarBase
        Me.pnlPulsanti.SuspendLayout()
        Me.TC.SuspendLayout()
        Me.tpParametri.SuspendLayout()
        CType(Me.txtBloccoMassimo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndirizzo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpVARS.SuspendLayout()
        CType(Me.dgVar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpBits.SuspendLayout()
        CType(Me.dgVarDig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mVarBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mDsVarBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlPulsanti
        '
        Me.pnlPulsanti.Controls.Add(Me.btnHelp)
        Me.pnlPulsanti.Controls.Add(Me.chkShowAllVar)
        Me.pnlPulsanti.Controls.Add(Me.lblNomeModulo)
        Me.pnlPulsanti.Controls.Add(Me.btnApplica)
        Me.pnlPulsanti.Controls.Add(Me.btnAnnulla)
        Me.pnlPulsanti.Controls.Add(Me.btnOK)
        resources.ApplyResources(Me.pnlPulsanti, "pnlPulsanti")
        Me.pnlPulsanti.Name = "pnlPulsanti"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'chkShowAllVar
        '
        resources.ApplyResources(Me.chkShowAllVar, "chkShowAllVar")
        Me.chkShowAllVar.ForeColor = System.Drawing.Color.Blue
        Me.chkShowAllVar.Name = "chkShowAllVar"
        '
        'lblNomeModulo
        '
        resources.ApplyResources(Me.lblNomeModulo, "lblNomeModulo")
        Me.lblNomeModulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblNomeModulo.Name = "lblNomeModulo"
        '
        'btnApplica
        '
        resources.ApplyResources(Me.btnApplica, "btnApplica")
        Me.btnApplica.Name = "btnApplica"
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
        Me.btnOK.Name = "btnOK"
        '
        'TC
        '
        Me.TC.Controls.Add(Me.tpProg)
        Me.TC.Controls.Add(Me.tpParametri)
        Me.TC.Controls.Add(Me.tpVARS)
        Me.TC.Controls.Add(Me.tpBits)
        Me.TC.Controls.Add(Me.tpTest)
        resources.ApplyResources(Me.TC, "TC")
        Me.TC.Name = "TC"
        Me.TC.Renderer = New TD.SandDock.Rendering.WhidbeyRenderer
        '
        'tpProg
        '
        resources.ApplyResources(Me.tpProg, "tpProg")
        Me.tpProg.Name = "tpProg"
        '
        'tpParametri
        '
        resources.ApplyResources(Me.tpParametri, "tpParametri")
        Me.tpParametri.Controls.Add(Me.Label1)
        Me.tpParametri.Controls.Add(Me.txtRefreshTime)
        Me.tpParametri.Controls.Add(Me.chkInverted)
        Me.tpParametri.Controls.Add(Me.lblWordInvertite)
        Me.tpParametri.Controls.Add(Me.txtBloccoMassimo)
        Me.tpParametri.Controls.Add(Me.lblBlocco)
        Me.tpParametri.Controls.Add(Me.txtIndirizzo)
        Me.tpParametri.Controls.Add(Me.lblFrequenza)
        Me.tpParametri.Controls.Add(Me.txtScanRate)
        Me.tpParametri.Controls.Add(Me.Label2)
        Me.tpParametri.Name = "tpParametri"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtRefreshTime
        '
        resources.ApplyResources(Me.txtRefreshTime, "txtRefreshTime")
        Me.txtRefreshTime.MaxValue = "65535"
        Me.txtRefreshTime.MinValue = "0"
        Me.txtRefreshTime.Name = "txtRefreshTime"
        Me.txtRefreshTime.Pattern = "^((-?[0-9]+))$"
        Me.txtRefreshTime.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IntRange
        Me.txtRefreshTime.RegExType = Landador.RegularExpressions.RegExp.Patterns.IntRange
        '
        'chkInverted
        '
        resources.ApplyResources(Me.chkInverted, "chkInverted")
        Me.chkInverted.Name = "chkInverted"
        '
        'lblWordInvertite
        '
        resources.ApplyResources(Me.lblWordInvertite, "lblWordInvertite")
        Me.lblWordInvertite.Name = "lblWordInvertite"
        '
        'txtBloccoMassimo
        '
        resources.ApplyResources(Me.txtBloccoMassimo, "txtBloccoMassimo")
        Me.txtBloccoMassimo.Name = "txtBloccoMassimo"
        '
        'lblBlocco
        '
        resources.ApplyResources(Me.lblBlocco, "lblBlocco")
        Me.lblBlocco.Name = "lblBlocco"
        '
        'txtIndirizzo
        '
        resources.ApplyResources(Me.txtIndirizzo, "txtIndirizzo")
        Me.txtIndirizzo.Maximum = New Decimal(New Integer() {247, 0, 0, 0})
        Me.txtIndirizzo.Name = "txtIndirizzo"
        '
        'lblFrequenza
        '
        resources.ApplyResources(Me.lblFrequenza, "lblFrequenza")
        Me.lblFrequenza.Name = "lblFrequenza"
        '
        'txtScanRate
        '
        resources.ApplyResources(Me.txtScanRate, "txtScanRate")
        Me.txtScanRate.MaxValue = "86400000"
        Me.txtScanRate.MinValue = "10"
        Me.txtScanRate.Name = "txtScanRate"
        Me.txtScanRate.Pattern = "^((-?[0-9]+))$"
        Me.txtScanRate.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.IntRange
        Me.txtScanRate.RegExType = Landador.RegularExpressions.RegExp.Patterns.IntRange
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'tpVARS
        '
        Me.tpVARS.Controls.Add(Me.dgVar)
        resources.ApplyResources(Me.tpVARS, "tpVARS")
        Me.tpVARS.Name = "tpVARS"
        '
        'dgVar
        '
        resources.ApplyResources(Me.dgVar, "dgVar")
        Me.dgVar.Images.Add(CType(resources.GetObject("dgVar.Images"), System.Drawing.Image))
        Me.dgVar.Name = "dgVar"
        Me.dgVar.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.dgVar.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.dgVar.PreviewInfo.ZoomFactor = 75
        Me.dgVar.PrintInfo.PageSettings = CType(resources.GetObject("dgVar.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.dgVar.PropBag = resources.GetString("dgVar.PropBag")
        '
        'tpBits
        '
        Me.tpBits.Controls.Add(Me.dgVarDig)
        resources.ApplyResources(Me.tpBits, "tpBits")
        Me.tpBits.Name = "tpBits"
        '
        'dgVarDig
        '
        resources.ApplyResources(Me.dgVarDig, "dgVarDig")
        Me.dgVarDig.Images.Add(CType(resources.GetObject("dgVarDig.Images"), System.Drawing.Image))
        Me.dgVarDig.Name = "dgVarDig"
        Me.dgVarDig.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.dgVarDig.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.dgVarDig.PreviewInfo.ZoomFactor = 75
        Me.dgVarDig.PrintInfo.PageSettings = CType(resources.GetObject("dgVarDig.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.dgVarDig.PropBag = resources.GetString("dgVarDig.PropBag")
        '
        'tpTest
        '
        resources.ApplyResources(Me.tpTest, "tpTest")
        Me.tpTest.Name = "tpTest"
        '
        'mVarBindingSource
        '
        Me.mVarBindingSource.DataMember = "Var"
        Me.mVarBindingSource.DataSource = Me.mDsVarBase
        '
        'mDsVarBase
        '
        Me.mDsVarBase.DataSetName = "DsVarBase"
        Me.mDsVarBase.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'frmModulo
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TC)
        Me.Controls.Add(Me.pnlPulsanti)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmModulo"
        Me.Tag = ""
        Me.pnlPulsanti.ResumeLayout(False)
        Me.pnlPulsanti.PerformLayout()
        Me.TC.ResumeLayout(False)
        Me.tpParametri.ResumeLayout(False)
        Me.tpParametri.PerformLayout()
        CType(Me.txtBloccoMassimo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndirizzo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpVARS.ResumeLayout(False)
        CType(Me.dgVar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpBits.ResumeLayout(False)
        CType(Me.dgVarDig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mVarBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mDsVarBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents lblNomeModulo As System.Windows.Forms.Label
    Protected WithEvents btnApplica As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents TC As TD.SandDock.TabControl
    Protected WithEvents tpProg As TD.SandDock.TabPage
    Protected WithEvents tpParametri As TD.SandDock.TabPage
    Protected WithEvents tpVARS As TD.SandDock.TabPage
    Protected WithEvents tpBits As TD.SandDock.TabPage
    Private WithEvents pnlPulsanti As System.Windows.Forms.Panel
    Private WithEvents chkShowAllVar As System.Windows.Forms.CheckBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents lblWordInvertite As System.Windows.Forms.Label
    Private WithEvents lblBlocco As System.Windows.Forms.Label
    Private WithEvents lblFrequenza As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents dgVar As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Private WithEvents dgVarDig As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Protected WithEvents txtRefreshTime As Landador.Controlli.RegExTextBox2
    Protected WithEvents txtBloccoMassimo As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtIndirizzo As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtScanRate As Landador.Controlli.RegExTextBox2
    Protected WithEvents chkInverted As System.Windows.Forms.CheckBox
    Protected WithEvents tpTest As TD.SandDock.TabPage
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents mVarBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents mDsVarBase As ZNET.DS.DsVarBase

End Class
