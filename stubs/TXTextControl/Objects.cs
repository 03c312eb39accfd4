// A small stand-in for the TX Text Control library, written for this project: images, text
// fields, document links, headers and footers, page number fields, sections, pages and the small
// setting classes and enums the callers name.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;

namespace TXTextControl
{
    /// <summary>
    /// Imitates the TX Text Control object model on top of an internal Doc, whose text the classes
    /// read through its T buffer and change through Doc.Splice. Most collection Add methods write a
    /// placeholder character or the item's text at the selection, record an Anchor in Doc.Anchors,
    /// put the caret just after it and call the host's SelectionMoved. The text field and document
    /// link collections also keep their own lists and drop entries whose anchor is no longer in
    /// Doc.Anchors before counting, enumerating or looking up. Sections, lines and pages are worked
    /// out from the text itself, by counting form feeds and line ends.
    /// </summary>
    public enum StreamType { PlainText = 1, HTMLFormat = 4, InternalFormat = 16, InternalUnicodeFormat = 128, MSWord = 32, RichTextFormat = 64, WordprocessingML = 256, AdobePDF = 512 }
    [Flags] public enum AppendSettings { None = 0, StartWithNewSection = 1, KeepImportedSectionFormat = 2, MatchDestination = 4, StartWithNewParagraph = 8, ShowImporterDialog = 16, ApplyDestinationStyles = 32 }
    public enum ImageSaveMode { SaveAsFileReference = 0, SaveAsData = 1 }
    [Flags] public enum ImageInsertionMode { AsCharacter = 1, DisplaceText = 2, MoveWithText = 4, FixedOnPage = 8 }
    public enum SectionBreakKind { ContinuousBreak = 256, BeginAtNewPage = 512 }
    [Flags] public enum HeaderFooterType { Header = 1, FirstPageHeader = 2, Footer = 4, FirstPageFooter = 8 }
    public enum HeaderFooterActivationStyle { ActivateDblClick = 0, ActivateClick = 1 }
    public enum NumberFormat { ArabicNumbers = 1, CapitalLetters = 2, Letters = 3, RomanNumbers = 4, CapitalRomanNumbers = 5 }
    public enum ViewMode { Normal = 0, PageView = 1, PrintLayout = 1 }
    public enum EditMode { Edit = 0, ReadAndSelect = 1, ReadOnly = 2 }
    [Flags] public enum FindOptions { None = 0, MatchCase = 1, MatchWholeWord = 2, Reverse = 4, NoMessageBox = 8 }
    public enum RulerBarAlignment { Top = 0, Left = 1 }

    public class SaveSettings { public ImageSaveMode ImageSaveMode { get; set; } = ImageSaveMode.SaveAsData; }
    public class LoadSettings { }

    /// <summary>Page margins in hundredths of an inch.</summary>
    public class PageMargins
    {
        public PageMargins() : this(79, 79, 79, 79) { }
        public PageMargins(double left, double top, double right, double bottom) { Left = left; Top = top; Right = right; Bottom = bottom; }
        public double Left { get; set; }
        public double Top { get; set; }
        public double Right { get; set; }
        public double Bottom { get; set; }
    }

    public class InputPosition
    {
        public InputPosition(int textPosition) { TextPosition = textPosition; }
        public int TextPosition { get; }
        public int Page { get; internal set; } = 1;
        public int Line { get; internal set; } = 1;
        public int Column { get; internal set; }
    }

    public class Image
    {
        internal System.Drawing.Image Picture;
        public Image() { }
        public Image(System.Drawing.Image image) { Picture = image; }
        /// <summary>Loads an image file; the format number is not needed to read it.</summary>
        public Image(string fileName, int imageFormat)
        {
            using (var f = System.Drawing.Image.FromFile(fileName)) Picture = new Bitmap(f);
        }
        public static Image FromFile(string fileName) => new Image(fileName, 0);
        public static implicit operator Image(System.Drawing.Image image) => image == null ? null : new Image(image);
        public static implicit operator System.Drawing.Image(Image image) => image?.Picture;
        public int Width => Picture.Width;
        public int Height => Picture.Height;
        public float HorizontalResolution => Picture.HorizontalResolution;
        public float VerticalResolution => Picture.VerticalResolution;
        public double HorizontalScaling { get; set; } = 100;
        public double VerticalScaling { get; set; } = 100;
        /// <summary>Shown size in twips.</summary>
        internal SizeF SizeTwips => Picture == null ? SizeF.Empty : new SizeF(
            (float)(Picture.Width * 15 * HorizontalScaling / 100), (float)(Picture.Height * 15 * VerticalScaling / 100));
    }

