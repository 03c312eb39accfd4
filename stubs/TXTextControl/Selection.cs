// A small stand-in for the TX Text Control library, written for this project: the selection,
// with its character and paragraph formatting, and the formatting enums the callers name.
using System;
using System.Drawing;

namespace TXTextControl
{
    /// <summary>
    /// Selection reads and writes the text and character formats of either the document's current
    /// selection range or, when made with New, a free piece of text that carries its own format,
    /// and ParagraphFormat does the same for paragraph formats. Setters over a non-empty range
    /// apply to every character or paragraph in it, while a character change at a bare caret is
    /// kept as the pending caret format. Moving Start or Length clamps to the document and tells
    /// the host control, and Text, Take and Load splice text in at the selection and leave the
    /// caret after it. Inside a table, alignment and list type also go to each touched cell's
    /// format.
    /// </summary>
    public enum HorizontalAlignment { Left = 1, Right = 2, Center = 3, Centered = 3, Justify = 4 }
    public enum TabType { Left = 1, LeftTab = 1, Right = 2, RightTab = 2, Center = 3, CenterTab = 3, Decimal = 4, DecimalTab = 4 }
    public enum FontUnderlineStyle { None = 0, Single = 1, Doubled = 2, Dotted = 3 }
    public enum Frame { None = 0, LeftLine = 1, RightLine = 2, TopLine = 4, BottomLine = 8, BoxFrame = 15 }
    public enum ListType { None = 0, Bulleted = 1, Numbered = 2 }

    public class ListFormat
    {
        public ListType Type { get; set; } = ListType.None;
    }

    /// <summary>Paragraph format of a selection, or a free one on a new Selection.</summary>
    public class ParagraphFormat
    {
        readonly Selection _s; // null: free format
        internal ParaFmt Own = new ParaFmt();
        internal ParagraphFormat(Selection s) { _s = s; }
        public ParagraphFormat() { }
        ParaFmt Get() => _s == null ? Own : _s.D.ParaAt(_s.D.SelStart);
        void Set(Action<ParaFmt> a)
        {
            if (_s == null) { a(Own); return; }
            _s.D.ApplyPara(_s.D.SelStart, _s.D.SelLength, a);
        }
        public HorizontalAlignment Alignment
        {
            get => Get().Align;
            set
            {
                Set(p => p.Align = value);
                if (_s == null) return;
                // inside a table the alignment belongs to the cells touched
                var t = _s.D.TableAt(_s.D.SelStart);
                if (t == null) return;
                foreach (var c in _s.CellsOf(t)) t.CellFmt(c[0], c[1]).Align = value;
            }
        }
        public int LeftIndent { get => Get().LeftIndent; set => Set(p => p.LeftIndent = value); }
        public int RightIndent { get => Get().RightIndent; set => Set(p => p.RightIndent = value); }
        public int TopDistance { get => Get().Top; set => Set(p => p.Top = value); }
        public int BottomDistance { get => Get().Bottom; set => Set(p => p.Bottom = value); }
        public Frame Frame { get => Get().Frame; set => Set(p => p.Frame = value); }
        public int[] TabPositions
        {
            get => (int[])Get().TabPos.Clone();
            set { var v = Fit(value, 0); Set(p => p.TabPos = v); }
        }
        public TabType[] TabTypes
        {
            get => (TabType[])Get().TabTypes.Clone();
            set { var v = Fit(value, TabType.Left); Set(p => p.TabTypes = v); }
        }
        static T[] Fit<T>(T[] v, T dflt)
        {
            var r = new T[14];
            for (int i = 0; i < 14; i++) r[i] = v != null && i < v.Length ? v[i] : dflt;
            return r;
        }
    }

    /// <summary>The selection of a document, or (made with New) a piece of formatted text that
    /// the control takes in where its Selection is assigned.</summary>
    public class Selection
    {
        internal readonly Doc D; // null: a free piece of text
        internal TextControl Host;
        internal string FreeText = "";
        internal CharFmt FreeFmt;
        internal ParagraphFormat FreePara;
        internal bool ParaSet;

        public Selection() { FreePara = new ParagraphFormat(); }
        public Selection(int start, int length) : this() { _fs = start; _fl = length; }
        int _fs, _fl;
        internal Selection(Doc d, TextControl host) { D = d; Host = host; }

        CharFmt Fmt() => D == null ? (FreeFmt ?? new CharFmt()) : D.FmtAt(D.SelStart);
        void SetFmt(Action<CharFmt> a)
        {
            if (D == null) { FreeFmt = FreeFmt ?? new CharFmt(); a(FreeFmt); return; }
            if (D.SelLength == 0) { var c = D.FmtAt(D.SelStart).Clone(); a(c); D.Caret = c; return; }
            D.ApplyChar(D.SelStart, D.SelLength, a);
        }

