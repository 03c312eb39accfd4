// A small stand-in for the ComponentOne FlexGrid library, written for this project from its callers:
// an owner-drawn grid that holds, shows and edits its cells (rows, columns, fixed rows and columns,
// styles, images, check boxes, combo lists, selection, copy and paste) and raises the events the
// forms handle.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Text;
using System.Windows.Forms;

namespace C1.Win.C1FlexGrid.Util.BaseControls
{
    public enum BorderStyleEnum { None, FixedSingle, Fixed3D, Light3D, XpThemes, ThemedFixed }
}

namespace C1.Win.C1FlexGrid
{
    public enum AllowSortingEnum { None, SingleColumn, MultiColumn }
    public enum AllowResizingEnum { None, Columns, Rows, Both, ColumnsUniform, RowsUniform, BothUniform }
    public enum AllowMergingEnum { None, Free, RestrictRows, RestrictCols, RestrictAll, FixedOnly, Spill }
    public enum ShowThemedHeadersEnum { None, Rows, Columns, Both, Active, Always }
    public enum SelectionModeEnum { Default, Cell, CellRange, Row, RowRange, Column, ColumnRange, ListBox, MultiRange }
    public enum ClipboardCopyModeEnum { None, DataOnly, DataAndColumnHeaders, DataAndRowHeaders, DataAndAllHeaders }
    public enum CheckEnum { None, Checked, Unchecked }
    public enum ImageAlignEnum { LeftTop, LeftCenter, LeftBottom, CenterTop, CenterCenter, CenterBottom, RightTop, RightCenter, RightBottom, Stretch }
    [Flags] public enum ClearFlags { Content = 1, Style = 2, All = 3 }

    public enum TextAlignEnum
    {
        LeftTop, LeftCenter, LeftBottom, CenterTop, CenterCenter, CenterBottom,
        RightTop, RightCenter, RightBottom, GeneralTop, GeneralCenter, GeneralBottom
    }

    // A style gives what it sets and takes the rest from the style it is based on.
    public class CellStyle
    {
        internal CellStyle Parent;
        Color? back, fore; Font font; TextAlignEnum? align; bool? wrap; Type dataType;
        internal CellStyle(string name, CellStyle parent) { Name = name; Parent = parent; }
        public string Name { get; set; }
        public Color BackColor { get { return back ?? Parent?.BackColor ?? SystemColors.Window; } set { back = value; } }
        public Color ForeColor { get { return fore ?? Parent?.ForeColor ?? SystemColors.WindowText; } set { fore = value; } }
        public Font Font { get { return font ?? Parent?.Font; } set { font = value; } }
        public TextAlignEnum TextAlign { get { return align ?? Parent?.TextAlign ?? TextAlignEnum.GeneralCenter; } set { align = value; } }
        public bool WordWrap { get { return wrap ?? Parent?.WordWrap ?? false; } set { wrap = value; } }
        public Type DataType { get { return dataType ?? Parent?.DataType; } set { dataType = value; } }
        public Image BackgroundImage { get; set; }
        public ImageAlignEnum ImageAlign { get; set; } = ImageAlignEnum.LeftCenter;
    }

    public class CellStyleCollection
    {
        readonly Dictionary<string, CellStyle> map = new Dictionary<string, CellStyle>(StringComparer.OrdinalIgnoreCase);
        internal CellStyleCollection()
        {
            // without a font of their own, cells take the grid's
            map["Normal"] = new CellStyle("Normal", null) { BackColor = SystemColors.Window, ForeColor = SystemColors.WindowText };
            Add("Fixed").BackColor = SystemColors.Control;
            var h = Add("Highlight"); h.BackColor = SystemColors.Highlight; h.ForeColor = SystemColors.HighlightText;
            Add("EmptyArea").BackColor = SystemColors.AppWorkspace;
        }
        public CellStyle Add(string name) { return Add(name, Normal); }
        // A name added again gets a new style; cells that hold the old one keep it.
        public CellStyle Add(string name, CellStyle basedOn) { var s = new CellStyle(name, basedOn); map[name] = s; return s; }
        public CellStyle this[string name] { get { CellStyle s; return map.TryGetValue(name, out s) ? s : null; } }
        public CellStyle Normal { get { return this["Normal"]; } }
        public CellStyle Fixed { get { return this["Fixed"]; } }
        public CellStyle Highlight { get { return this["Highlight"]; } }
        public CellStyle EmptyArea { get { return this["EmptyArea"]; } }
    }

    internal class CellInfo { public object Data; public CellStyle Style; public Image Image; public CheckEnum Check; }

    public abstract class RowCol
    {
        internal C1FlexGrid grid;
        CellStyle style;
        internal RowCol(C1FlexGrid g) { grid = g; }
        public abstract int Index { get; }
        public bool Visible { get; set; } = true;
        public bool AllowEditing { get; set; } = true;
        public bool AllowResizing { get; set; } = true;
        public bool AllowMerging { get; set; }
        public string Name { get; set; }
        public Type DataType { get; set; }
        public string Format { get; set; }
        // Items separated by '|' edit the cells in a combo box; "..." gives them a button instead.
        public string ComboList { get; set; }
        // Keys are stored in the cells and their values shown and offered in a combo box.
        public IDictionary DataMap { get; set; }
        public bool Selected { get; set; }
        public TextAlignEnum TextAlign { get { return StyleNew.TextAlign; } set { StyleNew.TextAlign = value; grid.Invalidate(); } }
        public CellStyle Style { get { return style; } set { style = value; grid.Invalidate(); } }
        public CellStyle StyleNew { get { return style ?? (style = new CellStyle(GetType().Name + Index, grid.Styles.Normal)); } }
    }

