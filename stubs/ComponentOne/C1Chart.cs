// Stand-in for the ComponentOne C1Chart 2D chart (namespace C1.Win.C1Chart): a working replacement
// written from the project's callers. A Control that draws its series itself with GDI+ (XY plot, step,
// bar; two chart groups on the Y and Y2 axes), axes with automatic or fixed ranges, value labels and
// draggable axis markers, data labels, legend, tooltips, coordinate conversion, images and printing.
// Only the members the code calls.
//
// PropBag (read from resources by the designer, Nothing when the resource is absent) uses this
// stand-in's own plain format: "Key=Value;Key=Value" with keys Series (number of series made in
// group 0) and Series2 (in group 1).
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;
using System.Drawing.Printing;
using System.Globalization;
using System.IO;
using System.Windows.Forms;

namespace C1.Win.C1Chart
{
    /// <summary>
    /// Area and Pie are accepted, but this stub draws them like XYPlot lines, because only Bar and
    /// Step get their own drawing. C1Chart fills the region under an Area series and draws a Pie
    /// group as slices.
    /// </summary>
    public enum Chart2DTypeEnum { XYPlot, Bar, Step, Area, Pie }
    public enum SeriesDisplayEnum { Show, Hide, Hidden, Exclude }
    public enum AnnotationMethodEnum { Values, ValueLabels, Mixed }
    /// <summary>Number format of the axis annotation: General, or a fixed number of decimals.</summary>
    public enum FormatEnum { NumericGeneral = 0, NumericDecimals1 = 1, NumericDecimals2 = 2, NumericDecimals3 = 3, NumericDecimals4 = 4, DateGeneral = 10 }
    public enum LinePatternEnum { None, Solid, Dash, Dot, DashDot }
    public enum SymbolShapeEnum { None, Dot, Box, Tri, Diamond, Circle }
    public enum BorderStyleEnum { None, Empty, Solid, Dashed, Dotted }
    public enum CompassEnum { North, East, South, West }
    public enum LabelCompassEnum { Auto, North, NorthEast, East, SouthEast, South, SouthWest, West, NorthWest }
    public enum AttachMethodEnum { Coordinate, DataCoordinate, DataIndex }
    public enum ValueLabelAppearanceEnum { Standard, ArrowMarker, TriangleMarker }
    public enum PlotElementEnum { Series, Points, Axes }
    public enum SelectActionEnum { None, MouseOver, Click }
    public enum PrintScaleEnum { ScaleToFit, Stretch, NoScale }
    public enum RotationEnum { Rotate0, Rotate90, Rotate180, Rotate270 }
    public enum AutoLabelArrangementMethodEnum { Default, Radial, SineWave, Rectangular, NeighboringPoints }
    public enum FitTypeEnum { Line, Spline }
    [Flags] public enum AutoLabelArrangementOptions { Default = 0, Left = 1, Right = 2, Top = 4, Bottom = 8 }

    public class Border
    {
        public BorderStyleEnum BorderStyle { get; set; } = BorderStyleEnum.None;
        public Color Color { get; set; } = Color.Black;
        public int Thickness { get; set; } = 1;
    }

    public class Style
    {
        public Color BackColor { get; set; } = Color.Empty;
        public Color ForeColor { get; set; } = Color.Empty;
        public Font Font { get; set; }
        public Border Border { get; } = new Border();
    }

    public class LineStyle
    {
        internal LineStyle(Color c) { Color = c; }
        public Color Color { get; set; }
        public int Thickness { get; set; } = 1;
        public LinePatternEnum Pattern { get; set; } = LinePatternEnum.Solid;
    }

    public class SymbolStyle
    {
        internal SymbolStyle(Color c) { Color = c; }
        public Color Color { get; set; }
        public SymbolShapeEnum Shape { get; set; } = SymbolShapeEnum.None;
        public int Size { get; set; } = 5;
    }

    /// <summary>One coordinate of a series (dates are kept as OLE automation dates).</summary>
    public class ChartDataArray
    {
        internal double[] Values = new double[0];
        internal bool IsDate;
        private readonly ChartDataSeries mOwner;
        internal ChartDataArray(ChartDataSeries owner) { mOwner = owner; }
        public int Length => Values.Length;
        public object this[int index]
        {
            get { return IsDate ? (object)DateTime.FromOADate(Values[index]) : Values[index]; }
            set { Values[index] = ToDouble(value); mOwner.Changed(); }
        }
        /// <summary>Takes the values of an array of numbers or dates.</summary>
        public void CopyDataIn(object data)
        {
            var a = data as Array;
            if (a == null) { Values = new double[0]; mOwner.Changed(); return; }
            var v = new double[a.Length];
            IsDate = a.GetType().GetElementType() == typeof(DateTime);
            int i = 0;
            foreach (var o in a) v[i++] = ToDouble(o);
            Values = v;
            mOwner.Changed();
        }
        /// <summary>Empties the values.</summary>
        public void Clear() { Values = new double[0]; mOwner.Changed(); }
        /// <summary>The values as an array of the type they came in (dates or doubles).</summary>
        public Array CopyDataOut() => CopyDataOut(IsDate ? typeof(DateTime) : typeof(double));
        public Array CopyDataOut(Type type)
        {
            var a = Array.CreateInstance(type, Values.Length);
            for (int i = 0; i < Values.Length; i++)
                a.SetValue(type == typeof(DateTime) ? DateTime.FromOADate(Values[i]) : Convert.ChangeType(Values[i], type, CultureInfo.InvariantCulture), i);
            return a;
        }
        internal static double ToDouble(object o)
        {
            if (o == null || o is DBNull) return ChartData.DefaultHole;
            if (o is DateTime) return ((DateTime)o).ToOADate();
            return Convert.ToDouble(o, CultureInfo.InvariantCulture);
        }
    }

    public class ChartDataSeries
    {
        private static readonly Color[] Palette = { Color.Blue, Color.Red, Color.Green, Color.DarkOrange, Color.Purple, Color.Teal, Color.Brown, Color.Magenta };
        private static int sNext;
        internal ChartDataSeriesCollection Owner;
        public ChartDataSeries()
        {
            var c = Palette[sNext++ % Palette.Length];
            X = new ChartDataArray(this); Y = new ChartDataArray(this);
            LineStyle = new LineStyle(c); SymbolStyle = new SymbolStyle(c);
        }
        public ChartDataArray X { get; }
        public ChartDataArray Y { get; }
        public LineStyle LineStyle { get; }
        public SymbolStyle SymbolStyle { get; }
        private SeriesDisplayEnum mDisplay = SeriesDisplayEnum.Show;
        public SeriesDisplayEnum Display { get { return mDisplay; } set { mDisplay = value; Changed(); } }
        public object Tag { get; set; }
        public string Label { get; set; } = string.Empty;
        public string TooltipText { get; set; }
        public int Length => Math.Min(X.Length, Y.Length);
        /// <summary>Lines through the points are straight or smoothed.</summary>
        public FitTypeEnum FitType { get; set; }
        /// <summary>The points (x, y) of the series.</summary>
        public PointF[] PointData
        {
            get { var a = new PointF[Length]; for (int i = 0; i < a.Length; i++) a[i] = new PointF((float)X.Values[i], (float)Y.Values[i]); return a; }
        }
        internal void Changed() { Owner?.Chart?.Rescale(); }
    }

