// A small stand-in for the TX Text Control library, written for this project: tables. A table
// lives in the document text as one paragraph per row, its cells parted by tabs; the table keeps
// the cell formats and widths, and it is written to RTF files as a real RTF table.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;

namespace TXTextControl
{
    /// <summary>
    /// A table is an anchored range of document text whose rows and cells are found again, by
    /// scanning for tabs and paragraph ends, whenever the document version or the range changes;
    /// per-row lists of cell formats and widths sit beside that text and are padded by EnsureFmt to
    /// match it. Row, column and cell objects address cells by 1-based row and column, and change
    /// the table by splicing tabs and paragraph ends into the text and then inserting or removing
    /// the matching formats and widths. Removing the last row or column removes the whole table. A
    /// row's CellFormat is a copy whose changes are passed on to each cell of that row.
    /// </summary>
    public enum TableAddPosition { Before = 0, After = 1 }

    public class TableCellFormat
    {
        internal Action<Action<TableCellFormat>> Sink; // set on a row's format: passes changes to its cells
        int _l, _r, _t, _b, _lt, _rt, _tt, _bt; Color _back = Color.Empty;
        internal HorizontalAlignment? Align; // paragraph alignment and list type of the cell
        internal ListType? List;
        void Set(Action<TableCellFormat> a) { a(this); Sink?.Invoke(a); }
        public int LeftBorderWidth { get => _l; set => Set(f => f._l = value); }
        public int RightBorderWidth { get => _r; set => Set(f => f._r = value); }
        public int TopBorderWidth { get => _t; set => Set(f => f._t = value); }
        public int BottomBorderWidth { get => _b; set => Set(f => f._b = value); }
        public int LeftTextDistance { get => _lt; set => Set(f => f._lt = value); }
        public int RightTextDistance { get => _rt; set => Set(f => f._rt = value); }
        public int TopTextDistance { get => _tt; set => Set(f => f._tt = value); }
        public int BottomTextDistance { get => _bt; set => Set(f => f._bt = value); }
        public Color BackColor { get => _back; set => Set(f => f._back = value); }
        internal TableCellFormat Copy() { var c = (TableCellFormat)MemberwiseClone(); c.Sink = null; return c; }
    }

    internal class TableAnchor : Anchor { public Table T; }

    public class Table
    {
        internal readonly TableAnchor A;
        internal int Start { get => A.Start; set => A.Start = value; }
        internal int Length { get => A.Length; set => A.Length = value; }
        internal readonly Doc D;
        internal readonly List<List<TableCellFormat>> Fmt = new List<List<TableCellFormat>>();
        internal readonly List<List<int>> Widths = new List<List<int>>();
        public int ID { get; internal set; }

        internal Table(Doc d, int id) { D = d; ID = id; A = new TableAnchor { T = this }; }

        public TableCellCollection Cells => new TableCellCollection(this);
        public TableRowCollection Rows => new TableRowCollection(this);
        public TableColumnCollection Columns => new TableColumnCollection(this);
        public void Select() { D.SelStart = Start; D.SelLength = Length - 1; D.Caret = null; Host?.SelectionMoved(); }
        internal TextControl Host;

        // Rows and cells as (start, length) pairs, worked out again after each edit of the text.
        int _ver = -1, _vs, _vl;
        List<int[]> _rows;
        List<List<int[]>> _cells;
        void Scan()
        {
            if (_ver == D.Version && _vs == Start && _vl == Length) return;
            _ver = D.Version; _vs = Start; _vl = Length;
            _rows = new List<int[]>(); _cells = new List<List<int[]>>();
            int p = Start, end = Start + Length;
            while (p < end)
            {
                var cells = new List<int[]>();
                int c = p, e = p;
                for (; e < end && D.T[e] != '\n'; e++)
                    if (D.T[e] == '\t') { cells.Add(new[] { c, e - c }); c = e + 1; }
                cells.Add(new[] { c, e - c });
                _rows.Add(new[] { p, e - p }); _cells.Add(cells);
                p = e + 1;
            }
        }

        // Row r (1-based): start and length without its paragraph end.
        internal List<int[]> RowRanges() { Scan(); return _rows; }

        internal int[] CellRange(int row, int col)
        {
            Scan();
            if (row < 1 || row > _rows.Count) throw new ArgumentOutOfRangeException(nameof(row));
            if (col < 1 || col > _cells[row - 1].Count) throw new ArgumentOutOfRangeException(nameof(col));
            return _cells[row - 1][col - 1];
        }

        internal int ColumnCount(int row) { Scan(); return _cells[row - 1].Count; }

        internal void EnsureFmt()
        {
            int n = RowRanges().Count;
            while (Fmt.Count < n) { Fmt.Add(new List<TableCellFormat>()); Widths.Add(new List<int>()); }
            for (int r = 0; r < n; r++)
            {
                int c = ColumnCount(r + 1);
                while (Fmt[r].Count < c) Fmt[r].Add(new TableCellFormat());
                while (Widths[r].Count < c) Widths[r].Add(Widths[r].Count > 0 ? Widths[r][Widths[r].Count - 1] : 9000 / c);
            }
        }

