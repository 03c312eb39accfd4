// A small stand-in for the TX Text Control library, written for this project: the document
// control. It holds its own document model (see Document.cs) and shows it in the RichTextBox it
// is built on; what the user types there goes back into the model. Load and Save handle RTF
// (Word files are written as RTF) and plain text; PDF is written with PDFsharp; printing goes
// through a standard PrintDocument.
using System;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Text;
using System.Windows.Forms;

namespace TXTextControl
{
    /// <summary>
    /// The control keeps its document model as the source of truth and redraws the RichTextBox it
    /// derives from, which in this stub differs from the library's TextControl, itself not a
    /// RichTextBox. It redraws by writing the model as RTF on a 150 ms timer once the model has
    /// been still for over 300 ms, or at once before key presses, mouse presses and clipboard
    /// commands. Typing in the view is found by comparing the shown text with the last rendered
    /// text from both ends and is spliced back into the model. Those splices alone fill the undo
    /// and redo stacks, which are cleared once the document changes any other way. Selection
    /// changes pass both ways, guarded by the rendering flag, and page counts, pages and the input
    /// position come from an approximate page layout run on each call.
    /// </summary>
    public class TextControl : RichTextBox
    {
        internal readonly Doc Doc;
        readonly Timer _timer = new Timer { Interval = 150 };
        bool _dirty = true, _rendering, _statusDirty;
        int _lastChange;
        string _viewText = "";
        string _file = "";
        int _zoom = 100;

        public TextControl() : this(new Doc()) { }

        internal TextControl(Doc doc)
        {
            Doc = doc;
            Doc.Changed += (s, e) => DocChanged();
            HeadersAndFooters = new HeaderFooterCollection(this);
            TextFields = new TextFieldCollection(Doc, this);
            DocumentLinks = new DocumentLinkCollection(Doc, this);
            HideSelection = false;
            WordWrap = true;
            AcceptsTab = true;
            _timer.Tick += (s, e) =>
            {
                // shown again once the document has been still for a moment (not while code fills it)
                if (_dirty && IsHandleCreated && Visible && Environment.TickCount - _lastChange > 300) Render();
                if (_statusDirty && StatusBar != null && StatusBar.Visible) { _statusDirty = false; StatusBar.Show(this); }
            };
            _timer.Start();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) _timer.Dispose();
            base.Dispose(disposing);
        }

        // ---------- view ----------

        public event EventHandler Changed;
        public event EventHandler<DocumentLinkEventArgs> DocumentLinkClicked;

        internal void DocChanged()
        {
            if (!Doc.FromView) _dirty = true;
            _lastChange = Environment.TickCount;
            Changed?.Invoke(this, EventArgs.Empty);
        }

        internal void SelectionMoved()
        {
            if (!_dirty && IsHandleCreated && !_rendering)
            {
                _rendering = true;
                try { base.Select(Doc.SelStart, Doc.SelLength); ScrollToCaret(); } finally { _rendering = false; }
            }
            _statusDirty = true;
        }

        void Render()
        {
            _rendering = true;
            try
            {
                try { base.Rtf = DocIO.WriteRtf(Doc, this, true); }
                catch (Exception) { base.Text = ""; } // shown as plain text below
                if (base.Text.Length != Doc.Length) base.Text = Doc.T.ToString().Replace(Doc.ImageChar, '\u25a1').Replace(Doc.PageNumberChar, '#');
                _viewText = base.Text;
                base.Select(Math.Min(Doc.SelStart, _viewText.Length), Doc.SelLength);
                ScrollToCaret();
                _dirty = false;
            }
            finally { _rendering = false; }
            _statusDirty = true;
        }