    public class Row : RowCol
    {
        internal readonly Dictionary<Column, CellInfo> cells = new Dictionary<Column, CellInfo>();
        int height = -1;
        internal Row(C1FlexGrid g) : base(g) { }
        public override int Index { get { return grid.Rows.IndexOf(this); } }
        public int Height { get { return height < 0 ? grid.Rows.DefaultSize : height; } set { height = value; grid.LayoutGrid(); } }
        internal int HeightDisplay { get { return Visible ? Height : 0; } }
        internal CellInfo Cell(Column c, bool make)
        {
            CellInfo ci;
            if (!cells.TryGetValue(c, out ci) && make) { ci = new CellInfo(); cells[c] = ci; }
            return ci;
        }
    }

    public class Column : RowCol
    {
        int width = -1;
        internal Column(C1FlexGrid g) : base(g) { }
        public override int Index { get { return grid.Cols.IndexOf(this); } }
        public int Width { get { return width < 0 ? grid.Cols.DefaultSize : width; } set { width = value; grid.LayoutGrid(); } }
        internal int WidthDisplay
        {
            get
            {
                if (!Visible) return 0;
                int w = Width;
                if (grid.ExtendLastCol && Index == grid.Cols.Count - 1) w = Math.Max(w, grid.ClientSize.Width - grid.ColLeftNoScroll(Index));
                return w;
            }
        }
    }

    public abstract class RowColCollection : IEnumerable
    {
        internal readonly C1FlexGrid grid;
        internal readonly List<RowCol> items = new List<RowCol>();
        int fixedCount = 1;
        internal RowColCollection(C1FlexGrid g) { grid = g; }
        internal abstract RowCol Make();
        public int Count
        {
            get { return items.Count; }
            set
            {
                if (value < 0) value = 0;
                while (items.Count < value) items.Add(Make());
                if (items.Count > value) items.RemoveRange(value, items.Count - value);
                grid.OnStructureChanged();
            }
        }
        public int Fixed { get { return fixedCount; } set { fixedCount = value; if (Count < value) Count = value; grid.OnStructureChanged(); } }
        public int DefaultSize { get; set; }
        public int IndexOf(RowCol item) { return items.IndexOf(item); }
        public IEnumerator GetEnumerator() { return items.GetEnumerator(); }
    }

    public class RowCollection : RowColCollection
    {
        internal RowCollection(C1FlexGrid g) : base(g) { DefaultSize = 17; }
        internal override RowCol Make() { return new Row(grid); }
        public Row this[int i] { get { return (Row)items[i]; } }
        public Row Add() { var r = new Row(grid); items.Add(r); grid.OnStructureChanged(); return r; }
    }