        internal TableCellFormat CellFmt(int r, int c) { EnsureFmt(); return Fmt[r - 1][c - 1]; }
        internal int CellWidth(int r, int c) { EnsureFmt(); return Widths[r - 1][c - 1]; }

        // Position of the caret as (row, column), both 1-based.
        internal int[] At(int pos)
        {
            var rows = RowRanges();
            for (int r = 0; r < rows.Count; r++)
                if (pos >= rows[r][0] && pos <= rows[r][0] + rows[r][1])
                {
                    int c = 1;
                    for (int i = rows[r][0]; i < pos; i++) if (D.T[i] == '\t') c++;
                    return new[] { r + 1, c };
                }
            return new[] { 1, 1 };
        }

        internal void InsertRows(int at, int count, int cols)
        {
            var rows = RowRanges();
            int pos = at <= rows.Count ? rows[at - 1][0] : Start + Length;
            var s = new System.Text.StringBuilder();
            for (int i = 0; i < count; i++) s.Append(new string('\t', cols - 1)).Append('\n');
            EnsureFmt();
            var pf = D.P[pos < Start + Length ? pos : Start + Length - 1];
            D.Splice(pos, 0, s.ToString(), D.C[Math.Min(pos, D.Length - 1)], pf, this.A);
            for (int i = 0; i < count; i++)
            {
                // a new row takes the formats of the row it is put next to
                int src = Math.Min(Math.Max(at - 2, 0), Fmt.Count - 1);
                Fmt.Insert(at - 1, Fmt[src].ConvertAll(f => f.Copy()));
                Widths.Insert(at - 1, new List<int>(Widths[src]));
            }
            EnsureFmt();
        }
    }

    public class TableCell
    {
        readonly Table _t;
        public int Row { get; }
        public int Column { get; }
        internal TableCell(Table t, int r, int c) { _t = t; Row = r; Column = c; }
        public string Text
        {
            get { var r = _t.CellRange(Row, Column); return _t.D.Range(r[0], r[1]); }
            set
            {
                var r = _t.CellRange(Row, Column);
                var s = Doc.Clean(value).Replace('\n', ' ').Replace('\t', ' ');
                _t.D.Splice(r[0], r[1], s, _t.D.C[r[0]], null, _t.A);
            }
        }
        /// <summary>First character of the cell, counted from 1.</summary>
        public int Start => _t.CellRange(Row, Column)[0] + 1;
        public int Length => _t.CellRange(Row, Column)[1];
        public TableCellFormat CellFormat
        {
            get => _t.CellFmt(Row, Column);
            set { _t.EnsureFmt(); _t.Fmt[Row - 1][Column - 1] = value.Copy(); _t.D.Touch(); }
        }
        public int Width
        {
            get => _t.CellWidth(Row, Column);
            set { _t.EnsureFmt(); _t.Widths[Row - 1][Column - 1] = value; }
        }
        public void Select()
        {
            var r = _t.CellRange(Row, Column);
            _t.D.SelStart = r[0]; _t.D.SelLength = r[1]; _t.D.Caret = null; _t.Host?.SelectionMoved();
        }
    }

    public class TableCellCollection : IEnumerable
    {
        readonly Table _t;
        internal TableCellCollection(Table t) { _t = t; }
        public TableCell GetItem(int row, int col) { _t.CellRange(row, col); return new TableCell(_t, row, col); }
        public TableCell GetItem() { var a = _t.At(_t.D.SelStart); return new TableCell(_t, a[0], a[1]); }
        public int Count { get { int n = 0; foreach (var _ in this) n++; return n; } }
        public IEnumerator GetEnumerator()
        {
            int rows = _t.RowRanges().Count;
            for (int r = 1; r <= rows; r++)
                for (int c = 1; c <= _t.ColumnCount(r); c++) yield return new TableCell(_t, r, c);
        }
    }

    public class TableRow
    {
        readonly Table _t;
        public int Row { get; }
        internal TableRow(Table t, int r) { _t = t; Row = r; }
        public TableCellFormat CellFormat
        {
            get
            {
                var f = _t.CellFmt(Row, 1).Copy();
                f.Sink = a => { foreach (var c in _t.Fmt[Row - 1]) a(c); };
                return f;
            }
            set { _t.EnsureFmt(); var l = _t.Fmt[Row - 1]; for (int i = 0; i < l.Count; i++) l[i] = value.Copy(); }
        }
        public void Select()
        {
            var r = _t.RowRanges()[Row - 1];
            _t.D.SelStart = r[0]; _t.D.SelLength = r[1]; _t.D.Caret = null; _t.Host?.SelectionMoved();
        }
    }