        void EnsureView() { if (_dirty && IsHandleCreated) Render(); }

        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); if (Doc == null) return; _dirty = true; Render(); }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            if (Doc == null || _rendering || _dirty) return;
            // what the user typed: the part that differs from the text last shown
            string now = base.Text, old = _viewText;
            int p = 0, max = Math.Min(now.Length, old.Length);
            while (p < max && now[p] == old[p]) p++;
            int s = 0;
            while (s < max - p && now[now.Length - 1 - s] == old[old.Length - 1 - s]) s++;
            var edit = new Edit { Pos = p, Old = Doc.T.ToString(p, old.Length - p - s), OldFmt = Doc.C.GetRange(p, old.Length - p - s) };
            Doc.FromView = true;
            try { Doc.Splice(p, old.Length - p - s, now.Substring(p, now.Length - p - s)); }
            finally { Doc.FromView = false; }
            edit.New = Doc.T.ToString(p, now.Length - p - s); edit.NewFmt = Doc.C.GetRange(p, edit.New.Length);
            _undo.Push(edit); _redo.Clear(); _editVer = Doc.Version;
            _viewText = now;
            if (Doc.Length != now.Length) _dirty = true;
        }

        protected override void OnSelectionChanged(EventArgs e)
        {
            base.OnSelectionChanged(e);
            if (Doc == null || _rendering || _dirty) return;
            Doc.SelStart = Math.Min(SelectionStart, Doc.Length - 1);
            Doc.SelLength = Math.Max(0, Math.Min(SelectionLength, Doc.Length - 1 - Doc.SelStart));
            Doc.Caret = null;
            _statusDirty = true;
        }

        protected override void OnKeyDown(KeyEventArgs e) { EnsureView(); base.OnKeyDown(e); }
        protected override void OnMouseDown(MouseEventArgs e) { EnsureView(); base.OnMouseDown(e); }
        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            var link = DocumentLinks.At(Doc.SelStart);
            if (link != null) DocumentLinkClicked?.Invoke(this, new DocumentLinkEventArgs(link));
        }

        // ---------- document ----------

        string _text; int _textVer = -1;
        public new string Text
        {
            get
            {
                if (_text == null || _textVer != Doc.Version || _text.Length != Doc.Length) { _text = Doc.T.ToString(); _textVer = Doc.Version; }
                return _text;
            }
            set
            {
                Doc.Clear(); TextFields.Clear(); DocumentLinks.Clear();
                if (!string.IsNullOrEmpty(value)) Doc.Splice(0, 0, value);
                Doc.SelStart = 0;
            }
        }

        protected override void OnFontChanged(EventArgs e)
        {
            base.OnFontChanged(e);
            if (Doc == null) return;
            Doc.Default = new CharFmt { FontName = string.IsNullOrEmpty(Font.OriginalFontName) ? Font.Name : Font.OriginalFontName, Size = (int)Math.Round(Font.SizeInPoints * 20) };
            if (Doc.Length == 1) { Doc.C[0] = Doc.Default; Doc.Caret = null; }
        }

        public Selection Selection
        {
            get => new Selection(Doc, this);
            set { if (value != null && value.D == null) new Selection(Doc, this).Take(value); else if (value != null) Select(value.Start, value.Length); }
        }

        public ParagraphFormat ParagraphFormat => Selection.ParagraphFormat;

        public new void Select(int start, int length)
        {
            Doc.SelStart = Math.Max(0, Math.Min(start, Doc.Length - 1));
            Doc.SelLength = Math.Max(0, Math.Min(length, Doc.Length - 1 - Doc.SelStart));
            Doc.Caret = null;
            SelectionMoved();
        }

        public new void SelectAll() => Select(0, Doc.Length - 1);

        public new void Clear() => Text = "";

        public InputPosition InputPosition
        {
            get
            {
                int pos = Doc.SelStart, line = 1, col = 0;
                for (int i = 0; i < pos; i++) if (Doc.T[i] == '\n') { line++; col = 0; } else col++;
                int page = 1;
                var lay = new PageLayout(Doc, this, PageLayout.Approx).Run();
                for (int n = 0; n < lay.Pages.Count; n++) if (pos >= lay.Pages[n].Start) page = n + 1;
                return new InputPosition(pos) { Page = page, Line = line, Column = col };
            }
            set => Select(value.TextPosition, 0);
        }

        public TableCollection Tables => new TableCollection(Doc, this);
        public ImageCollection Images => new ImageCollection(Doc, this);
        public TextFieldCollection TextFields { get; }
        public DocumentLinkCollection DocumentLinks { get; }
        public HeaderFooterCollection HeadersAndFooters { get; }
        public SectionCollection Sections => new SectionCollection(this);
        public PageNumberFieldCollection PageNumberFields => new PageNumberFieldCollection(Doc);
        public TextCharCollection TextChars => new TextCharCollection(this);
        public new LineCollection Lines => new LineCollection(this);

        /// <summary>Number of pages the document takes.</summary>
        public int Pages => new PageLayout(Doc, this, PageLayout.Approx).Run().Pages.Count;

        public PageCollection GetPages()
        {
            var lay = new PageLayout(Doc, this, PageLayout.Approx).Run();
            var list = new System.Collections.Generic.List<Page>();
            for (int n = 0; n < lay.Pages.Count; n++)
            {
                int h = (int)(PageSize.Height * 14.4);
                list.Add(new Page(n + 1, lay.Pages[n].Start + 1, Math.Max(0, Math.Min(lay.Pages[n].End, Doc.Length - 1) - lay.Pages[n].Start),
                    new Rectangle(0, n * h, (int)(PageSize.Width * 14.4), h)));
            }
            return new PageCollection(list);
        }

        internal Rectangle CharBounds(int index)
        {
            int h = (int)(Doc.C[Math.Max(0, Math.Min(index, Doc.Length - 1))].Size * 1.2);
            if (!_dirty && IsHandleCreated)
            {
                var p = GetPositionFromCharIndex(Math.Max(0, Math.Min(index, base.TextLength)));
                return new Rectangle(p.X * 15, p.Y * 15 + ScrollLocation.Y, 15 * 8, h);
            }
            int lines = 0; // while the view is not up to date: one line per paragraph
            for (int i = 0; i < Math.Min(index, Doc.Length); i++) if (Doc.T[i] == '\n') lines++;
            return new Rectangle(0, lines * h, 15 * 8, h);
        }

        // ---------- page and view settings ----------

        PageMargins _margins = new PageMargins();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public PageMargins PageMargins { get => _margins; set { _margins = value ?? new PageMargins(); } }
        /// <summary>Page size in hundredths of an inch (A4).</summary>
        public SizeF PageSize { get; set; } = new SizeF(827, 1169);
        public ViewMode ViewMode { get; set; } = ViewMode.PageView;
        public HeaderFooterActivationStyle HeaderFooterActivationStyle { get; set; }
        public RulerBar RulerBar { get; set; }
        public RulerBar VerticalRulerBar { get; set; }
        StatusBar _status;
        public StatusBar StatusBar { get => _status; set { _status = value; _statusDirty = true; } }
        public ButtonBar ButtonBar { get; set; }
        bool _grid = true;
        public bool GridLines { get => _grid; set { _grid = value; } }
        public Point ScrollLocation { get; set; }

        EditMode _edit;
        public EditMode EditMode { get => _edit; set { _edit = value; ReadOnly = value != EditMode.Edit; } }

        /// <summary>Zoom in percent.</summary>
        public new int ZoomFactor
        {
            get => _zoom;
            set
            {
                _zoom = Math.Max(10, Math.Min(400, value));
                try { base.ZoomFactor = _zoom / 100f; } catch (Exception) { }
            }
        }

        // ---------- editing commands ----------

        // what the user typed in the view, undone on the document (the base control's own undo loses a character here)
        sealed class Edit { public int Pos; public string Old, New; public System.Collections.Generic.List<CharFmt> OldFmt, NewFmt; }
        readonly System.Collections.Generic.Stack<Edit> _undo = new System.Collections.Generic.Stack<Edit>(), _redo = new System.Collections.Generic.Stack<Edit>();
        int _editVer;

        public new void Undo() => Swap(_undo, _redo);
        public new void Redo() => Swap(_redo, _undo);

        void Swap(System.Collections.Generic.Stack<Edit> from, System.Collections.Generic.Stack<Edit> to)
        {
            if (Doc.Version != _editVer) { _undo.Clear(); _redo.Clear(); } // the document changed since: the edits no longer fit
            if (from.Count == 0) return;
            var e = from.Pop();
            Doc.Splice(e.Pos, e.New.Length, e.Old);
            for (int i = 0; i < e.Old.Length; i++) Doc.C[e.Pos + i] = e.OldFmt[i];
            to.Push(new Edit { Pos = e.Pos, Old = e.New, OldFmt = e.NewFmt, New = e.Old, NewFmt = e.OldFmt });
            _editVer = Doc.Version;
            Select(e.Pos + e.Old.Length, 0);
        }

        protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
        {
            if (keyData == (Keys.Control | Keys.Z)) { Undo(); return true; }
            if (keyData == (Keys.Control | Keys.Y)) { Redo(); return true; }
            return base.ProcessCmdKey(ref msg, keyData);
        }
        public new void Cut() { EnsureView(); base.Cut(); }
        public new void Copy() { EnsureView(); base.Copy(); }
        public new void Paste() { EnsureView(); base.Paste(); }

        /// <summary>Finds text from the given position, selects it and gives its position, or -1.</summary>
        public int Find(string text, int start, FindOptions options)
        {
            if (string.IsNullOrEmpty(text)) return -1;
            var all = Doc.T.ToString();
            var cmp = (options & FindOptions.MatchCase) != 0 ? StringComparison.Ordinal : StringComparison.OrdinalIgnoreCase;
            start = Math.Max(0, Math.Min(start, all.Length));
            int at = (options & FindOptions.Reverse) != 0 ? all.LastIndexOf(text, Math.Max(0, Math.Min(start, all.Length - 1)), cmp) : all.IndexOf(text, start, cmp);
            while (at >= 0 && (options & FindOptions.MatchWholeWord) != 0
                && ((at > 0 && char.IsLetterOrDigit(all[at - 1])) || (at + text.Length < all.Length && char.IsLetterOrDigit(all[at + text.Length]))))
                at = all.IndexOf(text, at + 1, cmp);
            if (at >= 0) Select(at, text.Length);
            else if ((options & FindOptions.NoMessageBox) == 0) MessageBox.Show(this, "\"" + text + "\" not found.", "Find");
            return at;
        }

        public void Find() => FindReplaceDialog(false);
        public void Replace() => FindReplaceDialog(true);

        void FindReplaceDialog(bool replace)
        {
            using (var f = new Form { Text = replace ? "Replace" : "Find", FormBorderStyle = FormBorderStyle.FixedDialog, Width = 420, Height = replace ? 170 : 130, StartPosition = FormStartPosition.CenterParent, MinimizeBox = false, MaximizeBox = false })
            {
                var what = new TextBox { Left = 10, Top = 10, Width = 280, Text = Selection.Text };
                var with = new TextBox { Left = 10, Top = 40, Width = 280, Visible = replace };
                var next = new Button { Left = 300, Top = 8, Width = 95, Text = "Find next" };
                var all = new Button { Left = 300, Top = 38, Width = 95, Text = "Replace all", Visible = replace };
                var close = new Button { Left = 300, Top = replace ? 68 : 38, Width = 95, Text = "Close", DialogResult = DialogResult.Cancel };
                next.Click += (s, e) =>
                {
                    if (Find(what.Text, Doc.SelStart + Doc.SelLength, FindOptions.NoMessageBox) < 0 && Find(what.Text, 0, FindOptions.None) < 0) { }
                };
                all.Click += (s, e) =>
                {
                    int at = 0, n = 0;
                    while ((at = Find(what.Text, at, FindOptions.NoMessageBox)) >= 0) { Selection.Text = with.Text; at += with.Text.Length; n++; }
                    MessageBox.Show(f, n + " replaced.", f.Text);
                };
                f.Controls.AddRange(new Control[] { what, with, next, all, close });
                f.CancelButton = close;
                f.ShowDialog(FindForm());
            }
        }

        /// <summary>Font dialog for the selection.</summary>
        public void FontDialog()
        {
            var s = Selection;
            using (var dlg = new System.Windows.Forms.FontDialog { ShowColor = true })
            {
                try { dlg.Font = Doc.FmtAt(Doc.SelStart).ToFont(); dlg.Color = s.ForeColor; } catch (ArgumentException) { }
                if (dlg.ShowDialog(FindForm()) != DialogResult.OK) return;
                s.FontName = dlg.Font.Name; s.FontSize = (int)Math.Round(dlg.Font.SizeInPoints * 20);
                s.Bold = dlg.Font.Bold; s.Italic = dlg.Font.Italic;
                s.Underline = dlg.Font.Underline ? FontUnderlineStyle.Single : FontUnderlineStyle.None;
                s.ForeColor = dlg.Color;
            }
        }

        public void ParagraphFormatDialog() => PropertiesDialog("Paragraph", Selection.ParagraphFormat);

        public void TableFormatDialog()
        {
            var t = Tables.GetItem();
            if (t != null) PropertiesDialog("Table", t.Cells.GetItem().CellFormat);
        }

        void PropertiesDialog(string title, object target)
        {
            using (var f = new Form { Text = title, Width = 380, Height = 360, StartPosition = FormStartPosition.CenterParent })
            {
                f.Controls.Add(new PropertyGrid { Dock = DockStyle.Fill, SelectedObject = target, ToolbarVisible = false });
                f.ShowDialog(FindForm());
            }
            DocChanged();
        }

        // ---------- files ----------

        public void Load(string path, StreamType streamType)
        {
            var heads = new System.Collections.Generic.Dictionary<HeaderFooterType, Doc>();
            var src = DocIO.Read(path, streamType, heads);
            Text = "";
            DocIO.Insert(Doc, 0, 0, src);
            Doc.P[Doc.Length - 1] = src.P[src.Length - 1];
            foreach (var kv in heads)
            {
                HeadersAndFooters.Add(kv.Key);
                var hd = HeadersAndFooters.GetItem(kv.Key).D;
                hd.Clear();
                DocIO.Insert(hd, 0, 0, kv.Value);
            }
            _file = path;
            Select(0, 0);
        }

        /// <summary>Adds a file at the end of the document.</summary>
        public void Append(string path, StreamType streamType, AppendSettings settings)
        {
            var src = DocIO.Read(path, streamType);
            int pos = Doc.Length - 1;
            if ((settings & AppendSettings.StartWithNewSection) != 0 && pos > 0) pos += Doc.Splice(pos, 0, "\f");
            else if (pos > 0 && Doc.T[pos - 1] != '\n') pos += Doc.Splice(pos, 0, "\n");
            int n = DocIO.Insert(Doc, pos, 0, src);
            Select(pos + n, 0);
        }

        public void Save(string path, StreamType streamType, SaveSettings settings)
        {
            switch (streamType)
            {
                case StreamType.AdobePDF: PageLayout.SavePdf(Doc, this, path); break;
                case StreamType.PlainText: File.WriteAllText(path, DocIO.PlainText(Doc), Encoding.UTF8); break;
                case StreamType.HTMLFormat: File.WriteAllText(path, DocIO.Html(Doc), Encoding.UTF8); break;
                default: File.WriteAllText(path, DocIO.WriteRtf(Doc, this, false), Encoding.GetEncoding(1252)); break;
            }
            _file = path;
        }

        public void Save(string path, StreamType streamType) => Save(path, streamType, new SaveSettings());

        /// <summary>Asks for a file name and saves there.</summary>
        public void Save()
        {
            using (var dlg = new SaveFileDialog { Filter = "Rich Text Format (*.rtf)|*.rtf|Adobe PDF (*.pdf)|*.pdf|Text (*.txt)|*.txt", FileName = Path.GetFileName(_file) })
            {
                if (dlg.ShowDialog(FindForm()) != DialogResult.OK) return;
                var ext = Path.GetExtension(dlg.FileName).ToUpperInvariant();
                Save(dlg.FileName, ext == ".PDF" ? StreamType.AdobePDF : ext == ".TXT" ? StreamType.PlainText : StreamType.RichTextFormat, new SaveSettings());
            }
        }

        // ---------- printing ----------

        public void Print(string docName)
        {
            using (var pd = PageLayout.PrintDocument(Doc, this, docName))
            using (var dlg = new PrintDialog { Document = pd, UseEXDialog = true })
                if (dlg.ShowDialog(FindForm()) == DialogResult.OK) pd.Print();
        }

        public void PrintPreview(string docName)
        {
            if (System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count == 0)
            {
                // no printer to lay the preview out for: the pages are shown as drawn for the PDF
                var lay = PageLayout.ForPrint(Doc, this);
                using (var f = new Form { Text = docName, Width = 900, Height = 700, StartPosition = FormStartPosition.CenterParent })
                {
                    var flow = new FlowLayoutPanel { Dock = DockStyle.Fill, AutoScroll = true, BackColor = SystemColors.AppWorkspace };
                    for (int n = 0; n < lay.Pages.Count; n++)
                    {
                        var bmp = new Bitmap((int)(lay.PageW * 96 / 72), (int)(lay.PageH * 96 / 72));
                        using (var g = Graphics.FromImage(bmp)) { g.Clear(Color.White); lay.Paint(g, n, bmp.Width / lay.PageW); }
                        flow.Controls.Add(new PictureBox { Image = bmp, SizeMode = PictureBoxSizeMode.AutoSize, Margin = new Padding(10) });
                    }
                    f.Controls.Add(flow);
                    f.ShowDialog(FindForm());
                }
                return;
            }
            using (var pd = PageLayout.PrintDocument(Doc, this, docName))
            using (var dlg = new PrintPreviewDialog { Document = pd, Width = 900, Height = 700 })
                dlg.ShowDialog(FindForm());
        }
    }
}
