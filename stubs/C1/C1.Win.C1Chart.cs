// A small stand-in for the ComponentOne 2D chart library, written for this project from its callers:
// two chart groups of X/Y series drawn with GDI+ on the control (lines, symbols, splines, bars),
// axes with auto or fixed scales (linear or logarithmic, reversed), grid lines, header, footer,
// legend, labels and alarm zones, and the conversions between data and pixel coordinates.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;

namespace C1.Win.C1Chart
{
    public enum Chart2DTypeEnum { XYPlot, Pie, Bar, Area, Polar, Radar, Bubble, HiLo, HiLoOpenClose, Candle, Gantt, Step, Scatter, Histogram }
    public enum SymbolShapeEnum { None, Dot, Box, Tri, Diamond, Star, VerticalLine, HorizontalLine, Cross, Circle, Square, InvertedTri, DiagCross, OpenTri, OpenDiamond, OpenInvertedTri }
    public enum LinePatternEnum { Solid, Dash, Dot, DashDot, DashDotDot, None }
    public enum CompassEnum { North, South, East, West }
    public enum SeriesDisplayEnum { Show, Hide, Exclude, ExcludeHoles, Normal = Show }
    public enum FitTypeEnum { Line, Spline, Beziers }
    public enum ScrollBarAppearanceEnum { Normal, Default, Flat, XP, XP_Flat }
    public enum AlarmZoneShapeEnum { Rectangle, Ellipse, Polygon }
    public enum PolygonSourceEnum { Custom, SeriesData }
    public enum ChartRegionEnum { Outside, Chart, ChartArea, PlotArea, Header, Footer, Legend, AxisX, AxisY, AxisY2, DataLabel }
    public enum PlotElementEnum { Invalid, Points, Lines, Series, SeriesLabel, DataLabel, AxisX, AxisY, AxisY2, Legend, Header, Footer, ChartArea, PlotArea, ChartLabel }
    public enum HighlightActivationEnum { None, MouseMove, MouseClick, Invalid }
    public enum PrintScaleEnum { NoScale, FitToPage, Stretch, FitToWidth, FitToHeight }
    public enum CoordinateFocusEnum { XandYCoord, XCoord, YCoord }
    public enum AttachMethodEnum { Coordinate, DataCoordinate, DataIndex, DataIndexY }
    public enum LabelCompassEnum { North, South, East, West, NorthEast, NorthWest, SouthEast, SouthWest, Radial, Auto }
    public enum AlignHorzEnum { General, Left, Center, Right }
    public enum AlignVertEnum { Top, Center, Bottom }
    public enum AxisTickEnum { None, Inside, Outside, Cross }
    public enum AnnotationMethodEnum { Values, ValueLabels, DateTimeLabels, Mixed }
    public enum FormatEnum { NumericManual, NumericGeneral, NumericCurrency, NumericPercentage, NumericScientific, DateManual, DateGeneral }
    public enum ChartDataArrayTypeEnum { X, Y, Y1, Y2, Y3 }
    [Flags]
    public enum PropertyPageFlags
    {
        None = 0, HeaderFooter = 1, Legend = 2, ChartArea = 4, AxisX = 256, AxisY = 512, AxisY2 = 1024,
        Series = 4096, Groups = 8192, Data = 16384, All = -1
    }

    public class ChartStyle
    {
        public Color BackColor { get; set; } = Color.Transparent;
        public Color ForeColor { get; set; } = Color.Black;
        public Font Font { get; set; }
        public AlignHorzEnum HorizontalAlignment { get; set; }
        public AlignVertEnum VerticalAlignment { get; set; }
        public int Rotation { get; set; }
        public bool Opaque { get; set; }
        public ChartBorder Border { get; } = new ChartBorder();
        public Color BackColor2 { get; set; }
    }

    public class ChartBorder
    {
        public BorderStyleEnum BorderStyle { get; set; }
        public Color Color { get; set; } = Color.Black;
        public int Thickness { get; set; } = 1;
        public int Rounding { get; set; }
    }
    public enum BorderStyleEnum { None, Solid, Dashed, Dotted, Double, Raised, Inset, Groove, Fillet, Opaque, RaisedBevel, InsetBevel }

    public class ChartSymbolStyle
    {
        public SymbolShapeEnum Shape { get; set; } = SymbolShapeEnum.Box;
        public int Size { get; set; } = 5;
        public Color Color { get; set; } = Color.Empty;
        public Color OutlineColor { get; set; } = Color.Empty;
        public int OutlineWidth { get; set; } = 1;
    }

    public class ChartLineStyle
    {
        public Color Color { get; set; } = Color.Empty;
        public LinePatternEnum Pattern { get; set; }
        public int Thickness { get; set; } = 1;
        internal Pen MakePen(Color fallback)
        {
            var p = new Pen(Color.IsEmpty ? fallback : Color, Math.Max(1, Thickness));
            switch (Pattern)
            {
                case LinePatternEnum.Dash: p.DashStyle = DashStyle.Dash; break;
                case LinePatternEnum.Dot: p.DashStyle = DashStyle.Dot; break;
                case LinePatternEnum.DashDot: p.DashStyle = DashStyle.DashDot; break;
                case LinePatternEnum.DashDotDot: p.DashStyle = DashStyle.DashDotDot; break;
            }
            return p;
        }
    }

    public class ChartDataArray : IEnumerable
    {
        internal object[] values = new object[0];
        internal readonly ChartDataSeries owner;
        internal ChartDataArray(ChartDataSeries s) { owner = s; }
        public int Length { get { return values.Length; } }
        public object this[int i]
        {
            get { return values[i]; }
            set { if (i >= values.Length) Array.Resize(ref values, i + 1); values[i] = value; owner?.Changed(); }
        }
        public void CopyDataIn(object data)
        {
            if (data == null) values = new object[0];
            else if (data is IEnumerable && !(data is string)) values = ((IEnumerable)data).Cast<object>().ToArray();
            else values = new[] { data };
            owner?.Changed();
        }
        public object CopyDataOut() { return values.Clone(); }
        public object CopyDataOut(Type t)
        {
            var a = Array.CreateInstance(t, values.Length);
            for (int i = 0; i < values.Length; i++) a.SetValue(Convert.ChangeType(values[i], t, CultureInfo.InvariantCulture), i);
            return a;
        }
        public void Clear() { values = new object[0]; owner?.Changed(); }
        public IEnumerator GetEnumerator() { return values.GetEnumerator(); }
        internal double Value(int i)
        {
            if (i >= values.Length || values[i] == null || values[i] is DBNull) return double.NaN;
            var v = values[i];
            if (v is DateTime) return ((DateTime)v).ToOADate();
            try { return Convert.ToDouble(v, CultureInfo.CurrentCulture); } catch { return double.NaN; }
        }
    }

    public class ChartPointDataArray
    {
        readonly ChartDataSeries owner;
        internal ChartPointDataArray(ChartDataSeries s) { owner = s; }
        public int Length { get { return owner.Length; } }
        public PointF this[int i]
        {
            get { return new PointF((float)owner.X.Value(i), (float)owner.Y.Value(i)); }
            set { owner.X[i] = value.X; owner.Y[i] = value.Y; }
        }
        public void CopyDataIn(object data)
        {
            var pts = ((IEnumerable)data).Cast<object>().Select(o => (PointF)o).ToArray();
            owner.X.values = pts.Select(p => (object)(double)p.X).ToArray();
            owner.Y.values = pts.Select(p => (object)(double)p.Y).ToArray();
            owner.Changed();
        }
        public object CopyDataOut() { var a = new PointF[Length]; for (int i = 0; i < a.Length; i++) a[i] = this[i]; return a; }
    }

