// A small stand-in for the ComponentOne 2D chart library, written for this project from its callers:
// two chart groups of X/Y series drawn with GDI+ on the control (lines, splines, symbols, value
// labels), axes with automatic or fixed scales (linear or logarithmic, reversed, scrolled), grid
// lines, header, footer, legend, alarm zones and tooltips, and the conversions between data and
// pixel coordinates that the mouse handlers use.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;

namespace C1.Win.C1Chart
{
    public enum Chart2DTypeEnum { XYPlot }
    public enum SymbolShapeEnum { None, Dot, Box, Cross }
    public enum LinePatternEnum { Solid, Dash, Dot, None }
    public enum CompassEnum { North, South, East, West }
    public enum SeriesDisplayEnum { Show, Hide, Normal = Show }
    public enum FitTypeEnum { Line, Spline }
    public enum ScrollBarAppearanceEnum { Normal, Default }
    public enum AlarmZoneShapeEnum { Rectangle, Ellipse, Polygon }
    public enum PolygonSourceEnum { Custom, SeriesData }
    public enum ChartRegionEnum { Outside, ChartArea, PlotArea, Header, Footer, Legend, AxisX, AxisY, AxisY2, DataLabel }
    public enum PlotElementEnum { Points, Lines, Series }
    public enum HighlightActivationEnum { None, MouseMove, MouseClick }
    public enum PrintScaleEnum { NoScale, FitToPage }
    [Flags] public enum PropertyPageFlags { All = -1 }

    public class ChartStyle
    {
        public Color ForeColor { get; set; } = Color.Black;
        public Color BackColor { get; set; } = Color.Transparent;
        public Font Font { get; set; }
    }

    public class ChartSymbolStyle
    {
        public SymbolShapeEnum Shape { get; set; } = SymbolShapeEnum.Box;
        public int Size { get; set; } = 5;
        public Color Color { get; set; } = Color.Empty;
        public Color OutlineColor { get; set; } = Color.Empty;
    }

    public class ChartLineStyle
    {
        public Color Color { get; set; } = Color.Empty;
        public LinePatternEnum Pattern { get; set; }
        public int Thickness { get; set; } = 1;
        internal Pen MakePen(Color fallback)
        {
            var p = new Pen(Color.IsEmpty ? fallback : Color, Math.Max(1, Thickness));
            if (Pattern == LinePatternEnum.Dash) p.DashStyle = DashStyle.Dash;
            else if (Pattern == LinePatternEnum.Dot) p.DashStyle = DashStyle.Dot;
            return p;
        }
    }

    // One coordinate of a series; the values may be of any numeric type.
    public class ChartDataArray
    {
        internal object[] values = new object[0];
        readonly ChartDataSeries owner;
        internal ChartDataArray(ChartDataSeries s) { owner = s; }
        public int Length { get { return values.Length; } }
        public object this[int i]
        {
            get { return values[i]; }
            set { if (i >= values.Length) Array.Resize(ref values, i + 1); values[i] = value; owner.Changed(); }
        }
        public void CopyDataIn(object data)
        {
            values = data is IEnumerable && !(data is string) ? ((IEnumerable)data).Cast<object>().ToArray() : data == null ? new object[0] : new[] { data };
            owner.Changed();
        }
        internal double Value(int i)
        {
            if (i >= values.Length || values[i] == null || values[i] is DBNull) return double.NaN;
            try { return Convert.ToDouble(values[i], CultureInfo.CurrentCulture); } catch (Exception) { return double.NaN; }
        }
    }

    // The series' X and Y values as points.
    public class ChartPointDataArray
    {
        readonly ChartDataSeries owner;
        internal ChartPointDataArray(ChartDataSeries s) { owner = s; }
        public void CopyDataIn(object data)
        {
            var pts = ((IEnumerable)data).Cast<PointF>().ToArray();
            owner.X.values = pts.Select(p => (object)(double)p.X).ToArray();
            owner.Y.values = pts.Select(p => (object)(double)p.Y).ToArray();
            owner.Changed();
        }
    }

    public class DataLabel
    {
        public string Text { get; set; } = "";
        public bool Visible { get; set; }
        public int Offset { get; set; }
    }