        public int Start
        {
            get => D == null ? _fs : D.SelStart;
            set
            {
                if (D == null) { _fs = value; return; }
                D.SelStart = Math.Max(0, Math.Min(value, D.Length - 1)); D.SelLength = 0; D.Caret = null; Host?.SelectionMoved();
            }
        }
        public int Length
        {
            get => D == null ? _fl : D.SelLength;
            set
            {
                if (D == null) { _fl = value; return; }
                D.SelLength = Math.Max(0, Math.Min(value, D.Length - 1 - D.SelStart)); D.Caret = null; Host?.SelectionMoved();
            }
        }
        public string Text
        {
            get => D == null ? FreeText : D.Range(D.SelStart, D.SelLength);
            set
            {
                if (D == null) { FreeText = value ?? ""; return; }
                var cf = D.FmtAt(D.SelStart);
                int n = D.Splice(D.SelStart, D.SelLength, value, cf);
                D.SelStart += n; D.SelLength = 0; D.Caret = cf == D.Caret ? cf : null;
                Host?.SelectionMoved();
            }
        }
        public bool Bold { get => Fmt().Bold; set => SetFmt(f => f.Bold = value); }
        public bool Italic { get => Fmt().Italic; set => SetFmt(f => f.Italic = value); }
        public FontUnderlineStyle Underline { get => Fmt().Underline; set => SetFmt(f => f.Underline = value); }
        public string FontName { get => Fmt().FontName; set => SetFmt(f => f.FontName = value); }
        /// <summary>Font size in twips (twentieths of a point).</summary>
        public int FontSize { get => Fmt().Size; set => SetFmt(f => f.Size = Math.Max(20, value)); }
        public Color ForeColor { get => Fmt().Fore; set => SetFmt(f => f.Fore = value); }
        public Color TextBackColor { get => Fmt().Back; set => SetFmt(f => f.Back = value); }
        public string FormattingStyle { get => Fmt().Style; set => SetFmt(f => f.Style = value ?? ""); }
        public ParagraphFormat ParagraphFormat
        {
            get { if (D == null) { ParaSet = true; return FreePara; } return new ParagraphFormat(this); }
            set
            {
                if (D == null) { FreePara = value; ParaSet = true; return; }
                var o = value.Own;
                D.ApplyPara(D.SelStart, D.SelLength, p => { p.Align = o.Align; p.LeftIndent = o.LeftIndent; p.RightIndent = o.RightIndent; p.Top = o.Top; p.Bottom = o.Bottom; p.TabPos = o.TabPos; p.TabTypes = o.TabTypes; p.Frame = o.Frame; });
            }
        }
        public ListFormat ListFormat
        {
            get => new ListFormat { Type = D == null ? FreePara.Own.List : D.ParaAt(D.SelStart).List };
            set
            {
                var t = value?.Type ?? ListType.None;
                if (D == null) { FreePara.Own.List = t; return; }
                var tb = D.TableAt(D.SelStart);
                if (tb == null) { D.ApplyPara(D.SelStart, D.SelLength, p => p.List = t); return; }
                foreach (var c in CellsOf(tb)) tb.CellFmt(c[0], c[1]).List = t; // inside a table the list is the cells'
                D.Touch();
            }
        }

        /// <summary>The cells (row, column) of table t that the selection touches.</summary>
        internal System.Collections.Generic.List<int[]> CellsOf(Table t)
        {
            var l = new System.Collections.Generic.List<int[]>();
            int[] a = t.At(D.SelStart), b = t.At(Math.Min(D.SelStart + D.SelLength, t.Start + t.Length - 1));
            for (int r = a[0]; r <= b[0]; r++)
                for (int c = 1; c <= t.ColumnCount(r); c++)
                    if ((r > a[0] || c >= a[1]) && (r < b[0] || c <= b[1])) l.Add(new[] { r, c });
            return l;
        }

        /// <summary>Puts a free piece of text in at this selection, with its formats.</summary>
        internal void Take(Selection s)
        {
            var cf = D.FmtAt(D.SelStart).Clone();
            if (s.FreeFmt != null) cf = s.FreeFmt.Clone();
            int at = D.SelStart;
            int n = D.Splice(at, D.SelLength, s.FreeText, cf);
            if (s.ParaSet)
            {
                var o = s.FreePara.Own;
                // text that opens with a paragraph break formats the paragraphs after it
                int pa = n > 0 && D.T[at] == '\n' ? at + 1 : at;
                D.ApplyPara(pa, Math.Max(n - (pa - at), 1), p => { p.Align = o.Align; p.LeftIndent = o.LeftIndent; p.RightIndent = o.RightIndent; p.Top = o.Top; p.Bottom = o.Bottom; p.TabPos = (int[])o.TabPos.Clone(); p.TabTypes = (TabType[])o.TabTypes.Clone(); p.List = o.List; });
            }
            D.SelStart = at + n; D.SelLength = 0; D.Caret = null;
            Host?.SelectionMoved();
        }

        /// <summary>Loads a file in place of the selection.</summary>
        public void Load(string path, StreamType type)
        {
            var src = DocIO.Read(path, type);
            int at = D.SelStart;
            D.SelStart = at + DocIO.Insert(D, at, D.SelLength, src); D.SelLength = 0; D.Caret = null;
            Host?.SelectionMoved();
        }
    }
}