    public class ValueLabel
    {
        public string Text { get; set; }
        public double NumericValue { get; set; }
        public object Value { get; set; }
        public bool Appearance { get; set; }
        public Color Color { get; set; }
    }

    public class DataLabel
    {
        public string Text { get; set; } = "";
        public bool Visible { get; set; }
        public int Offset { get; set; }
        public LabelCompassEnum Compass { get; set; } = LabelCompassEnum.North;
        public ChartStyle Style { get; } = new ChartStyle();
    }

    public class ChartDataSeries
    {
        internal ChartDataSeriesCollection owner;
        public ChartDataSeries()
        {
            X = new ChartDataArray(this); Y = new ChartDataArray(this);
            Y1 = new ChartDataArray(this); Y2 = new ChartDataArray(this); Y3 = new ChartDataArray(this);
            PointData = new ChartPointDataArray(this);
        }
        public ChartDataArray X { get; }
        public ChartDataArray Y { get; }
        public ChartDataArray Y1 { get; }
        public ChartDataArray Y2 { get; }
        public ChartDataArray Y3 { get; }
        public ChartPointDataArray PointData { get; }
        public ChartSymbolStyle SymbolStyle { get; } = new ChartSymbolStyle();
        public ChartLineStyle LineStyle { get; } = new ChartLineStyle();
        public DataLabel DataLabel { get; } = new DataLabel();
        public string Label { get; set; } = "";
        public bool LegendEntry { get; set; } = true;
        public string TooltipText { get; set; } = "";
        SeriesDisplayEnum display;
        public SeriesDisplayEnum Display { get { return display; } set { display = value; Changed(); } }
        public FitTypeEnum FitType { get; set; }
        public object Tag { get; set; }
        public string Name { get; set; }
        public int Length { get { return Math.Max(X.Length, Y.Length); } set { } }
        public int Offset { get; set; }
        public bool AutoEnumerate { get; set; }
        public ChartGroup Group { get { return owner?.data?.group; } }
        public int SeriesIndex { get { return owner == null ? -1 : owner.IndexOf(this); } }
        internal void Changed() { Group?.chart?.DataChanged(); }
        internal double XAt(int i) { return X.Length == 0 || AutoEnumerate ? i : X.Value(i); }
        internal Color SeriesColor
        {
            get
            {
                if (!LineStyle.Color.IsEmpty) return LineStyle.Color;
                if (!SymbolStyle.Color.IsEmpty) return SymbolStyle.Color;
                return ChartData.Palette[Math.Max(0, SeriesIndex) % ChartData.Palette.Length];
            }
        }
    }

    public class ChartDataSeriesCollection : IEnumerable
    {
        internal readonly ChartData data;
        readonly List<ChartDataSeries> list = new List<ChartDataSeries>();
        internal ChartDataSeriesCollection(ChartData d) { data = d; }
        public int Count { get { return list.Count; } }
        public ChartDataSeries this[int i] { get { return list[i]; } }
        public ChartDataSeries this[string label] { get { return list.FirstOrDefault(s => s.Label == label); } }
        public ChartDataSeries AddNewSeries() { var s = new ChartDataSeries(); Add(s); return s; }
        public int Add(ChartDataSeries s) { s.owner = this; list.Add(s); Changed(); return list.Count - 1; }
        public void Insert(int i, ChartDataSeries s) { s.owner = this; list.Insert(i, s); Changed(); }
        public void Remove(ChartDataSeries s) { list.Remove(s); Changed(); }
        public void RemoveAt(int i) { list.RemoveAt(i); Changed(); }
        public void Clear() { list.Clear(); Changed(); }
        public int IndexOf(ChartDataSeries s) { return list.IndexOf(s); }
        public bool Contains(ChartDataSeries s) { return list.Contains(s); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
        void Changed() { data.group?.chart?.DataChanged(); }
    }

    public class DataHighlight
    {
        public ChartSymbolStyle SymbolStyle { get; } = new ChartSymbolStyle();
        public ChartLineStyle LineStyle { get; } = new ChartLineStyle();
        public HighlightActivationEnum Activation { get; set; }
        public bool Enabled { get; set; }
    }

    public class ChartData
    {
        internal static readonly Color[] Palette = { Color.DarkBlue, Color.Red, Color.Green, Color.DarkOrange, Color.Purple, Color.Teal, Color.Brown, Color.Magenta, Color.Olive, Color.SteelBlue };
        internal readonly ChartGroup group;
        internal ChartData(ChartGroup g) { group = g; SeriesList = new ChartDataSeriesCollection(this); }
        public ChartDataSeriesCollection SeriesList { get; }
        public DataHighlight HighLight { get; } = new DataHighlight();
        public object FunctionsList { get; set; }
        public object TrendsList { get; set; }
        public object this[int i] { get { return SeriesList[i]; } }
    }

    public class ChartGroup
    {
        internal C1Chart chart;
        internal int index;
        internal ChartGroup(C1Chart c, int i) { chart = c; index = i; ChartData = new ChartData(this); }
        public ChartData ChartData { get; }
        public Chart2DTypeEnum ChartType { get; set; }
        public string Name { get; set; }
        public bool Use3D { get; set; }
        public bool Stacked { get; set; }
        public bool ShowOutline { get; set; } = true;
        public object Bar { get; set; }

        internal Axis YAxis { get { return index == 1 && chart.ChartArea.AxisY2.Visible ? chart.ChartArea.AxisY2 : chart.ChartArea.AxisY; } }

        public bool DataCoordToCoord(double x, double y, ref int px, ref int py)
        {
            var pa = chart.PlotRect;
            px = (int)Math.Round(chart.ChartArea.AxisX.ToPixel(x, pa.Left, pa.Right));
            py = (int)Math.Round(YAxis.ToPixel(y, pa.Bottom, pa.Top));
            return pa.Contains(px, py);
        }
        public bool DataCoordToCoord(double x, double y, ref float px, ref float py)
        {
            var pa = chart.PlotRect;
            px = (float)chart.ChartArea.AxisX.ToPixel(x, pa.Left, pa.Right);
            py = (float)YAxis.ToPixel(y, pa.Bottom, pa.Top);
            return pa.Contains((int)px, (int)py);
        }
        public bool CoordToDataCoord(int px, int py, ref double x, ref double y)
        {
            var pa = chart.PlotRect;
            x = chart.ChartArea.AxisX.FromPixel(px, pa.Left, pa.Right);
            y = YAxis.FromPixel(py, pa.Bottom, pa.Top);
            return pa.Contains(px, py);
        }
        public bool CoordToDataCoord(int px, int py, ref float x, ref float y)
        {
            double dx = 0, dy = 0;
            bool ok = CoordToDataCoord(px, py, ref dx, ref dy);
            x = (float)dx; y = (float)dy;
            return ok;
        }
        public bool DataIndexToCoord(int series, int point, ref int px, ref int py)
        {
            var s = ChartData.SeriesList[series];
            return DataCoordToCoord(s.XAt(point), s.Y.Value(point), ref px, ref py);
        }
        // The series whose points (or lines) pass nearest to the pixel, within a few pixels.
        public bool CoordToSeriesIndex(int px, int py, PlotElementEnum element, ref int series, ref int point)
        {
            series = -1; point = -1;
            double best = 6;
            for (int s = 0; s < ChartData.SeriesList.Count; s++)
            {
                var ser = ChartData.SeriesList[s];
                if (ser.Display != SeriesDisplayEnum.Show) continue;
                PointF prev = PointF.Empty;
                for (int i = 0; i < ser.Length; i++)
                {
                    float x = 0, y = 0;
                    DataCoordToCoord(ser.XAt(i), ser.Y.Value(i), ref x, ref y);
                    if (float.IsNaN(x) || float.IsNaN(y)) continue;
                    double d = Math.Sqrt((x - px) * (x - px) + (y - py) * (y - py));
                    if (d < best) { best = d; series = s; point = i; }
                    if (element != PlotElementEnum.Points && i > 0)
                    {
                        double dx = x - prev.X, dy = y - prev.Y, len2 = dx * dx + dy * dy;
                        double t = len2 == 0 ? 0 : Math.Max(0, Math.Min(1, ((px - prev.X) * dx + (py - prev.Y) * dy) / len2));
                        double ds = Math.Sqrt(Math.Pow(prev.X + t * dx - px, 2) + Math.Pow(prev.Y + t * dy - py, 2));
                        if (ds < best) { best = ds; series = s; point = t < 0.5 ? i - 1 : i; }
                    }
                    prev = new PointF(x, y);
                }
            }
            return series >= 0;
        }