    public class ColumnCollection : RowColCollection
    {
        internal ColumnCollection(C1FlexGrid g) : base(g) { DefaultSize = 64; }
        internal override RowCol Make() { return new Column(grid); }
        public Column this[int i] { get { return (Column)items[i]; } }
        public Column this[string name]
        {
            get { foreach (Column c in items) if (string.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase)) return c; return null; }
        }
    }

    public struct CellRange
    {
        internal C1FlexGrid grid;
        public int r1, c1, r2, c2;
        internal CellRange(C1FlexGrid g, int row1, int col1, int row2, int col2) { grid = g; r1 = row1; c1 = col1; r2 = row2; c2 = col2; }
        public int TopRow { get { return Math.Min(r1, r2); } }
        public int BottomRow { get { return Math.Max(r1, r2); } }
        public int LeftCol { get { return Math.Min(c1, c2); } }
        public int RightCol { get { return Math.Max(c1, c2); } }
        internal bool IsValid { get { return grid != null && Math.Min(TopRow, LeftCol) >= 0 && BottomRow < grid.Rows.Count && RightCol < grid.Cols.Count; } }
        internal bool Contains(int row, int col) { return row >= TopRow && row <= BottomRow && col >= LeftCol && col <= RightCol; }
        void ForEach(Action<int, int> a) { for (int r = TopRow; r <= BottomRow; r++) for (int c = LeftCol; c <= RightCol; c++) a(r, c); }
        public object Data
        {
            get { return IsValid ? grid.GetData(r1, c1) : null; }
            set { var g = grid; ForEach((r, c) => g.SetData(r, c, value)); }
        }
        public string DataDisplay { get { return IsValid ? grid.GetDataDisplay(r1, c1) : ""; } }
        public string Clip { get { return grid.GetClip(this); } set { grid.SetClip(this, value); } }
        public CellStyle Style
        {
            get { return IsValid ? grid.GetCellStyle(r1, c1) : null; }
            set { var g = grid; ForEach((r, c) => g.SetCellStyle(r, c, value)); }
        }
        // A style of the range's own, made from the one it shows now.
        public CellStyle StyleNew
        {
            get
            {
                var s = Style;
                if (s == null || !s.Name.StartsWith("~")) { s = grid.NewCellStyle(s ?? grid.GetCellStyleDisplay(r1, c1)); Style = s; }
                return s;
            }
        }
        public CheckEnum Checkbox
        {
            get { return IsValid ? grid.GetCellCheck(r1, c1) : CheckEnum.None; }
            set { var g = grid; ForEach((r, c) => g.SetCellCheck(r, c, value)); }
        }
        public void Clear(ClearFlags flags) { grid.Clear(flags, this); }
    }

    public class RowColEventArgs : EventArgs
    {
        public RowColEventArgs(int row, int col) { Row = row; Col = col; }
        public int Row { get; set; }
        public int Col { get; set; }
        public bool Cancel { get; set; }
    }
    public delegate void RowColEventHandler(object sender, RowColEventArgs e);

    public class C1FlexGrid : ScrollableControl, ISupportInitialize
    {
        enum Hit { None, Cell, ColumnHeader, RowHeader, TopLeft, ColumnResize }

        readonly RowCollection rows;
        readonly ColumnCollection cols;
        readonly CellStyleCollection styles = new CellStyleCollection();
        int row = -1, col = -1, rowSel = -1, colSel = -1;
        bool redrawOff, selecting;
        TextBox textEditor;
        ComboBox comboEditor;
        Control editor;
        int editRow = -1, editCol = -1, resizeCol = -1, resizeStart, mouseRow = -1, styleCounter;

        public C1FlexGrid()
        {
            rows = new RowCollection(this);
            cols = new ColumnCollection(this);
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint | ControlStyles.ResizeRedraw | ControlStyles.Selectable, true);
            BackColor = SystemColors.Window;
            rows.Count = 50;
            cols.Count = 10;
            Select(1, 1);
        }

        // ---- structure, layout and settings the designers make ----
        public RowCollection Rows { get { return rows; } }
        public ColumnCollection Cols { get { return cols; } }
        public CellStyleCollection Styles { get { return styles; } }
        public bool ExtendLastCol { get; set; }
        public bool AutoResize { get; set; }
        public bool AllowEditing { get; set; } = true;
        /// <summary>
        /// This value is never read: a click on a column header selects that column and never
        /// sorts, unlike the library, which sorts on a header click when sorting is allowed.
        /// </summary>
        public AllowSortingEnum AllowSorting { get; set; }
        /// <summary>
        /// Only column borders in the header rows can be dragged. Rows and Both give no row
        /// resizing here, unlike the library, where row borders can also be dragged.
        /// </summary>
        public AllowResizingEnum AllowResizing { get; set; } = AllowResizingEnum.Columns;
        /// <summary>
        /// This value is never read, and neither is Column.AllowMerging: cells with equal content
        /// are painted one by one and never merged as they are in the library.
        /// </summary>
        public AllowMergingEnum AllowMerging { get; set; }
        /// <summary>
        /// Only Cell, MultiRange and ListBox change anything here. Cell stops a drag from widening
        /// the selection, and the other two keep earlier rows marked while Ctrl is held. Row and
        /// Column modes do not widen a selection to whole rows or columns as the library does.
        /// </summary>
        public SelectionModeEnum SelectionMode { get; set; }
        /// <summary>
        /// This value is never read: Ctrl+C copies only the shown cell texts whatever the mode,
        /// while the library adds column or row headers for the modes that name them.
        /// </summary>
        public ClipboardCopyModeEnum ClipboardCopyMode { get; set; } = ClipboardCopyModeEnum.DataOnly;
        // The column separator, then the row separator, of Clip, copy and paste.
        public string ClipSeparators { get; set; } = "\t\n";
        public new Util.BaseControls.BorderStyleEnum BorderStyle { get; set; } = Util.BaseControls.BorderStyleEnum.Fixed3D;
        /// <summary>
        /// This value is never read. The headers are always painted flat in the Fixed style, unlike
        /// the library, which can draw them with visual-style themes.
        /// </summary>
        public ShowThemedHeadersEnum ShowThemedHeaders { get; set; }
        /// <summary>
        /// The text is only kept and no style is made from it, unlike the library, which builds and
        /// applies the styles it lists.
        /// </summary>
        public string StyleInfo { get; set; }
        public bool Redraw
        {
            get { return !redrawOff; }
            set { redrawOff = !value; if (value) LayoutGrid(); }
        }

        // "cols,fixedCols,...,Columns:i{Width:n;Name:"x";Style:"TextAlign:RightCenter;";}\t..." as
        // the designer files write it.
        public string ColumnInfo
        {
            // The getter writes back only the column count and the fixed count, then an empty
            // column list, so the widths, names and alignments the setter read are not given back;
            // the library writes each column's settings there as well.
            get { return cols.Count + "," + cols.Fixed + ",0,0,0,0,Columns:"; }
            set
            {
                if (string.IsNullOrEmpty(value)) return;
                int k = value.IndexOf("Columns:", StringComparison.Ordinal);
                var head = (k < 0 ? value : value.Substring(0, k)).Split(',');
                int n;
                if (head.Length > 0 && int.TryParse(head[0], out n)) cols.Count = n;
                if (head.Length > 1 && int.TryParse(head[1], out n) && n < cols.Count) cols.Fixed = n;
                if (k < 0) return;
                foreach (var part in value.Substring(k + 8).Split('\t', '\r', '\n'))
                {
                    int b = part.IndexOf('{'), ci;
                    if (b < 0 || !int.TryParse(part.Substring(0, b), out ci) || ci >= cols.Count) continue;
                    foreach (var kv in part.Substring(b + 1).TrimEnd('}').Split(';'))
                    {
                        int c = kv.IndexOf(':');
                        if (c < 0) continue;
                        string key = kv.Substring(0, c), v = kv.Substring(c + 1).Trim('"');
                        TextAlignEnum al;
                        if (key == "Width" && int.TryParse(v, out n)) cols[ci].Width = n;
                        else if (key == "Name") cols[ci].Name = v;
                        else if (key == "Visible") cols[ci].Visible = v != "False";
                        else if (key == "Style" && v.StartsWith("TextAlign:") && Enum.TryParse(v.Substring(10), out al)) cols[ci].TextAlign = al;
                    }
                }
            }
        }

        internal void OnStructureChanged()
        {
            if (rows == null || cols == null) return;
            row = Math.Min(row, rows.Count - 1); rowSel = Math.Min(rowSel, rows.Count - 1);
            col = Math.Min(col, cols.Count - 1); colSel = Math.Min(colSel, cols.Count - 1);
            LayoutGrid();
        }

        internal void LayoutGrid()
        {
            if (redrawOff || rows == null || cols == null) return;
            int w = 0, h = 0;
            foreach (Column c in cols) w += c.Visible ? c.Width : 0;
            foreach (Row r in rows) h += r.HeightDisplay;
            AutoScrollMinSize = new Size(w, h);
            Invalidate();
        }

        protected override void OnScroll(ScrollEventArgs se) { base.OnScroll(se); EndEditor(true); Invalidate(); }
        protected override void OnMouseWheel(MouseEventArgs e) { base.OnMouseWheel(e); Invalidate(); }
        protected override void OnResize(EventArgs e) { base.OnResize(e); Invalidate(); }
        // the grid's colours are those of its normal cells
        protected override void OnBackColorChanged(EventArgs e) { base.OnBackColorChanged(e); styles.Normal.BackColor = BackColor; }
        protected override void OnForeColorChanged(EventArgs e) { base.OnForeColorChanged(e); styles.Normal.ForeColor = ForeColor; }
        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); Invalidate(); }
        protected override void OnLostFocus(EventArgs e) { base.OnLostFocus(e); Invalidate(); }

        int FixedWidth { get { int w = 0; for (int i = 0; i < cols.Fixed && i < cols.Count; i++) w += cols[i].WidthDisplay; return w; } }
        int FixedHeight { get { int h = 0; for (int i = 0; i < rows.Fixed && i < rows.Count; i++) h += rows[i].HeightDisplay; return h; } }
        internal int ColLeftNoScroll(int c) { int x = 0; for (int i = 0; i < c && i < cols.Count; i++) x += cols[i].Visible ? cols[i].Width : 0; return x; }
        int ColLeft(int c) { int x = ColLeftNoScroll(c); return c < cols.Fixed ? x : x + AutoScrollPosition.X; }
        int RowTopNoScroll(int r) { int y = 0; for (int i = 0; i < r && i < rows.Count; i++) y += rows[i].HeightDisplay; return y; }
        int RowTop(int r) { int y = RowTopNoScroll(r); return r < rows.Fixed ? y : y + AutoScrollPosition.Y; }

        public Rectangle GetCellRect(int r, int c) { return new Rectangle(ColLeft(c), RowTop(r), cols[c].WidthDisplay, rows[r].HeightDisplay); }

        // Scrolls so that the cell is in view.
        void ShowCell(int r, int c)
        {
            if (r < 0 || c < 0 || r >= rows.Count || c >= cols.Count) return;
            var pos = new Point(-AutoScrollPosition.X, -AutoScrollPosition.Y);
            int viewW = ClientSize.Width - FixedWidth, viewH = ClientSize.Height - FixedHeight;
            if (c >= cols.Fixed)
            {
                int x = ColLeftNoScroll(c) - FixedWidth, w = cols[c].WidthDisplay;
                if (x < pos.X) pos.X = x; else if (x + w > pos.X + viewW) pos.X = x + w - viewW;
            }
            if (r >= rows.Fixed)
            {
                int y = RowTopNoScroll(r) - FixedHeight, h = rows[r].HeightDisplay;
                if (y < pos.Y) pos.Y = y; else if (y + h > pos.Y + viewH) pos.Y = y + h - viewH;
            }
            AutoScrollPosition = new Point(Math.Max(0, pos.X), Math.Max(0, pos.Y));
            Invalidate();
        }

        public int TopRow
        {
            get { for (int r = rows.Fixed; r < rows.Count; r++) if (RowTop(r) + rows[r].HeightDisplay > FixedHeight) return r; return rows.Fixed; }
            set
            {
                if (value < rows.Fixed || value >= rows.Count) return;
                AutoScrollPosition = new Point(-AutoScrollPosition.X, RowTopNoScroll(value) - FixedHeight);
                Invalidate();
            }
        }

        // ---- cell data ----
        CellInfo Info(int r, int c, bool make)
        {
            if (r < 0 || c < 0 || r >= rows.Count || c >= cols.Count) throw new IndexOutOfRangeException();
            return rows[r].Cell(cols[c], make);
        }

        public object this[int r, int c] { get { return GetData(r, c); } set { SetData(r, c, value); } }

        public object GetData(int r, int c) { return Info(r, c, false)?.Data; }
        public bool SetData(CellRange rg, object value) { rg.Data = value; return true; }
        public bool SetData(int r, int c, object value)
        {
            var ci = Info(r, c, true);
            var t = CellType(r, c);
            if (t != null && value != null && value != DBNull.Value && !t.IsInstanceOfType(value))
            {
                try { value = string.Empty.Equals(value) ? null : Convert.ChangeType(value, t, CultureInfo.CurrentCulture); }
                catch (Exception) { return false; }
            }
            ci.Data = value;
            if (!redrawOff) Invalidate();
            return true;
        }

        // The type a cell holds: its own style's, else its column's or row's (below the fixed rows).
        Type CellType(int r, int c)
        {
            var st = Info(r, c, false)?.Style;
            if (st?.DataType != null) return st.DataType;
            if (r < rows.Fixed) return null;
            return cols[c].DataType ?? rows[r].DataType ?? cols[c].Style?.DataType;
        }

        // The text a cell shows: through the column's DataMap and Format; none for check boxes.
        internal string GetDataDisplay(int r, int c)
        {
            var v = GetData(r, c);
            if (v == null || v == DBNull.Value || CellType(r, c) == typeof(bool)) return "";
            var map = cols[c].DataMap;
            if (map != null && map.Contains(v)) return Convert.ToString(map[v]);
            var fmt = cols[c].Format;
            if (!string.IsNullOrEmpty(fmt) && v is IFormattable) return ((IFormattable)v).ToString(fmt, CultureInfo.CurrentCulture);
            return Convert.ToString(v, CultureInfo.CurrentCulture);
        }

        public CellRange GetCellRange(int r, int c) { return new CellRange(this, r, c, r, c); }
        public CellRange GetCellRange(int r1, int c1, int r2, int c2) { return new CellRange(this, r1, c1, r2, c2); }

        internal CellStyle NewCellStyle(CellStyle basedOn) { return new CellStyle("~" + (++styleCounter), basedOn); }

        public CellStyle GetCellStyle(int r, int c) { return Info(r, c, false)?.Style; }
        public void SetCellStyle(int r, int c, CellStyle s) { Info(r, c, true).Style = s; if (!redrawOff) Invalidate(); }
        internal CellStyle GetCellStyleDisplay(int r, int c)
        {
            var s = GetCellStyle(r, c);
            if (s != null) return s;
            return r < rows.Fixed || c < cols.Fixed ? styles.Fixed : rows[r].Style ?? cols[c].Style ?? styles.Normal;
        }
        public Image GetCellImage(int r, int c) { return Info(r, c, false)?.Image; }
        public void SetCellImage(int r, int c, Image img) { Info(r, c, true).Image = img; if (!redrawOff) Invalidate(); }

        internal CheckEnum GetCellCheck(int r, int c)
        {
            var ci = Info(r, c, false);
            if (CellType(r, c) == typeof(bool)) return Equals(ci?.Data, true) ? CheckEnum.Checked : CheckEnum.Unchecked;
            return ci?.Check ?? CheckEnum.None;
        }
        internal void SetCellCheck(int r, int c, CheckEnum check)
        {
            if (CellType(r, c) == typeof(bool)) SetData(r, c, check == CheckEnum.Checked);
            else Info(r, c, true).Check = check;
            Invalidate();
        }

        public void Clear(ClearFlags flags) { Clear(flags, GetCellRange(0, 0, rows.Count - 1, cols.Count - 1)); }
        internal void Clear(ClearFlags flags, CellRange rg)
        {
            for (int r = Math.Max(0, rg.TopRow); r <= Math.Min(rg.BottomRow, rows.Count - 1); r++)
                for (int c = Math.Max(0, rg.LeftCol); c <= Math.Min(rg.RightCol, cols.Count - 1); c++)
                {
                    var ci = rows[r].Cell(cols[c], false);
                    if (ci == null) continue;
                    if ((flags & ClearFlags.Content) != 0) { ci.Data = null; ci.Check = CheckEnum.None; ci.Image = null; }
                    if ((flags & ClearFlags.Style) != 0) ci.Style = null;
                }
            Invalidate();
        }

        // Widens the column to its longest text.
        public void AutoSizeCol(int c)
        {
            using (var g = CreateGraphics())
            {
                int w = 10;
                for (int r = 0; r < rows.Count; r++)
                    w = Math.Max(w, (int)g.MeasureString(GetDataDisplay(r, c), GetCellStyleDisplay(r, c).Font ?? Font).Width + 6);
                cols[c].Width = w;
            }
        }
        // Makes the row as tall as its tallest text, wrapped where the cell's style wraps.
        public void AutoSizeRow(int r)
        {
            using (var g = CreateGraphics())
            {
                int h = rows.DefaultSize;
                for (int c = 0; c < cols.Count; c++)
                {
                    var st = GetCellStyleDisplay(r, c);
                    var size = st.WordWrap ? g.MeasureString(GetDataDisplay(r, c), st.Font ?? Font, Math.Max(1, cols[c].Width - 4)) : g.MeasureString(GetDataDisplay(r, c), st.Font ?? Font);
                    h = Math.Max(h, (int)Math.Ceiling(size.Height) + 4);
                }
                rows[r].Height = h;
            }
        }

        // ---- selection ----
        public int Row { get { return row; } set { Select(value, col); } }
        public int Col { get { return col; } set { Select(row, value); } }
        public int RowSel { get { return rowSel; } set { Select(row, col, value, colSel); } }
        public int ColSel { get { return colSel; } set { Select(row, col, rowSel, value); } }
        public CellRange Selection { get { return new CellRange(this, row, col, rowSel, colSel); } }
        public int MouseCol { get; private set; } = -1;
        public void Select(int r, int c) { Select(r, c, r, c); }
        public void Select(CellRange rg) { Select(rg.r1, rg.c1, rg.r2, rg.c2); }
        public void Select(int r1, int c1, int r2, int c2)
        {
            if (rows == null) return;
            r1 = Math.Min(r1, rows.Count - 1); r2 = Math.Min(r2, rows.Count - 1);
            c1 = Math.Min(c1, cols.Count - 1); c2 = Math.Min(c2, cols.Count - 1);
            if (r1 == row && c1 == col && r2 == rowSel && c2 == colSel) return;
            if (r1 != row || c1 != col) EndEditor(true);
            row = r1; col = c1; rowSel = r2; colSel = c2;
            // rows of the selection are marked; with Ctrl in the multi-range modes earlier ranges stay marked
            bool multi = SelectionMode == SelectionModeEnum.MultiRange || SelectionMode == SelectionModeEnum.ListBox;
            if (!(multi && (ModifierKeys & Keys.Control) != 0)) foreach (Row x in rows) x.Selected = false;
            for (int r = Math.Max(Math.Min(r1, r2), rows.Fixed); r <= Math.Max(r1, r2); r++) rows[r].Selected = true;
            if (r2 >= 0 && c2 >= 0 && IsHandleCreated) ShowCell(r2, c2);
            Invalidate();
        }

        // ---- clipboard ----
        char ColSep { get { return ClipSeparators.Length > 0 ? ClipSeparators[0] : '\t'; } }
        char RowSep { get { return ClipSeparators.Length > 1 ? ClipSeparators[1] : '\n'; } }

        internal string GetClip(CellRange rg)
        {
            var sb = new StringBuilder();
            for (int r = rg.TopRow; r <= rg.BottomRow; r++)
            {
                if (r > rg.TopRow) sb.Append(RowSep);
                for (int c = rg.LeftCol; c <= rg.RightCol; c++)
                {
                    if (c > rg.LeftCol) sb.Append(ColSep);
                    sb.Append(GetDataDisplay(r, c));
                }
            }
            return sb.ToString();
        }

        // Writes the text's rows and columns from the range's top left cell on, within the grid.
        internal void SetClip(CellRange rg, string text)
        {
            if (text == null) return;
            var lines = text.Replace("\r\n", "\n").Replace('\n', RowSep).TrimEnd(RowSep).Split(RowSep);
            for (int i = 0; i < lines.Length && rg.TopRow + i < rows.Count; i++)
            {
                var vals = lines[i].TrimEnd('\r').TrimEnd(ColSep).Split(ColSep);
                for (int j = 0; j < vals.Length && rg.LeftCol + j < cols.Count; j++)
                    SetData(rg.TopRow + i, rg.LeftCol + j, vals[j]);
            }
        }

        void Copy()
        {
            if (row < 0 || col < 0) return;
            try { Clipboard.SetDataObject(GetClip(Selection), true); } catch (Exception) { }
        }
        public void Cut()
        {
            Copy();
            var rg = Selection;
            for (int r = rg.TopRow; r <= rg.BottomRow; r++) for (int c = rg.LeftCol; c <= rg.RightCol; c++) if (CanEdit(r, c)) SetData(r, c, null);
        }
        public void Paste()
        {
            string s = null;
            try { s = Clipboard.GetText(); } catch (Exception) { }
            if (!string.IsNullOrEmpty(s) && row >= 0 && col >= 0) SetClip(Selection, s);
        }

        // ---- editing ----
        // The control editing the current cell (a text box, or a combo box for columns with a
        // ComboList or DataMap); null when no cell is being edited.
        public Control Editor { get { return editRow >= 0 ? editor : null; } }

        static bool IsButtonList(string list) { return list != null && list.StartsWith("..."); }
        bool UsesCombo(int c) { return cols[c].DataMap != null || (!string.IsNullOrEmpty(cols[c].ComboList) && !IsButtonList(cols[c].ComboList)); }
        bool CanEdit(int r, int c)
        {
            return AllowEditing && r >= rows.Fixed && c >= cols.Fixed && r < rows.Count && c < cols.Count && rows[r].AllowEditing && cols[c].AllowEditing;
        }

        void HookEditor(Control ed)
        {
            ed.Visible = false;
            ed.KeyDown += Editor_KeyDown;
            ed.Leave += (s, e) => { if (s == editor) EndEditor(true); };
            Controls.Add(ed);
        }

        bool StartEditing(int r, int c, char first)
        {
            if (!CanEdit(r, c)) return false;
            var be = new RowColEventArgs(r, c);
            BeforeEdit?.Invoke(this, be);
            if (be.Cancel) return false;
            if (GetCellCheck(r, c) != CheckEnum.None)
            {
                SetCellCheck(r, c, GetCellCheck(r, c) == CheckEnum.Checked ? CheckEnum.Unchecked : CheckEnum.Checked);
                AfterEdit?.Invoke(this, new RowColEventArgs(r, c));
                return true;
            }
            Select(r, c);
            ShowCell(r, c);
            var rc = GetCellRect(r, c);
            var text = first != '\0' ? first.ToString() : GetDataDisplay(r, c);
            if (UsesCombo(c))
            {
                if (comboEditor == null)
                {
                    comboEditor = new ComboBox();
                    HookEditor(comboEditor);
                    comboEditor.SelectionChangeCommitted += (s, e) => { if (comboEditor.DropDownStyle == ComboBoxStyle.DropDownList) BeginInvoke((Action)(() => EndEditor(true))); };
                }
                comboEditor.Items.Clear();
                comboEditor.DropDownStyle = cols[c].DataMap != null ? ComboBoxStyle.DropDownList : ComboBoxStyle.DropDown;
                if (cols[c].DataMap != null) foreach (DictionaryEntry de in cols[c].DataMap) comboEditor.Items.Add(Convert.ToString(de.Value));
                else foreach (var item in cols[c].ComboList.TrimStart('|').Split('|')) comboEditor.Items.Add(item);
                editor = comboEditor;
            }
            else
            {
                if (textEditor == null) { textEditor = new TextBox { BorderStyle = System.Windows.Forms.BorderStyle.None }; HookEditor(textEditor); }
                editor = textEditor;
            }
            editRow = r; editCol = c;
            editor.Bounds = new Rectangle(rc.X + 1, rc.Y + 1, Math.Max(rc.Width - 2, 4), Math.Max(rc.Height - 2, 4));
            editor.Font = GetCellStyleDisplay(r, c).Font ?? Font;
            editor.Text = text;
            SetupEditor?.Invoke(this, new RowColEventArgs(r, c));
            var cb = editor as ComboBox;
            if (cb != null) { int i = cb.Items.IndexOf(text); if (i >= 0) cb.SelectedIndex = i; else if (cb.DropDownStyle != ComboBoxStyle.DropDownList) cb.Text = text; }
            editor.Visible = true;
            editor.BringToFront();
            editor.Focus();
            var tb = editor as TextBox;
            if (tb != null) { tb.SelectionStart = tb.Text.Length; if (first == '\0') tb.SelectAll(); }
            return true;
        }

        void Editor_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Escape) { EndEditor(false); e.Handled = true; }
            else if (e.KeyCode == Keys.Enter || e.KeyCode == Keys.Tab || (editor is TextBox && (e.KeyCode == Keys.Up || e.KeyCode == Keys.Down)))
            {
                e.Handled = true; e.SuppressKeyPress = true;
                int r = editRow, c = editCol;
                if (!EndEditor(true)) return;
                if (e.KeyCode == Keys.Up) MoveTo(r - 1, c);
                else if (e.KeyCode == Keys.Tab) MoveTo(r, c + 1);
                else MoveTo(r + 1, c);
            }
        }

        bool EndEditor(bool commit)
        {
            if (editor == null || editRow < 0) return true;
            int r = editRow, c = editCol;
            editRow = editCol = -1;
            bool hadFocus = editor.ContainsFocus;
            editor.Visible = false;
            if (hadFocus) Focus();
            if (commit)
            {
                SetData(r, c, EditorValue(c));
                AfterEdit?.Invoke(this, new RowColEventArgs(r, c));
            }
            Invalidate();
            return true;
        }

        // The value the editor holds: for a DataMap column, the key of the chosen text.
        object EditorValue(int c)
        {
            var map = cols[c].DataMap;
            if (map != null && editor == comboEditor)
                foreach (DictionaryEntry de in map) if (Convert.ToString(de.Value) == editor.Text) return de.Key;
            return editor.Text;
        }

        void MoveTo(int r, int c)
        {
            r = Math.Max(rows.Fixed, Math.Min(r, rows.Count - 1));
            c = Math.Max(cols.Fixed, Math.Min(c, cols.Count - 1));
            if (r >= 0 && c >= 0) Select(r, c);
        }

        protected override bool IsInputKey(Keys k)
        {
            switch (k & Keys.KeyCode) { case Keys.Up: case Keys.Down: case Keys.Left: case Keys.Right: case Keys.Enter: return true; }
            return base.IsInputKey(k);
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.Handled) return;
            bool shift = e.Shift;
            int tr = shift ? rowSel : row, tc = shift ? colSel : col;
            switch (e.KeyCode)
            {
                case Keys.Up: tr--; break;
                case Keys.Down: tr++; break;
                case Keys.Left: tc--; break;
                case Keys.Right: tc++; break;
                case Keys.Enter: tr++; shift = false; break;
                case Keys.F2: StartEditing(row, col, '\0'); e.Handled = true; return;
                case Keys.C: if (e.Control) { Copy(); e.Handled = true; } return;
                case Keys.X: if (e.Control) { Cut(); e.Handled = true; } return;
                case Keys.V: if (e.Control) { Paste(); e.Handled = true; } return;
                // Home, End, Page Up and Page Down fall through here and do nothing, unlike the
                // library, which moves the cursor cell with them.
                default: return;
            }
            tr = Math.Max(rows.Fixed, Math.Min(tr, rows.Count - 1));
            tc = Math.Max(cols.Fixed, Math.Min(tc, cols.Count - 1));
            if (shift) Select(row, col, tr, tc); else Select(tr, tc);
            e.Handled = true;
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            if (e.Handled || row < 0 || col < 0) return;
            if (e.KeyChar == ' ' && GetCellCheck(row, col) != CheckEnum.None) e.Handled = StartEditing(row, col, '\0');
            else if (!char.IsControl(e.KeyChar)) e.Handled = StartEditing(row, col, e.KeyChar);
        }

        Hit HitTest(Point p, out int r, out int c)
        {
            r = c = -1;
            for (int i = 0, x = 0; i < cols.Count; x += cols[i].WidthDisplay, i++)
            {
                if (i == cols.Fixed) { if (p.X < FixedWidth) break; x += AutoScrollPosition.X; }
                if (p.X >= x && p.X < x + cols[i].WidthDisplay) { c = i; break; }
            }
            for (int i = 0, y = 0; i < rows.Count; y += rows[i].HeightDisplay, i++)
            {
                if (i == rows.Fixed) { if (p.Y < FixedHeight) break; y += AutoScrollPosition.Y; }
                if (p.Y >= y && p.Y < y + rows[i].HeightDisplay) { r = i; break; }
            }
            if (r < 0 || c < 0) return Hit.None;
            if (r < rows.Fixed && Math.Abs(p.X - (ColLeft(c) + cols[c].WidthDisplay)) <= 3) return Hit.ColumnResize;
            return r < rows.Fixed && c < cols.Fixed ? Hit.TopLeft : r < rows.Fixed ? Hit.ColumnHeader : c < cols.Fixed ? Hit.RowHeader : Hit.Cell;
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            Focus();
            int r, c;
            var h = HitTest(e.Location, out r, out c);
            if (e.Button == MouseButtons.Left)
            {
                if (h == Hit.ColumnResize && AllowResizing != AllowResizingEnum.None && AllowResizing != AllowResizingEnum.Rows && cols[c].AllowResizing)
                { resizeCol = c; resizeStart = e.X - cols[c].WidthDisplay; }
                else if (h == Hit.Cell && IsButtonList(cols[c].ComboList) && CanEdit(r, c) && e.X >= ColLeft(c) + cols[c].WidthDisplay - 18)
                {
                    Select(r, c);
                    CellButtonClick?.Invoke(this, new RowColEventArgs(r, c));
                }
                else if (h == Hit.Cell)
                {
                    if ((ModifierKeys & Keys.Shift) != 0) Select(row, col, r, c); else Select(r, c);
                    selecting = true;
                    if (GetCellCheck(r, c) != CheckEnum.None) StartEditing(r, c, '\0');
                }
                else if (h == Hit.ColumnHeader && rows.Count > rows.Fixed) Select(rows.Fixed, c, rows.Count - 1, c);
                else if (h == Hit.RowHeader && cols.Count > cols.Fixed) Select(r, cols.Fixed, r, cols.Count - 1);
                else if (h == Hit.TopLeft && rows.Count > rows.Fixed && cols.Count > cols.Fixed) Select(rows.Fixed, cols.Fixed, rows.Count - 1, cols.Count - 1);
            }
            else if (h == Hit.Cell && !Selection.Contains(r, c)) Select(r, c);
            base.OnMouseDown(e);
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            int r, c;
            var h = HitTest(e.Location, out r, out c);
            if (r != mouseRow || c != MouseCol)
            {
                if (mouseRow >= 0 && MouseCol >= 0) MouseLeaveCell?.Invoke(this, new RowColEventArgs(mouseRow, MouseCol));
                mouseRow = r; MouseCol = c;
                if (r >= 0 && c >= 0) MouseEnterCell?.Invoke(this, new RowColEventArgs(r, c));
            }
            if (resizeCol >= 0) cols[resizeCol].Width = Math.Max(4, e.X - resizeStart);
            else if (selecting && h == Hit.Cell && SelectionMode != SelectionModeEnum.Cell) Select(row, col, r, c);
            Cursor = resizeCol >= 0 || h == Hit.ColumnResize ? Cursors.VSplit : Cursors.Default;
            base.OnMouseMove(e);
        }

        protected override void OnMouseLeave(EventArgs e)
        {
            if (mouseRow >= 0 && MouseCol >= 0) MouseLeaveCell?.Invoke(this, new RowColEventArgs(mouseRow, MouseCol));
            mouseRow = MouseCol = -1;
            base.OnMouseLeave(e);
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            resizeCol = -1; selecting = false;
            base.OnMouseUp(e);
        }

        protected override void OnDoubleClick(EventArgs e)
        {
            base.OnDoubleClick(e);
            int r, c;
            if (HitTest(PointToClient(MousePosition), out r, out c) == Hit.Cell && GetCellCheck(r, c) == CheckEnum.None) StartEditing(r, c, '\0');
        }

        // ---- painting ----
        protected override void OnPaint(PaintEventArgs e)
        {
            var g = e.Graphics;
            using (var b = new SolidBrush(styles.EmptyArea.BackColor)) g.FillRectangle(b, ClientRectangle);
            if (rows.Count > 0 && cols.Count > 0)
            {
                int fw = FixedWidth, fh = FixedHeight;
                // scrolling cells, then fixed columns, fixed rows, and the top left corner on top
                PaintRange(g, rows.Fixed, rows.Count - 1, cols.Fixed, cols.Count - 1, new Rectangle(fw, fh, Width, Height));
                PaintRange(g, rows.Fixed, rows.Count - 1, 0, cols.Fixed - 1, new Rectangle(0, fh, fw, Height));
                PaintRange(g, 0, rows.Fixed - 1, cols.Fixed, cols.Count - 1, new Rectangle(fw, 0, Width, fh));
                PaintRange(g, 0, rows.Fixed - 1, 0, cols.Fixed - 1, new Rectangle(0, 0, fw, fh));
            }
            // Every style but None gets the same one-pixel solid line here, unlike the library,
            // which draws a raised or sunken edge for the 3D styles.
            if (BorderStyle != Util.BaseControls.BorderStyleEnum.None)
                ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid);
            base.OnPaint(e);
        }

        void PaintRange(Graphics g, int r1, int r2, int c1, int c2, Rectangle clip)
        {
            if (r2 < r1 || c2 < c1) return;
            var state = g.Save();
            g.SetClip(clip);
            var sel = Selection;
            int top = RowTop(r1), left0 = ColLeft(c1);
            for (int r = r1; r <= r2; top += rows[r].HeightDisplay, r++)
            {
                int h = rows[r].HeightDisplay;
                if (h == 0 || top + h < clip.Top) continue;
                if (top > clip.Bottom) break;
                int left = left0;
                for (int c = c1; c <= c2; left += cols[c].WidthDisplay, c++)
                {
                    int w = cols[c].WidthDisplay;
                    if (w == 0 || left + w < clip.Left) continue;
                    if (left > clip.Right) break;
                    PaintCell(g, r, c, new Rectangle(left, top, w, h), sel);
                }
            }
            g.Restore(state);
        }

        void PaintCell(Graphics g, int r, int c, Rectangle rc, CellRange sel)
        {
            bool isFixed = r < rows.Fixed || c < cols.Fixed;
            var st = GetCellStyleDisplay(r, c);
            Color back = st.BackColor, fore = st.ForeColor;
            bool current = r == row && c == col;
            if (!isFixed && !(current && sel.r1 == sel.r2 && sel.c1 == sel.c2) && (sel.Contains(r, c) || (rows[r].Selected && SelectionMode == SelectionModeEnum.MultiRange)))
            { back = styles.Highlight.BackColor; fore = styles.Highlight.ForeColor; }
            using (var b = new SolidBrush(back)) g.FillRectangle(b, rc);
            if (st.BackgroundImage != null) g.DrawImage(st.BackgroundImage, rc);
            var img = GetCellImage(r, c);
            // The cell image is stretched over the whole cell and ImageAlign is never read, unlike
            // the library, which places the image by the style's alignment. The same holds for the
            // style's background image just above.
            if (img != null) g.DrawImage(img, rc);
            var chk = GetCellCheck(r, c);
            var text = GetDataDisplay(r, c);
            if (chk != CheckEnum.None)
            {
                var box = new Rectangle(rc.X + (rc.Width - 13) / 2, rc.Y + (rc.Height - 13) / 2, 13, 13);
                ControlPaint.DrawCheckBox(g, box, chk == CheckEnum.Checked ? ButtonState.Checked | ButtonState.Flat : ButtonState.Flat);
            }
            else if (text.Length > 0)
            {
                int a = (int)st.TextAlign;
                var sf = new StringFormat { Trimming = StringTrimming.EllipsisCharacter };
                if (a >= (int)TextAlignEnum.GeneralTop)
                {
                    // general: text to the left, numbers to the right
                    sf.Alignment = GetData(r, c) is string || isFixed ? StringAlignment.Near : StringAlignment.Far;
                    a -= 9;
                }
                else sf.Alignment = (StringAlignment)(a / 3);
                sf.LineAlignment = (StringAlignment)(a % 3);
                if (!st.WordWrap) sf.FormatFlags |= StringFormatFlags.NoWrap;
                using (var fb = new SolidBrush(fore)) g.DrawString(text, st.Font ?? Font, fb, Rectangle.Inflate(rc, -2, -1), sf);
            }
            using (var p = new Pen(isFixed ? SystemColors.ControlDark : Color.FromArgb(220, 220, 220)))
            {
                g.DrawLine(p, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1);
                g.DrawLine(p, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1);
            }
            if (!isFixed && current && IsButtonList(cols[c].ComboList))
            {
                var br = new Rectangle(rc.Right - 18, rc.Top + 1, 16, rc.Height - 3);
                ControlPaint.DrawButton(g, br, ButtonState.Normal);
                using (var sf = new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center })
                    g.DrawString("...", Font, Brushes.Black, br, sf);
            }
            if (current && Focused)
                using (var p = new Pen(Color.Black) { DashStyle = System.Drawing.Drawing2D.DashStyle.Dot }) g.DrawRectangle(p, rc.X, rc.Y, rc.Width - 2, rc.Height - 2);
        }

        public void BeginInit() { }
        public void EndInit() { LayoutGrid(); }

        // ---- events the forms handle ----
        public event RowColEventHandler BeforeEdit;
        public event RowColEventHandler AfterEdit;
        public event RowColEventHandler SetupEditor;
        public event RowColEventHandler CellButtonClick;
        public event RowColEventHandler MouseEnterCell;
        public event RowColEventHandler MouseLeaveCell;
    }
}
