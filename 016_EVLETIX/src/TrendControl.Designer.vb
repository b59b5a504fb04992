Partial Class TrendControl
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If Not mLogger Is Nothing Then
            mLogger.Dispose()
        End If
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrendControl))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbDigital = New System.Windows.Forms.RadioButton
        Me.rbAnalog = New System.Windows.Forms.RadioButton
        Me.gbPenne = New System.Windows.Forms.GroupBox
        Me.CtlPenna0 = New EVLETIX.ctlPenna
        Me.CtlPenna1 = New EVLETIX.ctlPenna
        Me.CtlPenna2 = New EVLETIX.ctlPenna
        Me.CtlPenna3 = New EVLETIX.ctlPenna
        Me.CtlPenna4 = New EVLETIX.ctlPenna
        Me.CtlPenna5 = New EVLETIX.ctlPenna
        Me.CtlPenna6 = New EVLETIX.ctlPenna
        Me.CtlPenna7 = New EVLETIX.ctlPenna
        Me.gbOrientamento = New System.Windows.Forms.GroupBox
        Me.rbOrizzontale = New System.Windows.Forms.RadioButton
        Me.rbVerticale = New System.Windows.Forms.RadioButton
        Me.groupSelezGrafico = New System.Windows.Forms.GroupBox
        Me.cmbNormalizzazione = New System.Windows.Forms.ComboBox
        Me.lblNorm = New System.Windows.Forms.Label
        Me.rbIstogramma = New System.Windows.Forms.RadioButton
        Me.btnAggiorna = New System.Windows.Forms.Button
        Me.cbAggAuto = New System.Windows.Forms.CheckBox
        Me.rbLineaCont = New System.Windows.Forms.RadioButton
        Me.gbMaxMinIst = New System.Windows.Forms.GroupBox
        Me.rbMin = New System.Windows.Forms.RadioButton
        Me.rbMax = New System.Windows.Forms.RadioButton
        Me.pnlExt = New System.Windows.Forms.Panel
        Me.btnOraDx = New System.Windows.Forms.Button
        Me.btnOraSx = New System.Windows.Forms.Button
        Me.lblData = New System.Windows.Forms.Label
        Me.lblTime = New System.Windows.Forms.Label
        Me.pnlInt = New System.Windows.Forms.Panel
        Me.Chart = New C1.Win.C1Chart.C1Chart
        Me.lvErrori = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.SBM = New TD.SandBar.SandBarManager(Me.components)
        Me.leftSandBarDock = New TD.SandBar.ToolBarContainer
        Me.rightSandBarDock = New TD.SandBar.ToolBarContainer
        Me.bottomSandBarDock = New TD.SandBar.ToolBarContainer
        Me.topSandBarDock = New TD.SandBar.ToolBarContainer
        Me.mb = New TD.SandBar.MenuBar
        Me.ctmnuLog = New TD.SandBar.ContextMenuBarItem
        Me.mnuCMAutoscroll = New TD.SandBar.MenuButtonItem
        Me.mnuCMCancella = New TD.SandBar.MenuButtonItem
        Me.csTop = New Landador.Controlli.CollapsibleSplitter
        Me.pnlLegenda = New System.Windows.Forms.Panel
        Me.btnRipristina = New System.Windows.Forms.Button
        Me.tcBottom = New C1.Win.C1Command.C1DockingTab
        Me.tpTempo = New C1.Win.C1Command.C1DockingTabPage
        Me.ctlTimeSelect = New EVLETIX.ctlTimeSelect
        Me.ctlSTIstogramma = New EVLETIX.ctlSTIstogramma
        Me.tpLog = New C1.Win.C1Command.C1DockingTabPage
        Me.csBottom = New Landador.Controlli.CollapsibleSplitter
        Me.GroupBox1.SuspendLayout()
        Me.gbPenne.SuspendLayout()
        Me.gbOrientamento.SuspendLayout()
        Me.groupSelezGrafico.SuspendLayout()
        Me.gbMaxMinIst.SuspendLayout()
        Me.pnlExt.SuspendLayout()
        Me.pnlInt.SuspendLayout()
        CType(Me.Chart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.topSandBarDock.SuspendLayout()
        Me.pnlLegenda.SuspendLayout()
        CType(Me.tcBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcBottom.SuspendLayout()
        Me.tpTempo.SuspendLayout()
        Me.tpLog.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbDigital)
        Me.GroupBox1.Controls.Add(Me.rbAnalog)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'rbDigital
        '
        resources.ApplyResources(Me.rbDigital, "rbDigital")
        Me.rbDigital.Name = "rbDigital"
        Me.rbDigital.UseVisualStyleBackColor = True
        '
        'rbAnalog
        '
        resources.ApplyResources(Me.rbAnalog, "rbAnalog")
        Me.rbAnalog.Checked = True
        Me.rbAnalog.Name = "rbAnalog"
        Me.rbAnalog.TabStop = True
        Me.rbAnalog.UseVisualStyleBackColor = True
        '
        'gbPenne
        '
        Me.gbPenne.Controls.Add(Me.CtlPenna0)
        Me.gbPenne.Controls.Add(Me.CtlPenna1)
        Me.gbPenne.Controls.Add(Me.CtlPenna2)
        Me.gbPenne.Controls.Add(Me.CtlPenna3)
        Me.gbPenne.Controls.Add(Me.CtlPenna4)
        Me.gbPenne.Controls.Add(Me.CtlPenna5)
        Me.gbPenne.Controls.Add(Me.CtlPenna6)
        Me.gbPenne.Controls.Add(Me.CtlPenna7)
        resources.ApplyResources(Me.gbPenne, "gbPenne")
        Me.gbPenne.Name = "gbPenne"
        Me.gbPenne.TabStop = False
        '
        'CtlPenna0
        '
        Me.CtlPenna0.Checked = False
        Me.CtlPenna0.ColorePenna = System.Drawing.Color.Red
        Me.CtlPenna0.IndiceCanaleSelezionato = -1
        Me.CtlPenna0.ListaCanali = Nothing
        resources.ApplyResources(Me.CtlPenna0, "CtlPenna0")
        Me.CtlPenna0.Name = "CtlPenna0"
        Me.CtlPenna0.NomePenna = " Pen 1"
        '
        'CtlPenna1
        '
        Me.CtlPenna1.Checked = False
        Me.CtlPenna1.ColorePenna = System.Drawing.Color.Yellow
        Me.CtlPenna1.IndiceCanaleSelezionato = -1
        Me.CtlPenna1.ListaCanali = Nothing
        resources.ApplyResources(Me.CtlPenna1, "CtlPenna1")
        Me.CtlPenna1.Name = "CtlPenna1"
        Me.CtlPenna1.NomePenna = " Pen 2"
        '
        'CtlPenna2
        '
        Me.CtlPenna2.Checked = False
        Me.CtlPenna2.ColorePenna = System.Drawing.Color.FromArgb(192, 0, 192)
        Me.CtlPenna2.IndiceCanaleSelezionato = -1
        Me.CtlPenna2.ListaCanali = Nothing
        resources.ApplyResources(Me.CtlPenna2, "CtlPenna2")
        Me.CtlPenna2.Name = "CtlPenna2"
        Me.CtlPenna2.NomePenna = " Pen 3"
        '
        'CtlPenna3
        '
        Me.CtlPenna3.Checked = False
        Me.CtlPenna3.ColorePenna = System.Drawing.Color.Green
        Me.CtlPenna3.IndiceCanaleSelezionato = -1
        Me.CtlPenna3.ListaCanali = Nothing
        resources.ApplyResources(Me.CtlPenna3, "CtlPenna3")
        Me.CtlPenna3.Name = "CtlPenna3"
        Me.CtlPenna3.NomePenna = " Pen 4"
        '
        'CtlPenna4
        '
        Me.CtlPenna4.Checked = False
        Me.CtlPenna4.ColorePenna = System.Drawing.Color.Blue
        Me.CtlPenna4.IndiceCanaleSelezionato = -1
        Me.CtlPenna4.ListaCanali = Nothing
        resources.ApplyResources(Me.CtlPenna4, "CtlPenna4")
        Me.CtlPenna4.Name = "CtlPenna4"
        Me.CtlPenna4.NomePenna = " Pen 5"
        '
        'CtlPenna5
        '
        Me.CtlPenna5.Checked = False
        Me.CtlPenna5.ColorePenna = System.Drawing.Color.Aqua
        Me.CtlPenna5.IndiceCanaleSelezionato = -1
        Me.CtlPenna5.ListaCanali = Nothing
        resources.ApplyResources(Me.CtlPenna5, "CtlPenna5")
        Me.CtlPenna5.Name = "CtlPenna5"
        Me.CtlPenna5.NomePenna = " Pen 6"
        '
        'CtlPenna6
        '
        Me.CtlPenna6.Checked = False
        Me.CtlPenna6.ColorePenna = System.Drawing.Color.Lime
        Me.CtlPenna6.IndiceCanaleSelezionato = -1
        Me.CtlPenna6.ListaCanali = Nothing
        resources.ApplyResources(Me.CtlPenna6, "CtlPenna6")
        Me.CtlPenna6.Name = "CtlPenna6"
        Me.CtlPenna6.NomePenna = " Pen 7"
        '
        'CtlPenna7
        '
        Me.CtlPenna7.Checked = False
        Me.CtlPenna7.ColorePenna = System.Drawing.Color.FromArgb(255, 128, 0)
        Me.CtlPenna7.IndiceCanaleSelezionato = -1
        Me.CtlPenna7.ListaCanali = Nothing
        resources.ApplyResources(Me.CtlPenna7, "CtlPenna7")
        Me.CtlPenna7.Name = "CtlPenna7"
        Me.CtlPenna7.NomePenna = " Pen 8"
        '
        'gbOrientamento
        '
        Me.gbOrientamento.Controls.Add(Me.rbOrizzontale)
        Me.gbOrientamento.Controls.Add(Me.rbVerticale)
        resources.ApplyResources(Me.gbOrientamento, "gbOrientamento")
        Me.gbOrientamento.Name = "gbOrientamento"
        Me.gbOrientamento.TabStop = False
        '
        'rbOrizzontale
        '
        resources.ApplyResources(Me.rbOrizzontale, "rbOrizzontale")
        Me.rbOrizzontale.Checked = True
        Me.rbOrizzontale.Name = "rbOrizzontale"
        Me.rbOrizzontale.TabStop = True
        Me.rbOrizzontale.UseVisualStyleBackColor = True
        '
        'rbVerticale
        '
        resources.ApplyResources(Me.rbVerticale, "rbVerticale")
        Me.rbVerticale.Name = "rbVerticale"
        Me.rbVerticale.UseVisualStyleBackColor = True
        '
        'groupSelezGrafico
        '
        Me.groupSelezGrafico.Controls.Add(Me.cmbNormalizzazione)
        Me.groupSelezGrafico.Controls.Add(Me.lblNorm)
        Me.groupSelezGrafico.Controls.Add(Me.rbIstogramma)
        Me.groupSelezGrafico.Controls.Add(Me.btnAggiorna)
        Me.groupSelezGrafico.Controls.Add(Me.cbAggAuto)
        Me.groupSelezGrafico.Controls.Add(Me.rbLineaCont)
        resources.ApplyResources(Me.groupSelezGrafico, "groupSelezGrafico")
        Me.groupSelezGrafico.Name = "groupSelezGrafico"
        Me.groupSelezGrafico.TabStop = False
        '
        'cmbNormalizzazione
        '
        Me.cmbNormalizzazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNormalizzazione.FormattingEnabled = True
        resources.ApplyResources(Me.cmbNormalizzazione, "cmbNormalizzazione")
        Me.cmbNormalizzazione.Name = "cmbNormalizzazione"
        '
        'lblNorm
        '
        resources.ApplyResources(Me.lblNorm, "lblNorm")
        Me.lblNorm.Name = "lblNorm"
        '
        'rbIstogramma
        '
        resources.ApplyResources(Me.rbIstogramma, "rbIstogramma")
        Me.rbIstogramma.Name = "rbIstogramma"
        '
        'btnAggiorna
        '
        resources.ApplyResources(Me.btnAggiorna, "btnAggiorna")
        Me.btnAggiorna.Name = "btnAggiorna"
        '
        'cbAggAuto
        '
        Me.cbAggAuto.Checked = True
        Me.cbAggAuto.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.cbAggAuto, "cbAggAuto")
        Me.cbAggAuto.Name = "cbAggAuto"
        '
        'rbLineaCont
        '
        Me.rbLineaCont.Checked = True
        resources.ApplyResources(Me.rbLineaCont, "rbLineaCont")
        Me.rbLineaCont.Name = "rbLineaCont"
        Me.rbLineaCont.TabStop = True
        '
        'gbMaxMinIst
        '
        Me.gbMaxMinIst.Controls.Add(Me.rbMin)
        Me.gbMaxMinIst.Controls.Add(Me.rbMax)
        resources.ApplyResources(Me.gbMaxMinIst, "gbMaxMinIst")
        Me.gbMaxMinIst.Name = "gbMaxMinIst"
        Me.gbMaxMinIst.TabStop = False
        '
        'rbMin
        '
        resources.ApplyResources(Me.rbMin, "rbMin")
        Me.rbMin.Name = "rbMin"
        '
        'rbMax
        '
        resources.ApplyResources(Me.rbMax, "rbMax")
        Me.rbMax.Checked = True
        Me.rbMax.Name = "rbMax"
        Me.rbMax.TabStop = True
        '
        'pnlExt
        '
        Me.pnlExt.Controls.Add(Me.btnOraDx)
        Me.pnlExt.Controls.Add(Me.btnOraSx)
        Me.pnlExt.Controls.Add(Me.lblData)
        Me.pnlExt.Controls.Add(Me.lblTime)
        Me.pnlExt.Controls.Add(Me.pnlInt)
        resources.ApplyResources(Me.pnlExt, "pnlExt")
        Me.pnlExt.Name = "pnlExt"
        '
        'btnOraDx
        '
        resources.ApplyResources(Me.btnOraDx, "btnOraDx")
        Me.btnOraDx.Name = "btnOraDx"
        Me.btnOraDx.UseVisualStyleBackColor = True
        '
        'btnOraSx
        '
        resources.ApplyResources(Me.btnOraSx, "btnOraSx")
        Me.btnOraSx.Name = "btnOraSx"
        Me.btnOraSx.UseVisualStyleBackColor = True
        '
        'lblData
        '
        resources.ApplyResources(Me.lblData, "lblData")
        Me.lblData.Name = "lblData"
        '
        'lblTime
        '
        Me.lblTime.BackColor = System.Drawing.Color.White
        Me.lblTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTime, "lblTime")
        Me.lblTime.Name = "lblTime"
        '
        'pnlInt
        '
        resources.ApplyResources(Me.pnlInt, "pnlInt")
        Me.pnlInt.Controls.Add(Me.Chart)
        Me.pnlInt.Name = "pnlInt"
        '
        'Chart
        '
        resources.ApplyResources(Me.Chart, "Chart")
        Me.Chart.Name = "Chart"
        Me.Chart.PropBag = resources.GetString("Chart.PropBag")
        '
        'lvErrori
        '
        Me.lvErrori.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        resources.ApplyResources(Me.lvErrori, "lvErrori")
        Me.lvErrori.FullRowSelect = True
        Me.lvErrori.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvErrori.HideSelection = False
        Me.lvErrori.Name = "lvErrori"
        Me.lvErrori.UseCompatibleStateImageBehavior = False
        Me.lvErrori.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'SBM
        '
        Me.SBM.OwnerForm = Nothing
        '
        'leftSandBarDock
        '
        resources.ApplyResources(Me.leftSandBarDock, "leftSandBarDock")
        Me.leftSandBarDock.Guid = New System.Guid("7f7b617f-0567-4619-bfec-cb1392907cf1")
        Me.leftSandBarDock.Manager = Me.SBM
        Me.leftSandBarDock.Name = "leftSandBarDock"
        '
        'rightSandBarDock
        '
        resources.ApplyResources(Me.rightSandBarDock, "rightSandBarDock")
        Me.rightSandBarDock.Guid = New System.Guid("88599a5e-3048-4000-aa9d-888ddaf448c8")
        Me.rightSandBarDock.Manager = Me.SBM
        Me.rightSandBarDock.Name = "rightSandBarDock"
        '
        'bottomSandBarDock
        '
        resources.ApplyResources(Me.bottomSandBarDock, "bottomSandBarDock")
        Me.bottomSandBarDock.Guid = New System.Guid("7e8cfe9b-efd5-4cbb-98d8-5cf1c75be71f")
        Me.bottomSandBarDock.Manager = Me.SBM
        Me.bottomSandBarDock.Name = "bottomSandBarDock"
        '
        'topSandBarDock
        '
        Me.topSandBarDock.Controls.Add(Me.mb)
        resources.ApplyResources(Me.topSandBarDock, "topSandBarDock")
        Me.topSandBarDock.Guid = New System.Guid("2b53c68c-4099-4054-8ef9-00a3883c83cd")
        Me.topSandBarDock.Manager = Me.SBM
        Me.topSandBarDock.Name = "topSandBarDock"
        '
        'mb
        '
        Me.mb.Guid = New System.Guid("85bffbab-fb1e-4c4d-af8f-7efbde0fa8a6")
        Me.mb.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.ctmnuLog})
        resources.ApplyResources(Me.mb, "mb")
        Me.mb.Name = "mb"
        Me.mb.OwnerForm = Nothing
        '
        'ctmnuLog
        '
        Me.ctmnuLog.Items.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuCMAutoscroll, Me.mnuCMCancella})
        '
        'mnuCMAutoscroll
        '
        resources.ApplyResources(Me.mnuCMAutoscroll, "mnuCMAutoscroll")
        '
        'mnuCMCancella
        '
        resources.ApplyResources(Me.mnuCMCancella, "mnuCMCancella")
        '
        'csTop
        '
        Me.csTop.AnimationDelay = 20
        Me.csTop.AnimationStep = 20
        Me.csTop.BackColor = System.Drawing.Color.FromArgb(152, 180, 216)
        Me.csTop.BorderStyle3D = System.Windows.Forms.Border3DStyle.Flat
        Me.csTop.ControlToHide = Me.pnlLegenda
        Me.csTop.Cursor = System.Windows.Forms.Cursors.HSplit
        resources.ApplyResources(Me.csTop, "csTop")
        Me.csTop.ExpandParentForm = False
        Me.csTop.Name = "CollapsibleSplitter1"
        Me.csTop.TabStop = False
        Me.csTop.UseAnimations = False
        Me.csTop.VisualStyle = Landador.Controlli.VisualStyles.Win9x
        '
        'pnlLegenda
        '
        Me.pnlLegenda.Controls.Add(Me.btnRipristina)
        Me.pnlLegenda.Controls.Add(Me.gbPenne)
        Me.pnlLegenda.Controls.Add(Me.GroupBox1)
        Me.pnlLegenda.Controls.Add(Me.gbMaxMinIst)
        Me.pnlLegenda.Controls.Add(Me.groupSelezGrafico)
        Me.pnlLegenda.Controls.Add(Me.gbOrientamento)
        resources.ApplyResources(Me.pnlLegenda, "pnlLegenda")
        Me.pnlLegenda.Name = "pnlLegenda"
        '
        'btnRipristina
        '
        resources.ApplyResources(Me.btnRipristina, "btnRipristina")
        Me.btnRipristina.Name = "btnRipristina"
        '
        'tcBottom
        '
        Me.tcBottom.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tcBottom.Controls.Add(Me.tpTempo)
        Me.tcBottom.Controls.Add(Me.tpLog)
        resources.ApplyResources(Me.tcBottom, "tcBottom")
        Me.tcBottom.Name = "tcBottom"
        Me.tcBottom.TabsSpacing = 5
        Me.tcBottom.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2007
        Me.tcBottom.VisualStyle = C1.Win.C1Command.VisualStyle.Office2007Blue
        Me.tcBottom.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2007Blue
        '
        'tpTempo
        '
        Me.tpTempo.Controls.Add(Me.ctlTimeSelect)
        Me.tpTempo.Controls.Add(Me.ctlSTIstogramma)
        resources.ApplyResources(Me.tpTempo, "tpTempo")
        Me.tpTempo.Name = "tpTempo"
        '
        'ctlTimeSelect
        '
        resources.ApplyResources(Me.ctlTimeSelect, "ctlTimeSelect")
        Me.ctlTimeSelect.Name = "ctlTimeSelect"
        '
        'ctlSTIstogramma
        '
        Me.ctlSTIstogramma.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ctlSTIstogramma, "ctlSTIstogramma")
        Me.ctlSTIstogramma.Name = "ctlSTIstogramma"
        '
        'tpLog
        '
        Me.tpLog.Controls.Add(Me.lvErrori)
        resources.ApplyResources(Me.tpLog, "tpLog")
        Me.tpLog.Name = "tpLog"
        '
        'csBottom
        '
        Me.csBottom.AnimationDelay = 20
        Me.csBottom.AnimationStep = 20
        Me.csBottom.BackColor = System.Drawing.Color.FromArgb(152, 180, 216)
        Me.csBottom.BorderStyle3D = System.Windows.Forms.Border3DStyle.Flat
        Me.csBottom.ControlToHide = Me.tcBottom
        Me.csBottom.Cursor = System.Windows.Forms.Cursors.HSplit
        resources.ApplyResources(Me.csBottom, "csBottom")
        Me.csBottom.ExpandParentForm = False
        Me.csBottom.Name = "CollapsibleSplitter1"
        Me.csBottom.TabStop = False
        Me.csBottom.UseAnimations = False
        Me.csBottom.VisualStyle = Landador.Controlli.VisualStyles.Win9x
        '
        'TrendControl
        '
        Me.Controls.Add(Me.pnlExt)
        Me.Controls.Add(Me.csBottom)
        Me.Controls.Add(Me.tcBottom)
        Me.Controls.Add(Me.csTop)
        Me.Controls.Add(Me.pnlLegenda)
        Me.Controls.Add(Me.leftSandBarDock)
        Me.Controls.Add(Me.rightSandBarDock)
        Me.Controls.Add(Me.bottomSandBarDock)
        Me.Controls.Add(Me.topSandBarDock)
        resources.ApplyResources(Me, "$this")
        Me.Name = "TrendControl"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbPenne.ResumeLayout(False)
        Me.gbOrientamento.ResumeLayout(False)
        Me.gbOrientamento.PerformLayout()
        Me.groupSelezGrafico.ResumeLayout(False)
        Me.gbMaxMinIst.ResumeLayout(False)
        Me.gbMaxMinIst.PerformLayout()
        Me.pnlExt.ResumeLayout(False)
        Me.pnlExt.PerformLayout()
        Me.pnlInt.ResumeLayout(False)
        CType(Me.Chart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.topSandBarDock.ResumeLayout(False)
        Me.pnlLegenda.ResumeLayout(False)
        CType(Me.tcBottom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcBottom.ResumeLayout(False)
        Me.tpTempo.ResumeLayout(False)
        Me.tpLog.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rbLineaCont As System.Windows.Forms.RadioButton
    Friend WithEvents rbIstogramma As System.Windows.Forms.RadioButton
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents cbAggAuto As System.Windows.Forms.CheckBox
    Friend WithEvents groupSelezGrafico As System.Windows.Forms.GroupBox
    Friend WithEvents gbPenne As System.Windows.Forms.GroupBox
    Friend WithEvents lvErrori As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents leftSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents rightSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents bottomSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents topSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents mnuCMAutoscroll As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuCMCancella As TD.SandBar.MenuButtonItem
    Friend WithEvents mb As TD.SandBar.MenuBar
    Friend WithEvents ctmnuLog As TD.SandBar.ContextMenuBarItem
    Friend WithEvents CtlPenna7 As EVLETIX.ctlPenna
    Friend WithEvents CtlPenna6 As EVLETIX.ctlPenna
    Friend WithEvents CtlPenna5 As EVLETIX.ctlPenna
    Friend WithEvents CtlPenna4 As EVLETIX.ctlPenna
    Friend WithEvents CtlPenna3 As EVLETIX.ctlPenna
    Friend WithEvents CtlPenna2 As EVLETIX.ctlPenna
    Friend WithEvents CtlPenna1 As EVLETIX.ctlPenna
    Friend WithEvents CtlPenna0 As EVLETIX.ctlPenna
    Friend WithEvents ctlSTIstogramma As EVLETIX.ctlSTIstogramma
    Friend WithEvents ctlTimeSelect As EVLETIX.ctlTimeSelect
    Private WithEvents SBM As TD.SandBar.SandBarManager
    Friend WithEvents gbMaxMinIst As System.Windows.Forms.GroupBox
    Friend WithEvents rbMax As System.Windows.Forms.RadioButton
    Friend WithEvents gbOrientamento As System.Windows.Forms.GroupBox
    Friend WithEvents rbOrizzontale As System.Windows.Forms.RadioButton
    Friend WithEvents rbVerticale As System.Windows.Forms.RadioButton
    Friend WithEvents lblNorm As System.Windows.Forms.Label
    Friend WithEvents cmbNormalizzazione As System.Windows.Forms.ComboBox
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents pnlExt As System.Windows.Forms.Panel
    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents pnlInt As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbDigital As System.Windows.Forms.RadioButton
    Friend WithEvents rbAnalog As System.Windows.Forms.RadioButton
    Friend WithEvents Chart As C1.Win.C1Chart.C1Chart
    Friend WithEvents btnOraDx As System.Windows.Forms.Button
    Friend WithEvents btnOraSx As System.Windows.Forms.Button
    Friend WithEvents pnlLegenda As System.Windows.Forms.Panel
    Friend WithEvents csTop As Landador.Controlli.CollapsibleSplitter
    Friend WithEvents tcBottom As C1.Win.C1Command.C1DockingTab
    Friend WithEvents tpTempo As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents tpLog As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents csBottom As Landador.Controlli.CollapsibleSplitter
    Friend WithEvents btnRipristina As System.Windows.Forms.Button
    Friend WithEvents rbMin As System.Windows.Forms.RadioButton
End Class
