// A small stand-in for the ComponentOne FlexGrid library, written for this project from its callers:
// an owner-drawn grid that holds, shows and edits its cells (rows, columns, fixed rows and columns,
// styles, images, check boxes, selection, copy and paste) and raises the events the forms handle.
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
    using C1.Win.C1FlexGrid.Util.BaseControls;

    public enum AllowSortingEnum { None, SingleColumn, MultiColumn, IgnoreFixedRows }
    public enum AllowResizingEnum { None, Columns, Rows, Both, ColumnsUniform, RowsUniform, BothUniform }
    public enum AllowDraggingEnum { None, Columns, Rows, Both }
    public enum AllowMergingEnum { None, Free, RestrictRows, RestrictCols, RestrictAll, FixedOnly, Spill, Nodes, Custom }
    public enum AllowFreezingEnum { None, Columns, Rows, Both }
    public enum ShowThemedHeadersEnum { None, Rows, Columns, Both, Active, Always }
    public enum SelectionModeEnum { Default, Cell, CellRange, Row, RowRange, Column, ColumnRange, ListBox, MultiRange }
    public enum ClipboardCopyModeEnum { None, DataOnly, DataAndColumnHeaders, DataAndRowHeaders, DataAndAllHeaders }
    public enum CheckEnum { None, Checked, Unchecked, TSChecked, TSUnchecked, TSGrayed }
    public enum FocusRectEnum { None, Light, Heavy, Solid, Inset, Raised }
    public enum HighLightEnum { Never, Always, WithFocus }
    public enum KeyActionEnum { None, MoveDown, MoveAcross, MoveAcrossOut, MoveAcrossIn }
    public enum AutoSearchEnum { None, FromTop, FromCursor }
    public enum DrawModeEnum { Normal, OwnerDraw }
    public enum ImageAlignEnum { LeftTop, LeftCenter, LeftBottom, CenterTop, CenterCenter, CenterBottom, RightTop, RightCenter, RightBottom, Scale, Stretch, Tile, Hide, TileStretch, General }
    public enum TextEffectEnum { Flat, Raised, Inset }
    public enum BorderStyleEnum { None, Flat, Double, Raised, Inset, Groove, Fillet, Dotted }
    public enum BorderDirEnum { Both, Horizontal, Vertical }
    public enum DisplayEnum { TextOnly, ImageOnly, Overlay, Stack, None }
    public enum SortFlags { None = 0, Ascending = 1, Descending = 2, AsDisplayed = 4, IgnoreCase = 8, UseColSort = 16 }
    public enum SubtotalPositionEnum { AboveData, BelowData }
    public enum FileFormatEnum { TextComma, TextTab, TextCustom, Excel, Binary }
    [Flags] public enum FileFlags { None = 0, IncludeFixedCells = 1, ExportMergedRanges = 2, AsDisplayed = 4, SaveMergedRanges = 8, SelectedRowsOnly = 16, VisibleOnly = 32, IncludeMergedRanges = 64, NoFreezing = 128, LoadMergedRanges = 256, OpenXml = 512 }
    [Flags] public enum ClearFlags { Content = 1, Style = 2, UserData = 4, All = 7 }
    [Flags] public enum StyleElementFlags { None = 0, Font = 1, BackColor = 2, ForeColor = 4, TextAlign = 8, WordWrap = 16, All = -1 }

    public enum TextAlignEnum
    {
        LeftTop, LeftCenter, LeftBottom, CenterTop, CenterCenter, CenterBottom,
        RightTop, RightCenter, RightBottom, GeneralTop, GeneralCenter, GeneralBottom
    }

    public enum CellStyleEnum
    {
        Normal, Alternate, Fixed, Highlight, Focus, Editor, Search, Frozen, FrozenAlternate, NewRow,
        EmptyArea, SelectedColumnHeader, SelectedRowHeader, GrandTotal, Subtotal0, Subtotal1, Subtotal2,
        Subtotal3, Subtotal4, Subtotal5, FilterEditor, FirstCustomStyle
    }

    public class CellBorder
    {
        public Color Color { get; set; } = Color.DarkGray;
        public int Width { get; set; } = 1;
        public BorderStyleEnum Style { get; set; } = BorderStyleEnum.Flat;
        public BorderDirEnum Direction { get; set; } = BorderDirEnum.Both;
    }

    public class CellStyle
    {
        internal CellStyle Parent;
        Color? back, fore; Font font; TextAlignEnum? align; bool? wrap; Type dataType; string format;
        public CellStyle() : this("") { }
        internal CellStyle(string name) { Name = name; }
        public string Name { get; set; }
        public Color BackColor { get { return back ?? Parent?.BackColor ?? SystemColors.Window; } set { back = value; } }
        public Color ForeColor { get { return fore ?? Parent?.ForeColor ?? SystemColors.WindowText; } set { fore = value; } }
        public Font Font { get { return font ?? Parent?.Font; } set { font = value; } }
        public TextAlignEnum TextAlign { get { return align ?? Parent?.TextAlign ?? TextAlignEnum.GeneralCenter; } set { align = value; } }
        public bool WordWrap { get { return wrap ?? Parent?.WordWrap ?? false; } set { wrap = value; } }
        public Type DataType { get { return dataType ?? Parent?.DataType; } set { dataType = value; } }
        public string Format { get { return format ?? Parent?.Format; } set { format = value; } }
        public Image BackgroundImage { get; set; }
        public ImageAlignEnum BackgroundImageLayout { get; set; }
        public ImageAlignEnum ImageAlign { get; set; } = ImageAlignEnum.LeftCenter;
        public DisplayEnum Display { get; set; }
        public TextEffectEnum TextEffect { get; set; }
        public CellBorder Border { get; } = new CellBorder();
        public System.Drawing.Printing.Margins Margins { get; set; } = new System.Drawing.Printing.Margins(2, 2, 1, 1);
        public string ComboList { get; set; }
        public string EditMask { get; set; }
        public object UserData { get; set; }
        public string BuildString() { return Name; }
        public void Clear() { back = fore = null; font = null; align = null; wrap = null; BackgroundImage = null; }
        public void MergeWith(CellStyle s)
        {
            if (s == null) return;
            if (s.back.HasValue) back = s.back; if (s.fore.HasValue) fore = s.fore; if (s.font != null) font = s.font;
            if (s.align.HasValue) align = s.align; if (s.wrap.HasValue) wrap = s.wrap;
        }
        internal CellStyle CloneOn(CellStyle parent)
        {
            var c = (CellStyle)MemberwiseClone(); c.Parent = parent; return c;
        }
    }

    public class CellStyleCollection : IEnumerable
    {
        readonly Dictionary<string, CellStyle> map = new Dictionary<string, CellStyle>(StringComparer.OrdinalIgnoreCase);
        readonly List<CellStyle> list = new List<CellStyle>();
        internal CellStyleCollection()
        {
            foreach (var n in Enum.GetNames(typeof(CellStyleEnum))) if (n != "FirstCustomStyle") Add(n);
            Normal.BackColor = SystemColors.Window; Normal.ForeColor = SystemColors.WindowText;
            Normal.Font = Control.DefaultFont;
            Fixed.BackColor = SystemColors.Control; Fixed.Border.Color = SystemColors.ControlDark;
            Highlight.BackColor = SystemColors.Highlight; Highlight.ForeColor = SystemColors.HighlightText;
            EmptyArea.BackColor = SystemColors.AppWorkspace;
        }
        public CellStyle Add(string name) { return Add(name, Normal); }
        // A name added again gets a new style; cells that hold the old one keep it.
        public CellStyle Add(string name, CellStyle basedOn)
        {
            CellStyle s;
            if (map.TryGetValue(name, out s)) list.Remove(s);
            s = new CellStyle(name) { Parent = basedOn };
            map[name] = s; list.Add(s);
            return s;
        }
        public CellStyle Add(string name, string basedOn) { return Add(name, this[basedOn]); }
        public bool Contains(string name) { return map.ContainsKey(name); }
        public void Remove(string name) { CellStyle s; if (map.TryGetValue(name, out s)) { map.Remove(name); list.Remove(s); } }
        public int Count { get { return list.Count; } }
        public CellStyle this[string name] { get { CellStyle s; return map.TryGetValue(name, out s) ? s : null; } }
        public CellStyle this[CellStyleEnum e] { get { return this[e.ToString()]; } }
        public CellStyle this[int i] { get { return list[i]; } }
        public CellStyle Normal { get { return this["Normal"]; } }
        public CellStyle Alternate { get { return this["Alternate"]; } }
        public CellStyle Fixed { get { return this["Fixed"]; } }
        public CellStyle Highlight { get { return this["Highlight"]; } }
        public CellStyle Focus { get { return this["Focus"]; } }
        public CellStyle Editor { get { return this["Editor"]; } }
        public CellStyle EmptyArea { get { return this["EmptyArea"]; } }
        public CellStyle Frozen { get { return this["Frozen"]; } }
        public CellStyle NewRow { get { return this["NewRow"]; } }
        public CellStyle Search { get { return this["Search"]; } }
        public CellStyle SelectedColumnHeader { get { return this["SelectedColumnHeader"]; } }
        public CellStyle SelectedRowHeader { get { return this["SelectedRowHeader"]; } }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    internal class CellInfo { public object Data; public CellStyle Style; public Image Image; public CheckEnum Check; public object UserData; }

    public abstract class RowCol
    {
        internal C1FlexGrid grid;
        CellStyle style;
        internal RowCol(C1FlexGrid g) { grid = g; }
        public C1FlexGrid Grid { get { return grid; } }
        public abstract int Index { get; }
        public bool Visible { get; set; } = true;
        public bool AllowEditing { get; set; } = true;
        public bool AllowResizing { get; set; } = true;
        public bool AllowDragging { get; set; } = true;
        public bool AllowMerging { get; set; }
        public bool AllowSorting { get; set; } = true;
        public object UserData { get; set; }
        public string Name { get; set; }
        public Type DataType { get; set; }
        public string Format { get; set; }
        public string EditMask { get; set; }
        public string ComboList { get; set; }
        public TextAlignEnum TextAlign { get { return StyleNew.TextAlign; } set { StyleNew.TextAlign = value; grid?.Invalidate(); } }
        public ImageAlignEnum ImageAlign { get; set; }
        public IDictionary DataMap { get; set; }
        public bool Selected { get; set; }
        public bool IsVisible { get { return Visible; } }
        public CellStyle Style { get { return style; } set { style = value; grid?.Invalidate(); } }
        public CellStyle StyleNew
        {
            get { if (style == null) style = new CellStyle(GetType().Name + Index) { Parent = grid?.Styles.Normal }; return style; }
        }
        public CellStyle StyleDisplay { get { return style ?? grid?.Styles.Normal; } }
        public CellStyle StyleFixed { get { return grid?.Styles.Fixed; } }
        public CellStyle StyleFixedNew { get { return StyleNew; } }
        public CellStyle StyleFixedDisplay { get { return style ?? grid?.Styles.Fixed; } }
        public string Caption
        {
            get { return this is Column ? grid.GetDataDisplay(0, Index) : grid.GetDataDisplay(Index, 0); }
            set { if (this is Column) { if (grid.Rows.Count > 0) grid.SetData(0, Index, value); } else if (grid.Cols.Count > 0) grid.SetData(Index, 0, value); }
        }
        public void Clear(ClearFlags f) { }
    }

    public class Row : RowCol
    {
        internal readonly Dictionary<Column, CellInfo> cells = new Dictionary<Column, CellInfo>();
        int height = -1;
        internal Row(C1FlexGrid g) : base(g) { }
        public override int Index { get { return grid.Rows.IndexOf(this); } }
        public int Height { get { return height; } set { height = value; grid?.LayoutGrid(); } }
        public int HeightDisplay { get { return Visible ? (height < 0 ? grid.Rows.DefaultSize : height) : 0; } set { Height = value; } }
        public int Top { get { return grid.RowTop(Index); } }
        public int Bottom { get { return Top + HeightDisplay; } }
        public bool IsNode { get { return false; } }
        public object DataSource { get { return null; } }
        public object this[int col] { get { return grid[Index, col]; } set { grid[Index, col] = value; } }
        public object this[string col] { get { return grid[Index, col]; } set { grid[Index, col] = value; } }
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
        public int Width { get { return width; } set { width = value; grid?.LayoutGrid(); } }
        public int WidthDisplay
        {
            get
            {
                if (!Visible) return 0;
                int w = width < 0 ? grid.Cols.DefaultSize : width;
                if (grid.ExtendLastCol && Index == grid.Cols.Count - 1)
                {
                    int rest = grid.ClientSize.Width - grid.ColLeftNoScroll(Index);
                    if (rest > w) w = rest;
                }
                return w;
            }
            set { Width = value; }
        }
        public int Left { get { return grid.ColLeft(Index); } }
        public int Right { get { return Left + WidthDisplay; } }
        public object this[int row] { get { return grid[row, Index]; } set { grid[row, Index] = value; } }
        public int SafeIndex { get { return Index; } }
    }

    public abstract class RowColCollection : IEnumerable
    {
        internal readonly C1FlexGrid grid;
        internal readonly List<RowCol> items = new List<RowCol>();
        int fixedCount = 1, frozen;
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
                Changed();
            }
        }
        public int Fixed { get { return fixedCount; } set { fixedCount = value; if (Count < value) Count = value; Changed(); } }
        public int Frozen { get { return frozen; } set { frozen = value; Changed(); } }
        public int DefaultSize { get; set; }
        public int MinSize { get; set; }
        public int MaxSize { get; set; }
        public int IndexOf(RowCol item) { return items.IndexOf(item); }
        internal RowCol AddItem() { var r = Make(); items.Add(r); Changed(); return r; }
        internal RowCol InsertItem(int index) { var r = Make(); items.Insert(Math.Min(Math.Max(index, 0), items.Count), r); Changed(); return r; }
        public void InsertRange(int index, int count) { for (int i = 0; i < count; i++) items.Insert(index, Make()); Changed(); }
        public void Remove(int index) { items.RemoveAt(index); Changed(); }
        public void RemoveRange(int index, int count) { items.RemoveRange(index, count); Changed(); }
        public void Move(int from, int to) { var x = items[from]; items.RemoveAt(from); items.Insert(to, x); Changed(); }
        public void Clear() { items.Clear(); Changed(); }
        public IEnumerator GetEnumerator() { return items.GetEnumerator(); }
        void Changed() { grid.OnStructureChanged(); }
    }

    public class RowCollection : RowColCollection
    {
        internal RowCollection(C1FlexGrid g) : base(g) { DefaultSize = 17; }
        internal override RowCol Make() { return new Row(grid); }
        public Row this[int i] { get { return (Row)items[i]; } }
        public Row this[string userData] { get { foreach (Row r in items) if (Equals(r.UserData, userData)) return r; return null; } }
        public Row Add() { return (Row)AddItem(); }
        public Row Insert(int index) { return (Row)InsertItem(index); }
        public void Remove(Row r) { items.Remove(r); Count = Count; }
        public bool Contains(Row r) { return items.Contains(r); }
        public Row AddNode(int level) { return Add(); }
        public Row InsertNode(int index, int level) { return Insert(index); }
        internal List<Row> RowList(int start, int count) { return items.GetRange(start, count).ConvertAll(x => (Row)x); }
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
        public Column Add() { return (Column)AddItem(); }
        public Column Insert(int index) { return (Column)InsertItem(index); }
        public void Remove(Column c) { items.Remove(c); Count = Count; }
        public bool Contains(Column c) { return items.Contains(c); }
        public int IndexOf(string name) { var c = this[name]; return c == null ? -1 : items.IndexOf(c); }
        public bool Contains(string name) { return this[name] != null; }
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
        public bool IsValid { get { return grid != null && r1 >= 0 && c1 >= 0 && r2 >= 0 && c2 >= 0 && BottomRow < grid.Rows.Count && RightCol < grid.Cols.Count; } }
        public bool IsSingleCell { get { return r1 == r2 && c1 == c2; } }
        public void Normalize() { int t = TopRow, b = BottomRow, l = LeftCol, r = RightCol; r1 = t; r2 = b; c1 = l; c2 = r; }
        public bool Contains(int row, int col) { return row >= TopRow && row <= BottomRow && col >= LeftCol && col <= RightCol; }
        public bool ContainsRow(int row) { return row >= TopRow && row <= BottomRow; }
        public bool ContainsCol(int col) { return col >= LeftCol && col <= RightCol; }
        public object Data
        {
            get { return IsValid ? grid.GetData(r1, c1) : null; }
            set { for (int r = TopRow; r <= BottomRow; r++) for (int c = LeftCol; c <= RightCol; c++) grid.SetData(r, c, value); }
        }
        public string DataDisplay { get { return IsValid ? grid.GetDataDisplay(r1, c1) : ""; } }
        public string Clip { get { return grid.GetClip(this); } set { grid.SetClip(this, value); } }
        public CellStyle Style
        {
            get { return IsValid ? grid.GetCellStyle(r1, c1) : null; }
            set { for (int r = TopRow; r <= BottomRow; r++) for (int c = LeftCol; c <= RightCol; c++) grid.SetCellStyle(r, c, value); }
        }
        public CellStyle StyleNew
        {
            get
            {
                var s = Style;
                if (s == null || !s.Name.StartsWith("~")) { s = grid.NewCellStyle(s); Style = s; }
                return s;
            }
        }
        public CellStyle StyleDisplay { get { return IsValid ? grid.GetCellStyleDisplay(r1, c1) : null; } }
        public Image Image
        {
            get { return IsValid ? grid.GetCellImage(r1, c1) : null; }
            set { for (int r = TopRow; r <= BottomRow; r++) for (int c = LeftCol; c <= RightCol; c++) grid.SetCellImage(r, c, value); }
        }
        public CheckEnum Checkbox
        {
            get { return IsValid ? grid.GetCellCheck(r1, c1) : CheckEnum.None; }
            set { for (int r = TopRow; r <= BottomRow; r++) for (int c = LeftCol; c <= RightCol; c++) grid.SetCellCheck(r, c, value); }
        }
        public object UserData
        {
            get { return IsValid ? grid.Rows[r1].Cell(grid.Cols[c1], true).UserData : null; }
            set { for (int r = TopRow; r <= BottomRow; r++) for (int c = LeftCol; c <= RightCol; c++) grid.Rows[r].Cell(grid.Cols[c], true).UserData = value; }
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

    public class ValidateEditEventArgs : RowColEventArgs
    {
        public ValidateEditEventArgs(int row, int col, object value) : base(row, col) { Value = value; }
        public object Value { get; set; }
        public Type DataType { get; set; }
        public string EditText { get { return Convert.ToString(Value); } }
    }
    public delegate void ValidateEditEventHandler(object sender, ValidateEditEventArgs e);

    public class KeyEditEventArgs : KeyEventArgs
    {
        public KeyEditEventArgs(int row, int col, Keys k) : base(k) { Row = row; Col = col; }
        public int Row { get; }
        public int Col { get; }
    }
    public delegate void KeyEditEventHandler(object sender, KeyEditEventArgs e);

    public class KeyPressEditEventArgs : KeyPressEventArgs
    {
        public KeyPressEditEventArgs(int row, int col, char c) : base(c) { Row = row; Col = col; }
        public int Row { get; }
        public int Col { get; }
    }
    public delegate void KeyPressEditEventHandler(object sender, KeyPressEditEventArgs e);

    public class RangeEventArgs : EventArgs
    {
        public RangeEventArgs(CellRange oldRange, CellRange newRange) { OldRange = oldRange; NewRange = newRange; }
        public CellRange OldRange { get; }
        public CellRange NewRange { get; }
        public bool Cancel { get; set; }
    }
    public delegate void RangeEventHandler(object sender, RangeEventArgs e);

    public class OwnerDrawCellEventArgs : EventArgs
    {
        internal OwnerDrawCellEventArgs(Graphics g, int row, int col, Rectangle bounds, CellStyle style, string text, Image image)
        { Graphics = g; Row = row; Col = col; Bounds = bounds; Style = style; Text = text; Image = image; }
        public Graphics Graphics { get; }
        public int Row { get; }
        public int Col { get; }
        public Rectangle Bounds { get; }
        public CellStyle Style { get; set; }
        public string Text { get; set; }
        public Image Image { get; set; }
        public bool Handled { get; set; }
        public void DrawCell() { }
    }
    public delegate void OwnerDrawCellEventHandler(object sender, OwnerDrawCellEventArgs e);

    public enum HitTestTypeEnum { None, Cell, ColumnHeader, RowHeader, TopLeft, ColumnResize, RowResize, Checkbox, EditButton }
    public class HitTestInfo
    {
        internal HitTestInfo(int row, int col, HitTestTypeEnum t, Point p) { Row = row; Column = col; Type = t; Point = p; X = p.X; Y = p.Y; }
        public int Row { get; }
        public int Column { get; }
        public HitTestTypeEnum Type { get; }
        public Point Point { get; }
        public int X { get; }
        public int Y { get; }
    }

    [ToolboxItem(true)]
    public class C1FlexGrid : ScrollableControl, ISupportInitialize
    {
        readonly RowCollection rows;
        readonly ColumnCollection cols;
        readonly CellStyleCollection styles = new CellStyleCollection();
        int row = -1, col = -1, rowSel = -1, colSel = -1;
        int redrawLock;
        TextBox textEditor;
        ComboBox comboEditor;
        Control editor;
        int editRow = -1, editCol = -1;
        int dragResizeCol = -1, dragResizeRow = -1, dragStart;
        bool selecting;
        int styleCounter;

        public C1FlexGrid()
        {
            rows = new RowCollection(this);
            cols = new ColumnCollection(this);
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint | ControlStyles.ResizeRedraw | ControlStyles.Selectable, true);
            BackColor = SystemColors.Window;
            rows.Count = 50;
            cols.Count = 10;
            rows.Fixed = 1; cols.Fixed = 1;
            Select(1, 1);
        }

        // ---- structure and layout ----
        public RowCollection Rows { get { return rows; } }
        public ColumnCollection Cols { get { return cols; } }
        public CellStyleCollection Styles { get { return styles; } }
        public bool ExtendLastCol { get; set; }
        public AllowSortingEnum AllowSorting { get; set; }
        public AllowResizingEnum AllowResizing { get; set; } = AllowResizingEnum.Columns;
        public AllowDraggingEnum AllowDragging { get; set; }
        public AllowMergingEnum AllowMerging { get; set; }
        public AllowFreezingEnum AllowFreezing { get; set; }
        public bool AllowEditing { get; set; } = true;
        public bool AllowAddNew { get; set; }
        public bool AllowDelete { get; set; }
        public bool AutoResize { get; set; }
        public bool AutoClipboard { get; set; } = true;
        public AutoSearchEnum AutoSearch { get; set; }
        public ClipboardCopyModeEnum ClipboardCopyMode { get; set; } = ClipboardCopyModeEnum.DataOnly;
        public string ClipSeparators { get; set; } = "\t\n";
        public new Util.BaseControls.BorderStyleEnum BorderStyle { get; set; } = Util.BaseControls.BorderStyleEnum.Fixed3D;
        public ShowThemedHeadersEnum ShowThemedHeaders { get; set; }
        public SelectionModeEnum SelectionMode { get; set; }
        public FocusRectEnum FocusRect { get; set; } = FocusRectEnum.Light;
        public HighLightEnum HighLight { get; set; } = HighLightEnum.Always;
        public KeyActionEnum KeyActionEnter { get; set; } = KeyActionEnum.MoveDown;
        public KeyActionEnum KeyActionTab { get; set; }
        public DrawModeEnum DrawMode { get; set; }
        public bool ShowCursor { get; set; }
        public bool ShowErrors { get; set; }
        public bool ShowCellLabels { get; set; }
        public bool ShowButtons { get; set; }
        public string StyleInfo { get; set; }
        public object DataSource { get; set; }
        public string DataMember { get; set; }
        public int VisualStyle { get; set; }
        public object Tree { get; set; }
        public ScrollBars ScrollBars { get; set; } = ScrollBars.Both;
        public bool Redraw
        {
            get { return redrawLock == 0; }
            set { if (value) { redrawLock = 0; LayoutGrid(); } else redrawLock = 1; }
        }

        // "cols,fixedCols,...,Columns:i{Width:n;Caption:"x";Name:"y";}\t..." from the designer files.
        public string ColumnInfo
        {
            get
            {
                var sb = new StringBuilder();
                sb.Append(cols.Count).Append(',').Append(cols.Fixed).Append(",0,0,0,").Append(rows.DefaultSize * 5).Append(",Columns:");
                for (int i = 0; i < cols.Count; i++) if (cols[i].Width >= 0) sb.Append(i).Append("{Width:").Append(cols[i].Width).Append(";}\t");
                return sb.ToString();
            }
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
                    int b = part.IndexOf('{');
                    int ci;
                    if (b < 0 || !int.TryParse(part.Substring(0, b), out ci) || ci >= cols.Count) continue;
                    foreach (var kv in part.Substring(b + 1).TrimEnd('}').Split(';'))
                    {
                        int c = kv.IndexOf(':');
                        if (c < 0) continue;
                        string key = kv.Substring(0, c), v = kv.Substring(c + 1).Trim('"');
                        if (key == "Width" && int.TryParse(v, out n)) cols[ci].Width = n;
                        else if (key == "Name") cols[ci].Name = v;
                        else if (key == "Caption" && rows.Count > 0) SetData(0, ci, v);
                        else if (key == "Visible") cols[ci].Visible = v != "False";
                        else if (key == "Style" && v.StartsWith("TextAlign:"))
                        {
                            TextAlignEnum al;
                            if (Enum.TryParse(v.Substring(10), out al)) cols[ci].TextAlign = al;
                        }
                    }
                }
            }
        }

        internal void OnStructureChanged()
        {
            if (rows == null || cols == null) return;
            if (row >= rows.Count || col >= cols.Count) { row = Math.Min(row, rows.Count - 1); col = Math.Min(col, cols.Count - 1); rowSel = row; colSel = col; }
            if (rowSel >= rows.Count) rowSel = rows.Count - 1;
            if (colSel >= cols.Count) colSel = cols.Count - 1;
            LayoutGrid();
        }

        internal void LayoutGrid()
        {
            if (redrawLock > 0 || rows == null || cols == null) return;
            int w = 0, h = 0;
            for (int i = 0; i < cols.Count; i++) w += cols[i].Visible ? (cols[i].Width < 0 ? cols.DefaultSize : cols[i].Width) : 0;
            for (int i = 0; i < rows.Count; i++) h += rows[i].HeightDisplay;
            AutoScrollMinSize = new Size(w, h);
            Invalidate();
        }

        protected override void OnScroll(ScrollEventArgs se) { base.OnScroll(se); EndEditor(true); Invalidate(); }
        protected override void OnMouseWheel(MouseEventArgs e) { base.OnMouseWheel(e); Invalidate(); }

        internal int FixedWidth { get { int w = 0; for (int i = 0; i < cols.Fixed && i < cols.Count; i++) w += cols[i].WidthDisplay; return w; } }
        internal int FixedHeight { get { int h = 0; for (int i = 0; i < rows.Fixed && i < rows.Count; i++) h += rows[i].HeightDisplay; return h; } }
        internal int ColLeftNoScroll(int c) { int x = 0; for (int i = 0; i < c && i < cols.Count; i++) x += cols[i].Visible ? (cols[i].Width < 0 ? cols.DefaultSize : cols[i].Width) : 0; return x; }
        internal int ColLeft(int c) { int x = ColLeftNoScroll(c); return c < cols.Fixed ? x : x + AutoScrollPosition.X; }
        internal int RowTop(int r) { int y = 0; for (int i = 0; i < r && i < rows.Count; i++) y += rows[i].HeightDisplay; return r < rows.Fixed ? y : y + AutoScrollPosition.Y; }

        public Rectangle GetCellRect(int r, int c) { return GetCellRect(r, c, false); }
        public Rectangle GetCellRect(int r, int c, bool show)
        {
            if (show) ShowCell(r, c);
            return new Rectangle(ColLeft(c), RowTop(r), cols[c].WidthDisplay, rows[r].HeightDisplay);
        }

        public void ShowCell(int r, int c)
        {
            if (r < 0 || c < 0 || r >= rows.Count || c >= cols.Count) return;
            int x = ColLeftNoScroll(c), y = 0;
            for (int i = 0; i < r; i++) y += rows[i].HeightDisplay;
            var pos = new Point(-AutoScrollPosition.X, -AutoScrollPosition.Y);
            int viewW = ClientSize.Width - FixedWidth, viewH = ClientSize.Height - FixedHeight;
            if (c >= cols.Fixed)
            {
                int rel = x - FixedWidth;
                if (rel < pos.X) pos.X = rel; else if (rel + cols[c].WidthDisplay > pos.X + viewW) pos.X = rel + cols[c].WidthDisplay - viewW;
            }
            if (r >= rows.Fixed)
            {
                int rel = y - FixedHeight;
                if (rel < pos.Y) pos.Y = rel; else if (rel + rows[r].HeightDisplay > pos.Y + viewH) pos.Y = rel + rows[r].HeightDisplay - viewH;
            }
            AutoScrollPosition = new Point(Math.Max(0, pos.X), Math.Max(0, pos.Y));
            Invalidate();
        }

        public int TopRow
        {
            get { for (int r = rows.Fixed; r < rows.Count; r++) if (RowTop(r) + rows[r].HeightDisplay > FixedHeight) return r; return rows.Fixed; }
            set { ShowCell(Math.Min(value, rows.Count - 1), Math.Max(LeftCol, 0)); }
        }
        public int LeftCol
        {
            get { for (int c = cols.Fixed; c < cols.Count; c++) if (ColLeft(c) + cols[c].WidthDisplay > FixedWidth) return c; return cols.Fixed; }
            set { ShowCell(TopRow, value); }
        }
        public int BottomRow { get { int r = TopRow; while (r + 1 < rows.Count && RowTop(r + 1) < ClientSize.Height) r++; return r; } }
        public int RightCol { get { int c = LeftCol; while (c + 1 < cols.Count && ColLeft(c + 1) < ClientSize.Width) c++; return c; } }
        public Point ScrollPosition { get { return AutoScrollPosition; } set { AutoScrollPosition = new Point(-value.X, -value.Y); Invalidate(); } }

        // ---- cell data ----
        CellInfo Info(int r, int c, bool make)
        {
            if (r < 0 || c < 0 || r >= rows.Count || c >= cols.Count) { if (make) throw new IndexOutOfRangeException(); return null; }
            return rows[r].Cell(cols[c], make);
        }

        int ColIndex(string name)
        {
            int i = cols.IndexOf(name);
            if (i < 0) throw new ArgumentException("Column not found: " + name);
            return i;
        }

        public object this[int r, int c] { get { return GetData(r, c); } set { SetData(r, c, value); } }
        public object this[int r, string colName] { get { return GetData(r, ColIndex(colName)); } set { SetData(r, ColIndex(colName), value); } }

        public object GetData(int r, int c) { var ci = Info(r, c, false); if (r >= rows.Count || c >= cols.Count || r < 0 || c < 0) throw new IndexOutOfRangeException(); return ci?.Data; }
        public object GetData(int r, string colName) { return GetData(r, ColIndex(colName)); }
        public bool SetData(int r, int c, object value) { return SetData(r, c, value, true); }

        // The type a cell holds: its own style's, else its column's or row's (below the fixed rows).
        Type CellType(int r, int c)
        {
            var st = Info(r, c, false)?.Style;
            if (st?.DataType != null) return st.DataType;
            if (r < rows.Fixed) return null;
            return cols[c].DataType ?? rows[r].DataType ?? cols[c].Style?.DataType;
        }
        public bool SetData(int r, string colName, object value) { return SetData(r, ColIndex(colName), value, true); }
        public bool SetData(int r, int c, object value, bool coerce)
        {
            var ci = Info(r, c, true);
            var t = CellType(r, c);
            if (coerce && t != null && value != null && value != DBNull.Value && !t.IsInstanceOfType(value))
            {
                try { value = string.Empty.Equals(value) ? null : Convert.ChangeType(value, t, CultureInfo.CurrentCulture); }
                catch { return false; }
            }
            if (Equals(ci.Data, value)) return true;
            ci.Data = value;
            CellChanged?.Invoke(this, new RowColEventArgs(r, c));
            if (redrawLock == 0) Invalidate();
            return true;
        }
        public bool SetData(CellRange rg, object value) { rg.Data = value; return true; }

        public string GetDataDisplay(int r, int c)
        {
            var v = GetData(r, c);
            if (v == null || v == DBNull.Value) return "";
            var fmt = cols[c].Format;
            var map = cols[c].DataMap;
            if (map != null && map.Contains(v)) return Convert.ToString(map[v]);
            if (!string.IsNullOrEmpty(fmt) && v is IFormattable) return ((IFormattable)v).ToString(fmt, CultureInfo.CurrentCulture);
            if (CellType(r, c) == typeof(bool)) return "";
            return Convert.ToString(v, CultureInfo.CurrentCulture);
        }
        public string GetDataDisplay(int r, string colName) { return GetDataDisplay(r, ColIndex(colName)); }

        public CellRange GetCellRange(int r, int c) { return new CellRange(this, r, c, r, c); }
        public CellRange GetCellRange(int r1, int c1, int r2, int c2) { return new CellRange(this, r1, c1, r2, c2); }
        public CellRange GetMergedRange(int r, int c) { return GetCellRange(r, c); }

        internal CellStyle NewCellStyle(CellStyle basedOn)
        {
            var s = basedOn != null ? basedOn.CloneOn(basedOn.Parent) : new CellStyle() { Parent = styles.Normal };
            s.Name = "~" + (++styleCounter);
            return s;
        }

        public CellStyle GetCellStyle(int r, int c) { return Info(r, c, false)?.Style; }
        public void SetCellStyle(int r, int c, CellStyle s) { Info(r, c, true).Style = s; if (redrawLock == 0) Invalidate(); }
        public void SetCellStyle(int r, int c, string name) { SetCellStyle(r, c, styles[name]); }
        public CellStyle GetCellStyleDisplay(int r, int c)
        {
            var s = GetCellStyle(r, c);
            if (s != null) return s;
            bool fixedCell = r < rows.Fixed || c < cols.Fixed;
            if (fixedCell) return rows[r].Style ?? cols[c].Style ?? styles.Fixed;
            return rows[r].Style ?? cols[c].Style ?? styles.Normal;
        }
        public Image GetCellImage(int r, int c) { return Info(r, c, false)?.Image; }
        public void SetCellImage(int r, int c, Image img) { Info(r, c, true).Image = img; if (redrawLock == 0) Invalidate(); }
        public CheckEnum GetCellCheck(int r, int c)
        {
            var ci = Info(r, c, false);
            if (ci != null && ci.Check != CheckEnum.None) return ci.Check;
            if (CellType(r, c) == typeof(bool)) return Equals(ci?.Data, true) ? CheckEnum.Checked : CheckEnum.Unchecked;
            return CheckEnum.None;
        }
        public void SetCellCheck(int r, int c, CheckEnum check)
        {
            if (CellType(r, c) == typeof(bool) && (check == CheckEnum.Checked || check == CheckEnum.Unchecked)) SetData(r, c, check == CheckEnum.Checked);
            else Info(r, c, true).Check = check;
            Invalidate();
        }
        public int FindRow(string text, int start, int c, bool caseSensitive, bool fullMatch, bool wrap)
        {
            for (int r = Math.Max(start, 0); r < rows.Count; r++)
            {
                var s = GetDataDisplay(r, c);
                var cmp = caseSensitive ? StringComparison.Ordinal : StringComparison.OrdinalIgnoreCase;
                if (fullMatch ? string.Equals(s, text, cmp) : s.StartsWith(text ?? "", cmp)) return r;
            }
            return wrap && start > 0 ? FindRow(text, 0, c, caseSensitive, fullMatch, false) : -1;
        }
        public int FindRow(object value, int start, int c, bool wrap)
        {
            for (int r = Math.Max(start, 0); r < rows.Count; r++) if (Equals(GetData(r, c), value)) return r;
            return -1;
        }

        public void Clear() { Clear(ClearFlags.All); }
        public void Clear(ClearFlags flags) { Clear(flags, GetCellRange(0, 0, rows.Count - 1, cols.Count - 1)); }
        public void Clear(ClearFlags flags, int r1, int c1, int r2, int c2) { Clear(flags, GetCellRange(r1, c1, r2, c2)); }
        public void Clear(ClearFlags flags, CellRange rg)
        {
            if (rows.Count == 0 || cols.Count == 0) return;
            for (int r = Math.Max(0, rg.TopRow); r <= Math.Min(rg.BottomRow, rows.Count - 1); r++)
                for (int c = Math.Max(0, rg.LeftCol); c <= Math.Min(rg.RightCol, cols.Count - 1); c++)
                {
                    var ci = rows[r].Cell(cols[c], false);
                    if (ci == null) continue;
                    if ((flags & ClearFlags.Content) != 0) { ci.Data = null; ci.Check = CheckEnum.None; ci.Image = null; }
                    if ((flags & ClearFlags.Style) != 0) ci.Style = null;
                    if ((flags & ClearFlags.UserData) != 0) ci.UserData = null;
                }
            Invalidate();
        }

        public void Sort(SortFlags flags, int c) { Sort(flags, c, c); }
        public void Sort(SortFlags flags, int c1, int c2)
        {
            var data = rows.RowList(rows.Fixed, rows.Count - rows.Fixed);
            int sign = (flags & SortFlags.Descending) != 0 ? -1 : 1;
            Comparison<Row> cmp = (a, b) =>
            {
                for (int c = c1; c <= c2; c++)
                {
                    var va = a.Cell(cols[c], false)?.Data; var vb = b.Cell(cols[c], false)?.Data;
                    int k = va == null ? (vb == null ? 0 : -1) : vb == null ? 1 :
                        (va is IComparable && va.GetType() == vb.GetType()) ? ((IComparable)va).CompareTo(vb) : string.Compare(va.ToString(), vb.ToString(), StringComparison.CurrentCultureIgnoreCase);
                    if (k != 0) return sign * k;
                }
                return 0;
            };
            data.Sort(cmp);
            rows.items.RemoveRange(rows.Fixed, data.Count); rows.items.AddRange(data.ConvertAll(x => (RowCol)x));
            Invalidate();
        }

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
        public void AutoSizeCols() { for (int c = 0; c < cols.Count; c++) AutoSizeCol(c); }
        public void AutoSizeCols(int c1, int c2, int extra) { for (int c = c1; c <= c2 && c < cols.Count; c++) AutoSizeCol(c); }
        public void AutoSizeRow(int r) { }
        public void AutoSizeRows() { }
        public void AutoSizeRows(int r1, int c1, int r2, int c2, int extra, AutoSizeFlags flags) { }

        // ---- selection ----
        public int Row { get { return row; } set { Select(value, col); } }
        public int Col { get { return col; } set { Select(row, value); } }
        public int RowSel { get { return rowSel; } set { Select(row, col, value, colSel); } }
        public int ColSel { get { return colSel; } set { Select(row, col, rowSel, value); } }
        public CellRange Selection { get { return new CellRange(this, row, col, rowSel, colSel); } }
        public int MouseRow { get; private set; } = -1;
        public int MouseCol { get; private set; } = -1;
        public void Select(int r, int c) { Select(r, c, r, c, true); }
        public void Select(int r, int c, bool show) { Select(r, c, r, c, show); }
        public void Select(int r1, int c1, int r2, int c2) { Select(r1, c1, r2, c2, true); }
        public void Select(CellRange rg) { Select(rg.r1, rg.c1, rg.r2, rg.c2, true); }
        public void Select(CellRange rg, bool show) { Select(rg.r1, rg.c1, rg.r2, rg.c2, show); }
        public void Select(int r1, int c1, int r2, int c2, bool show)
        {
            if (rows == null) return;
            r1 = Math.Min(r1, rows.Count - 1); r2 = Math.Min(r2, rows.Count - 1);
            c1 = Math.Min(c1, cols.Count - 1); c2 = Math.Min(c2, cols.Count - 1);
            if (r1 == row && c1 == col && r2 == rowSel && c2 == colSel) return;
            var old = Selection;
            bool cursorMoves = r1 != row || c1 != col;
            if (cursorMoves)
            {
                var before = new RangeEventArgs(old, new CellRange(this, r1, c1, r2, c2));
                BeforeRowColChange?.Invoke(this, before);
                if (before.Cancel) return;
                EndEditor(true);
            }
            row = r1; col = c1; rowSel = r2; colSel = c2;
            // rows of the selection are marked; with Ctrl in the multi-range modes earlier ranges stay marked
            bool multi = SelectionMode == SelectionModeEnum.MultiRange || SelectionMode == SelectionModeEnum.ListBox;
            if (!(multi && (ModifierKeys & Keys.Control) != 0)) foreach (Row x in rows) x.Selected = false;
            for (int r = Math.Max(Math.Min(r1, r2), rows.Fixed); r <= Math.Max(r1, r2); r++) rows[r].Selected = true;
            if (show && r2 >= 0 && c2 >= 0 && IsHandleCreated) ShowCell(r2, c2);
            if (cursorMoves) { AfterRowColChange?.Invoke(this, new RangeEventArgs(old, Selection)); RowColChange?.Invoke(this, EventArgs.Empty); }
            AfterSelChange?.Invoke(this, new RangeEventArgs(old, Selection));
            SelChange?.Invoke(this, EventArgs.Empty);
            Invalidate();
        }

        // ---- clipboard ----
        internal string GetClip(CellRange rg)
        {
            var sb = new StringBuilder();
            char colSep = ClipSeparators.Length > 0 ? ClipSeparators[0] : '\t';
            char rowSep = ClipSeparators.Length > 1 ? ClipSeparators[1] : '\n';
            for (int r = rg.TopRow; r <= rg.BottomRow; r++)
            {
                if (r > rg.TopRow) sb.Append(rowSep);
                for (int c = rg.LeftCol; c <= rg.RightCol; c++)
                {
                    if (c > rg.LeftCol) sb.Append(colSep);
                    sb.Append(GetDataDisplay(r, c));
                }
            }
            return sb.ToString();
        }
        internal void SetClip(CellRange rg, string text)
        {
            if (text == null) return;
            char colSep = ClipSeparators.Length > 0 ? ClipSeparators[0] : '\t';
            char rowSep = ClipSeparators.Length > 1 ? ClipSeparators[1] : '\n';
            var lines = text.Replace("\r\n", "\n").Replace('\n', rowSep).TrimEnd(rowSep).Split(rowSep);
            for (int i = 0; i < lines.Length && rg.TopRow + i < rows.Count; i++)
            {
                var vals = lines[i].TrimEnd('\r').TrimEnd(colSep).Split(colSep);
                for (int j = 0; j < vals.Length && rg.LeftCol + j < cols.Count; j++)
                    SetData(rg.TopRow + i, rg.LeftCol + j, vals[j]);
            }
        }
        public string Clip { get { return GetClip(Selection); } set { SetClip(Selection, value); } }

        public void Copy()
        {
            if (row < 0 || col < 0) return;
            var s = Clip;
            try { Clipboard.SetDataObject(s, true); } catch (Exception) { }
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
            if (string.IsNullOrEmpty(s) || row < 0 || col < 0) return;
            var rg = Selection; rg.Normalize();
            SetClip(rg, s);
        }

        // ---- editing ----
        // The control editing the current cell (a text box, or a combo box for columns with a
        // ComboList or DataMap); null when no cell is being edited.
        public Control Editor { get { return editRow >= 0 ? editor : null; } set { } }

        static bool IsButtonList(string list) { return list != null && list.StartsWith("..."); }
        bool UsesCombo(int c) { return cols[c].DataMap != null || (!string.IsNullOrEmpty(cols[c].ComboList) && !IsButtonList(cols[c].ComboList)); }

        void HookEditor(Control ed)
        {
            ed.Visible = false;
            ed.KeyDown += Editor_KeyDown;
            ed.KeyPress += (s, e) => KeyPressEdit?.Invoke(this, new KeyPressEditEventArgs(editRow, editCol, e.KeyChar));
            ed.TextChanged += (s, e) => { if (editRow >= 0) ChangeEdit?.Invoke(this, EventArgs.Empty); };
            ed.Leave += (s, e) => { if (s == editor) EndEditor(true); };
            Controls.Add(ed);
        }
        bool CanEdit(int r, int c)
        {
            return AllowEditing && r >= rows.Fixed && c >= cols.Fixed && r < rows.Count && c < cols.Count && rows[r].AllowEditing && cols[c].AllowEditing;
        }
        public bool StartEditing() { return StartEditing(row, col); }
        public bool StartEditing(int r, int c) { return StartEditing(r, c, '\0'); }
        bool StartEditing(int r, int c, char first)
        {
            if (!CanEdit(r, c)) return false;
            if (GetCellCheck(r, c) != CheckEnum.None)
            {
                var e = new RowColEventArgs(r, c);
                BeforeEdit?.Invoke(this, e);
                if (e.Cancel) return false;
                SetCellCheck(r, c, GetCellCheck(r, c) == CheckEnum.Checked ? CheckEnum.Unchecked : CheckEnum.Checked);
                AfterEdit?.Invoke(this, new RowColEventArgs(r, c));
                return true;
            }
            var be = new RowColEventArgs(r, c);
            BeforeEdit?.Invoke(this, be);
            if (be.Cancel) return false;
            if (r != row || c != col) Select(r, c);
            var se = new RowColEventArgs(r, c);
            StartEdit?.Invoke(this, se);
            if (se.Cancel) return false;
            var rc = GetCellRect(r, c, true);
            var text = first != '\0' ? first.ToString() : GetDataDisplay(r, c);
            if (UsesCombo(c))
            {
                if (comboEditor == null)
                {
                    comboEditor = new ComboBox();
                    HookEditor(comboEditor);
                    comboEditor.SelectionChangeCommitted += (s, e) => { if (comboEditor.DropDownStyle == ComboBoxStyle.DropDownList) BeginInvoke((Action)(() => { if (EndEditor(true)) Focus(); })); };
                }
                comboEditor.Items.Clear();
                comboEditor.DropDownStyle = cols[c].DataMap != null ? ComboBoxStyle.DropDownList : ComboBoxStyle.DropDown;
                if (cols[c].DataMap != null) foreach (DictionaryEntry de in cols[c].DataMap) comboEditor.Items.Add(Convert.ToString(de.Value));
                else foreach (var item in cols[c].ComboList.TrimStart('|').Split('|')) comboEditor.Items.Add(item);
                editor = comboEditor;
            }
            else
            {
                if (textEditor == null) { textEditor = new TextBox { BorderStyle = System.Windows.Forms.BorderStyle.None, Multiline = false }; HookEditor(textEditor); }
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
            var ke = new KeyEditEventArgs(editRow, editCol, e.KeyData);
            KeyDownEdit?.Invoke(this, ke);
            if (ke.Handled) { e.Handled = true; return; }
            if (e.KeyCode == Keys.Escape) { EndEditor(false); Focus(); e.Handled = true; }
            else if (e.KeyCode == Keys.Enter || e.KeyCode == Keys.Tab || (editor is TextBox && (e.KeyCode == Keys.Up || e.KeyCode == Keys.Down)))
            {
                e.Handled = true; e.SuppressKeyPress = true;
                int r = editRow, c = editCol;
                if (!EndEditor(true)) return;
                Focus();
                if (e.KeyCode == Keys.Up) MoveTo(r - 1, c);
                else if (e.KeyCode == Keys.Down || (e.KeyCode == Keys.Enter && KeyActionEnter == KeyActionEnum.MoveDown)) MoveTo(r + 1, c);
                else if (e.KeyCode == Keys.Tab || KeyActionEnter == KeyActionEnum.MoveAcross) MoveTo(r, c + 1);
            }
        }
        public bool FinishEditing() { return EndEditor(true); }
        public bool FinishEditing(bool cancel) { return EndEditor(!cancel); }
        bool EndEditor(bool commit)
        {
            if (editor == null || !editor.Visible || editRow < 0) return true;
            int r = editRow, c = editCol;
            if (commit)
            {
                var ve = new ValidateEditEventArgs(r, c, EditorValue(c)) { DataType = cols[c].DataType };
                ValidateEdit?.Invoke(this, ve);
                if (ve.Cancel) return false;
            }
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
            if (r < 0 || c < 0) return;
            Select(r, c);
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
                case Keys.Enter: if (KeyActionEnter == KeyActionEnum.MoveAcross) tc++; else tr++; shift = false; break;
                case Keys.F2: StartEditing(); e.Handled = true; return;
                case Keys.C: if (e.Control && AutoClipboard) { Copy(); e.Handled = true; } return;
                case Keys.X: if (e.Control && AutoClipboard) { Cut(); e.Handled = true; } return;
                case Keys.V: if (e.Control && AutoClipboard) { Paste(); e.Handled = true; } return;
                case Keys.Insert: if (e.Control && AutoClipboard) Copy(); else if (e.Shift && AutoClipboard) Paste(); return;
                default: return;
            }
            tr = Math.Max(rows.Fixed, Math.Min(tr, rows.Count - 1));
            tc = Math.Max(cols.Fixed, Math.Min(tc, cols.Count - 1));
            if (shift && SelectionMode != SelectionModeEnum.Cell) Select(row, col, tr, tc); else Select(tr, tc);
            e.Handled = true;
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            if (e.Handled || char.IsControl(e.KeyChar)) { if (e.KeyChar == ' ' && GetCellCheck(row, col) != CheckEnum.None) StartEditing(); return; }
            if (e.KeyChar == ' ' && row >= 0 && col >= 0 && GetCellCheck(row, col) != CheckEnum.None) { StartEditing(); e.Handled = true; return; }
            if (StartEditing(row, col, e.KeyChar)) e.Handled = true;
        }

        public HitTestInfo HitTest(int x, int y) { return HitTest(new Point(x, y)); }
        public HitTestInfo HitTest(Point p)
        {
            int r = -1, c = -1;
            for (int i = 0; i < cols.Count; i++)
            {
                if (i == cols.Fixed && p.X < FixedWidth) break;
                int l = ColLeft(i); if (p.X >= l && p.X < l + cols[i].WidthDisplay) { c = i; break; }
            }
            for (int i = 0, t = 0; i < rows.Count; t += rows[i].HeightDisplay, i++)
            {
                if (i == rows.Fixed) { if (p.Y < FixedHeight) break; t += AutoScrollPosition.Y; }
                if (p.Y >= t && p.Y < t + rows[i].HeightDisplay) { r = i; break; }
            }
            var type = r < 0 || c < 0 ? HitTestTypeEnum.None : r < rows.Fixed && c < cols.Fixed ? HitTestTypeEnum.TopLeft :
                r < rows.Fixed ? HitTestTypeEnum.ColumnHeader : c < cols.Fixed ? HitTestTypeEnum.RowHeader : HitTestTypeEnum.Cell;
            if (type == HitTestTypeEnum.ColumnHeader || type == HitTestTypeEnum.TopLeft)
            {
                int right = ColLeft(c) + cols[c].WidthDisplay;
                if (Math.Abs(p.X - right) <= 3) type = HitTestTypeEnum.ColumnResize;
            }
            return new HitTestInfo(r, c, type, p);
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            Focus();
            var h = HitTest(e.Location);
            MouseRow = h.Row; MouseCol = h.Column;
            if (e.Button == MouseButtons.Left)
            {
                if (h.Type == HitTestTypeEnum.ColumnResize && (AllowResizing == AllowResizingEnum.Columns || AllowResizing == AllowResizingEnum.Both))
                { dragResizeCol = h.Column; dragStart = e.X - cols[h.Column].WidthDisplay; }
                else if (h.Type == HitTestTypeEnum.Cell && IsButtonList(cols[h.Column].ComboList) && CanEdit(h.Row, h.Column)
                    && e.X >= ColLeft(h.Column) + cols[h.Column].WidthDisplay - 18)
                {
                    Select(h.Row, h.Column);
                    CellButtonClick?.Invoke(this, new RowColEventArgs(h.Row, h.Column));
                }
                else if (h.Type == HitTestTypeEnum.Cell)
                {
                    if ((ModifierKeys & Keys.Shift) != 0) Select(row, col, h.Row, h.Column); else Select(h.Row, h.Column);
                    selecting = true;
                    if (GetCellCheck(h.Row, h.Column) != CheckEnum.None) StartEditing(h.Row, h.Column);
                }
                else if (h.Type == HitTestTypeEnum.ColumnHeader && rows.Count > rows.Fixed)
                    Select(rows.Fixed, h.Column, rows.Count - 1, h.Column);
                else if (h.Type == HitTestTypeEnum.RowHeader && cols.Count > cols.Fixed)
                    Select(h.Row, cols.Fixed, h.Row, cols.Count - 1);
                else if (h.Type == HitTestTypeEnum.TopLeft && rows.Count > rows.Fixed && cols.Count > cols.Fixed)
                    Select(rows.Fixed, cols.Fixed, rows.Count - 1, cols.Count - 1);
            }
            else if (e.Button == MouseButtons.Right && h.Type == HitTestTypeEnum.Cell && !Selection.Contains(h.Row, h.Column))
                Select(h.Row, h.Column);
            base.OnMouseDown(e);
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            var h = HitTest(e.Location);
            if (h.Row != MouseRow || h.Column != MouseCol)
            {
                if (MouseRow >= 0 && MouseCol >= 0) MouseLeaveCell?.Invoke(this, new RowColEventArgs(MouseRow, MouseCol));
                MouseRow = h.Row; MouseCol = h.Column;
                if (MouseRow >= 0 && MouseCol >= 0) MouseEnterCell?.Invoke(this, new RowColEventArgs(MouseRow, MouseCol));
            }
            if (dragResizeCol >= 0) { cols[dragResizeCol].Width = Math.Max(4, e.X - dragStart); }
            else if (selecting && h.Type == HitTestTypeEnum.Cell && SelectionMode != SelectionModeEnum.Cell) Select(row, col, h.Row, h.Column);
            Cursor = dragResizeCol >= 0 || h.Type == HitTestTypeEnum.ColumnResize ? Cursors.VSplit : Cursors.Default;
            base.OnMouseMove(e);
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            if (dragResizeCol >= 0) AfterResizeColumn?.Invoke(this, new RowColEventArgs(-1, dragResizeCol));
            dragResizeCol = dragResizeRow = -1; selecting = false;
            base.OnMouseUp(e);
        }

        protected override void OnDoubleClick(EventArgs e)
        {
            base.OnDoubleClick(e);
            var p = PointToClient(MousePosition);
            var h = HitTest(p);
            if (h.Type == HitTestTypeEnum.Cell && GetCellCheck(h.Row, h.Column) == CheckEnum.None) StartEditing(h.Row, h.Column);
        }

        protected override void OnMouseLeave(EventArgs e)
        {
            if (MouseRow >= 0 && MouseCol >= 0) MouseLeaveCell?.Invoke(this, new RowColEventArgs(MouseRow, MouseCol));
            MouseRow = MouseCol = -1;
            base.OnMouseLeave(e);
        }

        protected override void OnResize(EventArgs e) { base.OnResize(e); Invalidate(); }

        // ---- painting ----
        protected override void OnPaint(PaintEventArgs e)
        {
            var g = e.Graphics;
            using (var b = new SolidBrush(styles.EmptyArea.BackColor)) g.FillRectangle(b, ClientRectangle);
            if (rows.Count == 0 || cols.Count == 0) { base.OnPaint(e); return; }
            int fw = FixedWidth, fh = FixedHeight;
            // scrollable cells, then fixed columns, fixed rows, and the top-left corner on top
            PaintRange(g, rows.Fixed, rows.Count - 1, cols.Fixed, cols.Count - 1, new Rectangle(fw, fh, Width, Height));
            PaintRange(g, rows.Fixed, rows.Count - 1, 0, cols.Fixed - 1, new Rectangle(0, fh, fw, Height));
            PaintRange(g, 0, rows.Fixed - 1, cols.Fixed, cols.Count - 1, new Rectangle(fw, 0, Width, fh));
            PaintRange(g, 0, rows.Fixed - 1, 0, cols.Fixed - 1, new Rectangle(0, 0, fw, fh));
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
            var back = st.BackColor;
            var fore = st.ForeColor;
            bool selected = !isFixed && (sel.Contains(r, c) || (rows[r].Selected && SelectionMode == SelectionModeEnum.MultiRange)) && !(r == row && c == col && sel.IsSingleCell);
            if (isFixed && GetCellStyle(r, c) == null && rows[r].Style == null && cols[c].Style == null) back = styles.Fixed.BackColor;
            if (selected && HighLight != HighLightEnum.Never) { back = styles.Highlight.BackColor; fore = styles.Highlight.ForeColor; }
            var text = GetDataDisplay(r, c);
            var img = GetCellImage(r, c);
            if (OwnerDrawCell != null && DrawMode == DrawModeEnum.OwnerDraw)
            {
                var oe = new OwnerDrawCellEventArgs(g, r, c, rc, st, text, img);
                OwnerDrawCell(this, oe);
                if (oe.Handled) return;
                text = oe.Text; img = oe.Image;
            }
            using (var b = new SolidBrush(back)) g.FillRectangle(b, rc);
            if (st.BackgroundImage != null) g.DrawImage(st.BackgroundImage, rc);
            if (img != null) g.DrawImage(img, rc);
            var chk = GetCellCheck(r, c);
            var inner = Rectangle.Inflate(rc, -2, -1);
            if (chk != CheckEnum.None)
            {
                var box = new Rectangle(rc.X + (rc.Width - 13) / 2, rc.Y + (rc.Height - 13) / 2, 13, 13);
                ControlPaint.DrawCheckBox(g, box, chk == CheckEnum.Checked || chk == CheckEnum.TSChecked ? ButtonState.Checked | ButtonState.Flat : ButtonState.Flat);
            }
            else if (text.Length > 0)
            {
                var v = GetData(r, c);
                var al = st.TextAlign;
                var sf = new StringFormat();
                int a = (int)al;
                if (al >= TextAlignEnum.GeneralTop)
                {
                    sf.Alignment = (v is string || isFixed) ? StringAlignment.Near : StringAlignment.Far;
                    a -= 9;
                }
                else sf.Alignment = a / 3 == 0 ? StringAlignment.Near : a / 3 == 1 ? StringAlignment.Center : StringAlignment.Far;
                sf.LineAlignment = a % 3 == 0 ? StringAlignment.Near : a % 3 == 1 ? StringAlignment.Center : StringAlignment.Far;
                if (!st.WordWrap) sf.FormatFlags |= StringFormatFlags.NoWrap;
                sf.Trimming = StringTrimming.EllipsisCharacter;
                using (var fb = new SolidBrush(fore)) g.DrawString(text, st.Font ?? Font, fb, inner, sf);
            }
            using (var p = new Pen(isFixed ? SystemColors.ControlDark : Color.FromArgb(220, 220, 220)))
            {
                g.DrawLine(p, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1);
                g.DrawLine(p, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1);
            }
            if (!isFixed && IsButtonList(cols[c].ComboList) && r == row && c == col)
            {
                var br = new Rectangle(rc.Right - 18, rc.Top + 1, 16, rc.Height - 3);
                ControlPaint.DrawButton(g, br, ButtonState.Normal);
                using (var sf = new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center })
                    g.DrawString("...", Font, Brushes.Black, br, sf);
            }
            if (r == row && c == col && Focused && FocusRect != FocusRectEnum.None)
                using (var p = new Pen(Color.Black) { DashStyle = System.Drawing.Drawing2D.DashStyle.Dot }) g.DrawRectangle(p, rc.X, rc.Y, rc.Width - 2, rc.Height - 2);
        }

        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); Invalidate(); }
        protected override void OnLostFocus(EventArgs e) { base.OnLostFocus(e); Invalidate(); }

        // ---- files and printing ----
        public void SaveGrid(string fileName, FileFormatEnum format) { SaveGrid(fileName, format, FileFlags.None); }
        public void SaveGrid(string fileName, FileFormatEnum format, FileFlags flags)
        {
            int r0 = (flags & FileFlags.IncludeFixedCells) != 0 ? 0 : rows.Fixed, c0 = (flags & FileFlags.IncludeFixedCells) != 0 ? 0 : cols.Fixed;
            var sep = format == FileFormatEnum.TextComma ? "," : "\t";
            var sb = new StringBuilder();
            for (int r = r0; r < rows.Count; r++)
            {
                for (int c = c0; c < cols.Count; c++) { if (c > c0) sb.Append(sep); sb.Append(GetDataDisplay(r, c)); }
                sb.AppendLine();
            }
            System.IO.File.WriteAllText(fileName, sb.ToString());
        }
        public void LoadGrid(string fileName, FileFormatEnum format) { LoadGrid(fileName, format, FileFlags.None); }
        public void LoadGrid(string fileName, FileFormatEnum format, FileFlags flags)
        {
            var sep = format == FileFormatEnum.TextComma ? ',' : '\t';
            var lines = System.IO.File.ReadAllLines(fileName);
            int r0 = (flags & FileFlags.IncludeFixedCells) != 0 ? 0 : rows.Fixed, c0 = (flags & FileFlags.IncludeFixedCells) != 0 ? 0 : cols.Fixed;
            rows.Count = r0 + lines.Length;
            for (int i = 0; i < lines.Length; i++)
            {
                var v = lines[i].Split(sep);
                if (c0 + v.Length > cols.Count) cols.Count = c0 + v.Length;
                for (int j = 0; j < v.Length; j++) SetData(r0 + i, c0 + j, v[j]);
            }
        }
        public Image CreateImage() { var bmp = new Bitmap(Math.Max(1, Width), Math.Max(1, Height)); DrawToBitmap(bmp, new Rectangle(0, 0, bmp.Width, bmp.Height)); return bmp; }
        public Image CreateImage(int r1, int c1, int r2, int c2) { return CreateImage(); }

        public void BeginInit() { }
        public void EndInit() { LayoutGrid(); }
        public void BeginUpdate() { Redraw = false; }
        public void EndUpdate() { Redraw = true; }

        // ---- events ----
        public event RowColEventHandler BeforeEdit;
        public event RowColEventHandler StartEdit;
        public event RowColEventHandler AfterEdit;
        public event ValidateEditEventHandler ValidateEdit;
        public event RowColEventHandler SetupEditor;
        public event RowColEventHandler CellChanged;
        public event RowColEventHandler CellButtonClick;
        public event RowColEventHandler AfterResizeColumn;
        public event RowColEventHandler MouseEnterCell;
        public event RowColEventHandler MouseLeaveCell;
        public event RowColEventHandler AfterResizeRow;
        public event KeyEditEventHandler KeyDownEdit;
        public event KeyPressEditEventHandler KeyPressEdit;
        public event EventHandler ChangeEdit;
        public event EventHandler SelChange;
        public event EventHandler RowColChange;
        public event RangeEventHandler BeforeRowColChange;
        public event RangeEventHandler AfterRowColChange;
        public event RangeEventHandler AfterSelChange;
        public event OwnerDrawCellEventHandler OwnerDrawCell;
    }

    [Flags] public enum AutoSizeFlags { None = 0, IgnoreHidden = 1, IgnoreMerged = 2, SameSize = 4 }
}