    public class ChartDataSeriesCollection : CollectionBase
    {
        internal C1Chart Chart;
        internal ChartDataSeriesCollection() { }
        public ChartDataSeries this[int index] => (ChartDataSeries)List[index];
        public int Add(ChartDataSeries s) { s.Owner = this; int i = List.Add(s); Chart?.Rescale(); return i; }
        public ChartDataSeries AddNewSeries() { var s = new ChartDataSeries(); Add(s); return s; }
        public void Remove(ChartDataSeries s) { List.Remove(s); Chart?.Rescale(); }
        public int IndexOf(ChartDataSeries s) => List.IndexOf(s);
        protected override void OnClearComplete() { base.OnClearComplete(); Chart?.Rescale(); }
    }

    /// <summary>The series list of a chart group (the type the callers keep it as).</summary>
    public class SeriesList : ChartDataSeriesCollection { }

    public class ChartData
    {
        internal const double DefaultHole = float.MaxValue;
        internal ChartData(C1Chart chart) { SeriesList = new SeriesList { Chart = chart }; }
        public ChartDataSeriesCollection SeriesList { get; }
        public ChartDataSeries this[int index] => SeriesList[index];
        /// <summary>The value that marks a missing point (the line breaks there).</summary>
        public double Hole { get; set; } = DefaultHole;
    }

    public class Bar { public int ClusterWidth { get; set; } = 50; }

    public class ChartGroup
    {
        private readonly C1Chart mChart;
        internal readonly int Index;
        internal ChartGroup(C1Chart chart, int index) { mChart = chart; Index = index; ChartData = new ChartData(chart); }
        private Chart2DTypeEnum mType = Chart2DTypeEnum.XYPlot;
        public Chart2DTypeEnum ChartType { get { return mType; } set { mType = value; mChart.Invalidate(); } }
        public ChartData ChartData { get; }
        public Bar Bar { get; } = new Bar();
        public string Name { get; set; }
        internal Axis YAxis => Index == 0 ? mChart.ChartArea.AxisY : mChart.ChartArea.AxisY2;

        /// <summary>Data coordinates of a client point.</summary>
        public void CoordToDataCoord(int x, int y, ref double dataX, ref double dataY) => mChart.PixelToData(this, x, y, out dataX, out dataY);
        /// <summary>Client point of a data point; false when the point is outside the plot or missing.</summary>
        public bool DataIndexToCoord(int series, int point, ref int x, ref int y)
        {
            if (series < 0 || series >= ChartData.SeriesList.Count) return false;
            var s = ChartData.SeriesList[series];
            if (point < 0 || point >= s.Length) return false;
            double xv = s.X.Values[point], yv = s.Y.Values[point];
            if (yv == ChartData.Hole || xv == ChartData.Hole) return false;
            var p = mChart.DataToPixel(this, xv, yv);
            x = (int)Math.Round(p.X); y = (int)Math.Round(p.Y);
            return mChart.PlotRect.Contains(x, y) || (x == mChart.PlotRect.Right || y == mChart.PlotRect.Bottom);
        }
    }

    public class ChartGroupsCollection
    {
        private readonly ChartGroup[] mGroups;
        internal ChartGroupsCollection(C1Chart chart) { mGroups = new[] { new ChartGroup(chart, 0), new ChartGroup(chart, 1) }; }
        public ChartGroup this[int index] => mGroups[index];
        public int Count => 2;
    }

    public class GridLine
    {
        public LinePatternEnum Pattern { get; set; } = LinePatternEnum.None;
        public Color Color { get; set; } = Color.LightGray;
        public bool Visible { get { return Pattern != LinePatternEnum.None; } set { Pattern = value ? LinePatternEnum.Dot : LinePatternEnum.None; } }
    }

    /// <summary>A label on an axis; a moveable one is a marker the user drags along the axis.</summary>
    public class ValueLabel
    {
        internal Axis Axis;
        private double mValue;
        public event EventHandler ValueChanged;
        public double NumericValue
        {
            get { return mValue; }
            set { if (mValue == value) return; mValue = value; Axis?.Chart?.Invalidate(); ValueChanged?.Invoke(this, EventArgs.Empty); }
        }
        public DateTime DateTimeValue
        {
            get { try { return DateTime.FromOADate(mValue); } catch (ArgumentException) { return DateTime.MinValue; } }
            set { NumericValue = value.ToOADate(); }
        }
        public string Text { get; set; } = string.Empty;
        public ValueLabelAppearanceEnum Appearance { get; set; }
        public Color Color { get; set; } = Color.Black;
        public bool GridLine { get; set; }
        public int MarkerSize { get; set; } = 10;
        public bool Moveable { get; set; }
        internal bool IsMarker => Appearance != ValueLabelAppearanceEnum.Standard;
    }

    /// <summary>A moveable marker on an axis (what ValueLabels.AddNewLabel makes).</summary>
    public class MovableAxisMarker : ValueLabel { }

    public class ValueLabelsCollection : CollectionBase
    {
        private readonly Axis mAxis;
        internal ValueLabelsCollection(Axis axis) { mAxis = axis; }
        public ValueLabel this[int index] => (ValueLabel)List[index];
        public ValueLabel AddNewLabel() { var l = new MovableAxisMarker { Axis = mAxis }; List.Add(l); mAxis.Chart?.Invalidate(); return l; }
        public ValueLabel Add(object value, string text)
        {
            var l = new ValueLabel { Axis = mAxis, Text = text ?? string.Empty };
            l.NumericValue = ChartDataArray.ToDouble(value);
            List.Add(l); mAxis.Chart?.Invalidate();
            return l;
        }
        public int Add(ValueLabel l) { l.Axis = mAxis; return List.Add(l); }
        protected override void OnClearComplete() { base.OnClearComplete(); mAxis.Chart?.Invalidate(); }
    }