        public bool CoordToDataIndex(int px, int py, CoordinateFocusEnum focus, ref int series, ref int point, ref int distance)
        {
            series = -1; point = -1; distance = int.MaxValue;
            for (int s = 0; s < ChartData.SeriesList.Count; s++)
            {
                var ser = ChartData.SeriesList[s];
                if (ser.Display != SeriesDisplayEnum.Show) continue;
                for (int i = 0; i < ser.Length; i++)
                {
                    int x = 0, y = 0;
                    DataIndexToCoord(s, i, ref x, ref y);
                    int d = focus == CoordinateFocusEnum.XCoord ? Math.Abs(x - px) : focus == CoordinateFocusEnum.YCoord ? Math.Abs(y - py)
                        : (int)Math.Sqrt((double)(x - px) * (x - px) + (double)(y - py) * (y - py));
                    if (d < distance) { distance = d; series = s; point = i; }
                }
            }
            return series >= 0;
        }
    }

    public class ChartGroupsCollection : IEnumerable
    {
        readonly ChartGroup[] groups;
        internal ChartGroupsCollection(C1Chart c) { groups = new[] { new ChartGroup(c, 0), new ChartGroup(c, 1) }; }
        public ChartGroup Group0 { get { return groups[0]; } }
        public ChartGroup Group1 { get { return groups[1]; } }
        public ChartGroup this[int i] { get { return groups[i]; } }
        public int Count { get { return groups.Length; } }
        public IEnumerator GetEnumerator() { return groups.GetEnumerator(); }
    }

    public class ChartGridStyle
    {
        public bool Visible { get; set; }
        public double Spacing { get; set; }
        public bool AutoSpace { get; set; } = true;
        public Color Color { get; set; } = Color.LightGray;
        public LinePatternEnum Pattern { get; set; } = LinePatternEnum.Dash;
        public int Thickness { get; set; } = 1;
    }

    public class AxisScrollBar
    {
        public bool Visible { get; set; }
        public ScrollBarAppearanceEnum Appearance { get; set; }
        public double Min { get; set; }
        public double Max { get; set; }
        public double Scale { get; set; } = 1;
        public int Size { get; set; } = 12;
        public bool Buttons { get; set; } = true;
        public List<object> ScaleMenuItems { get; } = new List<object>();
    }

    public class Axis
    {
        internal readonly C1Chart chart;
        double min, max, unitMajor, unitMinor, logBase = 10;
        bool autoMin = true, autoMax = true, isLog, visible = true;
        Tuple<double, double> range;
        int rangeStamp = -1;
        internal Axis(C1Chart c) { chart = c; }
        public string Text { get; set; } = "";
        public bool Visible { get { return visible; } set { visible = value; chart.DataChanged(); } }
        public CompassEnum Compass { get; set; }
        public bool Reversed { get; set; }
        public bool AutoMin { get { return autoMin; } set { autoMin = value; chart.DataChanged(); } }
        public bool AutoMax { get { return autoMax; } set { autoMax = value; chart.DataChanged(); } }
        public bool AutoMajor { get; set; } = true;
        public bool AutoMinor { get; set; } = true;
        public double Min { get { return AutoMin ? Range().Item1 : min; } set { min = value; AutoMin = false; } }
        public double Max { get { return AutoMax ? Range().Item2 : max; } set { max = value; AutoMax = false; } }
        public double UnitMajor { get { return AutoMajor || unitMajor <= 0 ? AutoUnit() : unitMajor; } set { unitMajor = value; AutoMajor = false; chart.Invalidate(); } }
        public double UnitMinor { get { return AutoMinor || unitMinor <= 0 ? UnitMajor / 2 : unitMinor; } set { unitMinor = value; AutoMinor = false; chart.Invalidate(); } }
        public double Origin { get; set; }
        public bool AutoOrigin { get; set; } = true;
        public bool IsLogarithmic { get { return isLog; } set { isLog = value; chart.DataChanged(); } }
        public double LogarithmicBase { get { return logBase; } set { logBase = value; chart.DataChanged(); } }
        public int Thickness { get; set; } = 1;
        public ChartGridStyle GridMajor { get; } = new ChartGridStyle();
        public ChartGridStyle GridMinor { get; } = new ChartGridStyle();
        public AxisScrollBar ScrollBar { get; } = new AxisScrollBar();
        public ChartStyle Style { get; } = new ChartStyle();
        public Font Font { get; set; }
        public Color ForeColor { get; set; } = Color.Black;
        public AxisTickEnum TickMajor { get; set; } = AxisTickEnum.Outside;
        public AxisTickEnum TickMinor { get; set; } = AxisTickEnum.None;
        public AnnotationMethodEnum AnnoMethod { get; set; }
        public FormatEnum AnnoFormat { get; set; } = FormatEnum.NumericGeneral;
        public string AnnoFormatString { get; set; }
        public int AnnotationRotation { get; set; }
        public List<ValueLabel> ValueLabels { get; } = new List<ValueLabel>();
        public bool NoAnnoOverlap { get; set; } = true;
        internal bool IsX;
        internal bool IsY2;

        // The scale's ends, worked out again only after the data or the axis changed.
        internal Tuple<double, double> Range()
        {
            if (rangeStamp != chart.stamp) { range = ComputeRange(); rangeStamp = chart.stamp; }
            return range;
        }

        Tuple<double, double> ComputeRange()
        {
            double lo = double.MaxValue, hi = double.MinValue;
            foreach (ChartGroup g in chart.ChartGroups)
            {
                if (!IsX && g.YAxis != this) continue;
                foreach (ChartDataSeries s in g.ChartData.SeriesList)
                {
                    if (s.Display == SeriesDisplayEnum.Exclude) continue;
                    for (int i = 0; i < s.Length; i++)
                    {
                        double v = IsX ? s.XAt(i) : s.Y.Value(i);
                        if (double.IsNaN(v) || double.IsInfinity(v) || (IsLogarithmic && v <= 0)) continue;
                        lo = Math.Min(lo, v); hi = Math.Max(hi, v);
                    }
                }
            }
            if (!AutoMin) lo = min;
            if (!AutoMax) hi = max;
            if (lo == double.MaxValue) lo = IsLogarithmic ? 1 : 0;
            if (hi == double.MinValue) hi = IsLogarithmic ? 10 : lo + 10;
            if (hi <= lo) { if (AutoMax) hi = lo + (IsLogarithmic ? lo * 9 : Math.Max(1, Math.Abs(lo))); else if (AutoMin) lo = hi - Math.Max(1, Math.Abs(hi)); }
            if (IsLogarithmic)
            {
                double b = LogarithmicBase > 1 ? LogarithmicBase : 10;
                if (AutoMin) lo = Math.Pow(b, Math.Floor(Math.Log(lo, b)));
                if (AutoMax) hi = Math.Pow(b, Math.Ceiling(Math.Log(hi, b)));
                if (hi <= lo) hi = lo * b;
            }
            else
            {
                double u = Nice((hi - lo) / 6);
                if (AutoMin) lo = Math.Floor(lo / u) * u;
                if (AutoMax) hi = Math.Ceiling(hi / u) * u;
                if (hi <= lo) hi = lo + u;
            }
            return Tuple.Create(lo, hi);
        }