    internal class ImageAnchor : Anchor { public Image Image; }

    public class ImageCollection : IEnumerable
    {
        readonly Doc _d; readonly TextControl _host;
        internal ImageCollection(Doc d, TextControl host) { _d = d; _host = host; }
        public int Count => new List<ImageAnchor>(_d.All<ImageAnchor>()).Count;
        /// <summary>Puts the image in the text at position pos, or at the input position when pos is -1.</summary>
        public bool Add(Image image, int textPosition)
        {
            if (image != null && image.Picture == null) // an image without picture: the user picks its file
                using (var dlg = new System.Windows.Forms.OpenFileDialog { Filter = "Images|*.bmp;*.gif;*.jpg;*.jpeg;*.png;*.tif;*.tiff;*.wmf;*.emf|All files|*.*" })
                {
                    if (dlg.ShowDialog(_host?.FindForm()) != System.Windows.Forms.DialogResult.OK) return false;
                    using (var f = System.Drawing.Image.FromFile(dlg.FileName)) image.Picture = new Bitmap(f);
                }
            if (image?.Picture == null) return false;
            int pos = textPosition < 0 ? _d.SelStart + _d.SelLength : Math.Min(textPosition, _d.Length - 1);
            _d.Splice(pos, 0, Doc.ImageChar.ToString());
            _d.Anchors.Add(new ImageAnchor { Start = pos, Length = 1, Image = image });
            _d.SelStart = pos + 1; _d.SelLength = 0;
            _host?.SelectionMoved();
            return true;
        }
        public bool Add(Image image, HorizontalAlignment alignment, int textPosition, ImageInsertionMode insertionMode)
        {
            if (!Add(image, textPosition)) return false;
            _d.ApplyPara(_d.SelStart - 1, 1, p => p.Align = alignment);
            return true;
        }
        public IEnumerator GetEnumerator() { foreach (var a in _d.All<ImageAnchor>()) yield return a.Image; }
    }

    /// <summary>A marked piece of text (used as bookmark).</summary>
    public class TextField
    {
        internal Anchor A; internal Doc D; internal TextControl Host;
        string _text = "";
        public int ID { get; set; }
        public string Name { get; set; } = "";
        public string Text
        {
            get => D == null ? _text : D.Range(A.Start, A.Length);
            set { if (D == null) _text = value ?? ""; else A.Length = D.Splice(A.Start, A.Length, value, null, null, A); }
        }
        /// <summary>First character, counted from 1.</summary>
        public int Start => A == null ? 0 : A.Start + 1;
        public int Length => A == null ? _text.Length : A.Length;
        public void ScrollTo() => Host?.SelectionMoved();
    }

    public class TextFieldCollection : IEnumerable
    {
        readonly Doc _d; readonly TextControl _host;
        readonly List<TextField> _fields = new List<TextField>();
        internal TextFieldCollection(Doc d, TextControl host) { _d = d; _host = host; }
        public int Count { get { Prune(); return _fields.Count; } }
        public bool Add(TextField field)
        {
            int pos = _d.SelStart;
            var text = field.Text;
            int n = _d.Splice(pos, _d.SelLength, text);
            field.A = new Anchor { Start = pos, Length = n }; field.D = _d; field.Host = _host;
            _d.Anchors.Add(field.A); _fields.Add(field);
            _d.SelStart = pos + n; _d.SelLength = 0;
            _host?.SelectionMoved();
            return true;
        }
        void Prune() => _fields.RemoveAll(f => !_d.Anchors.Contains(f.A));
        internal void Clear() => _fields.Clear();
        public IEnumerator GetEnumerator() { Prune(); return _fields.ToArray().GetEnumerator(); }
    }

    public class DocumentTarget
    {
        public DocumentTarget(string targetName) { TargetName = targetName; }
        public DocumentTarget(int id) { TargetName = id.ToString(); }
        public string TargetName { get; set; }
    }

    public class DocumentLink
    {
        internal Anchor A; internal Doc D;
        string _text;
        public DocumentLink(string text, DocumentTarget target) { _text = Doc.Clean(text); DocumentTarget = target; }
        public DocumentTarget DocumentTarget { get; set; }
        public string Text
        {
            get => D == null ? _text : D.Range(A.Start, A.Length);
            set { if (D == null) _text = value ?? ""; else D.Splice(A.Start, A.Length, value, null, null, A); }
        }
        /// <summary>Bounds of the link text in twips (the width as the text is measured).</summary>
        public Rectangle Bounds
        {
            get
            {
                var f = D == null ? new CharFmt() : D.C[Math.Min(A.Start, D.Length - 1)];
                float w = PageLayout.MeasureTwips(Text, f);
                return new Rectangle(0, 0, (int)Math.Ceiling(w), f.Size * 6 / 5);
            }
        }
    }