    public class Axis
    {
        internal C1Chart Chart;
        internal readonly char Kind;
        private double mMin, mMax = 1;
        private bool mAutoMin = true, mAutoMax = true;
        internal double ViewMin, ViewMax = 1;
        internal bool IsDate;
        internal Axis(C1Chart chart, char kind) { Chart = chart; Kind = kind; ValueLabels = new ValueLabelsCollection(this); }
        /// <summary>Lower end of the axis (the computed one while AutoMin is on); setting it turns AutoMin off.</summary>
        public double Min { get { return mAutoMin ? ViewMin : mMin; } set { mMin = value; mAutoMin = false; Chart?.Rescale(); } }
        public double Max { get { return mAutoMax ? ViewMax : mMax; } set { mMax = value; mAutoMax = false; Chart?.Rescale(); } }
        public bool AutoMin { get { return mAutoMin; } set { mAutoMin = value; Chart?.Rescale(); } }
        public bool AutoMax { get { return mAutoMax; } set { mAutoMax = value; Chart?.Rescale(); } }
        internal double FixedMin => mMin;
        internal double FixedMax => mMax;
        /// <summary>Fixes both ends (numbers or dates).</summary>
        public void SetMinMax(object min, object max)
        {
            mMin = ChartDataArray.ToDouble(min); mMax = ChartDataArray.ToDouble(max);
            if (min is DateTime) IsDate = true;
            mAutoMin = false; mAutoMax = false;
            Chart?.Rescale();
        }
        public AnnotationMethodEnum AnnoMethod { get; set; }
        public FormatEnum AnnoFormat { get; set; }
        public ValueLabelsCollection ValueLabels { get; }
        public GridLine GridMajor { get; } = new GridLine();
        public bool OnTop { get; set; }
        public Color ForeColor { get; set; } = Color.Black;
        public string Text { get; set; } = string.Empty;
        /// <summary>
        /// Rotation, Font, OnTop and Visible are stored but never read by the drawing code here.
        /// Every axis is drawn with the control's Font, even with Visible false, and a vertical
        /// axis title is always turned a quarter turn. In C1Chart these properties change the axis
        /// or hide it.
        /// </summary>
        public RotationEnum Rotation { get; set; }
        public string TooltipText { get; set; }
        public bool Visible { get; set; } = true;
        public Font Font { get; set; }
    }

    /// <summary>The axis type the callers keep axes as (every chart axis is one).</summary>
    public class ChartAxis : Axis { internal ChartAxis(C1Chart chart, char kind) : base(chart, kind) { } }

    public class PlotArea
    {
        private readonly C1Chart mChart;
        internal PlotArea(C1Chart chart) { mChart = chart; }
        public Point Location => mChart.PlotRect.Location;
        public Size Size => mChart.PlotRect.Size;
        /// <summary>
        /// This property is never read in this stub. The plot background comes from
        /// ChartArea.Style.BackColor, or the control's BackColor when that is empty. In C1Chart,
        /// PlotArea.BackColor colors the plot.
        /// </summary>
        public Color BackColor { get; set; } = Color.Empty;
    }

    public class Area
    {
        private readonly C1Chart mChart;
        private bool mInverted;
        internal Area(C1Chart chart)
        {
            mChart = chart;
            AxisX = new ChartAxis(chart, 'X'); AxisY = new ChartAxis(chart, 'Y'); AxisY2 = new ChartAxis(chart, '2');
            PlotArea = new PlotArea(chart);
        }
        public Axis AxisX { get; }
        public Axis AxisY { get; }
        public Axis AxisY2 { get; }
        public PlotArea PlotArea { get; }
        /// <summary>X runs down the chart and Y across.</summary>
        public bool Inverted { get { return mInverted; } set { mInverted = value; mChart.Invalidate(); } }
        public Style Style { get; } = new Style();
        public bool Visible { get; set; } = true;
    }

    public class AttachMethodData
    {
        public int GroupIndex { get; set; }
        public int SeriesIndex { get; set; }
        public int PointIndex { get; set; }
        public double X { get; set; }
        public double Y { get; set; }
    }

    /// <summary>A text label attached to a data point.</summary>
    public class Label
    {
        public string Text { get; set; } = string.Empty;
        public AttachMethodEnum AttachMethod { get; set; }
        public AttachMethodData AttachMethodData { get; } = new AttachMethodData();
        public LabelCompassEnum Compass { get; set; }
        public bool Connected { get; set; }
        public int Offset { get; set; }
        public bool Visible { get; set; }
        public Style Style { get; } = new Style();
        public string Name { get; set; }
    }

    public class LabelsCollection : CollectionBase
    {
        private readonly C1Chart mChart;
        internal LabelsCollection(C1Chart chart) { mChart = chart; }
        public Label this[int index] => (Label)List[index];
        public Label AddNewLabel() { var l = new Label(); List.Add(l); mChart.Invalidate(); return l; }
        protected override void OnClearComplete() { base.OnClearComplete(); mChart.Invalidate(); }
    }

    /// <summary>
    /// Method, Options and Offset are stored but never read here. Each label is placed only by its
    /// own Compass and Offset, while C1Chart uses these settings to arrange labels automatically.
    /// </summary>
    public class AutoLabelArrangement
    {
        public AutoLabelArrangementMethodEnum Method { get; set; }
        public AutoLabelArrangementOptions Options { get; set; }
        public int Offset { get; set; }
    }

    public class ChartLabels
    {
        internal ChartLabels(C1Chart chart) { LabelsCollection = new LabelsCollection(chart); }
        public LabelsCollection LabelsCollection { get; }
        public AutoLabelArrangement AutoArrangement { get; } = new AutoLabelArrangement();
    }

    public class Legend
    {
        public bool Visible { get; set; }
        public CompassEnum Compass { get; set; } = CompassEnum.East;
        public string Text { get; set; } = string.Empty;
        public Style Style { get; } = new Style();
    }

    /// <summary>
    /// The Style of a Title is never read here, and neither are the Legend's Style and Text.
    /// Header, footer and legend entries are all drawn in the control's Font and ForeColor, whereas
    /// C1Chart takes the font and colors from these styles.
    /// </summary>
    public class Title
    {
        public bool Visible { get; set; }
        public string Text { get; set; } = string.Empty;
        public CompassEnum Compass { get; set; }
        public Style Style { get; } = new Style();
    }

    public class ChartToolTip
    {
        public bool Enabled { get; set; }
        /// <summary>
        /// PlotElement and SelectAction are never read here. With Enabled on, UpdateTip shows a tip
        /// when the pointer is within 4 pixels of a point of a shown series that has TooltipText,
        /// or an axis TooltipText when the pointer is beside the plot. In C1Chart these two choose
        /// which elements give tips and on which mouse action.
        /// </summary>
        public PlotElementEnum PlotElement { get; set; }
        public SelectActionEnum SelectAction { get; set; }
    }

    /// <summary>The chart control.</summary>
    public class C1Chart : Control, ISupportInitialize
    {
        private const int Pad = 6;
        private readonly ToolTip mTip = new ToolTip();
        private string mTipText;
        private ValueLabel mDragging;
        private string mPropBag;
        private PageSettings mPageSettings;
        private PrinterSettings mPrinterSettings;
        internal Rectangle PlotRect { get; set; }