        static double Nice(double raw)
        {
            if (raw <= 0 || double.IsNaN(raw) || double.IsInfinity(raw)) return 1;
            double p = Math.Pow(10, Math.Floor(Math.Log10(raw))), f = raw / p;
            return (f <= 1 ? 1 : f <= 2 ? 2 : f <= 5 ? 5 : 10) * p;
        }
        double AutoUnit() { var r = Range(); return Nice((r.Item2 - r.Item1) / 6); }

        double T(double v) { return IsLogarithmic ? Math.Log(Math.Max(v, double.Epsilon), LogarithmicBase > 1 ? LogarithmicBase : 10) : v; }
        double TInv(double v) { return IsLogarithmic ? Math.Pow(LogarithmicBase > 1 ? LogarithmicBase : 10, v) : v; }

        // lowPix is where Min is drawn and highPix where Max is drawn (swapped when Reversed).
        internal double ToPixel(double v, double lowPix, double highPix)
        {
            var r = Range();
            double a = T(r.Item1), b = T(r.Item2);
            if (Reversed) { var t = lowPix; lowPix = highPix; highPix = t; }
            return lowPix + (T(v) - a) / (b - a) * (highPix - lowPix);
        }
        internal double FromPixel(double p, double lowPix, double highPix)
        {
            var r = Range();
            double a = T(r.Item1), b = T(r.Item2);
            if (Reversed) { var t = lowPix; lowPix = highPix; highPix = t; }
            return TInv(a + (p - lowPix) / (highPix - lowPix) * (b - a));
        }
        internal IEnumerable<double> Ticks(bool minor)
        {
            var r = Range();
            if (IsLogarithmic)
            {
                double b = LogarithmicBase > 1 ? LogarithmicBase : 10;
                for (double d = Math.Pow(b, Math.Floor(Math.Log(r.Item1, b))); d <= r.Item2 * 1.0000001; d *= b)
                {
                    if (!minor) { if (d >= r.Item1 * 0.9999999) yield return d; }
                    else for (int k = 2; k < b; k++) if (d * k >= r.Item1 && d * k <= r.Item2) yield return d * k;
                }
                yield break;
            }
            double u = minor ? (GridMinor.Spacing > 0 && !GridMinor.AutoSpace ? GridMinor.Spacing : UnitMinor) : (GridMajor.Spacing > 0 && !GridMajor.AutoSpace ? GridMajor.Spacing : UnitMajor);
            if (u <= 0 || (r.Item2 - r.Item1) / u > 500) yield break;
            for (double d = Math.Ceiling(r.Item1 / u - 1e-9) * u; d <= r.Item2 + u * 1e-9; d += u) yield return Math.Abs(d) < u * 1e-9 ? 0 : d;
        }
        internal string Format(double v)
        {
            if (AnnoMethod == AnnotationMethodEnum.ValueLabels)
            {
                var vl = ValueLabels.FirstOrDefault(l => Math.Abs(l.NumericValue - v) < 1e-9);
                return vl?.Text ?? "";
            }
            return string.IsNullOrEmpty(AnnoFormatString) ? v.ToString("G6", CultureInfo.CurrentCulture) : v.ToString(AnnoFormatString, CultureInfo.CurrentCulture);
        }
    }

    public class AlarmZonePolygonData
    {
        public PolygonSourceEnum PolygonSource { get; set; }
        public int SeriesIndex { get; set; }
        public PointF[] Points { get; set; }
    }

    public class AlarmZone
    {
        public string Name { get; set; }
        public Color BackColor { get; set; } = Color.Red;
        public Color ForeColor { get; set; } = Color.Black;
        public AlarmZoneShapeEnum Shape { get; set; }
        public AlarmZonePolygonData PolygonData { get; } = new AlarmZonePolygonData();
        public double NearExtent { get; set; }
        public double FarExtent { get; set; }
        public double UpperExtent { get; set; }
        public double LowerExtent { get; set; }
        public bool Visible { get; set; } = true;
        public int GroupIndex { get; set; }
        public bool UpperExtentAuto { get; set; }
        public bool LowerExtentAuto { get; set; }
    }

    public class AlarmZonesCollection : IEnumerable
    {
        readonly List<AlarmZone> list = new List<AlarmZone>();
        public AlarmZone AddNewZone() { var z = new AlarmZone(); list.Add(z); return z; }
        public void Clear() { list.Clear(); }
        public int Count { get { return list.Count; } }
        public AlarmZone this[int i] { get { return list[i]; } }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class PlotArea
    {
        public AlarmZonesCollection AlarmZones { get; } = new AlarmZonesCollection();
        public Color BackColor { get; set; } = Color.Transparent;
        public ChartBorder Boxed { get; } = new ChartBorder();
        public bool View3D { get; set; }
    }

    public class Area
    {
        internal Area(C1Chart c)
        {
            AxisX = new Axis(c) { IsX = true, Compass = CompassEnum.South };
            AxisY = new Axis(c) { Compass = CompassEnum.West };
            AxisY2 = new Axis(c) { IsY2 = true, Compass = CompassEnum.East, Visible = false };
        }
        public Axis AxisX { get; }
        public Axis AxisY { get; }
        public Axis AxisY2 { get; }
        public PlotArea PlotArea { get; } = new PlotArea();
        public ChartStyle Style { get; } = new ChartStyle();
        public bool Visible { get; set; } = true;
        public bool Inverted { get; set; }
        public Point Location { get; set; }
        public Size Size { get; set; }
        public int Margins { get; set; }
    }

    public class Title
    {
        readonly C1Chart chart;
        string text = "";
        internal Title(C1Chart c) { chart = c; }
        public string Text { get { return text; } set { text = value ?? ""; chart.Invalidate(); } }
        public bool Visible { get; set; } = true;
        public CompassEnum Compass { get; set; }
        public ChartStyle Style { get; } = new ChartStyle();
        public Point Location { get; set; }
        public Size Size { get; set; }
        // Appends a run of text; the stand-in draws the title in one font and colour.
        public void AppendRtfText(string text, Font font) { Text += text; }
        public void AppendRtfText(string text, Color color, Font font) { Text += text; }
        public void AppendRtfText(string text, Color color, Font font, HorizontalAlignment align) { Text += text; }
    }

    public class Legend
    {
        readonly C1Chart chart;
        internal readonly List<Tuple<Rectangle, int, int>> entries = new List<Tuple<Rectangle, int, int>>();
        internal Rectangle bounds;
        internal Legend(C1Chart c) { chart = c; }
        public bool Visible { get; set; }
        public string Text { get; set; } = "";
        public CompassEnum Compass { get; set; } = CompassEnum.East;
        public ChartStyle Style { get; } = new ChartStyle();
        public Point Location { get; set; }
        public Size Size { get; set; }
        public Orientation Orientation { get; set; } = Orientation.Vertical;
        public bool Reversed { get; set; }
        public bool SeriesFromCoord(int x, int y, ref int group, ref int series)
        {
            foreach (var e in entries)
                if (e.Item1.Contains(x, y)) { group = e.Item2; series = e.Item3; return true; }
            return false;
        }
    }

    public class ChartToolTip
    {
        public bool Enabled { get; set; }
        public PlotElementEnum PlotElement { get; set; } = PlotElementEnum.Points;
        public int InitialDelay { get; set; } = 500;
        public int AutoPopDelay { get; set; } = 5000;
        public bool SelectAction { get; set; }
    }