    public class DocumentLinkEventArgs : EventArgs
    {
        public DocumentLinkEventArgs(DocumentLink link) { DocumentLink = link; }
        public DocumentLink DocumentLink { get; }
    }

    public class DocumentLinkCollection : IEnumerable
    {
        readonly Doc _d; readonly TextControl _host;
        readonly List<DocumentLink> _links = new List<DocumentLink>();
        internal DocumentLinkCollection(Doc d, TextControl host) { _d = d; _host = host; }
        public int Count { get { Prune(); return _links.Count; } }
        public bool Add(DocumentLink link)
        {
            int pos = _d.SelStart;
            var cf = _d.FmtAt(pos).Clone(); cf.Fore = Color.Blue; cf.Underline = FontUnderlineStyle.Single;
            int n = _d.Splice(pos, _d.SelLength, link.Text, cf);
            link.A = new Anchor { Start = pos, Length = n }; link.D = _d;
            _d.Anchors.Add(link.A); _links.Add(link);
            _d.SelStart = pos + n; _d.SelLength = 0; _d.Caret = null;
            _host?.SelectionMoved();
            return true;
        }
        void Prune() => _links.RemoveAll(l => !_d.Anchors.Contains(l.A));
        internal void Clear() => _links.Clear();
        internal DocumentLink At(int pos) { Prune(); return _links.Find(l => pos >= l.A.Start && pos < l.A.Start + l.A.Length); }
        public IEnumerator GetEnumerator() { Prune(); return _links.ToArray().GetEnumerator(); }
    }

    public class PageNumberField
    {
        public PageNumberField() { }
        public PageNumberField(int startNumber, NumberFormat numberFormat) { StartNumber = startNumber; NumberFormat = numberFormat; }
        public int StartNumber { get; set; } = 1;
        public NumberFormat NumberFormat { get; set; } = NumberFormat.ArabicNumbers;
        public bool Editable { get; set; }
        public bool DoubledInputPosition { get; set; }
        internal string Format(int page)
        {
            int n = page + StartNumber - 1;
            switch (NumberFormat)
            {
                case NumberFormat.CapitalLetters: return ((char)('A' + (n - 1) % 26)).ToString();
                case NumberFormat.Letters: return ((char)('a' + (n - 1) % 26)).ToString();
                case NumberFormat.RomanNumbers: return Roman(n).ToLowerInvariant();
                case NumberFormat.CapitalRomanNumbers: return Roman(n);
                default: return n.ToString();
            }
        }
        static string Roman(int n)
        {
            string[] r = { "M", "CM", "D", "CD", "C", "XC", "L", "XL", "X", "IX", "V", "IV", "I" };
            int[] v = { 1000, 900, 500, 400, 100, 90, 50, 40, 10, 9, 5, 4, 1 };
            var s = "";
            for (int i = 0; i < v.Length; i++) while (n >= v[i]) { s += r[i]; n -= v[i]; }
            return s;
        }
    }

    internal class PageNumberAnchor : Anchor { public PageNumberField Field; }

    public class PageNumberFieldCollection : IEnumerable
    {
        readonly Doc _d;
        internal PageNumberFieldCollection(Doc d) { _d = d; }
        public int Count => new List<PageNumberAnchor>(_d.All<PageNumberAnchor>()).Count;
        public bool Add(PageNumberField field)
        {
            int pos = _d.SelStart;
            _d.Splice(pos, _d.SelLength, Doc.PageNumberChar.ToString());
            _d.Anchors.Add(new PageNumberAnchor { Start = pos, Length = 1, Field = field });
            _d.SelStart = pos + 1; _d.SelLength = 0;
            return true;
        }
        public IEnumerator GetEnumerator() { foreach (var a in _d.All<PageNumberAnchor>()) yield return a.Field; }
    }