        public C1Chart()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw, true);
            ChartGroups = new ChartGroupsCollection(this);
            ChartArea = new Area(this);
            ChartLabels = new ChartLabels(this);
            BackColor = Color.White;
        }

        public event PaintEventHandler PaintPlotArea;

        #region Properties
        public ChartGroupsCollection ChartGroups { get; }
        public Area ChartArea { get; }
        public ChartLabels ChartLabels { get; }
        public Legend Legend { get; } = new Legend();
        public Title Header { get; } = new Title();
        public Title Footer { get; } = new Title { Compass = CompassEnum.South };
        public ChartToolTip ToolTip { get; } = new ChartToolTip();
        public Style Style { get; } = new Style();
        public bool UseDoubleBuffer { get { return DoubleBuffered; } set { DoubleBuffered = value; } }
        /// <summary>Whether printing asks for the printer first.</summary>
        public bool PrintDialogUsage { get; set; } = true;
        /// <summary>Series layout in this stand-in's own format (see the top of the file).</summary>
        public string PropBag
        {
            get { return mPropBag; }
            // In C1Chart, PropBag holds the chart's settings serialized as XML. This setter reads
            // only the Series and Series2 counts: for each, it empties that group's list, adds
            // that many new series and skips every other key. The getter returns the string as it
            // was set, not the chart's current state.
            set
            {
                mPropBag = value;
                if (string.IsNullOrEmpty(value)) return;
                foreach (var part in value.Split(';'))
                {
                    int i = part.IndexOf('=');
                    if (i <= 0) continue;
                    var key = part.Substring(0, i).Trim(); var v = part.Substring(i + 1).Trim();
                    int g = string.Equals(key, "Series2", StringComparison.OrdinalIgnoreCase) ? 1 : string.Equals(key, "Series", StringComparison.OrdinalIgnoreCase) ? 0 : -1;
                    if (g < 0) continue;
                    var list = ChartGroups[g].ChartData.SeriesList;
                    list.Clear();
                    for (int n = int.Parse(v, CultureInfo.InvariantCulture); n > 0; n--) list.AddNewSeries();
                }
            }
        }
        #endregion

        #region Scaling
        private IEnumerable<ChartDataSeries> Shown(ChartGroup g, bool forScale)
        {
            foreach (ChartDataSeries s in g.ChartData.SeriesList)
                if (s.Display == SeriesDisplayEnum.Show || (forScale && s.Display != SeriesDisplayEnum.Exclude)) yield return s;
        }

        /// <summary>Computes the automatic ends of every axis from the data; a change outside painting repaints the chart.</summary>
        internal void Rescale(bool repaint = true)
        {
            var ax = ChartArea.AxisX;
            double xmin = double.MaxValue, xmax = double.MinValue;
            bool anyDate = false;
            for (int gi = 0; gi < 2; gi++)
            {
                var g = ChartGroups[gi];
                double ymin = double.MaxValue, ymax = double.MinValue;
                foreach (var s in Shown(g, true))
                {
                    int n = s.Length;
                    anyDate |= s.X.IsDate;
                    for (int i = 0; i < n; i++)
                    {
                        double x = s.X.Values[i], y = s.Y.Values[i];
                        if (x == g.ChartData.Hole || y == g.ChartData.Hole || double.IsNaN(y) || double.IsInfinity(y)) continue;
                        xmin = Math.Min(xmin, x); xmax = Math.Max(xmax, x);
                        ymin = Math.Min(ymin, y); ymax = Math.Max(ymax, y);
                    }
                }
                if (g.ChartType == Chart2DTypeEnum.Bar && ymin <= ymax) { ymin = Math.Min(ymin, 0); ymax = Math.Max(ymax, 0); }
                SetView(g.YAxis, ymin, ymax, true);
            }
            if (anyDate) ax.IsDate = true;
            SetView(ax, xmin, xmax, false);
            if (repaint) Invalidate();
        }

        private static void SetView(Axis a, double dmin, double dmax, bool nice)
        {
            if (dmin > dmax) { dmin = 0; dmax = 1; }
            if (dmin == dmax) { dmin -= 0.5; dmax += 0.5; }
            if (nice && (a.AutoMin || a.AutoMax))
            {
                double step = NiceStep((dmax - dmin) / 5);
                if (a.AutoMin) dmin = Math.Floor(dmin / step) * step;
                if (a.AutoMax) dmax = Math.Ceiling(dmax / step) * step;
            }
            a.ViewMin = a.AutoMin ? dmin : a.FixedMin;
            a.ViewMax = a.AutoMax ? dmax : a.FixedMax;
            if (a.ViewMax <= a.ViewMin) a.ViewMax = a.ViewMin + 1;
        }

        private static double NiceStep(double raw)
        {
            if (raw <= 0 || double.IsNaN(raw) || double.IsInfinity(raw)) return 1;
            double p = Math.Pow(10, Math.Floor(Math.Log10(raw)));
            double m = raw / p;
            return (m <= 1 ? 1 : m <= 2 ? 2 : m <= 5 ? 5 : 10) * p;
        }

        private static double Frac(Axis a, double v) => (v - a.Min) / (a.Max - a.Min);

        internal PointF DataToPixel(ChartGroup g, double x, double y)
        {
            double fx = Frac(ChartArea.AxisX, x), fy = Frac(g.YAxis, y);
            var r = PlotRect;
            if (ChartArea.Inverted) return new PointF((float)(r.Left + fy * r.Width), (float)(r.Top + fx * r.Height));
            return new PointF((float)(r.Left + fx * r.Width), (float)(r.Bottom - fy * r.Height));
        }

        internal void PixelToData(ChartGroup g, float px, float py, out double x, out double y)
        {
            var r = PlotRect;
            double fx, fy;
            if (ChartArea.Inverted) { fx = (py - r.Top) / (double)Math.Max(1, r.Height); fy = (px - r.Left) / (double)Math.Max(1, r.Width); }
            else { fx = (px - r.Left) / (double)Math.Max(1, r.Width); fy = (r.Bottom - py) / (double)Math.Max(1, r.Height); }
            var ax = ChartArea.AxisX; var ay = g.YAxis;
            x = ax.Min + fx * (ax.Max - ax.Min);
            y = ay.Min + fy * (ay.Max - ay.Min);
        }
        #endregion

        #region Drawing
        private bool HasY2 => ChartGroups[1].ChartData.SeriesList.Count > 0;

        private string Annotation(Axis a, double v)
        {
            if (a.IsDate && a.Kind == 'X')
            {
                double span = a.Max - a.Min;
                var d = DateTime.FromOADate(v);
                return span < 1 ? d.ToString("HH:mm:ss", CultureInfo.CurrentCulture) : span < 5 ? d.ToString("dd/MM HH:mm", CultureInfo.CurrentCulture) : d.ToString("d", CultureInfo.CurrentCulture);
            }
            // DateGeneral (10) falls through to the G6 number format here, so a date on a Y axis
            // prints as its OLE automation number. Only an X axis holding dates prints dates,
            // whereas C1Chart formats a DateGeneral annotation as a date.
            int dec = (int)a.AnnoFormat;
            if (dec >= 1 && dec <= 4) return v.ToString("F" + dec, CultureInfo.CurrentCulture);
            return Math.Round(v, 10).ToString("G6", CultureInfo.CurrentCulture);
        }

        private IEnumerable<KeyValuePair<double, string>> Ticks(Axis a)
        {
            if (a.AnnoMethod != AnnotationMethodEnum.ValueLabels)
            {
                double step = a.IsDate && a.Kind == 'X' ? DateStep(a.Max - a.Min) : NiceStep((a.Max - a.Min) / 6);
                double first = Math.Ceiling(a.Min / step) * step;
                for (double v = first; v <= a.Max + step * 1e-9 && step > 0; v += step) yield return new KeyValuePair<double, string>(v, Annotation(a, v));
            }
            if (a.AnnoMethod != AnnotationMethodEnum.Values)
                foreach (ValueLabel l in a.ValueLabels)
                    if (!l.IsMarker && l.NumericValue >= a.Min && l.NumericValue <= a.Max) yield return new KeyValuePair<double, string>(l.NumericValue, l.Text);
        }

        private static double DateStep(double spanDays)
        {
            double[] steps = { 1.0 / 86400, 5.0 / 86400, 15.0 / 86400, 1.0 / 1440, 5.0 / 1440, 15.0 / 1440, 1.0 / 24, 3.0 / 24, 6.0 / 24, 12.0 / 24, 1, 2, 7, 14, 30, 90, 365 };
            foreach (var s in steps) if (spanDays / s <= 7) return s;
            return NiceStep(spanDays / 6);
        }

        /// <summary>Draws the whole chart into bounds.</summary>
        internal void Draw(Graphics g, Rectangle bounds, bool raisePlotEvent)
        {
            Rescale(false);
            g.SmoothingMode = SmoothingMode.AntiAlias;
            using (var bb = new SolidBrush(BackColor)) g.FillRectangle(bb, bounds);
            DrawBorder(g, Style.Border, new Rectangle(bounds.X, bounds.Y, bounds.Width - 1, bounds.Height - 1));
            var font = Font;
            int lh = (int)Math.Ceiling(font.GetHeight(g));
            var inner = Rectangle.Inflate(bounds, -Pad, -Pad);
            if (Header.Visible && Header.Text.Length > 0) { DrawCentered(g, Header.Text, font, ForeColor, new Rectangle(inner.X, inner.Y, inner.Width, lh)); inner.Y += lh + 2; inner.Height -= lh + 2; }
            if (Footer.Visible && Footer.Text.Length > 0) { DrawCentered(g, Footer.Text, font, ForeColor, new Rectangle(inner.X, inner.Bottom - lh, inner.Width, lh)); inner.Height -= lh + 2; }
            var legendItems = new List<ChartDataSeries>();
            if (Legend.Visible) for (int gi = 0; gi < 2; gi++) foreach (var s in Shown(ChartGroups[gi], false)) legendItems.Add(s);
            Rectangle legendRect = Rectangle.Empty;
            if (legendItems.Count > 0)
            {
                if (Legend.Compass == CompassEnum.South || Legend.Compass == CompassEnum.North)
                {
                    int rows = 1, x = 0;
                    foreach (var s in legendItems) { int w = 24 + (int)g.MeasureString(s.Label ?? string.Empty, font).Width + 8; if (x + w > inner.Width && x > 0) { rows++; x = 0; } x += w; }
                    int h = rows * (lh + 2);
                    legendRect = Legend.Compass == CompassEnum.South ? new Rectangle(inner.X, inner.Bottom - h, inner.Width, h) : new Rectangle(inner.X, inner.Y, inner.Width, h);
                    inner.Height -= h + 4; if (Legend.Compass == CompassEnum.North) inner.Y += h + 4;
                }
                else
                {
                    int w = 0; foreach (var s in legendItems) w = Math.Max(w, 24 + (int)g.MeasureString(s.Label ?? string.Empty, font).Width + 4);
                    legendRect = Legend.Compass == CompassEnum.East ? new Rectangle(inner.Right - w, inner.Y, w, inner.Height) : new Rectangle(inner.X, inner.Y, w, inner.Height);
                    inner.Width -= w + 4; if (Legend.Compass == CompassEnum.West) inner.X += w + 4;
                }
            }
            // Room for the annotations: Y on the left (Y2 on the right), X below (swapped when inverted).
            var ax = ChartArea.AxisX; var ay = ChartArea.AxisY; var ay2 = ChartArea.AxisY2;
            int yLabelW = 0, xLabelW = 0;
            foreach (var t in Ticks(ay)) yLabelW = Math.Max(yLabelW, (int)g.MeasureString(t.Value, font).Width);
            foreach (var t in Ticks(ax)) xLabelW = Math.Max(xLabelW, (int)g.MeasureString(t.Value, font).Width);
            int markerRoom = 0;
            foreach (ValueLabel l in ax.ValueLabels) if (l.IsMarker) markerRoom = Math.Max(markerRoom, Math.Min(l.MarkerSize, 20) / 2 + 2);
            int titleY = ay.Text.Length > 0 ? lh + 2 : 0, titleX = ax.Text.Length > 0 ? lh + 2 : 0;
            int left, right, top, bottom;
            if (!ChartArea.Inverted)
            {
                left = yLabelW + 8 + titleY; right = HasY2 ? 40 + titleY : xLabelW / 2 + 2; top = markerRoom + lh / 2; bottom = lh + 8 + titleX + markerRoom;
                if (HasY2) { int w2 = 0; foreach (var t in Ticks(ay2)) w2 = Math.Max(w2, (int)g.MeasureString(t.Value, font).Width); right = w2 + 8; }
            }
            else { left = xLabelW + 8 + titleX + markerRoom; right = 10; top = lh / 2; bottom = lh + 8 + titleY; }
            PlotRect = new Rectangle(inner.X + left, inner.Y + top, Math.Max(10, inner.Width - left - right), Math.Max(10, inner.Height - top - bottom));
            var plot = PlotRect;
            var plotBack = ChartArea.Style.BackColor.IsEmpty ? BackColor : ChartArea.Style.BackColor;
            using (var pb = new SolidBrush(plotBack)) g.FillRectangle(pb, plot);
            // Grid and annotations.
            DrawAxis(g, ax, ChartGroups[0], font, true);
            DrawAxis(g, ay, ChartGroups[0], font, false);
            if (HasY2) DrawAxis(g, ay2, ChartGroups[1], font, false);
            g.DrawRectangle(Pens.Gray, plot);
            // Series.
            var clip = g.Clip;
            g.SetClip(new Rectangle(plot.X, plot.Y, plot.Width + 1, plot.Height + 1)); // the frame's lines too: a value at an end of an axis lies on them
            for (int gi = 0; gi < 2; gi++) DrawGroup(g, ChartGroups[gi]);
            g.Clip = clip;
            // Labels attached to points.
            foreach (Label l in ChartLabels.LabelsCollection) DrawLabel(g, l, font);
            // Axis markers on top.
            foreach (var a in new[] { ax, ay, ay2 }) foreach (ValueLabel l in a.ValueLabels) if (l.IsMarker) DrawMarker(g, a, l);
            if (legendItems.Count > 0) DrawLegend(g, legendRect, legendItems, font);
            if (raisePlotEvent && PaintPlotArea != null)
            {
                g.SetClip(plot);
                PaintPlotArea(this, new PaintEventArgs(g, plot));
                g.Clip = clip;
            }
        }

        private void DrawCentered(Graphics g, string text, Font f, Color c, Rectangle r)
        {
            using (var b = new SolidBrush(c)) using (var sf = new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center }) g.DrawString(text, f, b, r, sf);
        }

        private static void DrawBorder(Graphics g, Border b, Rectangle r)
        {
            if (b.BorderStyle == BorderStyleEnum.None || b.BorderStyle == BorderStyleEnum.Empty) return;
            using (var p = new Pen(b.Color, Math.Max(1, b.Thickness)))
            {
                if (b.BorderStyle == BorderStyleEnum.Dashed) p.DashStyle = DashStyle.Dash;
                else if (b.BorderStyle == BorderStyleEnum.Dotted) p.DashStyle = DashStyle.Dot;
                g.DrawRectangle(p, r);
            }
        }

        private void DrawAxis(Graphics g, Axis a, ChartGroup grp, Font font, bool isX)
        {
            var plot = PlotRect;
            bool horizontal = isX != ChartArea.Inverted; // the axis runs left to right
            bool far = a.Kind == '2';
            // The grid pen is dotted for every pattern except Solid, so Dash and DashDot grid
            // lines come out dotted. C1Chart draws the pattern that was chosen.
            using (var tb = new SolidBrush(a.ForeColor))
            using (var gp = new Pen(a.GridMajor.Color) { DashStyle = a.GridMajor.Pattern == LinePatternEnum.Solid ? DashStyle.Solid : DashStyle.Dot })
            {
                foreach (var t in Ticks(a))
                {
                    var p = isX ? DataToPixel(grp, t.Key, grp.YAxis.Min) : DataToPixel(grp, ChartArea.AxisX.Min, t.Key);
                    var sz = g.MeasureString(t.Value, font);
                    if (horizontal)
                    {
                        if (a.GridMajor.Pattern != LinePatternEnum.None) g.DrawLine(gp, p.X, plot.Top, p.X, plot.Bottom);
                        g.DrawLine(Pens.Gray, p.X, plot.Bottom, p.X, plot.Bottom + 4);
                        g.DrawString(t.Value, font, tb, p.X - sz.Width / 2, plot.Bottom + 5);
                    }
                    else
                    {
                        if (a.GridMajor.Pattern != LinePatternEnum.None) g.DrawLine(gp, plot.Left, p.Y, plot.Right, p.Y);
                        if (far) { g.DrawLine(Pens.Gray, plot.Right, p.Y, plot.Right + 4, p.Y); g.DrawString(t.Value, font, tb, plot.Right + 5, p.Y - sz.Height / 2); }
                        else { g.DrawLine(Pens.Gray, plot.Left - 4, p.Y, plot.Left, p.Y); g.DrawString(t.Value, font, tb, plot.Left - 5 - sz.Width, p.Y - sz.Height / 2); }
                    }
                }
                if (a.Text.Length > 0)
                {
                    var sz = g.MeasureString(a.Text, font);
                    if (horizontal) g.DrawString(a.Text, font, tb, plot.Left + (plot.Width - sz.Width) / 2, plot.Bottom + 5 + sz.Height);
                    else
                    {
                        var state = g.Save();
                        float x = far ? Width - Pad - 2 : plot.Left - 8 - g.MeasureString("00000000", font).Width;
                        g.TranslateTransform(Math.Max(Pad, x), plot.Top + (plot.Height + sz.Width) / 2);
                        g.RotateTransform(-90);
                        g.DrawString(a.Text, font, tb, 0, 0);
                        g.Restore(state);
                    }
                }
            }
        }

        private void DrawGroup(Graphics g, ChartGroup grp)
        {
            double hole = grp.ChartData.Hole;
            foreach (var s in Shown(grp, false))
            {
                int n = s.Length;
                if (n == 0) continue;
                using (var pen = new Pen(s.LineStyle.Color, Math.Max(1, s.LineStyle.Thickness)))
                using (var brush = new SolidBrush(s.LineStyle.Color))
                {
                    // DashDot is drawn as a solid line in this stub, while C1Chart draws it as
                    // dash-dot.
                    if (s.LineStyle.Pattern == LinePatternEnum.Dash) pen.DashStyle = DashStyle.Dash;
                    else if (s.LineStyle.Pattern == LinePatternEnum.Dot) pen.DashStyle = DashStyle.Dot;
                    if (grp.ChartType == Chart2DTypeEnum.Bar)
                    {
                        double spacing = n > 1 ? Math.Abs(s.X.Values[n - 1] - s.X.Values[0]) / (n - 1) : (ChartArea.AxisX.Max - ChartArea.AxisX.Min) / 10;
                        double half = spacing * Math.Min(100, Math.Max(1, grp.Bar.ClusterWidth)) / 200.0;
                        double baseY = Math.Max(grp.YAxis.Min, Math.Min(0, grp.YAxis.Max));
                        for (int i = 0; i < n; i++)
                        {
                            double x = s.X.Values[i], y = s.Y.Values[i];
                            if (y == hole || x == hole) continue;
                            var p1 = DataToPixel(grp, x - half, y); var p2 = DataToPixel(grp, x + half, baseY);
                            var r = RectangleF.FromLTRB(Math.Min(p1.X, p2.X), Math.Min(p1.Y, p2.Y), Math.Max(p1.X, p2.X), Math.Max(p1.Y, p2.Y));
                            g.FillRectangle(brush, r.X, r.Y, Math.Max(1, r.Width), Math.Max(1, r.Height));
                        }
                        continue;
                    }
                    var pts = new List<PointF>();
                    PointF? prev = null;
                    for (int i = 0; i <= n; i++)
                    {
                        bool gap = i == n || s.Y.Values[i] == hole || s.X.Values[i] == hole || double.IsNaN(s.Y.Values[i]);
                        if (gap)
                        {
                            if (pts.Count > 2 && s.FitType == FitTypeEnum.Spline && grp.ChartType == Chart2DTypeEnum.XYPlot) g.DrawCurve(pen, pts.ToArray(), 0.5f);
                            else if (pts.Count > 1) g.DrawLines(pen, pts.ToArray());
                            else if (pts.Count == 1) g.FillRectangle(brush, pts[0].X - 1, pts[0].Y - 1, 2, 2);
                            pts.Clear(); prev = null;
                            continue;
                        }
                        var p = DataToPixel(grp, s.X.Values[i], s.Y.Values[i]);
                        if (grp.ChartType == Chart2DTypeEnum.Step && prev.HasValue)
                            pts.Add(ChartArea.Inverted ? new PointF(prev.Value.X, p.Y) : new PointF(p.X, prev.Value.Y));
                        pts.Add(p); prev = p;
                        if (s.SymbolStyle.Shape != SymbolShapeEnum.None) DrawSymbol(g, s.SymbolStyle, p);
                    }
                }
            }
        }

        private static void DrawSymbol(Graphics g, SymbolStyle st, PointF p)
        {
            float h = st.Size / 2f;
            using (var b = new SolidBrush(st.Color))
            {
                switch (st.Shape)
                {
                    case SymbolShapeEnum.Box: g.FillRectangle(b, p.X - h, p.Y - h, st.Size, st.Size); break;
                    case SymbolShapeEnum.Tri: g.FillPolygon(b, new[] { new PointF(p.X, p.Y - h), new PointF(p.X + h, p.Y + h), new PointF(p.X - h, p.Y + h) }); break;
                    case SymbolShapeEnum.Diamond: g.FillPolygon(b, new[] { new PointF(p.X, p.Y - h), new PointF(p.X + h, p.Y), new PointF(p.X, p.Y + h), new PointF(p.X - h, p.Y) }); break;
                    default: g.FillEllipse(b, p.X - h, p.Y - h, st.Size, st.Size); break;
                }
            }
        }

        private void DrawLabel(Graphics g, Label l, Font font)
        {
            if (!l.Visible || string.IsNullOrEmpty(l.Text)) return;
            PointF anchor;
            if (l.AttachMethod == AttachMethodEnum.DataIndex)
            {
                int gi = Math.Max(0, Math.Min(1, l.AttachMethodData.GroupIndex));
                int x = 0, y = 0;
                if (!ChartGroups[gi].DataIndexToCoord(l.AttachMethodData.SeriesIndex, l.AttachMethodData.PointIndex, ref x, ref y)) return;
                anchor = new PointF(x, y);
            }
            else if (l.AttachMethod == AttachMethodEnum.DataCoordinate) anchor = DataToPixel(ChartGroups[Math.Max(0, Math.Min(1, l.AttachMethodData.GroupIndex))], l.AttachMethodData.X, l.AttachMethodData.Y);
            else anchor = new PointF((float)l.AttachMethodData.X, (float)l.AttachMethodData.Y);
            var f = l.Style.Font ?? font;
            var sz = g.MeasureString(l.Text, f);
            float off = Math.Max(2, l.Offset) + (l.Connected ? 8 : 0);
            var compass = l.Compass;
            if (compass == LabelCompassEnum.Auto) compass = anchor.Y - sz.Height - off < PlotRect.Top ? LabelCompassEnum.SouthEast : anchor.X + sz.Width + off > PlotRect.Right ? LabelCompassEnum.NorthWest : LabelCompassEnum.NorthEast;
            float dx = 0, dy = 0;
            switch (compass)
            {
                case LabelCompassEnum.North: dx = -sz.Width / 2; dy = -sz.Height - off; break;
                case LabelCompassEnum.South: dx = -sz.Width / 2; dy = off; break;
                case LabelCompassEnum.East: dx = off; dy = -sz.Height / 2; break;
                case LabelCompassEnum.West: dx = -sz.Width - off; dy = -sz.Height / 2; break;
                case LabelCompassEnum.NorthWest: dx = -sz.Width - off; dy = -sz.Height - off; break;
                case LabelCompassEnum.SouthEast: dx = off; dy = off; break;
                case LabelCompassEnum.SouthWest: dx = -sz.Width - off; dy = off; break;
                default: dx = off; dy = -sz.Height - off; break;
            }
            var r = new RectangleF(anchor.X + dx, anchor.Y + dy, sz.Width, sz.Height);
            if (l.Connected) g.DrawLine(Pens.Gray, anchor, new PointF(r.X + r.Width / 2, r.Y + r.Height / 2));
            if (!l.Style.BackColor.IsEmpty) using (var bb = new SolidBrush(l.Style.BackColor)) g.FillRectangle(bb, r);
            DrawBorder(g, l.Style.Border, Rectangle.Round(r));
            using (var fb = new SolidBrush(l.Style.ForeColor.IsEmpty ? ForeColor : l.Style.ForeColor)) g.DrawString(l.Text, f, fb, r.Location);
        }

        /// <summary>Pixel position of a marker along its axis.</summary>
        private float MarkerPos(Axis a, ValueLabel l)
        {
            var grp = a.Kind == '2' ? ChartGroups[1] : ChartGroups[0];
            var p = a.Kind == 'X' ? DataToPixel(grp, l.NumericValue, grp.YAxis.Min) : DataToPixel(grp, ChartArea.AxisX.Min, l.NumericValue);
            return (a.Kind == 'X') != ChartArea.Inverted ? p.X : p.Y;
        }

        private void DrawMarker(Graphics g, Axis a, ValueLabel l)
        {
            if (l.NumericValue < a.Min || l.NumericValue > a.Max) return;
            var plot = PlotRect;
            float pos = MarkerPos(a, l);
            bool horizontal = (a.Kind == 'X') != ChartArea.Inverted;
            float s = Math.Min(l.MarkerSize, 20) / 2f;
            using (var pen = new Pen(l.Color)) using (var b = new SolidBrush(l.Color))
            {
                if (horizontal)
                {
                    if (l.GridLine) g.DrawLine(pen, pos, plot.Top, pos, plot.Bottom);
                    g.FillPolygon(b, new[] { new PointF(pos, plot.Bottom), new PointF(pos - s, plot.Bottom + s), new PointF(pos + s, plot.Bottom + s) });
                }
                else
                {
                    if (l.GridLine) g.DrawLine(pen, plot.Left, pos, plot.Right, pos);
                    g.FillPolygon(b, new[] { new PointF(plot.Left, pos), new PointF(plot.Left - s, pos - s), new PointF(plot.Left - s, pos + s) });
                }
            }
        }

        private void DrawLegend(Graphics g, Rectangle r, List<ChartDataSeries> items, Font font)
        {
            int lh = (int)Math.Ceiling(font.GetHeight(g)) + 2;
            int x = r.X, y = r.Y;
            bool row = Legend.Compass == CompassEnum.South || Legend.Compass == CompassEnum.North;
            using (var tb = new SolidBrush(ForeColor))
                foreach (var s in items)
                {
                    int w = 24 + (int)g.MeasureString(s.Label ?? string.Empty, font).Width + 8;
                    if (row && x + w > r.Right && x > r.X) { x = r.X; y += lh; }
                    using (var p = new Pen(s.LineStyle.Color, Math.Max(2, s.LineStyle.Thickness))) g.DrawLine(p, x + 2, y + lh / 2, x + 20, y + lh / 2);
                    g.DrawString(s.Label ?? string.Empty, font, tb, x + 24, y);
                    if (row) x += w; else y += lh;
                }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Draw(e.Graphics, ClientRectangle, true);
            base.OnPaint(e);
        }
        #endregion

        #region Mouse: markers and tooltips
        private ValueLabel MarkerAt(Point p)
        {
            foreach (var a in new[] { ChartArea.AxisX, ChartArea.AxisY, ChartArea.AxisY2 })
                foreach (ValueLabel l in a.ValueLabels)
                {
                    if (!l.IsMarker || !l.Moveable || l.NumericValue < a.Min || l.NumericValue > a.Max) continue;
                    float pos = MarkerPos(a, l);
                    bool horizontal = (a.Kind == 'X') != ChartArea.Inverted;
                    float s = Math.Max(4, Math.Min(l.MarkerSize, 20) / 2f);
                    var plot = PlotRect;
                    if (horizontal && Math.Abs(p.X - pos) <= s && p.Y >= plot.Bottom && p.Y <= plot.Bottom + s + 2) return l;
                    if (horizontal && l.GridLine && Math.Abs(p.X - pos) <= 3 && p.Y >= plot.Top && p.Y <= plot.Bottom) return l;
                    if (!horizontal && Math.Abs(p.Y - pos) <= s && p.X <= plot.Left && p.X >= plot.Left - s - 2) return l;
                    if (!horizontal && l.GridLine && Math.Abs(p.Y - pos) <= 3 && p.X >= plot.Left && p.X <= plot.Right) return l;
                }
            return null;
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            // Pressing on a moveable marker drags it; the press then is not passed on.
            if (e.Button == MouseButtons.Left) { mDragging = MarkerAt(e.Location); if (mDragging != null) { Capture = true; return; } }
            base.OnMouseDown(e);
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            if (mDragging != null)
            {
                var a = mDragging.Axis;
                var grp = a.Kind == '2' ? ChartGroups[1] : ChartGroups[0];
                double dx, dy;
                PixelToData(grp, e.X, e.Y, out dx, out dy);
                double v = a.Kind == 'X' ? dx : dy;
                mDragging.NumericValue = Math.Max(a.Min, Math.Min(a.Max, v));
                return;
            }
            Cursor = MarkerAt(e.Location) != null ? ((ChartArea.Inverted ? Cursors.HSplit : Cursors.VSplit)) : Cursor == Cursors.VSplit || Cursor == Cursors.HSplit ? Cursors.Default : Cursor;
            if (ToolTip.Enabled) UpdateTip(e.Location);
            base.OnMouseMove(e);
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            if (mDragging != null) { mDragging = null; Capture = false; return; }
            base.OnMouseUp(e);
        }

        private void UpdateTip(Point p)
        {
            string text = null;
            var plot = PlotRect;
            for (int gi = 0; gi < 2 && text == null; gi++)
            {
                var grp = ChartGroups[gi];
                int si = 0;
                foreach (ChartDataSeries s in grp.ChartData.SeriesList)
                {
                    if (s.Display == SeriesDisplayEnum.Show && !string.IsNullOrEmpty(s.TooltipText))
                        for (int i = 0; i < s.Length; i++)
                        {
                            if (s.Y.Values[i] == grp.ChartData.Hole) continue;
                            var q = DataToPixel(grp, s.X.Values[i], s.Y.Values[i]);
                            if (Math.Abs(q.X - p.X) <= 4 && Math.Abs(q.Y - p.Y) <= 4)
                            {
                                var xs = s.X.IsDate ? DateTime.FromOADate(s.X.Values[i]).ToString(CultureInfo.CurrentCulture) : s.X.Values[i].ToString(CultureInfo.CurrentCulture);
                                text = s.TooltipText.Replace("{#TEXT}", s.Label ?? string.Empty).Replace("{#XVAL}", xs).Replace("{#YVAL}", s.Y.Values[i].ToString("G6", CultureInfo.CurrentCulture));
                                break;
                            }
                        }
                    if (text != null) break;
                    si++;
                }
            }
            if (text == null && !plot.Contains(p))
            {
                bool below = p.Y > plot.Bottom, leftOf = p.X < plot.Left;
                var xAxisArea = ChartArea.Inverted ? leftOf : below;
                var yAxisArea = ChartArea.Inverted ? below : leftOf;
                if (xAxisArea) text = ChartArea.AxisX.TooltipText; else if (yAxisArea) text = ChartArea.AxisY.TooltipText; else if (p.X > plot.Right) text = ChartArea.AxisY2.TooltipText;
            }
            if (text == mTipText) return;
            mTipText = text;
            if (string.IsNullOrEmpty(text)) mTip.Hide(this); else mTip.Show(text, this, p.X + 12, p.Y + 12, 4000);
        }
        #endregion

        #region Images and printing
        public Image GetImage() => GetImage(ImageFormat.Bmp, Size);
        public Image GetImage(ImageFormat format) => GetImage(format, Size);
        /// <summary>The chart drawn at the given size, in the given image format.</summary>
        public Image GetImage(ImageFormat format, Size size)
        {
            var bmp = new Bitmap(Math.Max(1, size.Width), Math.Max(1, size.Height));
            var saved = PlotRect;
            using (var g = Graphics.FromImage(bmp)) Draw(g, new Rectangle(Point.Empty, bmp.Size), false);
            PlotRect = saved;
            Invalidate();
            if (format == null || format.Guid == ImageFormat.Bmp.Guid || format.Guid == ImageFormat.MemoryBmp.Guid) return bmp;
            var ms = new MemoryStream();
            bmp.Save(ms, format);
            bmp.Dispose();
            ms.Position = 0;
            return Image.FromStream(ms);
        }

        private PageSettings Page => mPageSettings ?? (mPageSettings = new PageSettings(Printer));
        private PrinterSettings Printer => mPrinterSettings ?? (mPrinterSettings = new PrinterSettings());

        public void PageSetup()
        {
            using (var d = new PageSetupDialog { PageSettings = Page, PrinterSettings = Printer }) d.ShowDialog(FindForm());
        }
        public void PrintSetup()
        {
            using (var d = new PrintDialog { PrinterSettings = Printer }) d.ShowDialog(FindForm());
        }
        public void PrintChart() => PrintChart(PrintScaleEnum.ScaleToFit);
        public void PrintChart(PrintScaleEnum scale) => PrintChart(scale, Rectangle.Empty, Page);
        /// <summary>Prints the chart on one page, in bounds (1/100 inch; empty = the page margins).</summary>
        public void PrintChart(PrintScaleEnum scale, Rectangle bounds, PageSettings pageSettings)
        {
            using (var doc = new PrintDocument())
            {
                var ps = pageSettings ?? Page;
                doc.PrinterSettings = ps.PrinterSettings ?? Printer;
                doc.DefaultPageSettings = ps;
                if (PrintDialogUsage)
                    using (var d = new PrintDialog { Document = doc, UseEXDialog = true })
                        if (d.ShowDialog(FindForm()) != DialogResult.OK) return;
                doc.PrintPage += (s, e) =>
                {
                    var r = bounds.IsEmpty ? e.MarginBounds : bounds;
                    if (scale == PrintScaleEnum.NoScale) r.Size = Size;
                    else if (scale == PrintScaleEnum.ScaleToFit)
                    {
                        double k = Math.Min(r.Width / (double)Math.Max(1, Width), r.Height / (double)Math.Max(1, Height));
                        r.Size = new Size((int)(Width * k), (int)(Height * k));
                    }
                    var saved = PlotRect;
                    var state = e.Graphics.Save();
                    e.Graphics.TranslateTransform(r.X, r.Y);
                    e.Graphics.ScaleTransform(r.Width / (float)Math.Max(1, Width), r.Height / (float)Math.Max(1, Height));
                    Draw(e.Graphics, new Rectangle(0, 0, Width, Height), false);
                    e.Graphics.Restore(state);
                    PlotRect = saved;
                    e.HasMorePages = false;
                };
                doc.Print();
            }
            Invalidate();
        }
        #endregion

        #region ISupportInitialize
        public void BeginInit() { }
        public void EndInit() { Invalidate(); }
        #endregion

        protected override void Dispose(bool disposing)
        {
            if (disposing) mTip.Dispose();
            base.Dispose(disposing);
        }
    }
}