    public class AttachMethodData
    {
        public int GroupIndex { get; set; }
        public int SeriesIndex { get; set; }
        public int PointIndex { get; set; }
        public double X { get; set; }
        public double Y { get; set; }
    }

    // Named in lower case: Visual Basic callers find it as Label, while C# files that import both
    // this namespace and System.Windows.Forms keep their Label unambiguous.
    public class label
    {
        internal Rectangle bounds;
        public string Name { get; set; }
        public string Text { get; set; } = "";
        public bool Visible { get; set; } = true;
        public LabelCompassEnum Compass { get; set; } = LabelCompassEnum.North;
        public int Offset { get; set; }
        public AttachMethodEnum AttachMethod { get; set; }
        public AttachMethodData AttachMethodData { get; } = new AttachMethodData();
        public ChartStyle Style { get; } = new ChartStyle();
        public bool Connected { get; set; }
        public Size Size { get; set; }
    }

    public class LabelsCollection : IEnumerable
    {
        internal readonly List<label> list = new List<label>();
        public label AddNewLabel() { var l = new label(); list.Add(l); return l; }
        public void Clear() { list.Clear(); }
        public void Remove(label l) { list.Remove(l); }
        public int Count { get { return list.Count; } }
        public label this[int i] { get { return list[i]; } }
        public label this[string name] { get { return list.FirstOrDefault(l => l.Name == name); } }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class ChartLabels
    {
        public LabelsCollection LabelsCollection { get; } = new LabelsCollection();
        public ChartStyle DefaultLabelStyle { get; } = new ChartStyle();
        public label this[int i] { get { return LabelsCollection[i]; } }
        public bool LabelFromCoord(int x, int y, ref int index)
        {
            for (int i = LabelsCollection.Count - 1; i >= 0; i--)
                if (LabelsCollection[i].Visible && LabelsCollection[i].bounds.Contains(x, y)) { index = i; return true; }
            return false;
        }
    }

    public class VisualEffectsStyle
    {
        public string Name { get; set; }
        public bool Enabled { get; set; }
    }

    public class VisualEffects
    {
        public List<VisualEffectsStyle> Styles { get; } = new List<VisualEffectsStyle> { new VisualEffectsStyle { Name = "Default" } };
        public bool Enabled { get; set; }
    }

    public class ShowTooltipEventArgs : EventArgs
    {
        public ShowTooltipEventArgs(string text) { TooltipText = text; }
        public string TooltipText { get; set; }
    }
    public delegate void ShowTooltipEventHandler(object sender, ShowTooltipEventArgs e);

    public class C1Chart : C1.Win.C1ChartBase.baseChart
    {
        readonly ToolTip tip = new ToolTip();
        string lastTip;
        Rectangle plotRect, headerRect, footerRect, chartRect, layoutFor;
        bool layoutValid, rendering;
        // The plot area in pixels, laid out again after a change or a resize.
        internal Rectangle PlotRect
        {
            get { if (!rendering && (!layoutValid || layoutFor != ClientRectangle)) Layout(ClientRectangle); return plotRect; }
        }
        protected override void OnInvalidated(InvalidateEventArgs e) { layoutValid = false; base.OnInvalidated(e); }

        public C1Chart()
        {
            ChartGroups = new ChartGroupsCollection(this);
            ChartArea = new Area(this);
            Header = new Title(this) { Compass = CompassEnum.North };
            Footer = new Title(this) { Compass = CompassEnum.South, Visible = false };
            Legend = new Legend(this);
        }

        internal int stamp;
        internal void DataChanged() { stamp++; Invalidate(); }

        public ChartGroupsCollection ChartGroups { get; }
        public Area ChartArea { get; }
        public Title Header { get; }
        public Title Footer { get; }
        public Legend Legend { get; }
        public ChartToolTip ToolTip { get; } = new ChartToolTip();
        public ChartLabels ChartLabels { get; } = new ChartLabels();
        public VisualEffects VisualEffects { get; } = new VisualEffects();
        public ChartStyle Style { get; } = new ChartStyle();
        public bool UseAntiAliasedGraphics { get; set; } = true;
        public object DataSource { get; set; }
        public bool Interaction { get; set; }

        public event ShowTooltipEventHandler ShowTooltip;

        public void Reset()
        {
            foreach (ChartGroup g in ChartGroups) g.ChartData.SeriesList.Clear();
            ChartLabels.LabelsCollection.Clear();
            ChartArea.PlotArea.AlarmZones.Clear();
            Invalidate();
        }

        public void ShowProperties() { ShowProperties(PropertyPageFlags.All); }
        public void ShowProperties(PropertyPageFlags flags)
        {
            using (var f = new Form { Text = Name, Width = 400, Height = 500, StartPosition = FormStartPosition.CenterParent })
            {
                f.Controls.Add(new PropertyGrid { Dock = DockStyle.Fill, SelectedObject = this });
                f.ShowDialog(this);
            }
            Invalidate();
        }

        public void PrintChart() { PrintImage(true); }
        public void PrintChart(PrintScaleEnum scale) { PrintImage(false); }

        public ChartRegionEnum ChartRegionFromCoord(int x, int y)
        {
            Layout(ClientRectangle);
            if (!ClientRectangle.Contains(x, y)) return ChartRegionEnum.Outside;
            if (Legend.Visible && Legend.bounds.Contains(x, y)) return ChartRegionEnum.Legend;
            int dummy = 0;
            if (ChartLabels.LabelFromCoord(x, y, ref dummy)) return ChartRegionEnum.DataLabel;
            if (Header.Visible && headerRect.Contains(x, y)) return ChartRegionEnum.Header;
            if (Footer.Visible && footerRect.Contains(x, y)) return ChartRegionEnum.Footer;
            if (PlotRect.Contains(x, y)) return ChartRegionEnum.PlotArea;
            if (x < PlotRect.Left && y >= PlotRect.Top && y <= PlotRect.Bottom) return ChartRegionEnum.AxisY;
            if (x > PlotRect.Right && y >= PlotRect.Top && y <= PlotRect.Bottom) return ChartArea.AxisY2.Visible ? ChartRegionEnum.AxisY2 : ChartRegionEnum.ChartArea;
            if (y > PlotRect.Bottom || y < PlotRect.Top) return ChartRegionEnum.AxisX;
            return ChartRegionEnum.ChartArea;
        }

        Font F(Font f) { return f ?? Font; }

        void Layout(Rectangle r)
        {
            using (var bmp = new Bitmap(1, 1))
            using (var g = Graphics.FromImage(bmp)) Layout(g, r);
        }

