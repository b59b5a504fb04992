Imports C1.Win.C1Chart.Extended
Imports Landador.Extensions

Namespace EVLETIX
Partial Public Class TrendControl
    Inherits System.Windows.Forms.UserControl

#Region "Controlli"
    Friend WithEvents neFS2 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents gbIS1 As Landador.Controlli.GroupBoxEx
    Friend WithEvents gbFS1 As Landador.Controlli.GroupBoxEx
    Friend WithEvents lblUdm2 As System.Windows.Forms.Label
    Friend WithEvents cmbUdm2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUdm1 As System.Windows.Forms.Label
    Friend WithEvents cmbUdm1 As System.Windows.Forms.ComboBox
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents gbPosizioneCursore As Landador.Controlli.GroupBoxEx
    Friend WithEvents chkShowVIVF As System.Windows.Forms.CheckBox
    Friend WithEvents lblAggiornamento As System.Windows.Forms.Label
    Friend WithEvents lblAggiornamentoLbl As System.Windows.Forms.Label
#End Region

#Region "Const e Campi privati"
    Private mPenne As New List(Of Penna)
    Private mMinDate As DateTime      'Dtpb + t uguale 
    Private mMaxDate As DateTime
    Private mDataStart As DateTime    ' datastart è il dtp b più il tempo  
    Private mDataEnd As DateTime      ' lo mette mnaddgraph, partendo da datastart. E la dtp2 diventa uguale sempre in dtpb come start + intervallo
    Private mNome As String
    Private mShowMinMax As Boolean
    Private mstep As Integer
    Private mSampling As Integer
    Private mAsseY1 As C1.Win.C1Chart.ChartAxis
    Private mAsseY2 As C1.Win.C1Chart.ChartAxis
    Private mAsseX As C1.Win.C1Chart.ChartAxis
    Private WithEvents mValueLabel As C1.Win.C1Chart.MovableAxisMarker
    Private mAllChannels As New List(Of Channel)
    Private mChannels As New List(Of Channel)
    Private mDragging As Boolean = False
    Private mOnlyDigital As Boolean = True
    Private mOnlyAnalog As Boolean = True
    Private mSetting As TrendSettings

    ''' <summary>
    ''' Il nomi delle tabelle che visualizza il trend in formato "T_<Canale>"
    ''' </summary>
    Private mDataTableNames As New List(Of String)
    Private mDstt As String = String.Empty
    Private mUpdateCtl As Boolean = False

    ''' <summary>
    ''' Generatore di numeri random
    ''' </summary>
    Private mRnd As New Random()
    Private mFileInAggiornamento As Boolean = False

    ''' <summary>
    ''' Serie principale
    ''' </summary>
    Private mSeriesList1 As C1.Win.C1Chart.SeriesList
    Private mSeriesList2 As C1.Win.C1Chart.SeriesList

    Private mAggiornaGraficoGlobale As Boolean = False    'nuova di zecca
    Private mNoEventi As Boolean = False

#Region "variabili per il tooltip"
    Private dataSeriesTooltipText As String
#End Region
#End Region

#Region "Flag Stopping"
    Private mStopping As Boolean
#End Region

#Region "Disposable object"
    Private components As System.ComponentModel.IContainer
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
#End Region

#Region "Proprietà Pubbliche"
    <ComponentModel.Browsable(False), ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property MinDate() As DateTime
        Get
            Return mMinDate
        End Get
    End Property

    <ComponentModel.Browsable(False), ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property MaxDate() As DateTime
        Get
            Return mMaxDate
        End Get
    End Property

    <ComponentModel.Browsable(False), ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property DateStart() As DateTime
        Get
            Return mDataStart
        End Get
    End Property

    <ComponentModel.Browsable(False), ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property DateEnd() As DateTime
        Get
            Return mDataEnd
        End Get
    End Property

    <ComponentModel.Browsable(False), ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Sampling() As Integer
        Get
            Return mSampling
        End Get
    End Property

    Public Property ShowMinMax() As Boolean
        Get
            Return mShowMinMax
        End Get
        Set(ByVal value As Boolean)
            mShowMinMax = value
        End Set
    End Property

    <ComponentModel.Browsable(False), ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Logger() As Landador.McLog.Log
        Get
            Return modMain.Logger
        End Get
    End Property

    Public Overrides Property BackColor() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal value As Color)
            MyBase.BackColor = value
            pnlLegenda.BackColor = value
            ' Group box borders are drawn 5% darker than the back colour, so they stay visible on
            ' any background.
            Dim c As Color = ControlPaint.Dark(BackColor, 0.05F)
            gbPenne.BorderColor = c
            gbOrientamento.BorderColor = c
            gbSelezGrafico.BorderColor = c
            gbTipoCanali.BorderColor = c
            gbAvantiIndietro.BorderColor = c
            gbDataFinale.BorderColor = c
            gbDataIniziale.BorderColor = c
            gbIntervallo.BorderColor = c
        End Set
    End Property

    Public Property ChartBackColor() As Color
        Get
            Return Chart.ChartArea.Style.BackColor
        End Get
        Set(ByVal value As Color)
            Chart.ChartArea.Style.BackColor = value
        End Set
    End Property

    Public Property ChartForeColor() As Color
        Get
            Return Chart.ChartArea.AxisX.ForeColor
        End Get
        Set(ByVal value As Color)
            With Chart.ChartArea
                .AxisX.ForeColor = value
                .AxisY.ForeColor = value
                ' Only the first X value label, if there is one, is recoloured.
                If (.AxisX.ValueLabels.Count > 0) Then .AxisX.ValueLabels(0).Color = value
            End With
        End Set
    End Property
#End Region

#Region "Proprietà serializzabili"

    <System.ComponentModel.Browsable(False), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property Setting() As TrendSettings
        Get
            Dim s As New TrendSettings
            With s
                .Name = txtNome.Text
                .OrientamentoOrizzontale = rbOrizzontale.Checked
                .Normalizzazione = cmbNormalizzazione.SelectedIndex
                .ValoriAnalogici = rbAnalog.Checked
                .ShowGraphLabel = chkShowGraphLabel.Checked
                .ShowVIVF = chkShowVIVF.Checked
                .AutoFS1 = chkAutoFS1.Checked
                .AutoIS1 = chkAutoIS1.Checked
                .AutoFS2 = chkAutoFS2.Checked
                .AutoIS2 = chkAutoIS2.Checked
                ' A manual scale value is stored only when its automatic flag is off. Otherwise
                ' that field keeps the TrendSettings default.
                If Not .AutoFS1 Then .ValueFS1 = neFS1.Value
                If Not .AutoIS1 Then .ValueIS1 = neIS1.Value
                If Not .AutoFS2 Then .ValueFS2 = neFS2.Value
                If Not .AutoIS2 Then .ValueIS2 = neIS2.Value
                .UdM1 = cmbUdm1.Text
                .UdM2 = cmbUdm2.Text
                .Pens.Clear()
                Dim i As Integer
                For i = 0 To mPenne.Count - 1
                    .Pens.Add(mPenne(i).Setting)
                Next
            End With
            Return s
        End Get
        Set(ByVal value As TrendSettings)
            ' A Nothing value is ignored, and the controls keep their current state.
            If (value Is Nothing) Then Return
            mSetting = value
            ' mUpdateCtl stays True while the controls are being filled. It is cleared only before
            ' the single redraw at the end.
            mUpdateCtl = True
            Dim i As Integer
            With value
                txtNome.Text = .Name
                rbOrizzontale.Checked = .OrientamentoOrizzontale
                ' The data window is taken from the date pickers, not from the saved settings.
                mDataStart = dtpDateStart.Value      'valore uguale alla datatime picker.
                mDataEnd = dtpDateEnd.Value
                cmbNormalizzazione.SelectedIndex = .Normalizzazione
                rbAnalog.Checked = .ValoriAnalogici
                chkShowGraphLabel.Checked = .ShowGraphLabel
                chkShowVIVF.Checked = .ShowVIVF
                ' The pen list is grown or shrunk from the end until it matches the saved pen
                ' count. Then each pen below can take the setting at its own index.
                For i = mPenne.Count To .Pens.Count - 1
                    aggiungiPenna()
                Next
                For i = .Pens.Count To mPenne.Count - 1
                    mPenne.RemoveAt(mPenne.Count - 1)
                Next
                chkAutoFS1.Checked = .AutoFS1
                chkAutoIS1.Checked = .AutoIS1
                chkAutoFS2.Checked = .AutoFS2
                chkAutoIS2.Checked = .AutoIS2
                If Not .AutoFS1 Then neFS1.Value = .ValueFS1
                If Not .AutoIS1 Then neIS1.Value = .ValueIS1
                If Not .AutoFS2 Then neFS2.Value = .ValueFS2
                If Not .AutoIS2 Then neIS2.Value = .ValueIS2
                cmbUdm1.Text = .UdM1
                cmbUdm2.Text = .UdM2
                For i = 0 To mPenne.Count - 1
                    mPenne(i).Setting = .Pens(i)
                    mPenne(i).Serie.Label = mPenne(i).Canale
                    mPenne(i).Serie.TooltipText = dataSeriesTooltipText   'indicare il tooltip
                Next
            End With
            mUpdateCtl = False
            aggiornaGraficoGlobale(False)
        End Set
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property FileInAggiornamento() As Boolean
        Get
            Return mFileInAggiornamento
        End Get
        Private Set(ByVal value As Boolean)
            mFileInAggiornamento = value
            ' The second export button is enabled only while the file is still being written.
            btnEsporta2.Enabled = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property File() As String
        Get
            Return mFile
        End Get
        Set(ByVal value As String)
            ' Nothing is loaded unless the path is non-empty and the file exists. Even then, the
            ' code after this block still runs: it resets the window to the current limits and
            ' redraws.
            Dim dMin, dMax As DateTime
            If value.IsNotEmptyOrWhiteSpace() AndAlso System.IO.File.Exists(value) Then
                mFile = value
                btnRipristina.Enabled = False
                ' When switching files, the old connection is closed and every pen is unchecked
                ' and detached from its channel. The old file's channels then cannot reach the new
                ' one.
                If mConn IsNot Nothing Then
                    mConn.Close()
                    mDati = New DataTable()
                    mConn = Nothing
                    For Each p As Penna In mPenne
                        p.Checked = False
                        p.SetCanale(Nothing)
                    Next
                End If
                init()
                ' If the open fails, the connection and path are cleared and both export buttons
                ' are disabled. The early return skips the redraw below, so the chart keeps
                ' whatever it showed before.
                If Not openDB() Then
                    If mConn IsNot Nothing Then
                        mConn.Close()
                        mConn = Nothing
                    End If
                    btnRipristina.Enabled = False
                    btnEsporta1.Enabled = False
                    btnEsporta2.Enabled = False
                    mFile = String.Empty
                    Return
                End If
                getChannels(rbAnalog.Checked)
                ' This needs getChannels to have filled mDataTableNames. The first table gives the
                ' time range for the whole file.
                dMin = GetFirstDate(mConn, mDataTableNames(0))
                FileInAggiornamento = False
                ' Date.MinValue means the table has no first date. A five-second window starting
                ' now is used instead, so the axis never gets an empty range.
                If dMin = Date.MinValue Then
                    dMin = Date.Now
                    dMax = Date.Now.AddSeconds(5)
                Else
                    dMax = GetLastDate(mConn, mDataTableNames(0))
                    ' The file counts as still being written if its last sample is newer than two
                    ' sampling periods ago. For example, with mSampling = 5, any sample later than
                    ' ten seconds before now sets the flag.
                    If dMax > Now.AddSeconds(-2 * mSampling) Then FileInAggiornamento = True
                End If
                mMinDate = dMin
                mMaxDate = dMax
                mDataStart = dMin
                mDataEnd = dMax
                ' At least one pen always exists once a file is loaded.
                If mPenne.Count = 0 Then aggiungiPenna()
                setMinMaxDate(mMinDate, mMaxDate)
                ' Saved channel names are matched by pen index. Only pens that have an entry in
                ' mSetting.Pens are assigned.
                If mSetting IsNot Nothing Then
                    Dim i As Integer
                    For i = 0 To Math.Min(mPenne.Count, mSetting.Pens.Count) - 1
                        mPenne(i).SetCanale(getChannelFromName(mSetting.Pens(i).CanaleSelezionato))
                    Next
                End If
                btnRipristina.Enabled = True
            End If
            setChkVisible()
            btnEsporta1.Enabled = btnRipristina.Enabled
            ' Whatever happened above, the view window is reset to the full file range before
            ' redrawing.
            mDataStart = mMinDate
            mDataEnd = mMaxDate
            aggiornaGraficoGlobale(False)
        End Set
    End Property

#End Region
    Dim mConn As Data.SQLite.SQLiteConnection

#Region "Costruttore"
    Public Sub New()
        InitializeComponent()
        If Not Me.DesignMode Then
            With Chart
                .Dock = DockStyle.Fill
                pnlExt.Dock = DockStyle.Fill
                mAsseY1 = .ChartArea.AxisY
                mAsseY2 = .ChartArea.AxisY2
                mAsseX = .ChartArea.AxisX
                ' Both chart groups are XY plots sharing the time axis. Group 1 carries the pens
                ' on the second Y axis.
                .ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.XYPlot 'all'inizio imposta il tipo XYplot, che è quello giusto
                .ChartGroups(1).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.XYPlot
                mSeriesList1 = .ChartGroups(0).ChartData.SeriesList
                ' The designer's sample series are removed, so that only pen series appear.
                mSeriesList1.Clear()
                mSeriesList2 = .ChartGroups(1).ChartData.SeriesList
                mSeriesList2.Clear()
            End With
            SetDataSourceCombo(cmbIntervallo, Config.Tabelle.Intervalli)
            AddHandler cmbIntervallo.SelectedValueChanged, AddressOf Me.cmbIntervallo_SelectedValueChanged
            'Imposto il valore della data di inizio
            SetDateTimePikerValue(dtpDateStart, DateAndTime.Now)
            SetDateTimePikerValue(dtpTimeStart, dtpDateStart.Value)
            SetDateTimePikerValue(dtpTimeEnd, dtpDateEnd.Value)
        End If
    End Sub
#End Region

#Region "Sub e Function Pubbliche"

#Region "AggiornaDati"
    Public Sub AggiornaDati(Optional ByVal isUpdateDataFinale As Boolean = False)
        ' This uses the first table, so a file must already be loaded for mDataTableNames to hold
        ' an entry.
        Dim dMax As DateTime = GetLastDate(mConn, mDataTableNames(0))
        ' Date.MaxValue is treated as having no last date and is replaced by five seconds from
        ' now.
        If dMax = Date.MaxValue Then dMax = Date.Now.AddSeconds(5)
        ' The file counts as being updated whenever its last date differs from the maximum seen on
        ' the previous call.
        FileInAggiornamento = (mMaxDate <> dMax)
        If FileInAggiornamento Then
            ' The end picker follows the new maximum only if it was sitting on the old one, or if
            ' the caller asks for it.
            Dim upd As Boolean = dtpDateEnd.Value = mMaxDate OrElse isUpdateDataFinale
            mMaxDate = dMax
            setMaxDate(mMinDate, mMaxDate, upd)
        End If
    End Sub
#End Region

#Region "GetChartImage"
    Public Function GetChartImage(ByVal listaPenne As List(Of String), ByVal listaColorePenne As List(Of Color), ByVal dataIniziale As DateTime, ByVal dataFinale As DateTime) As Image
        Dim i As Integer
        ' Pens are added only until there are listaPenne.Count of them. Any pens beyond that are
        ' unchecked, and the first listaPenne.Count pens are assigned below.
        mNumeroPenne = listaPenne.Count
        For i = mPenne.Count To mNumeroPenne - 1
            aggiungiPenna()
        Next
        For i = mNumeroPenne To mPenne.Count - 1
            mPenne(i).Checked = False
        Next
        For i = 0 To listaPenne.Count - 1
            mPenne(i).SetCanale(getChannelFromName(listaPenne(i)))
            ' Pens without a matching colour, or with no colour list at all, are drawn in black.
            If (Not listaColorePenne Is Nothing AndAlso i < listaColorePenne.Count) Then _
                mPenne(i).Colore = listaColorePenne(i) Else _
                mPenne(i).Colore = Color.Black
            mPenne(i).Checked = True
            ' This stops once the last existing pen has been assigned.
            If i = mPenne.Count - 1 Then
                Exit For
            End If
        Next
        mDataStart = dataIniziale
        mDataEnd = dataFinale
        Dim sz As Size = New Size(1400, 700)
        With Chart
            .Legend.Visible = True
            .Legend.Compass = C1.Win.C1Chart.CompassEnum.South
            .BackColor = Color.White
            .Style.Border.BorderStyle = C1.Win.C1Chart.BorderStyleEnum.Solid
            ' The chart is redrawn with the new window before the image is taken. The export is
            ' always a 1400 x 700 PNG.
            aggiornaGraficoGlobale(False)
            Dim img As Image = .GetImage(System.Drawing.Imaging.ImageFormat.Png, sz)
            Return img
        End With
    End Function
#End Region

#Region "PenneSelezionate - PenneSelezionateObj"
    <ComponentModel.Browsable(False), ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property PenneSelezionate() As List(Of String)
        Get
            ' The list follows the order of mPenne and keeps only checked pens.
            Dim lst As New List(Of String)
            Dim p As Penna
            For Each p In mPenne
                If p.Checked Then lst.Add(p.Canale)
            Next
            Return lst
        End Get
    End Property
    <ComponentModel.Browsable(False), ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property PenneSelezionateObj() As List(Of Penna)
        Get
            Dim lst As New List(Of Penna)
            Dim p As Penna
            For Each p In mPenne
                If p.Checked Then lst.Add(p)
            Next
            Return lst
        End Get
    End Property
#End Region


    Private Sub setNumeroDecimali()
        With grdPenne
            ' With NumeroDecimali = 2 the format becomes "N2", so 1234.567 shows as 1,234.57.
            ' Columns 5, 6 and 9 to 14 hold numeric values.
            CType(.Cols(9), C1.Win.C1FlexGrid.Column).Format = "N" & modMain.Setting.NumeroDecimali
            CType(.Cols(5), C1.Win.C1FlexGrid.Column).Format = "N" & modMain.Setting.NumeroDecimali
            CType(.Cols(6), C1.Win.C1FlexGrid.Column).Format = "N" & modMain.Setting.NumeroDecimali
            CType(.Cols(14), C1.Win.C1FlexGrid.Column).Format = "N" & modMain.Setting.NumeroDecimali
            CType(.Cols(13), C1.Win.C1FlexGrid.Column).Format = "N" & modMain.Setting.NumeroDecimali
            CType(.Cols(12), C1.Win.C1FlexGrid.Column).Format = "N" & modMain.Setting.NumeroDecimali
            CType(.Cols(10), C1.Win.C1FlexGrid.Column).Format = "N" & modMain.Setting.NumeroDecimali
            CType(.Cols(11), C1.Win.C1FlexGrid.Column).Format = "N" & modMain.Setting.NumeroDecimali
        End With
    End Sub

#End Region

#Region "Sub e Function Private"

    Private Sub init()
        ' This is a Static local in an instance method, so the setup below runs once per control
        ' instance, not once per file.
        Static m As Boolean = True
        If m Then
            Chart.ToolTip.Enabled = True
            'Attiva il tooltip
            Me.dataSeriesTooltipText =
                "{#TEXT}" & vbCrLf &
                TestiLoc.Tempo & " = {#XVAL}" & vbCrLf &
                TestiLoc.Valore & " = {#YVAL}"
            mAsseX.TooltipText = TestiLoc.Tempo
            mAsseY1.TooltipText = TestiLoc.Valori
            mAsseY2.TooltipText = TestiLoc.Valori
            Chart.ToolTip.SelectAction = C1.Win.C1Chart.SelectActionEnum.MouseOver   ' mostra il tooltip al passaggio del mouse sul grafico.
            Chart.ToolTip.PlotElement = C1.Win.C1Chart.PlotElementEnum.Points 'dove compare il tooltip, sopra il punto di dato
            ' mValueLabel is the movable cursor marker on the time axis. It starts at the start
            ' date.
            mValueLabel = addChartAxisMarker(mAsseX, True) 'aggiunge il marker mvalue label, quello verticale.
            mValueLabel.DateTimeValue = dtpDateStart.Value
            ' The pen grid is bound straight to mPenne, so it shows the live pen objects.
            bsPenne.DataSource = mPenne
            chkVisible.Enabled = True
            btnAddPen.Enabled = True
            btnAddAll.Enabled = True
            btnPrintCanali.Enabled = True
            btnPrintGraph.Enabled = True
            btnPrintValue.Enabled = True
            setNumeroDecimali()
            m = False    'alla fine metto m = false, così l'inizializzazione viene eseguita una sola volta
        End If
    End Sub
#End Region

#Region "GetCanaleFromNome"
    Friend Function getChannelFromName(ByVal nome As String) As Channel
        ' This searches mChannels, not mAllChannels, and returns Nothing when no channel has that
        ' name.
        Return mChannels.Find(Function(a) a.Name = nome)
    End Function
#End Region

#Region "GetPennaFromNome"
    Private Function getPennaFromName(ByVal nome As String) As Penna
        ' This returns the first pen showing that channel, or Nothing if no pen has it.
        Return mPenne.Find(Function(p) p.Canale = nome)
    End Function
#End Region

#Region "Eventi Form"
#Region "Form_Disposed"
    Private Sub TrendControl_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' The SQLite connection is closed here, because the component container does not own it.
        If mConn IsNot Nothing Then
            mConn.Close()
            mConn = Nothing
        End If
    End Sub
#End Region

#Region "Form_Load"
    Private Sub TrendControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode Then Exit Sub
        Call SetDataSourceCombo(cmbNormalizzazione, Config.Tabelle.TipiNormalizzazione)
        ' The first normalisation type is selected right after the combo is bound, so an index is
        ' always set.
        cmbNormalizzazione.SelectedIndex = 0
        setColumnNames()

    End Sub
#End Region
#End Region

#Region "Assegnazione Nomi Colonne"
    Private Sub setColumnNames()
        With grdPenne
            CType(.Cols(2), C1.Win.C1FlexGrid.Column).Caption = TestiLoc.GridPenneColumnsColore
            CType(.Cols(4), C1.Win.C1FlexGrid.Column).Caption = TestiLoc.Canale
            CType(.Cols(3), C1.Win.C1FlexGrid.Column).Caption = TestiLoc.SecondoAsse
            CType(.Cols(6), C1.Win.C1FlexGrid.Column).Caption = TestiLoc.GridPenneColumnsValoreZero
            CType(.Cols(7), C1.Win.C1FlexGrid.Column).Caption = TestiLoc.GridPenneColumnsUdM
            CType(.Cols(8), C1.Win.C1FlexGrid.Column).Caption = Landador.Testi.TestiComuni.Descrizione
            CType(.Cols(9), C1.Win.C1FlexGrid.Column).Caption = TestiLoc.GridPenneColumnsCursorValue
            CType(.Cols(12), C1.Win.C1FlexGrid.Column).Caption = TestiLoc.GridPenneColumnsAverage
            CType(.Cols(13), C1.Win.C1FlexGrid.Column).Caption = TestiLoc.GridPenneColumnsMax
            CType(.Cols(14), C1.Win.C1FlexGrid.Column).Caption = TestiLoc.GridPenneColumnsMin
            CType(.Cols(10), C1.Win.C1FlexGrid.Column).Caption = TestiLoc.ValoreIniziale
            CType(.Cols(11), C1.Win.C1FlexGrid.Column).Caption = TestiLoc.ValoreFinale
        End With
    End Sub

#End Region


End Class
End Namespace
