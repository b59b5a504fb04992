Namespace ZNET
Partial Class TrendControl
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrendControl))
        Me.gbTipoCanali = New Landador.Controlli.GroupBoxEx()
        Me.rbDigital = New System.Windows.Forms.RadioButton()
        Me.rbAnalog = New System.Windows.Forms.RadioButton()
        Me.gbPenne = New Landador.Controlli.GroupBoxEx()
        Me.cmbCanale = New System.Windows.Forms.ComboBox()
        Me.bsChannels = New System.Windows.Forms.BindingSource(Me.components)
        Me.grdPenne = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.cms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miCancella = New System.Windows.Forms.ToolStripMenuItem()
        Me.bsPenne = New System.Windows.Forms.BindingSource(Me.components)
        Me.pnlIntestazionePenne = New System.Windows.Forms.Panel()
        Me.lblAggiornamento = New System.Windows.Forms.Label()
        Me.lblAggiornamentoLbl = New System.Windows.Forms.Label()
        Me.btnPrintCanali = New System.Windows.Forms.Button()
        Me.lblNumeroCanali = New System.Windows.Forms.Label()
        Me.lblNumeroCanaliLbl = New System.Windows.Forms.Label()
        Me.lblSamplingTime = New System.Windows.Forms.Label()
        Me.lblSamplingTimeLbl = New System.Windows.Forms.Label()
        Me.btnAddAll = New System.Windows.Forms.Button()
        Me.chkVisible = New System.Windows.Forms.CheckBox()
        Me.btnAddPen = New System.Windows.Forms.Button()
        Me.gbOrientamento = New Landador.Controlli.GroupBoxEx()
        Me.rbOrizzontale = New System.Windows.Forms.RadioButton()
        Me.rbVerticale = New System.Windows.Forms.RadioButton()
        Me.gbSelezGrafico = New Landador.Controlli.GroupBoxEx()
        Me.cmbNormalizzazione = New System.Windows.Forms.ComboBox()
        Me.pnlExt = New System.Windows.Forms.Panel()
        Me.btnRipristina = New System.Windows.Forms.Button()
        Me.gbAvantiIndietro = New Landador.Controlli.GroupBoxEx()
        Me.btnIndietroVeloce = New System.Windows.Forms.Button()
        Me.btnAvantiVeloce = New System.Windows.Forms.Button()
        Me.btnAvanti = New System.Windows.Forms.Button()
        Me.btnIndietro = New System.Windows.Forms.Button()
        Me.gbPosizioneCursore = New Landador.Controlli.GroupBoxEx()
        Me.btnOraSx = New System.Windows.Forms.Button()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.btnOraDx = New System.Windows.Forms.Button()
        Me.gbIntervallo = New Landador.Controlli.GroupBoxEx()
        Me.cmbIntervallo = New System.Windows.Forms.ComboBox()
        Me.gbDataFinale = New Landador.Controlli.GroupBoxEx()
        Me.dtpTimeEnd = New System.Windows.Forms.DateTimePicker()
        Me.dtpDateEnd = New System.Windows.Forms.DateTimePicker()
        Me.btnToDataFinale = New System.Windows.Forms.Button()
        Me.gbDataIniziale = New Landador.Controlli.GroupBoxEx()
        Me.dtpTimeStart = New System.Windows.Forms.DateTimePicker()
        Me.dtpDateStart = New System.Windows.Forms.DateTimePicker()
        Me.btnToDataIniziale = New System.Windows.Forms.Button()
        Me.chkShowGraphLabel = New System.Windows.Forms.CheckBox()
        Me.pnlInt = New System.Windows.Forms.Panel()
        Me.Chart = New C1.Win.C1Chart.C1Chart()
        Me.btnPrintValue = New System.Windows.Forms.Button()
        Me.btnPrintGraph = New System.Windows.Forms.Button()
        Me.chkAutoIS1 = New System.Windows.Forms.CheckBox()
        Me.neFS1 = New C1.Win.C1Input.C1NumericEdit()
        Me.neIS1 = New C1.Win.C1Input.C1NumericEdit()
        Me.chkAutoFS1 = New System.Windows.Forms.CheckBox()
        Me.csTop = New Landador.Controlli.CollapsibleSplitter()
        Me.pnlLegenda = New System.Windows.Forms.Panel()
        Me.chkShowVIVF = New System.Windows.Forms.CheckBox()
        Me.btnAggiorna = New System.Windows.Forms.Button()
        Me.gbAssi = New Landador.Controlli.GroupBoxEx()
        Me.lblUdm2 = New System.Windows.Forms.Label()
        Me.cmbUdm2 = New System.Windows.Forms.ComboBox()
        Me.lblUdm1 = New System.Windows.Forms.Label()
        Me.cmbUdm1 = New System.Windows.Forms.ComboBox()
        Me.gbIS2 = New Landador.Controlli.GroupBoxEx()
        Me.neIS2 = New C1.Win.C1Input.C1NumericEdit()
        Me.chkAutoIS2 = New System.Windows.Forms.CheckBox()
        Me.gbFS2 = New Landador.Controlli.GroupBoxEx()
        Me.chkAutoFS2 = New System.Windows.Forms.CheckBox()
        Me.neFS2 = New C1.Win.C1Input.C1NumericEdit()
        Me.gbIS1 = New Landador.Controlli.GroupBoxEx()
        Me.gbFS1 = New Landador.Controlli.GroupBoxEx()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.lblNome = New System.Windows.Forms.Label()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.pnlBottomDx = New System.Windows.Forms.Panel()
        Me.pnlTimeSelect = New System.Windows.Forms.Panel()
        Me.btnEsporta2 = New System.Windows.Forms.Button()
        Me.btnEsporta1 = New System.Windows.Forms.Button()
        Me.ZnetImageList = New Dratefen.Controlli.ZnetImageList()
        Me.gbTipoCanali.SuspendLayout()
        Me.gbPenne.SuspendLayout()
        CType(Me.bsChannels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPenne, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cms.SuspendLayout()
        CType(Me.bsPenne, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIntestazionePenne.SuspendLayout()
        Me.gbOrientamento.SuspendLayout()
        Me.gbSelezGrafico.SuspendLayout()
        Me.pnlExt.SuspendLayout()
        Me.gbAvantiIndietro.SuspendLayout()
        Me.gbPosizioneCursore.SuspendLayout()
        Me.gbIntervallo.SuspendLayout()
        Me.gbDataFinale.SuspendLayout()
        Me.gbDataIniziale.SuspendLayout()
        Me.pnlInt.SuspendLayout()
        CType(Me.Chart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.neFS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.neIS1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLegenda.SuspendLayout()
        Me.gbAssi.SuspendLayout()
        Me.gbIS2.SuspendLayout()
        CType(Me.neIS2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFS2.SuspendLayout()
        CType(Me.neFS2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbIS1.SuspendLayout()
        Me.gbFS1.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.pnlTimeSelect.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbTipoCanali
        '
        Me.gbTipoCanali.Controls.Add(Me.rbDigital)
        Me.gbTipoCanali.Controls.Add(Me.rbAnalog)
        resources.ApplyResources(Me.gbTipoCanali, "gbTipoCanali")
        Me.gbTipoCanali.Name = "gbTipoCanali"
        Me.gbTipoCanali.TabStop = False
        '
        'rbDigital
        '
        resources.ApplyResources(Me.rbDigital, "rbDigital")
        Me.rbDigital.Name = "rbDigital"
        '
        'rbAnalog
        '
        Me.rbAnalog.Checked = True
        resources.ApplyResources(Me.rbAnalog, "rbAnalog")
        Me.rbAnalog.Name = "rbAnalog"
        Me.rbAnalog.TabStop = True
        '
        'gbPenne
        '
        resources.ApplyResources(Me.gbPenne, "gbPenne")
        Me.gbPenne.Controls.Add(Me.cmbCanale)
        Me.gbPenne.Controls.Add(Me.grdPenne)
        Me.gbPenne.Controls.Add(Me.pnlIntestazionePenne)
        Me.gbPenne.Name = "gbPenne"
        Me.gbPenne.TabStop = False
        '
        'cmbCanale
        '
        Me.cmbCanale.DataSource = Me.bsChannels
        Me.cmbCanale.DisplayMember = "Name"
        Me.cmbCanale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCanale.FormattingEnabled = True
        resources.ApplyResources(Me.cmbCanale, "cmbCanale")
        Me.cmbCanale.Name = "cmbCanale"
        Me.cmbCanale.ValueMember = "Name"
        '
        'bsChannels
        '
        Me.bsChannels.DataSource = GetType(Channel)
        '
        'grdPenne
        '
        Me.grdPenne.AllowDelete = True
        resources.ApplyResources(Me.grdPenne, "grdPenne")
        Me.grdPenne.AutoGenerateColumns = False
        Me.grdPenne.ContextMenuStrip = Me.cms
        Me.grdPenne.DataSource = Me.bsPenne
        Me.grdPenne.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.grdPenne.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.Solid
        Me.grdPenne.Name = "grdPenne"
        Me.grdPenne.Rows.Count = 1
        Me.grdPenne.Rows.DefaultSize = TrendControl.MAX_NUMERO_PENNE
        Me.grdPenne.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.RowRange
        Me.grdPenne.StyleInfo = resources.GetString("grdPenne.StyleInfo")
        '
        'cms
        '
        Me.ZnetImageList.SetImageList(Me.cms, CType(resources.GetObject("cms.ImageList"), Boolean))
        Me.cms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miCancella})
        Me.cms.Name = "cms"
        resources.ApplyResources(Me.cms, "cms")
        '
        'miCancella
        '
        resources.ApplyResources(Me.miCancella, "miCancella")
        Me.ZnetImageList.SetImageKeyTSI(Me.miCancella, resources.GetString("miCancella.ImageKeyTSI"))
        Me.miCancella.Name = "miCancella"
        '
        'bsPenne
        '
        Me.bsPenne.DataSource = GetType(Penna)
        '
        'pnlIntestazionePenne
        '
        Me.pnlIntestazionePenne.Controls.Add(Me.lblAggiornamento)
        Me.pnlIntestazionePenne.Controls.Add(Me.lblAggiornamentoLbl)
        Me.pnlIntestazionePenne.Controls.Add(Me.btnPrintCanali)
        Me.pnlIntestazionePenne.Controls.Add(Me.lblNumeroCanali)
        Me.pnlIntestazionePenne.Controls.Add(Me.lblNumeroCanaliLbl)
        Me.pnlIntestazionePenne.Controls.Add(Me.lblSamplingTime)
        Me.pnlIntestazionePenne.Controls.Add(Me.lblSamplingTimeLbl)
        Me.pnlIntestazionePenne.Controls.Add(Me.btnAddAll)
        Me.pnlIntestazionePenne.Controls.Add(Me.chkVisible)
        Me.pnlIntestazionePenne.Controls.Add(Me.btnAddPen)
        resources.ApplyResources(Me.pnlIntestazionePenne, "pnlIntestazionePenne")
        Me.pnlIntestazionePenne.Name = "pnlIntestazionePenne"
        '
        'lblAggiornamento
        '
        Me.lblAggiornamento.BackColor = System.Drawing.SystemColors.Window
        Me.lblAggiornamento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblAggiornamento, "lblAggiornamento")
        Me.lblAggiornamento.Name = "lblAggiornamento"
        '
        'lblAggiornamentoLbl
        '
        resources.ApplyResources(Me.lblAggiornamentoLbl, "lblAggiornamentoLbl")
        Me.lblAggiornamentoLbl.Name = "lblAggiornamentoLbl"
        '
        'btnPrintCanali
        '
        resources.ApplyResources(Me.btnPrintCanali, "btnPrintCanali")
        Me.ZnetImageList.SetImageList(Me.btnPrintCanali, CType(resources.GetObject("btnPrintCanali.ImageList"), Boolean))
        Me.btnPrintCanali.Name = "btnPrintCanali"
        Me.btnPrintCanali.UseVisualStyleBackColor = True
        '
        'lblNumeroCanali
        '
        Me.lblNumeroCanali.BackColor = System.Drawing.SystemColors.Window
        Me.lblNumeroCanali.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblNumeroCanali, "lblNumeroCanali")
        Me.lblNumeroCanali.Name = "lblNumeroCanali"
        '
        'lblNumeroCanaliLbl
        '
        resources.ApplyResources(Me.lblNumeroCanaliLbl, "lblNumeroCanaliLbl")
        Me.lblNumeroCanaliLbl.Name = "lblNumeroCanaliLbl"
        '
        'lblSamplingTime
        '
        resources.ApplyResources(Me.lblSamplingTime, "lblSamplingTime")
        Me.lblSamplingTime.BackColor = System.Drawing.SystemColors.Window
        Me.lblSamplingTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSamplingTime.Name = "lblSamplingTime"
        '
        'lblSamplingTimeLbl
        '
        resources.ApplyResources(Me.lblSamplingTimeLbl, "lblSamplingTimeLbl")
        Me.lblSamplingTimeLbl.Name = "lblSamplingTimeLbl"
        '
        'btnAddAll
        '
        resources.ApplyResources(Me.btnAddAll, "btnAddAll")
        Me.ZnetImageList.SetImageList(Me.btnAddAll, CType(resources.GetObject("btnAddAll.ImageList"), Boolean))
        Me.btnAddAll.Name = "btnAddAll"
        Me.btnAddAll.UseVisualStyleBackColor = True
        '
        'chkVisible
        '
        Me.chkVisible.Checked = True
        Me.chkVisible.CheckState = System.Windows.Forms.CheckState.Indeterminate
        resources.ApplyResources(Me.chkVisible, "chkVisible")
        Me.chkVisible.Name = "chkVisible"
        '
        'btnAddPen
        '
        resources.ApplyResources(Me.btnAddPen, "btnAddPen")
        Me.ZnetImageList.SetImageList(Me.btnAddPen, CType(resources.GetObject("btnAddPen.ImageList"), Boolean))
        Me.btnAddPen.Name = "btnAddPen"
        Me.btnAddPen.UseVisualStyleBackColor = True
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
        Me.rbOrizzontale.Checked = True
        resources.ApplyResources(Me.rbOrizzontale, "rbOrizzontale")
        Me.rbOrizzontale.Name = "rbOrizzontale"
        Me.rbOrizzontale.TabStop = True
        '
        'rbVerticale
        '
        resources.ApplyResources(Me.rbVerticale, "rbVerticale")
        Me.rbVerticale.Name = "rbVerticale"
        '
        'gbSelezGrafico
        '
        Me.gbSelezGrafico.Controls.Add(Me.cmbNormalizzazione)
        resources.ApplyResources(Me.gbSelezGrafico, "gbSelezGrafico")
        Me.gbSelezGrafico.Name = "gbSelezGrafico"
        Me.gbSelezGrafico.TabStop = False
        '
        'cmbNormalizzazione
        '
        resources.ApplyResources(Me.cmbNormalizzazione, "cmbNormalizzazione")
        Me.cmbNormalizzazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNormalizzazione.FormattingEnabled = True
        Me.cmbNormalizzazione.Name = "cmbNormalizzazione"
        '
        'pnlExt
        '
        Me.pnlExt.Controls.Add(Me.btnRipristina)
        Me.pnlExt.Controls.Add(Me.gbAvantiIndietro)
        Me.pnlExt.Controls.Add(Me.gbPosizioneCursore)
        Me.pnlExt.Controls.Add(Me.gbIntervallo)
        Me.pnlExt.Controls.Add(Me.gbDataFinale)
        Me.pnlExt.Controls.Add(Me.gbDataIniziale)
        Me.pnlExt.Controls.Add(Me.chkShowGraphLabel)
        Me.pnlExt.Controls.Add(Me.pnlInt)
        resources.ApplyResources(Me.pnlExt, "pnlExt")
        Me.pnlExt.Name = "pnlExt"
        '
        'btnRipristina
        '
        resources.ApplyResources(Me.btnRipristina, "btnRipristina")
        Me.btnRipristina.Name = "btnRipristina"
        Me.btnRipristina.UseVisualStyleBackColor = True
        '
        'gbAvantiIndietro
        '
        Me.gbAvantiIndietro.Controls.Add(Me.btnIndietroVeloce)
        Me.gbAvantiIndietro.Controls.Add(Me.btnAvantiVeloce)
        Me.gbAvantiIndietro.Controls.Add(Me.btnAvanti)
        Me.gbAvantiIndietro.Controls.Add(Me.btnIndietro)
        resources.ApplyResources(Me.gbAvantiIndietro, "gbAvantiIndietro")
        Me.gbAvantiIndietro.Name = "gbAvantiIndietro"
        Me.gbAvantiIndietro.TabStop = False
        '
        'btnIndietroVeloce
        '
        resources.ApplyResources(Me.btnIndietroVeloce, "btnIndietroVeloce")
        Me.btnIndietroVeloce.Name = "btnIndietroVeloce"
        Me.btnIndietroVeloce.UseVisualStyleBackColor = True
        '
        'btnAvantiVeloce
        '
        resources.ApplyResources(Me.btnAvantiVeloce, "btnAvantiVeloce")
        Me.btnAvantiVeloce.Name = "btnAvantiVeloce"
        Me.btnAvantiVeloce.UseVisualStyleBackColor = True
        '
        'btnAvanti
        '
        resources.ApplyResources(Me.btnAvanti, "btnAvanti")
        Me.btnAvanti.Name = "btnAvanti"
        Me.btnAvanti.UseVisualStyleBackColor = True
        '
        'btnIndietro
        '
        resources.ApplyResources(Me.btnIndietro, "btnIndietro")
        Me.btnIndietro.Name = "btnIndietro"
        Me.btnIndietro.UseVisualStyleBackColor = True
        '
        'gbPosizioneCursore
        '
        Me.gbPosizioneCursore.Controls.Add(Me.btnOraSx)
        Me.gbPosizioneCursore.Controls.Add(Me.lblTime)
        Me.gbPosizioneCursore.Controls.Add(Me.btnOraDx)
        resources.ApplyResources(Me.gbPosizioneCursore, "gbPosizioneCursore")
        Me.gbPosizioneCursore.Name = "gbPosizioneCursore"
        Me.gbPosizioneCursore.TabStop = False
        '
        'btnOraSx
        '
        resources.ApplyResources(Me.btnOraSx, "btnOraSx")
        Me.btnOraSx.Name = "btnOraSx"
        Me.btnOraSx.UseVisualStyleBackColor = True
        '
        'lblTime
        '
        Me.lblTime.BackColor = System.Drawing.Color.White
        Me.lblTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTime, "lblTime")
        Me.lblTime.Name = "lblTime"
        '
        'btnOraDx
        '
        resources.ApplyResources(Me.btnOraDx, "btnOraDx")
        Me.btnOraDx.Name = "btnOraDx"
        Me.btnOraDx.UseVisualStyleBackColor = True
        '
        'gbIntervallo
        '
        Me.gbIntervallo.Controls.Add(Me.cmbIntervallo)
        resources.ApplyResources(Me.gbIntervallo, "gbIntervallo")
        Me.gbIntervallo.Name = "gbIntervallo"
        Me.gbIntervallo.TabStop = False
        '
        'cmbIntervallo
        '
        Me.cmbIntervallo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbIntervallo, "cmbIntervallo")
        Me.cmbIntervallo.Name = "cmbIntervallo"
        '
        'gbDataFinale
        '
        Me.gbDataFinale.Controls.Add(Me.dtpTimeEnd)
        Me.gbDataFinale.Controls.Add(Me.dtpDateEnd)
        Me.gbDataFinale.Controls.Add(Me.btnToDataFinale)
        resources.ApplyResources(Me.gbDataFinale, "gbDataFinale")
        Me.gbDataFinale.Name = "gbDataFinale"
        Me.gbDataFinale.TabStop = False
        '
        'dtpTimeEnd
        '
        resources.ApplyResources(Me.dtpTimeEnd, "dtpTimeEnd")
        Me.dtpTimeEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeEnd.Name = "dtpTimeEnd"
        Me.dtpTimeEnd.ShowUpDown = True
        Me.dtpTimeEnd.Value = New Date(2006, 4, 10, 0, 0, 0, 0)
        '
        'dtpDateEnd
        '
        resources.ApplyResources(Me.dtpDateEnd, "dtpDateEnd")
        Me.dtpDateEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDateEnd.Name = "dtpDateEnd"
        Me.dtpDateEnd.Value = New Date(9998, 12, 31, 0, 0, 0, 0)
        '
        'btnToDataFinale
        '
        resources.ApplyResources(Me.btnToDataFinale, "btnToDataFinale")
        Me.btnToDataFinale.Name = "btnToDataFinale"
        Me.btnToDataFinale.UseVisualStyleBackColor = True
        '
        'gbDataIniziale
        '
        Me.gbDataIniziale.Controls.Add(Me.dtpTimeStart)
        Me.gbDataIniziale.Controls.Add(Me.dtpDateStart)
        Me.gbDataIniziale.Controls.Add(Me.btnToDataIniziale)
        resources.ApplyResources(Me.gbDataIniziale, "gbDataIniziale")
        Me.gbDataIniziale.Name = "gbDataIniziale"
        Me.gbDataIniziale.TabStop = False
        '
        'dtpTimeStart
        '
        resources.ApplyResources(Me.dtpTimeStart, "dtpTimeStart")
        Me.dtpTimeStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeStart.Name = "dtpTimeStart"
        Me.dtpTimeStart.ShowUpDown = True
        Me.dtpTimeStart.Value = New Date(2006, 4, 10, 0, 0, 0, 0)
        '
        'dtpDateStart
        '
        resources.ApplyResources(Me.dtpDateStart, "dtpDateStart")
        Me.dtpDateStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDateStart.Name = "dtpDateStart"
        Me.dtpDateStart.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'btnToDataIniziale
        '
        resources.ApplyResources(Me.btnToDataIniziale, "btnToDataIniziale")
        Me.btnToDataIniziale.Name = "btnToDataIniziale"
        Me.btnToDataIniziale.UseVisualStyleBackColor = True
        '
        'chkShowGraphLabel
        '
        resources.ApplyResources(Me.chkShowGraphLabel, "chkShowGraphLabel")
        Me.chkShowGraphLabel.Checked = True
        Me.chkShowGraphLabel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowGraphLabel.Name = "chkShowGraphLabel"
        Me.chkShowGraphLabel.UseVisualStyleBackColor = True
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
        Me.Chart.UseDoubleBuffer = True
        '
        'btnPrintValue
        '
        resources.ApplyResources(Me.btnPrintValue, "btnPrintValue")
        Me.ZnetImageList.SetImageList(Me.btnPrintValue, CType(resources.GetObject("btnPrintValue.ImageList"), Boolean))
        Me.btnPrintValue.Name = "btnPrintValue"
        Me.btnPrintValue.UseVisualStyleBackColor = True
        '
        'btnPrintGraph
        '
        resources.ApplyResources(Me.btnPrintGraph, "btnPrintGraph")
        Me.ZnetImageList.SetImageList(Me.btnPrintGraph, CType(resources.GetObject("btnPrintGraph.ImageList"), Boolean))
        Me.btnPrintGraph.Name = "btnPrintGraph"
        Me.btnPrintGraph.UseVisualStyleBackColor = True
        '
        'chkAutoIS1
        '
        resources.ApplyResources(Me.chkAutoIS1, "chkAutoIS1")
        Me.chkAutoIS1.Checked = True
        Me.chkAutoIS1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoIS1.Name = "chkAutoIS1"
        Me.chkAutoIS1.UseVisualStyleBackColor = False
        '
        'neFS1
        '
        resources.ApplyResources(Me.neFS1, "neFS1")
        '
        'neFS1.Calculator
        '
        Me.neFS1.Calculator.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.neFS1.Calculator.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.neFS1.Calculator.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.neFS1.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.neFS1.Name = "neFS1"
        Me.neFS1.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.neFS1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'neIS1
        '
        resources.ApplyResources(Me.neIS1, "neIS1")
        '
        'neIS1.Calculator
        '
        Me.neIS1.Calculator.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.neIS1.Calculator.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.neIS1.Calculator.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.neIS1.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.neIS1.Name = "neIS1"
        Me.neIS1.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.neIS1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'chkAutoFS1
        '
        resources.ApplyResources(Me.chkAutoFS1, "chkAutoFS1")
        Me.chkAutoFS1.Checked = True
        Me.chkAutoFS1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoFS1.Name = "chkAutoFS1"
        Me.chkAutoFS1.UseVisualStyleBackColor = False
        '
        'csTop
        '
        Me.csTop.AnimationDelay = TrendControl.MAX_NUMERO_PENNE
        Me.csTop.AnimationStep = TrendControl.MAX_NUMERO_PENNE
        Me.csTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.csTop.BorderStyle3D = System.Windows.Forms.Border3DStyle.Flat
        Me.csTop.ControlToHide = Me.pnlLegenda
        Me.csTop.Cursor = System.Windows.Forms.Cursors.HSplit
        resources.ApplyResources(Me.csTop, "csTop")
        Me.csTop.ExpandParentForm = False
        Me.csTop.Name = "CollapsibleSplitter1"
        Me.csTop.TabStop = False
        Me.csTop.UseAnimations = False
        Me.csTop.VisualStyle = Landador.Controlli.VisualStyles.Office2007
        '
        'pnlLegenda
        '
        resources.ApplyResources(Me.pnlLegenda, "pnlLegenda")
        Me.pnlLegenda.Controls.Add(Me.chkShowVIVF)
        Me.pnlLegenda.Controls.Add(Me.btnAggiorna)
        Me.pnlLegenda.Controls.Add(Me.gbAssi)
        Me.pnlLegenda.Controls.Add(Me.txtNome)
        Me.pnlLegenda.Controls.Add(Me.lblNome)
        Me.pnlLegenda.Controls.Add(Me.gbPenne)
        Me.pnlLegenda.Controls.Add(Me.gbTipoCanali)
        Me.pnlLegenda.Controls.Add(Me.gbSelezGrafico)
        Me.pnlLegenda.Controls.Add(Me.gbOrientamento)
        Me.pnlLegenda.Name = "pnlLegenda"
        '
        'chkShowVIVF
        '
        Me.chkShowVIVF.Checked = True
        Me.chkShowVIVF.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.chkShowVIVF, "chkShowVIVF")
        Me.chkShowVIVF.Name = "chkShowVIVF"
        Me.chkShowVIVF.UseVisualStyleBackColor = True
        '
        'btnAggiorna
        '
        resources.ApplyResources(Me.btnAggiorna, "btnAggiorna")
        Me.btnAggiorna.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.UseVisualStyleBackColor = True
        '
        'gbAssi
        '
        resources.ApplyResources(Me.gbAssi, "gbAssi")
        Me.gbAssi.Controls.Add(Me.lblUdm2)
        Me.gbAssi.Controls.Add(Me.cmbUdm2)
        Me.gbAssi.Controls.Add(Me.lblUdm1)
        Me.gbAssi.Controls.Add(Me.cmbUdm1)
        Me.gbAssi.Controls.Add(Me.gbIS2)
        Me.gbAssi.Controls.Add(Me.gbFS2)
        Me.gbAssi.Controls.Add(Me.gbIS1)
        Me.gbAssi.Controls.Add(Me.gbFS1)
        Me.gbAssi.Name = "gbAssi"
        Me.gbAssi.TabStop = False
        '
        'lblUdm2
        '
        resources.ApplyResources(Me.lblUdm2, "lblUdm2")
        Me.lblUdm2.Name = "lblUdm2"
        '
        'cmbUdm2
        '
        resources.ApplyResources(Me.cmbUdm2, "cmbUdm2")
        Me.cmbUdm2.FormattingEnabled = True
        Me.cmbUdm2.Name = "cmbUdm2"
        '
        'lblUdm1
        '
        resources.ApplyResources(Me.lblUdm1, "lblUdm1")
        Me.lblUdm1.Name = "lblUdm1"
        '
        'cmbUdm1
        '
        resources.ApplyResources(Me.cmbUdm1, "cmbUdm1")
        Me.cmbUdm1.FormattingEnabled = True
        Me.cmbUdm1.Name = "cmbUdm1"
        '
        'gbIS2
        '
        resources.ApplyResources(Me.gbIS2, "gbIS2")
        Me.gbIS2.Controls.Add(Me.neIS2)
        Me.gbIS2.Controls.Add(Me.chkAutoIS2)
        Me.gbIS2.Name = "gbIS2"
        Me.gbIS2.TabStop = False
        '
        'neIS2
        '
        resources.ApplyResources(Me.neIS2, "neIS2")
        '
        'neIS2.Calculator
        '
        Me.neIS2.Calculator.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.neIS2.Calculator.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.neIS2.Calculator.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.neIS2.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.neIS2.Name = "neIS2"
        Me.neIS2.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.neIS2.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'chkAutoIS2
        '
        resources.ApplyResources(Me.chkAutoIS2, "chkAutoIS2")
        Me.chkAutoIS2.Checked = True
        Me.chkAutoIS2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoIS2.Name = "chkAutoIS2"
        Me.chkAutoIS2.UseVisualStyleBackColor = False
        '
        'gbFS2
        '
        resources.ApplyResources(Me.gbFS2, "gbFS2")
        Me.gbFS2.Controls.Add(Me.chkAutoFS2)
        Me.gbFS2.Controls.Add(Me.neFS2)
        Me.gbFS2.Name = "gbFS2"
        Me.gbFS2.TabStop = False
        '
        'chkAutoFS2
        '
        resources.ApplyResources(Me.chkAutoFS2, "chkAutoFS2")
        Me.chkAutoFS2.Checked = True
        Me.chkAutoFS2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoFS2.Name = "chkAutoFS2"
        Me.chkAutoFS2.UseVisualStyleBackColor = False
        '
        'neFS2
        '
        resources.ApplyResources(Me.neFS2, "neFS2")
        '
        'neFS2.Calculator
        '
        Me.neFS2.Calculator.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.neFS2.Calculator.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.neFS2.Calculator.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.neFS2.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.neFS2.Name = "neFS2"
        Me.neFS2.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.neFS2.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'gbIS1
        '
        Me.gbIS1.Controls.Add(Me.neIS1)
        Me.gbIS1.Controls.Add(Me.chkAutoIS1)
        resources.ApplyResources(Me.gbIS1, "gbIS1")
        Me.gbIS1.Name = "gbIS1"
        Me.gbIS1.TabStop = False
        '
        'gbFS1
        '
        Me.gbFS1.Controls.Add(Me.chkAutoFS1)
        Me.gbFS1.Controls.Add(Me.neFS1)
        resources.ApplyResources(Me.gbFS1, "gbFS1")
        Me.gbFS1.Name = "gbFS1"
        Me.gbFS1.TabStop = False
        '
        'txtNome
        '
        resources.ApplyResources(Me.txtNome, "txtNome")
        Me.txtNome.Name = "txtNome"
        '
        'lblNome
        '
        resources.ApplyResources(Me.lblNome, "lblNome")
        Me.lblNome.Name = "lblNome"
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.pnlBottomDx)
        Me.pnlBottom.Controls.Add(Me.pnlTimeSelect)
        resources.ApplyResources(Me.pnlBottom, "pnlBottom")
        Me.pnlBottom.Name = "pnlBottom"
        '
        'pnlBottomDx
        '
        resources.ApplyResources(Me.pnlBottomDx, "pnlBottomDx")
        Me.pnlBottomDx.Name = "pnlBottomDx"
        '
        'pnlTimeSelect
        '
        Me.pnlTimeSelect.Controls.Add(Me.btnEsporta2)
        Me.pnlTimeSelect.Controls.Add(Me.btnEsporta1)
        Me.pnlTimeSelect.Controls.Add(Me.btnPrintValue)
        Me.pnlTimeSelect.Controls.Add(Me.btnPrintGraph)
        resources.ApplyResources(Me.pnlTimeSelect, "pnlTimeSelect")
        Me.pnlTimeSelect.Name = "pnlTimeSelect"
        '
        'btnEsporta2
        '
        resources.ApplyResources(Me.btnEsporta2, "btnEsporta2")
        Me.btnEsporta2.Name = "btnEsporta2"
        Me.btnEsporta2.UseVisualStyleBackColor = True
        '
        'btnEsporta1
        '
        resources.ApplyResources(Me.btnEsporta1, "btnEsporta1")
        Me.btnEsporta1.Name = "btnEsporta1"
        Me.btnEsporta1.UseVisualStyleBackColor = True
        '
        'TrendControl
        '
        Me.Controls.Add(Me.pnlExt)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.csTop)
        Me.Controls.Add(Me.pnlLegenda)
        resources.ApplyResources(Me, "$this")
        Me.Name = "TrendControl"
        Me.gbTipoCanali.ResumeLayout(False)
        Me.gbPenne.ResumeLayout(False)
        CType(Me.bsChannels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdPenne, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cms.ResumeLayout(False)
        CType(Me.bsPenne, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIntestazionePenne.ResumeLayout(False)
        Me.gbOrientamento.ResumeLayout(False)
        Me.gbSelezGrafico.ResumeLayout(False)
        Me.pnlExt.ResumeLayout(False)
        Me.pnlExt.PerformLayout()
        Me.gbAvantiIndietro.ResumeLayout(False)
        Me.gbPosizioneCursore.ResumeLayout(False)
        Me.gbIntervallo.ResumeLayout(False)
        Me.gbDataFinale.ResumeLayout(False)
        Me.gbDataIniziale.ResumeLayout(False)
        Me.pnlInt.ResumeLayout(False)
        CType(Me.Chart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.neFS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.neIS1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLegenda.ResumeLayout(False)
        Me.pnlLegenda.PerformLayout()
        Me.gbAssi.ResumeLayout(False)
        Me.gbIS2.ResumeLayout(False)
        CType(Me.neIS2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFS2.ResumeLayout(False)
        CType(Me.neFS2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbIS1.ResumeLayout(False)
        Me.gbFS1.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlTimeSelect.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