    public class HeaderFooter
    {
        internal readonly Doc D = new Doc();
        internal readonly TextControl Owner;
        internal HeaderFooter(HeaderFooterType type, TextControl owner)
        {
            Type = type; Owner = owner;
            if (owner != null) { D.Default = owner.Doc.Default.Clone(); D.C[0] = D.Default; D.Changed += (s, e) => owner.DocChanged(); }
        }
        public HeaderFooterType Type { get; }
        public Selection Selection
        {
            get => new Selection(D, null);
            set { if (value != null && value.D == null) new Selection(D, null).Take(value); }
        }
        public TableCollection Tables => new TableCollection(D, null);
        public PageNumberFieldCollection PageNumberFields => new PageNumberFieldCollection(D);
        /// <summary>Opens the header or footer for editing.</summary>
        public void Activate()
        {
            using (var f = new System.Windows.Forms.Form { Text = Type.ToString(), Width = 700, Height = 250, StartPosition = System.Windows.Forms.FormStartPosition.CenterParent })
            {
                var tx = new TextControl(D) { Dock = System.Windows.Forms.DockStyle.Fill };
                f.Controls.Add(tx);
                f.ShowDialog(Owner?.FindForm());
            }
        }
    }

    public class HeaderFooterCollection : IEnumerable
    {
        readonly TextControl _host;
        internal readonly Dictionary<HeaderFooterType, HeaderFooter> Items = new Dictionary<HeaderFooterType, HeaderFooter>();
        internal HeaderFooterCollection(TextControl host) { _host = host; }
        public int Count => Items.Count;
        public bool Add(HeaderFooterType type)
        {
            foreach (HeaderFooterType t in Enum.GetValues(typeof(HeaderFooterType)))
                if ((type & t) != 0 && !Items.ContainsKey(t)) Items[t] = new HeaderFooter(t, _host);
            _host?.DocChanged();
            return true;
        }
        public HeaderFooter GetItem(HeaderFooterType type) => Items.TryGetValue(type, out var h) ? h : null;
        public void Remove(HeaderFooterType type)
        {
            foreach (HeaderFooterType t in Enum.GetValues(typeof(HeaderFooterType))) if ((type & t) != 0) Items.Remove(t);
            _host?.DocChanged();
        }
        public IEnumerator GetEnumerator() => Items.Values.GetEnumerator();
    }

    public class SectionFormat
    {
        readonly TextControl _host;
        internal SectionFormat(TextControl host) { _host = host; }
        public PageMargins PageMargins { get => _host.PageMargins; set => _host.PageMargins = value; }
        /// <summary>Page size in hundredths of an inch.</summary>
        public SizeF PageSize { get => _host.PageSize; set => _host.PageSize = value; }
    }

    public class Section
    {
        readonly TextControl _host;
        internal Section(TextControl host, int number) { _host = host; Number = number; }
        public int Number { get; }
        public SectionFormat Format => new SectionFormat(_host);
        public HeaderFooterCollection HeadersAndFooters => _host.HeadersAndFooters;
    }

    /// <summary>Sections are parted by page breaks; they share the control's page format and
    /// headers and footers.</summary>
    public class SectionCollection : IEnumerable
    {
        readonly TextControl _host;
        internal SectionCollection(TextControl host) { _host = host; }
        public int Count { get { int n = 1; foreach (var c in _host.Doc.T.ToString()) if (c == '\f') n++; return n; } }
        public bool Add(SectionBreakKind kind) => Add(kind, -1);
        /// <summary>
        /// In this stub, a ContinuousBreak only inserts a paragraph end and Count counts form feeds
        /// alone, so it adds no section, unlike TX Text Control, where a continuous section break
        /// also starts a new section.
        /// </summary>
        public bool Add(SectionBreakKind kind, int textPosition)
        {
            var d = _host.Doc;
            int pos = textPosition < 0 ? d.SelStart : Math.Min(textPosition, d.Length - 1);
            var t = d.TableAt(pos);
            if (t != null) pos = t.Start + t.Length; // a section starts after the table
            int n = d.Splice(pos, 0, kind == SectionBreakKind.BeginAtNewPage ? "\f" : "\n");
            d.SelStart = pos + n; d.SelLength = 0;
            _host.SelectionMoved();
            return true;
        }
        public Section GetItem()
        {
            int n = 1; var t = _host.Doc.T;
            for (int i = 0; i < Math.Min(_host.Doc.SelStart, t.Length); i++) if (t[i] == '\f') n++;
            return new Section(_host, n);
        }
        public Section GetItem(int number) => number >= 1 && number <= Count ? new Section(_host, number) : null;
        public IEnumerator GetEnumerator() { for (int i = 1; i <= Count; i++) yield return new Section(_host, i); }
    }