        void Layout(Graphics g, Rectangle r)
        {
            layoutFor = r; layoutValid = true;
            var area = Rectangle.Inflate(r, -6, -4);
            if (Header.Visible && Header.Text.Length > 0)
            {
                var h = (int)g.MeasureString(Header.Text, F(Header.Style.Font), area.Width).Height + 4;
                headerRect = new Rectangle(area.X, area.Y, area.Width, h);
                area.Y += h; area.Height -= h;
            }
            else headerRect = Rectangle.Empty;
            if (Footer.Visible && Footer.Text.Length > 0)
            {
                var h = (int)g.MeasureString(Footer.Text, F(Footer.Style.Font), area.Width).Height + 4;
                footerRect = new Rectangle(area.X, area.Bottom - h, area.Width, h);
                area.Height -= h;
            }
            else footerRect = Rectangle.Empty;
            Legend.entries.Clear();
            Legend.bounds = Rectangle.Empty;
            if (Legend.Visible)
            {
                var items = new List<Tuple<string, int, int>>();
                foreach (ChartGroup gr in ChartGroups)
                    for (int i = 0; i < gr.ChartData.SeriesList.Count; i++)
                    {
                        var s = gr.ChartData.SeriesList[i];
                        if (s.LegendEntry && s.Display != SeriesDisplayEnum.Exclude && !string.IsNullOrEmpty(s.Label)) items.Add(Tuple.Create(s.Label, gr.index, i));
                    }
                if (items.Count > 0)
                {
                    var lf = F(Legend.Style.Font);
                    int lh = (int)Math.Ceiling(lf.GetHeight(g)) + 2;
                    int w = (int)items.Max(t => g.MeasureString(t.Item1, lf).Width) + 30;
                    w = Math.Min(w, area.Width / 2);
                    int top = area.Y + Math.Max(0, (area.Height - lh * items.Count) / 2);
                    Legend.bounds = new Rectangle(area.Right - w, top, w, lh * items.Count + 4);
                    for (int i = 0; i < items.Count; i++)
                        Legend.entries.Add(Tuple.Create(new Rectangle(Legend.bounds.X, top + 2 + i * lh, w, lh), items[i].Item2, items[i].Item3));
                    area.Width -= w + 4;
                }
            }
            chartRect = area;
            var af = F(ChartArea.AxisX.Font ?? ChartArea.Style.Font);
            int th = (int)Math.Ceiling(af.GetHeight(g));
            int left = 8, right = 12, top2 = th / 2 + 2, bottom = 4;
            var ax = ChartArea.AxisX;
            int xBand = ax.Visible ? th + 6 + (ax.Text.Length > 0 ? th + 2 : 0) : 0;
            if (ax.Compass == CompassEnum.North) top2 += xBand; else bottom += xBand;
            var ay = ChartArea.AxisY;
            if (ay.Visible) left += YLabelWidth(g, ay, af) + 6 + (ay.Text.Length > 0 ? th + 2 : 0);
            var ay2 = ChartArea.AxisY2;
            if (ay2.Visible) right += YLabelWidth(g, ay2, af) + 6 + (ay2.Text.Length > 0 ? th + 2 : 0);
            plotRect = new Rectangle(area.X + left, area.Y + top2, Math.Max(10, area.Width - left - right), Math.Max(10, area.Height - top2 - bottom));
        }

        int YLabelWidth(Graphics g, Axis a, Font f)
        {
            int w = 10;
            foreach (var t in a.Ticks(false)) w = Math.Max(w, (int)g.MeasureString(a.Format(t), f).Width);
            return w;
        }

        protected override void Render(Graphics g, Rectangle r)
        {
            Layout(g, r);
            rendering = true;
            try { RenderLaidOut(g, r); }
            finally { rendering = false; }
            if (r != ClientRectangle) layoutValid = false;
        }

        void RenderLaidOut(Graphics g, Rectangle r)
        {
            g.SmoothingMode = UseAntiAliasedGraphics ? SmoothingMode.AntiAlias : SmoothingMode.None;
            if (ChartArea.Style.BackColor.A > 0) using (var b = new SolidBrush(ChartArea.Style.BackColor)) g.FillRectangle(b, chartRect);
            if (ChartArea.PlotArea.BackColor.A > 0) using (var b = new SolidBrush(ChartArea.PlotArea.BackColor)) g.FillRectangle(b, PlotRect);
            var pa = PlotRect;
            DrawGrid(g, ChartArea.AxisX, true, pa);
            DrawGrid(g, ChartArea.AxisY, false, pa);
            var clip = g.Clip;
            g.SetClip(pa);
            DrawAlarmZones(g);
            foreach (ChartGroup gr in ChartGroups) DrawGroup(g, gr);
            g.Clip = clip;
            DrawAxis(g, ChartArea.AxisX, pa);
            DrawAxis(g, ChartArea.AxisY, pa);
            if (ChartArea.AxisY2.Visible) DrawAxis(g, ChartArea.AxisY2, pa);
            DrawTitle(g, Header, headerRect);
            DrawTitle(g, Footer, footerRect);
            DrawLegend(g);
            DrawLabels(g);
        }

        void DrawTitle(Graphics g, Title t, Rectangle rc)
        {
            if (!t.Visible || rc.IsEmpty) return;
            using (var b = new SolidBrush(t.Style.ForeColor))
            using (var sf = new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center })
                g.DrawString(t.Text, F(t.Style.Font), b, rc, sf);
        }

        void DrawGrid(Graphics g, Axis a, bool isX, Rectangle pa)
        {
            foreach (var grid in new[] { a.GridMinor, a.GridMajor })
            {
                if (!grid.Visible) continue;
                using (var p = new ChartLineStyle { Color = grid.Color, Pattern = grid.Pattern, Thickness = grid.Thickness }.MakePen(Color.LightGray))
                    foreach (var t in a.Ticks(grid == a.GridMinor))
                    {
                        float v = isX ? (float)a.ToPixel(t, pa.Left, pa.Right) : (float)a.ToPixel(t, pa.Bottom, pa.Top);
                        if (isX) g.DrawLine(p, v, pa.Top, v, pa.Bottom); else g.DrawLine(p, pa.Left, v, pa.Right, v);
                    }
            }
        }

        void DrawAxis(Graphics g, Axis a, Rectangle pa)
        {
            if (!a.Visible) return;
            var f = F(a.Font ?? ChartArea.Style.Font);
            using (var pen = new Pen(a.ForeColor, Math.Max(1, a.Thickness)))
            using (var b = new SolidBrush(a.ForeColor))
            {
                int th = (int)Math.Ceiling(f.GetHeight(g));
                if (a.IsX)
                {
                    bool north = a.Compass == CompassEnum.North;
                    int y = north ? pa.Top : pa.Bottom;
                    g.DrawLine(pen, pa.Left, y, pa.Right, y);
                    using (var sf = new StringFormat { Alignment = StringAlignment.Center, LineAlignment = north ? StringAlignment.Far : StringAlignment.Near })
                    {
                        foreach (var t in a.Ticks(false))
                        {
                            float x = (float)a.ToPixel(t, pa.Left, pa.Right);
                            g.DrawLine(pen, x, y, x, north ? y - 4 : y + 4);
                            g.DrawString(a.Format(t), f, b, x, north ? y - 5 : y + 5, sf);
                        }
                        if (a.Text.Length > 0) g.DrawString(a.Text, f, b, (pa.Left + pa.Right) / 2f, north ? y - th - 7 : y + th + 7, sf);
                    }
                }
                else
                {
                    bool east = a.Compass == CompassEnum.East || a.IsY2;
                    int x = east ? pa.Right : pa.Left;
                    g.DrawLine(pen, x, pa.Top, x, pa.Bottom);
                    int maxW = 0;
                    using (var sf = new StringFormat { Alignment = east ? StringAlignment.Near : StringAlignment.Far, LineAlignment = StringAlignment.Center })
                        foreach (var t in a.Ticks(false))
                        {
                            float y = (float)a.ToPixel(t, pa.Bottom, pa.Top);
                            g.DrawLine(pen, x, y, east ? x + 4 : x - 4, y);
                            var s = a.Format(t);
                            maxW = Math.Max(maxW, (int)g.MeasureString(s, f).Width);
                            g.DrawString(s, f, b, east ? x + 5 : x - 5, y, sf);
                        }
                    if (a.Text.Length > 0)
                    {
                        var st = g.Save();
                        float tx = east ? x + maxW + 8 + th : x - maxW - 8 - th;
                        g.TranslateTransform(tx, (pa.Top + pa.Bottom) / 2f);
                        g.RotateTransform(east ? 90 : -90);
                        using (var sf = new StringFormat { Alignment = StringAlignment.Center }) g.DrawString(a.Text, f, b, 0, 0, sf);
                        g.Restore(st);
                    }
                }
            }
        }