    public class TableRowCollection : IEnumerable
    {
        readonly Table _t;
        internal TableRowCollection(Table t) { _t = t; }
        public int Count => _t.RowRanges().Count;
        public bool CanAdd => true;
        public TableRow GetItem(int row) { if (row < 1 || row > Count) return null; return new TableRow(_t, row); }
        public TableRow GetItem() => new TableRow(_t, _t.At(_t.D.SelStart)[0]);
        public bool Add(TableAddPosition position, int count)
        {
            int r = _t.At(_t.D.SelStart)[0];
            _t.InsertRows(position == TableAddPosition.After ? r + 1 : r, count, _t.ColumnCount(r));
            return true;
        }
        public bool Remove()
        {
            int r = _t.At(_t.D.SelStart)[0];
            if (Count == 1) { new TableCollection(_t.D, _t.Host).RemoveTable(_t); return true; }
            var rr = _t.RowRanges()[r - 1];
            _t.D.Splice(rr[0], rr[1] + 1, "", null, null, _t.A);
            _t.EnsureFmt(); _t.Fmt.RemoveAt(r - 1); _t.Widths.RemoveAt(r - 1);
            return true;
        }
        public IEnumerator GetEnumerator() { for (int r = 1; r <= Count; r++) yield return new TableRow(_t, r); }
    }

    public class TableColumnCollection
    {
        readonly Table _t;
        internal TableColumnCollection(Table t) { _t = t; }
        public int Count => _t.ColumnCount(1);
        public bool CanAdd => true;
        public bool Add(TableAddPosition position)
        {
            int c = _t.At(_t.D.SelStart)[1];
            _t.EnsureFmt();
            for (int r = _t.RowRanges().Count; r >= 1; r--)
            {
                int cc = Math.Min(c, _t.ColumnCount(r));
                var cr = _t.CellRange(r, cc);
                int p = position == TableAddPosition.After ? cr[0] + cr[1] : cr[0];
                _t.D.Splice(p, 0, "\t", null, null, _t.A);
                int at = position == TableAddPosition.After ? cc : cc - 1;
                _t.Fmt[r - 1].Insert(at, new TableCellFormat());
                _t.Widths[r - 1].Insert(at, _t.Widths[r - 1][cc - 1]);
            }
            return true;
        }
        public bool Remove()
        {
            int c = _t.At(_t.D.SelStart)[1];
            if (Count == 1) { new TableCollection(_t.D, _t.Host).RemoveTable(_t); return true; }
            _t.EnsureFmt();
            for (int r = _t.RowRanges().Count; r >= 1; r--)
            {
                if (c > _t.ColumnCount(r)) continue;
                var cr = _t.CellRange(r, c);
                if (c > 1) _t.D.Splice(cr[0] - 1, cr[1] + 1, "", null, null, _t.A);
                else _t.D.Splice(cr[0], cr[1] + 1, "", null, null, _t.A);
                _t.Fmt[r - 1].RemoveAt(c - 1); _t.Widths[r - 1].RemoveAt(c - 1);
            }
            return true;
        }
    }

    public class TableCollection : IEnumerable
    {
        readonly Doc _d;
        internal TextControl Host;
        internal TableCollection(Doc d, TextControl host) { _d = d; Host = host; }
        public bool GridLines { get => Host == null || Host.GridLines; set { if (Host != null) Host.GridLines = value; } }
        public int Count => new List<Table>(_d.Tables()).Count;
        public bool CanAdd => _d.TableAt(_d.SelStart) == null;
        public bool Add(int rows, int columns) => Add(rows, columns, 0);
        public bool Add(int rows, int columns, int id)
        {
            if (!CanAdd || rows < 1 || columns < 1) return false;
            int pos = _d.SelStart;
            var pf = _d.ParaAt(pos).Clone();
            pf.Align = HorizontalAlignment.Left; pf.LeftIndent = pf.RightIndent = 0;
            if (pos != _d.ParaStart(pos)) pos += _d.Splice(pos, 0, "\n");
            var s = new System.Text.StringBuilder();
            for (int r = 0; r < rows; r++) s.Append(new string('\t', columns - 1)).Append('\n');
            var t = new Table(_d, id) { Host = Host, Start = pos };
            int n = _d.Splice(pos, 0, s.ToString(), _d.FmtAt(pos), pf);
            t.Length = n;
            _d.Anchors.Add(t.A);
            t.EnsureFmt();
            _d.SelStart = pos; _d.SelLength = 0;
            Host?.SelectionMoved();
            return true;
        }
        public Table GetItem()
        {
            var t = _d.TableAt(_d.SelStart); if (t != null) t.Host = Host; return t;
        }
        public Table GetItem(int id)
        {
            foreach (var t in _d.Tables()) if (t.ID == id) { t.Host = Host; return t; }
            return null;
        }
        public bool Remove() => RemoveTable(_d.TableAt(_d.SelStart));
        public bool Remove(int id) => RemoveTable(GetItem(id));
        internal bool RemoveTable(Table t)
        {
            if (t == null) return false;
            _d.Anchors.Remove(t.A);
            _d.Splice(t.Start, t.Length, "");
            return true;
        }
        public IEnumerator GetEnumerator() { foreach (var t in _d.Tables()) { t.Host = Host; yield return t; } }
    }
}