    public class Page
    {
        internal Page(int number, int start, int length, Rectangle bounds) { Number = number; Start = start; Length = length; Bounds = bounds; }
        public int Number { get; }
        /// <summary>Place of the page in the document, in twips.</summary>
        public Rectangle Bounds { get; }
        /// <summary>First character of the page, counted from 1.</summary>
        public int Start { get; }
        public int Length { get; }
    }

    public class PageCollection : IEnumerable
    {
        readonly List<Page> _pages;
        internal PageCollection(List<Page> pages) { _pages = pages; }
        public int Count => _pages.Count;
        /// <summary>Page by number, counted from 1.</summary>
        public Page this[int number] => _pages[number - 1];
        public PageEnumerator GetEnumerator() => new PageEnumerator(_pages);
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
        public class PageEnumerator : IEnumerator
        {
            readonly List<Page> _p; int _i = -1;
            internal PageEnumerator(List<Page> p) { _p = p; }
            public bool MoveNext() => ++_i < _p.Count;
            public void Reset() => _i = -1;
            public Page Current => _i >= 0 && _i < _p.Count ? _p[_i] : null;
            object IEnumerator.Current => Current;
        }
    }

    public class TextChar
    {
        internal TextChar(char c, Rectangle b) { Char = c; Bounds = b; }
        public char Char { get; }
        /// <summary>Place of the character in the view, in twips.</summary>
        public Rectangle Bounds { get; }
    }

    public class TextCharCollection
    {
        readonly TextControl _host;
        internal TextCharCollection(TextControl host) { _host = host; }
        public int Count => _host.Doc.Length - 1;
        /// <summary>Character number index, counted from 1.</summary>
        public TextChar this[int index] => new TextChar(_host.Doc.T[index - 1], _host.CharBounds(index - 1));
    }

    public class Line
    {
        internal Line(int number, int start, int length, Rectangle bounds) { Number = number; Start = start; Length = length; TextBounds = bounds; }
        public int Number { get; }
        public int Start { get; }
        public int Length { get; }
        public Rectangle TextBounds { get; }
    }

    /// <summary>Lines are the paragraphs of the view.</summary>
    public class LineCollection
    {
        readonly TextControl _host;
        internal LineCollection(TextControl host) { _host = host; }
        public int Count { get { int n = 0; foreach (var c in _host.Doc.T.ToString()) if (c == '\n') n++; return n; } }
        public Line this[int number]
        {
            get
            {
                var t = _host.Doc.T; int start = 0, n = 1;
                for (int i = 0; i < t.Length && n < number; i++) if (t[i] == '\n') { n++; start = i + 1; }
                int e = start; while (e < t.Length - 1 && t[e] != '\n') e++;
                return new Line(number, start + 1, e - start + 1, _host.CharBounds(start));
            }
        }
    }

    /// <summary>Ruler beside the text control, in centimetres.</summary>
    public class RulerBar : System.Windows.Forms.Control
    {
        public RulerBar() { BackColor = SystemColors.Control; DoubleBuffered = true; }
        public RulerBarAlignment Alignment { get; set; } = RulerBarAlignment.Top;
        protected override void OnPaint(System.Windows.Forms.PaintEventArgs e)
        {
            base.OnPaint(e);
            float cm = e.Graphics.DpiX / 2.54f;
            bool left = Alignment == RulerBarAlignment.Left;
            int len = left ? Height : Width;
            using (var f = new Font(FontFamily.GenericSansSerif, 7f))
                for (int i = 0; i * cm < len; i++)
                {
                    float p = i * cm;
                    if (left) { e.Graphics.DrawLine(Pens.Gray, Width - 6, p, Width, p); e.Graphics.DrawString(i.ToString(), f, Brushes.Black, 1, p); }
                    else { e.Graphics.DrawLine(Pens.Gray, p, Height - 6, p, Height); e.Graphics.DrawString(i.ToString(), f, Brushes.Black, p, 1); }
                }
        }
    }

    /// <summary>Status line showing page, line and column of the input position.</summary>
    public class StatusBar : System.Windows.Forms.Label
    {
        public StatusBar() { BackColor = SystemColors.Control; TextAlign = ContentAlignment.MiddleLeft; }
        internal void Show(TextControl tx)
        {
            var p = tx.InputPosition;
            Text = $"Page {p.Page}/{tx.Pages}   Line {p.Line}   Column {p.Column + 1}";
        }
    }

    /// <summary>
    /// In this stub, the button bar is an empty ToolStrip with no formatting buttons and no link to
    /// a TextControl, unlike TX Text Control, whose button bar carries formatting controls for its
    /// connected text control.
    /// </summary>
    public class ButtonBar : System.Windows.Forms.ToolStrip { }
}