        PointF[] Points(ChartGroup gr, ChartDataSeries s)
        {
            var list = new List<PointF>();
            var pa = PlotRect;
            for (int i = 0; i < s.Length; i++)
            {
                double x = s.XAt(i), y = s.Y.Value(i);
                if (double.IsNaN(x) || double.IsNaN(y)) continue;
                list.Add(new PointF((float)ChartArea.AxisX.ToPixel(x, pa.Left, pa.Right), (float)gr.YAxis.ToPixel(y, pa.Bottom, pa.Top)));
            }
            return list.ToArray();
        }

        void DrawGroup(Graphics g, ChartGroup gr)
        {
            var pa = PlotRect;
            var list = gr.ChartData.SeriesList;
            for (int si = 0; si < list.Count; si++)
            {
                var s = list[si];
                if (s.Display != SeriesDisplayEnum.Show) continue;
                var pts = Points(gr, s);
                if (pts.Length == 0) continue;
                var color = s.SeriesColor;
                if (gr.ChartType == Chart2DTypeEnum.Bar || gr.ChartType == Chart2DTypeEnum.Histogram)
                {
                    float baseY = (float)gr.YAxis.ToPixel(Math.Max(gr.YAxis.Min, Math.Min(0, gr.YAxis.Max)), pa.Bottom, pa.Top);
                    float w = Math.Max(2, pa.Width / Math.Max(1, pts.Length) / (list.Count + 1));
                    using (var b = new SolidBrush(color))
                        foreach (var p in pts) g.FillRectangle(b, p.X - w * list.Count / 2 + si * w, Math.Min(p.Y, baseY), w, Math.Abs(baseY - p.Y));
                    continue;
                }
                if (gr.ChartType == Chart2DTypeEnum.Area && pts.Length > 1)
                {
                    var poly = new List<PointF>(pts) { new PointF(pts[pts.Length - 1].X, pa.Bottom), new PointF(pts[0].X, pa.Bottom) };
                    using (var b = new SolidBrush(Color.FromArgb(128, color))) g.FillPolygon(b, poly.ToArray());
                }
                if (s.LineStyle.Pattern != LinePatternEnum.None && pts.Length > 1 && gr.ChartType != Chart2DTypeEnum.Scatter)
                    using (var pen = s.LineStyle.MakePen(color))
                    {
                        if (gr.ChartType == Chart2DTypeEnum.Step)
                            for (int i = 1; i < pts.Length; i++) { g.DrawLine(pen, pts[i - 1].X, pts[i - 1].Y, pts[i].X, pts[i - 1].Y); g.DrawLine(pen, pts[i].X, pts[i - 1].Y, pts[i].X, pts[i].Y); }
                        else if (s.FitType == FitTypeEnum.Spline && pts.Length > 2) g.DrawCurve(pen, pts, 0.5f);
                        else g.DrawLines(pen, pts);
                    }
                var sc = s.SymbolStyle.Color.IsEmpty ? color : s.SymbolStyle.Color;
                foreach (var p in pts) DrawSymbol(g, s.SymbolStyle.Shape, s.SymbolStyle.Size, sc, s.SymbolStyle.OutlineColor.IsEmpty ? sc : s.SymbolStyle.OutlineColor, p);
                if (s.DataLabel.Visible && !string.IsNullOrEmpty(s.DataLabel.Text))
                    using (var b = new SolidBrush(s.DataLabel.Style.ForeColor))
                        for (int i = 0, k = 0; i < s.Length && k < pts.Length; i++)
                        {
                            if (double.IsNaN(s.XAt(i)) || double.IsNaN(s.Y.Value(i))) continue;
                            var txt = Expand(s.DataLabel.Text, s, i);
                            var sz = g.MeasureString(txt, Font);
                            g.DrawString(txt, Font, b, pts[k].X - sz.Width / 2, pts[k].Y - sz.Height - s.DataLabel.Offset);
                            k++;
                        }
            }
        }

        static void DrawSymbol(Graphics g, SymbolShapeEnum shape, int size, Color fill, Color outline, PointF p)
        {
            if (shape == SymbolShapeEnum.None || size <= 0) return;
            float h = size / 2f;
            var rc = new RectangleF(p.X - h, p.Y - h, size, size);
            using (var b = new SolidBrush(fill))
            using (var pen = new Pen(outline))
                switch (shape)
                {
                    case SymbolShapeEnum.Dot: case SymbolShapeEnum.Circle: g.FillEllipse(b, rc); g.DrawEllipse(pen, rc); break;
                    case SymbolShapeEnum.Cross: g.DrawLine(pen, p.X - h, p.Y, p.X + h, p.Y); g.DrawLine(pen, p.X, p.Y - h, p.X, p.Y + h); break;
                    case SymbolShapeEnum.DiagCross: case SymbolShapeEnum.Star:
                        g.DrawLine(pen, rc.Left, rc.Top, rc.Right, rc.Bottom); g.DrawLine(pen, rc.Left, rc.Bottom, rc.Right, rc.Top);
                        if (shape == SymbolShapeEnum.Star) { g.DrawLine(pen, p.X - h, p.Y, p.X + h, p.Y); g.DrawLine(pen, p.X, p.Y - h, p.X, p.Y + h); }
                        break;
                    case SymbolShapeEnum.VerticalLine: g.DrawLine(pen, p.X, rc.Top, p.X, rc.Bottom); break;
                    case SymbolShapeEnum.HorizontalLine: g.DrawLine(pen, rc.Left, p.Y, rc.Right, p.Y); break;
                    case SymbolShapeEnum.Tri: case SymbolShapeEnum.OpenTri:
                        { var t = new[] { new PointF(p.X, rc.Top), new PointF(rc.Right, rc.Bottom), new PointF(rc.Left, rc.Bottom) }; if (shape == SymbolShapeEnum.Tri) g.FillPolygon(b, t); g.DrawPolygon(pen, t); break; }
                    case SymbolShapeEnum.InvertedTri: case SymbolShapeEnum.OpenInvertedTri:
                        { var t = new[] { new PointF(p.X, rc.Bottom), new PointF(rc.Right, rc.Top), new PointF(rc.Left, rc.Top) }; if (shape == SymbolShapeEnum.InvertedTri) g.FillPolygon(b, t); g.DrawPolygon(pen, t); break; }
                    case SymbolShapeEnum.Diamond: case SymbolShapeEnum.OpenDiamond:
                        { var t = new[] { new PointF(p.X, rc.Top), new PointF(rc.Right, p.Y), new PointF(p.X, rc.Bottom), new PointF(rc.Left, p.Y) }; if (shape == SymbolShapeEnum.Diamond) g.FillPolygon(b, t); g.DrawPolygon(pen, t); break; }
                    default: g.FillRectangle(b, rc); g.DrawRectangle(pen, rc.X, rc.Y, rc.Width, rc.Height); break;
                }
        }

        void DrawAlarmZones(Graphics g)
        {
            var pa = PlotRect;
            foreach (AlarmZone z in ChartArea.PlotArea.AlarmZones)
            {
                if (!z.Visible) continue;
                var gr = ChartGroups[Math.Max(0, Math.Min(1, z.GroupIndex))];
                using (var b = new SolidBrush(z.BackColor))
                {
                    if (z.Shape == AlarmZoneShapeEnum.Polygon)
                    {
                        PointF[] pts = null;
                        if (z.PolygonData.PolygonSource == PolygonSourceEnum.SeriesData && z.PolygonData.SeriesIndex >= 0 && z.PolygonData.SeriesIndex < gr.ChartData.SeriesList.Count)
                            pts = Points(gr, gr.ChartData.SeriesList[z.PolygonData.SeriesIndex]);
                        else if (z.PolygonData.Points != null)
                            pts = z.PolygonData.Points.Select(p => new PointF((float)ChartArea.AxisX.ToPixel(p.X, pa.Left, pa.Right), (float)gr.YAxis.ToPixel(p.Y, pa.Bottom, pa.Top))).ToArray();
                        if (pts == null || pts.Length < 3) continue;
                        // only the part of the polygon inside the zone's extents is filled
                        var st = g.Save();
                        var ext = ZoneRect(z, gr);
                        g.IntersectClip(ext);
                        g.FillPolygon(b, pts);
                        g.Restore(st);
                    }
                    else
                    {
                        var rc = ZoneRect(z, gr);
                        if (z.Shape == AlarmZoneShapeEnum.Ellipse) g.FillEllipse(b, rc); else g.FillRectangle(b, rc);
                    }
                }
            }
        }