    public class ChartDataSeries
    {
        internal ChartDataSeriesCollection owner;
        SeriesDisplayEnum display;
        public ChartDataSeries() { X = new ChartDataArray(this); Y = new ChartDataArray(this); PointData = new ChartPointDataArray(this); }
        public ChartDataArray X { get; }
        public ChartDataArray Y { get; }
        public ChartPointDataArray PointData { get; }
        public ChartSymbolStyle SymbolStyle { get; } = new ChartSymbolStyle();
        public ChartLineStyle LineStyle { get; } = new ChartLineStyle();
        public DataLabel DataLabel { get; } = new DataLabel();
        public string Label { get; set; } = "";
        public bool LegendEntry { get; set; } = true;
        public string TooltipText { get; set; } = "";
        public SeriesDisplayEnum Display { get { return display; } set { display = value; Changed(); } }
        public FitTypeEnum FitType { get; set; }
        public object Tag { get; set; }
        public int Length { get { return Math.Max(X.Length, Y.Length); } }
        public ChartGroup Group { get { return owner?.data.group; } }
        internal void Changed() { Group?.chart.DataChanged(); }
        // Without X values the points are numbered.
        internal double XAt(int i) { return X.Length == 0 ? i : X.Value(i); }
        internal Color SeriesColor
        {
            get
            {
                if (!LineStyle.Color.IsEmpty) return LineStyle.Color;
                if (!SymbolStyle.Color.IsEmpty) return SymbolStyle.Color;
                return ChartData.Palette[Math.Max(0, owner?.IndexOf(this) ?? 0) % ChartData.Palette.Length];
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
        public ChartDataSeries AddNewSeries() { var s = new ChartDataSeries { owner = this }; list.Add(s); data.group.chart.DataChanged(); return s; }
        public void Clear() { list.Clear(); data.group.chart.DataChanged(); }
        internal int IndexOf(ChartDataSeries s) { return list.IndexOf(s); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class DataHighlight
    {
        public ChartSymbolStyle SymbolStyle { get; } = new ChartSymbolStyle();
        public HighlightActivationEnum Activation { get; set; }
    }

    public class ChartData
    {
        internal static readonly Color[] Palette = { Color.DarkBlue, Color.Red, Color.Green, Color.DarkOrange, Color.Purple, Color.Teal, Color.Brown, Color.Magenta, Color.Olive, Color.SteelBlue };
        internal readonly ChartGroup group;
        internal ChartData(ChartGroup g) { group = g; SeriesList = new ChartDataSeriesCollection(this); }
        public ChartDataSeriesCollection SeriesList { get; }
        public DataHighlight HighLight { get; } = new DataHighlight();
    }

    public class ChartGroup
    {
        internal readonly C1Chart chart;
        internal readonly int index;
        internal ChartGroup(C1Chart c, int i) { chart = c; index = i; ChartData = new ChartData(this); }
        public ChartData ChartData { get; }
        public Chart2DTypeEnum ChartType { get; set; }

        Axis AxisX { get { return chart.ChartArea.AxisX; } }
        // group 0 is drawn against the Y axis, group 1 against the second Y axis
        Axis AxisY { get { return index == 0 ? chart.ChartArea.AxisY : chart.ChartArea.AxisY2; } }

        // Data to pixel; true when the pixel is inside the plot area.
        public bool DataCoordToCoord(double x, double y, ref int px, ref int py)
        {
            float fx = 0, fy = 0;
            bool inside = DataCoordToCoord(x, y, ref fx, ref fy);
            px = (int)Math.Round(fx); py = (int)Math.Round(fy);
            return inside;
        }
        internal bool DataCoordToCoord(double x, double y, ref float px, ref float py)
        {
            var pa = chart.PlotRect;
            px = (float)AxisX.ToPixel(x, pa.Left, pa.Right);
            py = (float)AxisY.ToPixel(y, pa.Bottom, pa.Top);
            return pa.Contains((int)px, (int)py);
        }
        // Pixel to data; true when the pixel is inside the plot area.
        public bool CoordToDataCoord(int px, int py, ref double x, ref double y)
        {
            var pa = chart.PlotRect;
            x = AxisX.FromPixel(px, pa.Left, pa.Right);
            y = AxisY.FromPixel(py, pa.Bottom, pa.Top);
            return pa.Contains(px, py);
        }
        public bool CoordToDataCoord(int px, int py, ref float x, ref float y)
        {
            double dx = 0, dy = 0;
            bool ok = CoordToDataCoord(px, py, ref dx, ref dy);
            x = (float)dx; y = (float)dy;
            return ok;
        }

        // The shown series whose points (or lines) pass nearest the pixel, within 6 pixels, and
        // its point nearest there; -1 and false when there is none.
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
    }

    public class ChartGroupsCollection : IEnumerable
    {
        readonly ChartGroup[] groups;
        internal ChartGroupsCollection(C1Chart c) { groups = new[] { new ChartGroup(c, 0), new ChartGroup(c, 1) }; }
        public ChartGroup Group0 { get { return groups[0]; } }
        public ChartGroup Group1 { get { return groups[1]; } }
        public ChartGroup this[int i] { get { return groups[i]; } }
        public IEnumerator GetEnumerator() { return groups.GetEnumerator(); }
    }

    public class ChartGridStyle
    {
        readonly C1Chart chart;
        bool visible; double spacing;
        internal ChartGridStyle(C1Chart c) { chart = c; }
        public bool Visible { get { return visible; } set { visible = value; chart.Invalidate(); } }
        // The distance between grid lines; 0 follows the axis units.
        public double Spacing { get { return spacing; } set { spacing = value; chart.Invalidate(); } }
    }

    // With Visible set and a Scale below 1 the axis shows that part of the range from Min to Max
    // and a scroll bar beside the plot moves it.
    public class AxisScrollBar
    {
        readonly C1Chart chart;
        bool visible; double min, max, scale = 1;
        internal double position;
        internal AxisScrollBar(C1Chart c) { chart = c; }
        public bool Visible { get { return visible; } set { visible = value; chart.DataChanged(); } }
        public ScrollBarAppearanceEnum Appearance { get; set; }
        public double Min { get { return min; } set { min = value; chart.DataChanged(); } }
        public double Max { get { return max; } set { max = value; chart.DataChanged(); } }
        public double Scale { get { return scale; } set { scale = value; chart.DataChanged(); } }
        public List<object> ScaleMenuItems { get; } = new List<object>();
        internal bool Active { get { return visible && scale > 0 && scale < 1; } }
    }

    public class Axis
    {
        readonly C1Chart chart;
        internal readonly bool isX;
        internal readonly ChartGroup group;
        double min, max, unitMajor, unitMinor, logBase = 10;
        bool autoMin = true, autoMax = true, autoMajor = true, autoMinor = true, isLog, reversed, visible = true;
        string text = "";
        Tuple<double, double> range;
        int rangeStamp = -1;
        internal Axis(C1Chart c, ChartGroup g) { chart = c; group = g; isX = g == null; GridMajor = new ChartGridStyle(c); GridMinor = new ChartGridStyle(c); ScrollBar = new AxisScrollBar(c); }
        public string Text { get { return text; } set { text = value ?? ""; chart.Invalidate(); } }
        public bool Visible { get { return visible; } set { visible = value; chart.Invalidate(); } }
        // North puts the X axis above the plot.
        public CompassEnum Compass { get; set; }
        public bool Reversed { get { return reversed; } set { reversed = value; chart.DataChanged(); } }
        public bool AutoMin { get { return autoMin; } set { autoMin = value; chart.DataChanged(); } }
        public bool AutoMax { get { return autoMax; } set { autoMax = value; chart.DataChanged(); } }
        public bool AutoMajor { get { return autoMajor; } set { autoMajor = value; chart.DataChanged(); } }
        public bool AutoMinor { get { return autoMinor; } set { autoMinor = value; chart.DataChanged(); } }
        public double Min { get { return autoMin ? Range().Item1 : min; } set { min = value; AutoMin = false; } }
        public double Max { get { return autoMax ? Range().Item2 : max; } set { max = value; AutoMax = false; } }
        public double UnitMajor { get { return autoMajor || unitMajor <= 0 ? AutoUnit() : unitMajor; } set { unitMajor = value; AutoMajor = false; } }
        public double UnitMinor { get { return autoMinor || unitMinor <= 0 ? UnitMajor / 2 : unitMinor; } set { unitMinor = value; AutoMinor = false; } }
        public bool IsLogarithmic { get { return isLog; } set { isLog = value; chart.DataChanged(); } }
        public double LogarithmicBase { get { return logBase; } set { logBase = value; chart.DataChanged(); } }
        public int Thickness { get; set; } = 1;
        public ChartGridStyle GridMajor { get; }
        public ChartGridStyle GridMinor { get; }
        public AxisScrollBar ScrollBar { get; }
        double B { get { return logBase > 1 ? logBase : 10; } }

        // The scale's ends as shown, worked out again only after the data or the axis changed.
        internal Tuple<double, double> Range()
        {
            if (rangeStamp != chart.stamp)
            {
                range = FullRange();
                var sb = ScrollBar;
                if (sb.Active)
                {
                    double a = sb.Max > sb.Min ? sb.Min : range.Item1, b = sb.Max > sb.Min ? sb.Max : range.Item2;
                    double w = (b - a) * sb.Scale, start = a + sb.position * (b - a - w);
                    range = Tuple.Create(start, start + w);
                }
                rangeStamp = chart.stamp;
            }
            return range;
        }

        Tuple<double, double> FullRange()
        {
            double lo = double.MaxValue, hi = double.MinValue;
            foreach (ChartGroup g in chart.ChartGroups)
                if (isX || g == group)
                foreach (ChartDataSeries s in g.ChartData.SeriesList)
                    for (int i = 0; i < s.Length; i++)
                    {
                        double v = isX ? s.XAt(i) : s.Y.Value(i);
                        if (double.IsNaN(v) || double.IsInfinity(v) || (isLog && v <= 0)) continue;
                        lo = Math.Min(lo, v); hi = Math.Max(hi, v);
                    }
            if (!autoMin) lo = min;
            if (!autoMax) hi = max;
            // fixed ends given the other way round mark the same range
            if (!autoMin && !autoMax && lo > hi) { var t = lo; lo = hi; hi = t; }
            if (lo == double.MaxValue) lo = isLog ? 1 : 0;
            if (hi == double.MinValue || hi <= lo)
            {
                if (autoMax) hi = isLog ? lo * B : lo + Math.Max(1, Math.Abs(lo));
                else if (autoMin) lo = isLog ? hi / B : hi - Math.Max(1, Math.Abs(hi));
                else hi = lo + 1;
            }
            if (isLog)
            {
                if (autoMin) lo = Math.Pow(B, Math.Floor(Math.Log(lo, B)));
                if (autoMax) hi = Math.Pow(B, Math.Ceiling(Math.Log(hi, B)));
                if (hi <= lo) hi = lo * B;
            }
            else
            {
                double u = Nice((hi - lo) / 6);
                if (autoMin) lo = Math.Floor(lo / u) * u;
                if (autoMax) hi = Math.Ceiling(hi / u) * u;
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

        double T(double v) { return isLog ? Math.Log(Math.Max(v, double.Epsilon), B) : v; }
        double TInv(double v) { return isLog ? Math.Pow(B, v) : v; }

        // lowPix is where the low end is drawn and highPix the high end (swapped when Reversed).
        internal double ToPixel(double v, double lowPix, double highPix)
        {
            var r = Range();
            if (reversed) { var t = lowPix; lowPix = highPix; highPix = t; }
            return lowPix + (T(v) - T(r.Item1)) / (T(r.Item2) - T(r.Item1)) * (highPix - lowPix);
        }
        internal double FromPixel(double p, double lowPix, double highPix)
        {
            var r = Range();
            if (reversed) { var t = lowPix; lowPix = highPix; highPix = t; }
            return TInv(T(r.Item1) + (p - lowPix) / (highPix - lowPix) * (T(r.Item2) - T(r.Item1)));
        }
        internal IEnumerable<double> Ticks(bool minor)
        {
            var r = Range();
            if (isLog)
            {
                for (double d = Math.Pow(B, Math.Floor(Math.Log(r.Item1, B))); d <= r.Item2 * 1.0000001; d *= B)
                {
                    if (!minor) { if (d >= r.Item1 * 0.9999999) yield return d; }
                    else for (int k = 2; k < B; k++) if (d * k >= r.Item1 && d * k <= r.Item2) yield return d * k;
                }
                yield break;
            }
            var grid = minor ? GridMinor : GridMajor;
            double u = grid.Spacing > 0 ? grid.Spacing : minor ? UnitMinor : UnitMajor;
            if (u <= 0 || (r.Item2 - r.Item1) / u > 500) yield break;
            for (double d = Math.Ceiling(r.Item1 / u - 1e-9) * u; d <= r.Item2 + u * 1e-9; d += u) yield return Math.Abs(d) < u * 1e-9 ? 0 : d;
        }
        internal static string Format(double v) { return v.ToString("G6", CultureInfo.CurrentCulture); }
    }

    public class AlarmZonePolygonData
    {
        public PolygonSourceEnum PolygonSource { get; set; }
        public int SeriesIndex { get; set; }
    }

    // A filled zone of group 0: a rectangle or ellipse between the extents, or the polygon of a
    // series clipped to them.
    public class AlarmZone
    {
        public Color BackColor { get; set; } = Color.Red;
        public AlarmZoneShapeEnum Shape { get; set; }
        public AlarmZonePolygonData PolygonData { get; } = new AlarmZonePolygonData();
        public double NearExtent { get; set; }
        public double FarExtent { get; set; }
        public double UpperExtent { get; set; }
        public double LowerExtent { get; set; }
        public bool Visible { get; set; } = true;
    }

    public class AlarmZonesCollection : IEnumerable
    {
        readonly List<AlarmZone> list = new List<AlarmZone>();
        public AlarmZone AddNewZone() { var z = new AlarmZone(); list.Add(z); return z; }
        public void Clear() { list.Clear(); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class PlotArea
    {
        public AlarmZonesCollection AlarmZones { get; } = new AlarmZonesCollection();
    }

    public class Area
    {
        internal Area(C1Chart c)
        {
            AxisX = new Axis(c, null) { Compass = CompassEnum.South };
            AxisY = new Axis(c, c.ChartGroups.Group0) { Compass = CompassEnum.West };
            AxisY2 = new Axis(c, c.ChartGroups.Group1) { Compass = CompassEnum.East };
        }
        public Axis AxisX { get; }
        public Axis AxisY { get; }
        public Axis AxisY2 { get; }
        public PlotArea PlotArea { get; } = new PlotArea();
        public ChartStyle Style { get; } = new ChartStyle();
    }

    public class Title
    {
        readonly C1Chart chart;
        string text = "";
        bool visible = true;
        internal Title(C1Chart c) { chart = c; }
        public string Text { get { return text; } set { text = value ?? ""; chart.Invalidate(); } }
        public bool Visible { get { return visible; } set { visible = value; chart.Invalidate(); } }
        public ChartStyle Style { get; } = new ChartStyle();
        // Appends a run of text; the stand-in draws the title in one font and colour.
        public void AppendRtfText(string s, Font font) { Text += s; }
        public void AppendRtfText(string s, Color color, Font font) { Text += s; }
        public void AppendRtfText(string s, Color color, Font font, HorizontalAlignment align) { Text += s; }
    }

    public class Legend
    {
        readonly C1Chart chart;
        bool visible;
        internal readonly List<Tuple<Rectangle, int, int>> entries = new List<Tuple<Rectangle, int, int>>();
        internal Rectangle bounds;
        internal Legend(C1Chart c) { chart = c; }
        public bool Visible { get { return visible; } set { visible = value; chart.Invalidate(); } }
        public ChartStyle Style { get; } = new ChartStyle();
        // The group and series of the legend entry under the pixel.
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
        public PlotElementEnum PlotElement { get; set; }
    }

    // Named in lower case: Visual Basic callers find it as Label, while C# files that import both
    // this namespace and System.Windows.Forms keep their Label unambiguous.
    public class label
    {
        public string Name { get; set; }
        public ChartStyle Style { get; } = new ChartStyle();
    }

    // No caller adds chart labels, so the collection stays empty.
    public class ChartLabels
    {
        readonly List<label> list = new List<label>();
        public label this[int i] { get { return list[i]; } }
        public bool LabelFromCoord(int x, int y, ref int index) { return false; }
    }

    public class VisualEffectsStyle
    {
        public string Name { get; set; }
        public bool Enabled { get; set; }
    }

    public class VisualEffects
    {
        public List<VisualEffectsStyle> Styles { get; } = new List<VisualEffectsStyle> { new VisualEffectsStyle { Name = "Default" } };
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
        readonly VScrollBar yScroll = new VScrollBar { Visible = false, Minimum = 0, Maximum = 1000, LargeChange = 100 };
        readonly HScrollBar xScroll = new HScrollBar { Visible = false, Minimum = 0, Maximum = 1000, LargeChange = 100 };
        string lastTip;
        Rectangle plotRect, headerRect, footerRect, layoutFor;
        bool layoutValid, rendering;
        internal int stamp;

        public C1Chart()
        {
            ChartGroups = new ChartGroupsCollection(this);
            ChartArea = new Area(this);
            Header = new Title(this);
            Footer = new Title(this) { Visible = false };
            Legend = new Legend(this);
            yScroll.Scroll += (s, e) => { ChartArea.AxisY.ScrollBar.position = yScroll.Value / 900.0; DataChanged(); };
            xScroll.Scroll += (s, e) => { ChartArea.AxisX.ScrollBar.position = xScroll.Value / 900.0; DataChanged(); };
            Controls.Add(yScroll);
            Controls.Add(xScroll);
        }

        public ChartGroupsCollection ChartGroups { get; }
        public Area ChartArea { get; }
        public Title Header { get; }
        public Title Footer { get; }
        public Legend Legend { get; }
        public ChartToolTip ToolTip { get; } = new ChartToolTip();
        public ChartLabels ChartLabels { get; } = new ChartLabels();
        public VisualEffects VisualEffects { get; } = new VisualEffects();

        public event ShowTooltipEventHandler ShowTooltip;

        internal void DataChanged() { stamp++; Invalidate(); }
        protected override void OnInvalidated(InvalidateEventArgs e) { layoutValid = false; base.OnInvalidated(e); }

        // The plot area in pixels, laid out again after a change or a resize.
        internal Rectangle PlotRect
        {
            get { if (!rendering && (!layoutValid || layoutFor != ClientRectangle)) Layout(ClientRectangle); return plotRect; }
        }

        public void ShowProperties(PropertyPageFlags flags)
        {
            using (var f = new Form { Text = Name, Width = 400, Height = 500, StartPosition = FormStartPosition.CenterParent })
            {
                f.Controls.Add(new PropertyGrid { Dock = DockStyle.Fill, SelectedObject = this });
                f.ShowDialog(this);
            }
            DataChanged();
        }

        public void PrintChart() { PrintImage(true); }
        public void PrintChart(PrintScaleEnum scale) { PrintImage(false); }

        public ChartRegionEnum ChartRegionFromCoord(int x, int y)
        {
            var pa = PlotRect;
            if (!ClientRectangle.Contains(x, y)) return ChartRegionEnum.Outside;
            if (Legend.Visible && Legend.bounds.Contains(x, y)) return ChartRegionEnum.Legend;
            if (Header.Visible && headerRect.Contains(x, y)) return ChartRegionEnum.Header;
            if (Footer.Visible && footerRect.Contains(x, y)) return ChartRegionEnum.Footer;
            if (pa.Contains(x, y)) return ChartRegionEnum.PlotArea;
            if (x < pa.Left && y >= pa.Top && y <= pa.Bottom) return ChartRegionEnum.AxisY;
            if (x > pa.Right && y >= pa.Top && y <= pa.Bottom && ShowY2) return ChartRegionEnum.AxisY2;
            if (x >= pa.Left && x <= pa.Right) return ChartRegionEnum.AxisX;
            return ChartRegionEnum.ChartArea;
        }

        Font F(Font f) { return f ?? Font; }

        // The second Y axis shows when visible and group 1 has series.
        bool ShowY2 { get { return ChartArea.AxisY2.Visible && ChartGroups.Group1.ChartData.SeriesList.Count > 0; } }

        void Layout(Rectangle r)
        {
            using (var bmp = new Bitmap(1, 1))
            using (var g = Graphics.FromImage(bmp)) Layout(g, r);
        }

        // Places header, footer, legend and the plot area (leaving room for the axes) within r.
        void Layout(Graphics g, Rectangle r)
        {
            layoutFor = r; layoutValid = true;
            var area = Rectangle.Inflate(r, -6, -4);
            headerRect = footerRect = Rectangle.Empty;
            if (Header.Visible && Header.Text.Length > 0)
            {
                var h = (int)g.MeasureString(Header.Text, F(Header.Style.Font), area.Width).Height + 4;
                headerRect = new Rectangle(area.X, area.Y, area.Width, h);
                area.Y += h; area.Height -= h;
            }
            if (Footer.Visible && Footer.Text.Length > 0)
            {
                var h = (int)g.MeasureString(Footer.Text, F(Footer.Style.Font), area.Width).Height + 4;
                footerRect = new Rectangle(area.X, area.Bottom - h, area.Width, h);
                area.Height -= h;
            }
            Legend.entries.Clear();
            Legend.bounds = Rectangle.Empty;
            if (Legend.Visible)
            {
                var items = new List<Tuple<string, int, int>>();
                foreach (ChartGroup gr in ChartGroups)
                    for (int i = 0; i < gr.ChartData.SeriesList.Count; i++)
                    {
                        var s = gr.ChartData.SeriesList[i];
                        if (s.LegendEntry && !string.IsNullOrEmpty(s.Label)) items.Add(Tuple.Create(s.Label, gr.index, i));
                    }
                if (items.Count > 0)
                {
                    var lf = F(Legend.Style.Font);
                    int lh = (int)Math.Ceiling(lf.GetHeight(g)) + 2;
                    int w = Math.Min((int)items.Max(t => g.MeasureString(t.Item1, lf).Width) + 30, area.Width / 2);
                    int top = area.Y + Math.Max(0, (area.Height - lh * items.Count) / 2);
                    Legend.bounds = new Rectangle(area.Right - w, top, w, lh * items.Count + 4);
                    for (int i = 0; i < items.Count; i++)
                        Legend.entries.Add(Tuple.Create(new Rectangle(Legend.bounds.X, top + 2 + i * lh, w, lh), items[i].Item2, items[i].Item3));
                    area.Width -= w + 4;
                }
            }
            var af = F(ChartArea.Style.Font);
            int th = (int)Math.Ceiling(af.GetHeight(g));
            int left = 8, right = 12, top2 = th / 2 + 2, bottom = 4;
            var ax = ChartArea.AxisX;
            int xBand = th + 6 + (ax.Text.Length > 0 ? th + 2 : 0);
            if (ax.Compass == CompassEnum.North) top2 += xBand; else bottom += xBand;
            var ay = ChartArea.AxisY;
            int yw = 10;
            foreach (var t in ay.Ticks(false)) yw = Math.Max(yw, (int)g.MeasureString(Axis.Format(t), af).Width);
            left += yw + 6 + (ay.Text.Length > 0 ? th + 2 : 0);
            if (ShowY2)
            {
                int w2 = 10;
                foreach (var t in ChartArea.AxisY2.Ticks(false)) w2 = Math.Max(w2, (int)g.MeasureString(Axis.Format(t), af).Width);
                right += w2 + 6 + (ChartArea.AxisY2.Text.Length > 0 ? th + 2 : 0);
            }
            if (ay.ScrollBar.Active) right += yScroll.Width;
            if (ax.ScrollBar.Active) bottom += xScroll.Height;
            plotRect = new Rectangle(area.X + left, area.Y + top2, Math.Max(10, area.Width - left - right), Math.Max(10, area.Height - top2 - bottom));
        }

        protected override void Render(Graphics g, Rectangle r)
        {
            Layout(g, r);
            rendering = true;
            try { RenderLaidOut(g); }
            finally { rendering = false; }
            if (r != ClientRectangle) layoutValid = false;
            else PlaceScrollBars();
        }

        void PlaceScrollBars()
        {
            var pa = plotRect;
            yScroll.Visible = ChartArea.AxisY.ScrollBar.Active;
            if (yScroll.Visible) yScroll.SetBounds(pa.Right + 2, pa.Top, yScroll.Width, pa.Height);
            xScroll.Visible = ChartArea.AxisX.ScrollBar.Active;
            if (xScroll.Visible) xScroll.SetBounds(pa.Left, ClientSize.Height - xScroll.Height - 2, pa.Width, xScroll.Height);
        }

        void RenderLaidOut(Graphics g)
        {
            var pa = plotRect;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            if (ChartArea.Style.BackColor.A > 0) using (var b = new SolidBrush(ChartArea.Style.BackColor)) g.FillRectangle(b, pa);
            DrawGrid(g, ChartArea.AxisX, pa);
            DrawGrid(g, ChartArea.AxisY, pa);
            var state = g.Save();
            g.SetClip(pa);
            DrawAlarmZones(g, pa);
            foreach (ChartGroup gr in ChartGroups) DrawGroup(g, gr);
            g.Restore(state);
            DrawAxis(g, ChartArea.AxisX, pa);
            DrawAxis(g, ChartArea.AxisY, pa);
            if (ShowY2) DrawAxis(g, ChartArea.AxisY2, pa);
            DrawTitle(g, Header, headerRect);
            DrawTitle(g, Footer, footerRect);
            DrawLegend(g);
        }

        void DrawTitle(Graphics g, Title t, Rectangle rc)
        {
            if (!t.Visible || rc.IsEmpty) return;
            using (var b = new SolidBrush(t.Style.ForeColor))
            using (var sf = new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center })
                g.DrawString(t.Text, F(t.Style.Font), b, rc, sf);
        }

        static void DrawGrid(Graphics g, Axis a, Rectangle pa)
        {
            foreach (var grid in new[] { a.GridMinor, a.GridMajor })
            {
                if (!grid.Visible) continue;
                using (var p = new Pen(grid == a.GridMajor ? Color.Silver : Color.Gainsboro) { DashStyle = DashStyle.Dash })
                    foreach (var t in a.Ticks(grid == a.GridMinor))
                    {
                        if (a.isX) { float x = (float)a.ToPixel(t, pa.Left, pa.Right); g.DrawLine(p, x, pa.Top, x, pa.Bottom); }
                        else { float y = (float)a.ToPixel(t, pa.Bottom, pa.Top); g.DrawLine(p, pa.Left, y, pa.Right, y); }
                    }
            }
        }

        void DrawAxis(Graphics g, Axis a, Rectangle pa)
        {
            var f = F(ChartArea.Style.Font);
            int th = (int)Math.Ceiling(f.GetHeight(g));
            using (var pen = new Pen(ForeColor, Math.Max(1, a.Thickness)))
            using (var b = new SolidBrush(pen.Color))
            {
                if (a.isX)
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
                            g.DrawString(Axis.Format(t), f, b, x, north ? y - 5 : y + 5, sf);
                        }
                        if (a.Text.Length > 0) g.DrawString(a.Text, f, b, (pa.Left + pa.Right) / 2f, north ? y - th - 7 : y + th + 7, sf);
                    }
                }
                else
                {
                    bool east = a == ChartArea.AxisY2;
                    int x = east ? pa.Right : pa.Left, dir = east ? 1 : -1, maxW = 0;
                    g.DrawLine(pen, x, pa.Top, x, pa.Bottom);
                    using (var sf = new StringFormat { Alignment = east ? StringAlignment.Near : StringAlignment.Far, LineAlignment = StringAlignment.Center })
                        foreach (var t in a.Ticks(false))
                        {
                            float y = (float)a.ToPixel(t, pa.Bottom, pa.Top);
                            g.DrawLine(pen, x, y, x + 4 * dir, y);
                            var s = Axis.Format(t);
                            maxW = Math.Max(maxW, (int)g.MeasureString(s, f).Width);
                            g.DrawString(s, f, b, x + 5 * dir, y, sf);
                        }
                    if (a.Text.Length > 0)
                    {
                        var st = g.Save();
                        g.TranslateTransform(x + (maxW + 8 + th) * dir, (pa.Top + pa.Bottom) / 2f);
                        g.RotateTransform(90 * dir);
                        using (var sf = new StringFormat { Alignment = StringAlignment.Center }) g.DrawString(a.Text, f, b, 0, 0, sf);
                        g.Restore(st);
                    }
                }
            }
        }

        PointF[] Points(ChartGroup gr, ChartDataSeries s)
        {
            var list = new List<PointF>();
            for (int i = 0; i < s.Length; i++)
            {
                float x = 0, y = 0;
                if (double.IsNaN(s.XAt(i)) || double.IsNaN(s.Y.Value(i))) continue;
                gr.DataCoordToCoord(s.XAt(i), s.Y.Value(i), ref x, ref y);
                list.Add(new PointF(x, y));
            }
            return list.ToArray();
        }

        void DrawGroup(Graphics g, ChartGroup gr)
        {
            foreach (ChartDataSeries s in gr.ChartData.SeriesList)
            {
                if (s.Display != SeriesDisplayEnum.Show) continue;
                var pts = Points(gr, s);
                if (pts.Length == 0) continue;
                var color = s.SeriesColor;
                if (s.LineStyle.Pattern != LinePatternEnum.None && pts.Length > 1)
                    using (var pen = s.LineStyle.MakePen(color))
                    {
                        if (s.FitType == FitTypeEnum.Spline && pts.Length > 2) g.DrawCurve(pen, pts, 0.5f);
                        else g.DrawLines(pen, pts);
                    }
                var sc = s.SymbolStyle.Color.IsEmpty ? color : s.SymbolStyle.Color;
                foreach (var p in pts) DrawSymbol(g, s.SymbolStyle.Shape, s.SymbolStyle.Size, sc, s.SymbolStyle.OutlineColor.IsEmpty ? sc : s.SymbolStyle.OutlineColor, p);
                if (s.DataLabel.Visible && s.DataLabel.Text.Length > 0)
                    for (int i = 0, k = 0; i < s.Length && k < pts.Length; i++)
                    {
                        if (double.IsNaN(s.XAt(i)) || double.IsNaN(s.Y.Value(i))) continue;
                        var txt = Expand(s.DataLabel.Text, s, i);
                        var sz = g.MeasureString(txt, Font);
                        g.DrawString(txt, Font, Brushes.Black, pts[k].X - sz.Width / 2, pts[k].Y - sz.Height - s.DataLabel.Offset);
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
            {
                if (shape == SymbolShapeEnum.Cross) { g.DrawLine(pen, p.X - h, p.Y, p.X + h, p.Y); g.DrawLine(pen, p.X, p.Y - h, p.X, p.Y + h); }
                else if (shape == SymbolShapeEnum.Dot) { g.FillEllipse(b, rc); g.DrawEllipse(pen, rc); }
                else { g.FillRectangle(b, rc); g.DrawRectangle(pen, rc.X, rc.Y, rc.Width, rc.Height); }
            }
        }

        void DrawAlarmZones(Graphics g, Rectangle pa)
        {
            var gr = ChartGroups.Group0;
            foreach (AlarmZone z in ChartArea.PlotArea.AlarmZones)
            {
                if (!z.Visible) continue;
                float x1 = 0, y1 = 0, x2 = 0, y2 = 0;
                gr.DataCoordToCoord(z.NearExtent, z.LowerExtent, ref x1, ref y1);
                gr.DataCoordToCoord(z.FarExtent, z.UpperExtent, ref x2, ref y2);
                var rc = RectangleF.FromLTRB(Math.Min(x1, x2), Math.Min(y1, y2), Math.Max(x1, x2), Math.Max(y1, y2));
                using (var b = new SolidBrush(z.BackColor))
                {
                    if (z.Shape == AlarmZoneShapeEnum.Polygon)
                    {
                        int si = z.PolygonData.SeriesIndex;
                        if (z.PolygonData.PolygonSource != PolygonSourceEnum.SeriesData || si < 0 || si >= gr.ChartData.SeriesList.Count) continue;
                        var pts = Points(gr, gr.ChartData.SeriesList[si]);
                        if (pts.Length < 3) continue;
                        var st = g.Save();
                        g.IntersectClip(rc);
                        g.FillPolygon(b, pts);
                        g.Restore(st);
                    }
                    else if (z.Shape == AlarmZoneShapeEnum.Ellipse) g.FillEllipse(b, rc);
                    else g.FillRectangle(b, rc);
                }
            }
        }

        void DrawLegend(Graphics g)
        {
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

        // Replaces {#XVAL}, {#YVAL} (with an optional :format) and {#TEXT} in tooltips and value labels.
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
                if (tag == "XVAL") sb.Append(s.XAt(i).ToString(fmt, CultureInfo.CurrentCulture));
                else if (tag == "YVAL") sb.Append(s.Y.Value(i).ToString(fmt, CultureInfo.CurrentCulture));
                else if (tag == "TEXT") sb.Append(s.Label);
                else sb.Append(text, a, b - a + 1);
                pos = b + 1;
            }
            return sb.ToString();
        }

        // With the tooltip on, the point under the mouse shows its series' text.
        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            string text = null;
            if (ToolTip.Enabled)
                foreach (ChartGroup gr in ChartGroups)
                {
                    int s = -1, p = -1;
                    if (!gr.CoordToSeriesIndex(e.X, e.Y, ToolTip.PlotElement == PlotElementEnum.Points ? PlotElementEnum.Points : PlotElementEnum.Lines, ref s, ref p)) continue;
                    var ser = gr.ChartData.SeriesList[s];
                    text = Expand(ser.TooltipText.Length > 0 ? ser.TooltipText : ser.Label, ser, p);
                    if (ShowTooltip != null)
                    {
                        var a = new ShowTooltipEventArgs(text);
                        ShowTooltip(ser, a);
                        text = a.TooltipText;
                    }
                    break;
                }
            if (text == lastTip) return;
            lastTip = text;
            if (string.IsNullOrEmpty(text)) tip.Hide(this); else tip.Show(text, this, e.X + 12, e.Y + 12);
        }

        // The tooltip goes when the mouse leaves the chart or the chart is hidden. Mono raises
        // VisibleChanged only on the control hidden, not on those inside it: each one around is watched.
        protected override void OnMouseEnter(EventArgs e)
        {
            base.OnMouseEnter(e);
            for (Control c = this; c != null; c = c.Parent) { c.VisibleChanged -= HideTip; c.VisibleChanged += HideTip; }
        }
        protected override void OnMouseLeave(EventArgs e) { base.OnMouseLeave(e); lastTip = null; tip.Hide(this); }
        void HideTip(object sender, EventArgs e) { if (!Visible) { lastTip = null; tip.Hide(this); } }
    }
}
