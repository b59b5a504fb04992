Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlModulo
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlModulo))
        Me.pnlPulsanti = New System.Windows.Forms.Panel()
        Me.btnRigeneraNomi = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.chkShowAllVar = New System.Windows.Forms.CheckBox()
        Me.lblNomeModulo = New System.Windows.Forms.Label()
        Me.btnApplica = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.TC = New System.Windows.Forms.TabControl()
        Me.tpProg = New System.Windows.Forms.TabPage()
        Me.tpParametri = New System.Windows.Forms.TabPage()
        Me.lblFrequenzaOnErrorUdm = New System.Windows.Forms.Label()
        Me.lblFrequenzaOnError = New System.Windows.Forms.Label()
        Me.txtScanRateOnError = New Landador.Controlli.RegExTextBox2()
        Me.lblFrequenzaUdm = New System.Windows.Forms.Label()
        Me.chkInverted = New System.Windows.Forms.CheckBox()
        Me.lblWordInvertite = New System.Windows.Forms.Label()
        Me.txtBloccoMassimo = New System.Windows.Forms.NumericUpDown()
        Me.lblBlocco = New System.Windows.Forms.Label()
        Me.txtIndirizzo = New System.Windows.Forms.NumericUpDown()
        Me.lblFrequenza = New System.Windows.Forms.Label()
        Me.txtScanRate = New Landador.Controlli.RegExTextBox2()
        Me.lblIndirizzo = New System.Windows.Forms.Label()
        Me.tpVARS = New System.Windows.Forms.TabPage()
        Me.dgVar = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.tpBits = New System.Windows.Forms.TabPage()
        Me.dgVarDig = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.tpTest = New System.Windows.Forms.TabPage()
        Me.bsVar = New System.Windows.Forms.BindingSource(Me.components)
        Me.mDsVarBase = New ZNET.DS.DsVarBase()
        Me.pnlPulsanti.SuspendLayout()
        Me.TC.SuspendLayout()
        Me.tpParametri.SuspendLayout()
        CType(Me.txtBloccoMassimo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndirizzo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpVARS.SuspendLayout()
        CType(Me.dgVar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpBits.SuspendLayout()
        CType(Me.dgVarDig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mDsVarBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlPulsanti
        '
        Me.pnlPulsanti.Controls.Add(Me.btnRigeneraNomi)
        Me.pnlPulsanti.Controls.Add(Me.btnHelp)
        Me.pnlPulsanti.Controls.Add(Me.chkShowAllVar)
        Me.pnlPulsanti.Controls.Add(Me.lblNomeModulo)
        Me.pnlPulsanti.Controls.Add(Me.btnApplica)
        Me.pnlPulsanti.Controls.Add(Me.btnAnnulla)
        Me.pnlPulsanti.Controls.Add(Me.btnOK)
        resources.ApplyResources(Me.pnlPulsanti, "pnlPulsanti")
        Me.pnlPulsanti.Name = "pnlPulsanti"
        '
        'btnRigeneraNomi
        '
        resources.ApplyResources(Me.btnRigeneraNomi, "btnRigeneraNomi")
        Me.btnRigeneraNomi.Name = "btnRigeneraNomi"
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
        Me.TC.SelectedIndex = 0
        '
        'tpProg
        '
        resources.ApplyResources(Me.tpProg, "tpProg")
        Me.tpProg.Name = "tpProg"
        '
        'tpParametri
        '
        resources.ApplyResources(Me.tpParametri, "tpParametri")
        Me.tpParametri.Controls.Add(Me.lblFrequenzaOnErrorUdm)
        Me.tpParametri.Controls.Add(Me.lblFrequenzaOnError)
        Me.tpParametri.Controls.Add(Me.txtScanRateOnError)
        Me.tpParametri.Controls.Add(Me.lblFrequenzaUdm)
        Me.tpParametri.Controls.Add(Me.chkInverted)
        Me.tpParametri.Controls.Add(Me.lblWordInvertite)
        Me.tpParametri.Controls.Add(Me.txtBloccoMassimo)
        Me.tpParametri.Controls.Add(Me.lblBlocco)
        Me.tpParametri.Controls.Add(Me.txtIndirizzo)
        Me.tpParametri.Controls.Add(Me.lblFrequenza)
        Me.tpParametri.Controls.Add(Me.txtScanRate)
        Me.tpParametri.Controls.Add(Me.lblIndirizzo)
        Me.tpParametri.Name = "tpParametri"
        '
        'lblFrequenzaOnErrorUdm
        '
        resources.ApplyResources(Me.lblFrequenzaOnErrorUdm, "lblFrequenzaOnErrorUdm")
        Me.lblFrequenzaOnErrorUdm.Name = "lblFrequenzaOnErrorUdm"
        '
        'lblFrequenzaOnError
        '
        resources.ApplyResources(Me.lblFrequenzaOnError, "lblFrequenzaOnError")
        Me.lblFrequenzaOnError.Name = "lblFrequenzaOnError"
        '
        'txtScanRateOnError
        '
        resources.ApplyResources(Me.txtScanRateOnError, "txtScanRateOnError")
        Me.txtScanRateOnError.MaxValue = "86400000"
        Me.txtScanRateOnError.MinValue = "10"
        Me.txtScanRateOnError.Name = "txtScanRateOnError"
        Me.txtScanRateOnError.Pattern = "^((-?[0-9]+))$"
        Me.txtScanRateOnError.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.UnsignedInt
        Me.txtScanRateOnError.RegExType = Landador.RegularExpressions.RegExp.Patterns.UnsignedInt
        '
        'lblFrequenzaUdm
        '
        resources.ApplyResources(Me.lblFrequenzaUdm, "lblFrequenzaUdm")
        Me.lblFrequenzaUdm.Name = "lblFrequenzaUdm"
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
        Me.txtIndirizzo.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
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
        Me.txtScanRate.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.UnsignedInt
        Me.txtScanRate.RegExType = Landador.RegularExpressions.RegExp.Patterns.UnsignedInt
        '
        'lblIndirizzo
        '
        resources.ApplyResources(Me.lblIndirizzo, "lblIndirizzo")
        Me.lblIndirizzo.Name = "lblIndirizzo"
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
        Me.dgVar.DataSource = Me.bsVar
        Me.dgVar.Images.Add(CType(resources.GetObject("dgVar.Images"), System.Drawing.Image))
        Me.dgVar.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.None
        Me.dgVar.Name = "dgVar"
        Me.dgVar.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.dgVar.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.dgVar.PreviewInfo.ZoomFactor = 75.0R
        Me.dgVar.PrintInfo.PageSettings = CType(resources.GetObject("dgVar.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.dgVar.UseCompatibleTextRendering = False
        Me.dgVar.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2007Blue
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
        Me.dgVarDig.PreviewInfo.ZoomFactor = 75.0R
        Me.dgVarDig.PrintInfo.PageSettings = CType(resources.GetObject("dgVarDig.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.dgVarDig.UseCompatibleTextRendering = False
        Me.dgVarDig.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2007Blue
        Me.dgVarDig.PropBag = resources.GetString("dgVarDig.PropBag")
        '
        'tpTest
        '
        resources.ApplyResources(Me.tpTest, "tpTest")
        Me.tpTest.Name = "tpTest"
        '
        'bsVar
        '
        Me.bsVar.DataMember = "Var"
        Me.bsVar.DataSource = Me.mDsVarBase
        '
        'mDsVarBase
        '
        Me.mDsVarBase.DataSetName = "DsVarBase"
        Me.mDsVarBase.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ctlModulo
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TC)
        Me.Controls.Add(Me.pnlPulsanti)
        Me.Name = "ctlModulo"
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
        CType(Me.bsVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mDsVarBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents lblNomeModulo As System.Windows.Forms.Label
    Protected WithEvents btnApplica As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents tpProg As System.Windows.Forms.TabPage
    Protected WithEvents tpParametri As System.Windows.Forms.TabPage
    Protected WithEvents tpVARS As System.Windows.Forms.TabPage
    Protected WithEvents tpBits As System.Windows.Forms.TabPage
    Private WithEvents pnlPulsanti As System.Windows.Forms.Panel
    Private WithEvents chkShowAllVar As System.Windows.Forms.CheckBox
    Private WithEvents lblWordInvertite As System.Windows.Forms.Label
    Private WithEvents lblBlocco As System.Windows.Forms.Label
    Private WithEvents lblFrequenza As System.Windows.Forms.Label
    Private WithEvents lblIndirizzo As System.Windows.Forms.Label
    Private WithEvents dgVar As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Private WithEvents dgVarDig As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Protected WithEvents txtBloccoMassimo As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtIndirizzo As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtScanRate As Landador.Controlli.RegExTextBox2
    Protected WithEvents chkInverted As System.Windows.Forms.CheckBox
    Protected WithEvents tpTest As System.Windows.Forms.TabPage
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents bsVar As System.Windows.Forms.BindingSource
    Friend WithEvents mDsVarBase As ZNET.DS.DsVarBase
    Friend WithEvents btnRigeneraNomi As System.Windows.Forms.Button
    Public WithEvents TC As System.Windows.Forms.TabControl
    Private WithEvents lblFrequenzaOnErrorUdm As Label
    Private WithEvents lblFrequenzaOnError As Label
    Protected WithEvents txtScanRateOnError As Landador.Controlli.RegExTextBox2
    Private WithEvents lblFrequenzaUdm As Label
End Class
End Namespace