        RectangleF ZoneRect(AlarmZone z, ChartGroup gr)
        {
            var pa = PlotRect;
            float x1 = (float)ChartArea.AxisX.ToPixel(z.NearExtent, pa.Left, pa.Right), x2 = (float)ChartArea.AxisX.ToPixel(z.FarExtent, pa.Left, pa.Right);
            float y1 = (float)gr.YAxis.ToPixel(z.LowerExtent, pa.Bottom, pa.Top), y2 = (float)gr.YAxis.ToPixel(z.UpperExtent, pa.Bottom, pa.Top);
            return RectangleF.FromLTRB(Math.Min(x1, x2), Math.Min(y1, y2), Math.Max(x1, x2), Math.Max(y1, y2));
        }

        void DrawLegend(Graphics g)
        {
            if (!Legend.Visible || Legend.entries.Count == 0) return;
            var f = F(Legend.Style.Font);
            using (var b = new SolidBrush(Legend.Style.ForeColor))
                foreach (var e in Legend.entries)
                {
                    var s = ChartGroups[e.Item2].ChartData.SeriesList[e.Item3];
                    var c = s.SeriesColor;
                    int my = e.Item1.Y + e.Item1.Height / 2;
                    if (s.LineStyle.Pattern != LinePatternEnum.None) using (var p = s.LineStyle.MakePen(c)) g.DrawLine(p, e.Item1.X + 2, my, e.Item1.X + 22, my);
                    DrawSymbol(g, s.SymbolStyle.Shape, Math.Min(s.SymbolStyle.Size, 8), s.SymbolStyle.Color.IsEmpty ? c : s.SymbolStyle.Color, c, new PointF(e.Item1.X + 12, my));
                    g.DrawString(s.Label, f, b, e.Item1.X + 26, e.Item1.Y);
                }
        }

        void DrawLabels(Graphics g)
        {
            foreach (label l in ChartLabels.LabelsCollection)
            {
                if (!l.Visible || string.IsNullOrEmpty(l.Text)) continue;
                PointF p;
                var d = l.AttachMethodData;
                var gr = ChartGroups[Math.Max(0, Math.Min(1, d.GroupIndex))];
                if (l.AttachMethod == AttachMethodEnum.Coordinate) p = new PointF((float)d.X, (float)d.Y);
                else if (l.AttachMethod == AttachMethodEnum.DataCoordinate) { float x = 0, y = 0; gr.DataCoordToCoord(d.X, d.Y, ref x, ref y); p = new PointF(x, y); }
                else
                {
                    int x = 0, y = 0;
                    if (d.SeriesIndex < 0 || d.SeriesIndex >= gr.ChartData.SeriesList.Count || d.PointIndex < 0 || d.PointIndex >= gr.ChartData.SeriesList[d.SeriesIndex].Length) continue;
                    gr.DataIndexToCoord(d.SeriesIndex, d.PointIndex, ref x, ref y);
                    p = new PointF(x, y);
                }
                var f = F(l.Style.Font ?? ChartLabels.DefaultLabelStyle.Font);
                var sz = g.MeasureString(l.Text, f);
                float lx = p.X - sz.Width / 2, ly = p.Y - sz.Height / 2;
                switch (l.Compass)
                {
                    case LabelCompassEnum.North: ly = p.Y - sz.Height - l.Offset; break;
                    case LabelCompassEnum.South: ly = p.Y + l.Offset; break;
                    case LabelCompassEnum.East: lx = p.X + l.Offset; break;
                    case LabelCompassEnum.West: lx = p.X - sz.Width - l.Offset; break;
                    case LabelCompassEnum.NorthEast: lx = p.X + l.Offset; ly = p.Y - sz.Height - l.Offset; break;
                    case LabelCompassEnum.NorthWest: lx = p.X - sz.Width - l.Offset; ly = p.Y - sz.Height - l.Offset; break;
                    case LabelCompassEnum.SouthEast: lx = p.X + l.Offset; ly = p.Y + l.Offset; break;
                    case LabelCompassEnum.SouthWest: lx = p.X - sz.Width - l.Offset; ly = p.Y + l.Offset; break;
                }
                l.bounds = Rectangle.Round(new RectangleF(lx, ly, sz.Width, sz.Height));
                if (l.Style.BackColor.A > 0) using (var bb = new SolidBrush(l.Style.BackColor)) g.FillRectangle(bb, l.bounds);
                using (var b = new SolidBrush(l.Style.ForeColor)) g.DrawString(l.Text, f, b, lx, ly);
            }
        }

        // Replaces {#XVAL}, {#YVAL}, {#TEXT} and {#SERIESLABEL} (with an optional :format) in tooltips and data labels.
        static string Expand(string text, ChartDataSeries s, int i)
        {
            var sb = new System.Text.StringBuilder();
            int pos = 0;
            while (pos < text.Length)
            {
                int a = text.IndexOf("{#", pos, StringComparison.Ordinal);
                int b = a < 0 ? -1 : text.IndexOf('}', a);
                if (a < 0 || b < 0) { sb.Append(text, pos, text.Length - pos); break; }
                sb.Append(text, pos, a - pos);
                var tag = text.Substring(a + 2, b - a - 2);
                string fmt = null;
                int c = tag.IndexOf(':');
                if (c >= 0) { fmt = tag.Substring(c + 1); tag = tag.Substring(0, c); }
                switch (tag.ToUpperInvariant())
                {
                    case "XVAL": sb.Append(s.XAt(i).ToString(fmt, CultureInfo.CurrentCulture)); break;
                    case "YVAL": sb.Append(s.Y.Value(i).ToString(fmt, CultureInfo.CurrentCulture)); break;
                    case "SERIESLABEL": case "TEXT": sb.Append(s.Label); break;
                    default: sb.Append(text, a, b - a + 1); break;
                }
                pos = b + 1;
            }
            return sb.ToString();
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            if (!ToolTip.Enabled) { if (lastTip != null) { tip.Hide(this); lastTip = null; } return; }
            Layout(ClientRectangle);
            string text = null;
            object sender = null;
            foreach (ChartGroup gr in ChartGroups)
            {
                int s = -1, p = -1, d = 0;
                if (gr.ChartData.SeriesList.Count == 0 || !gr.CoordToDataIndex(e.X, e.Y, CoordinateFocusEnum.XandYCoord, ref s, ref p, ref d) || d > 5) continue;
                var ser = gr.ChartData.SeriesList[s];
                text = Expand(string.IsNullOrEmpty(ser.TooltipText) ? ser.Label : ser.TooltipText, ser, p);
                sender = ser;
                break;
            }
            if (sender != null && ShowTooltip != null)
            {
                var a = new ShowTooltipEventArgs(text);
                ShowTooltip(sender, a);
                text = a.TooltipText;
            }
            if (text != lastTip)
            {
                lastTip = text;
                if (string.IsNullOrEmpty(text)) tip.Hide(this); else tip.Show(text, this, e.X + 12, e.Y + 12);
            }
        }
    }
}
