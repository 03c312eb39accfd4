// A small stand-in for the TX Text Control library, written for this project: the page layout
// of a document (paragraphs wrapped in the page width, tab stops, tables, images, page breaks,
// headers and footers with their page numbers), used to count pages, to print through a
// standard PrintDocument and to write PDF files with PDFsharp.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using PdfSharp.Drawing;
using PdfSharp.Fonts;
using PdfSharp.Pdf;

namespace TXTextControl
{
    /// <summary>
    /// PageLayout turns a Doc into pages of positioned items (text runs, fills, lines and pictures)
    /// measured in points. Run walks the document paragraph by paragraph, hands each table to Table
    /// and starts a new page at every '\f'. Afterwards it lays any header and footer onto each page
    /// through nested layouts of their own documents. Text widths come from the measure function
    /// passed in, so printing and PDF output share one layout and differ only in how they measure.
    /// Paint and SavePdf then draw the items, and PdfFonts, installed once, maps font names to
    /// TrueType files on disk for PDFsharp.
    /// </summary>
    internal sealed class PageLayout
    {
        internal enum Kind { Text, Fill, Line, Picture }
        internal sealed class Item
        {
            public Kind Kind; public RectangleF R; public string Text; public CharFmt F; public Color Color; public System.Drawing.Image Img;
        }
        internal sealed class PageOut { public readonly List<Item> Items = new List<Item>(); public int Start, End; }

        readonly Doc _d; readonly TextControl _host; readonly Func<string, CharFmt, float> _measure;
        public readonly List<PageOut> Pages = new List<PageOut>();
        public float PageW, PageH, Ml, Mr, Mt, Mb;
        float _y; PageOut _page;

        public PageLayout(Doc d, TextControl host, Func<string, CharFmt, float> measure)
        {
            _d = d; _host = host; _measure = measure;
            var ps = host?.PageSize ?? new SizeF(827, 1169); var m = host?.PageMargins ?? new PageMargins();
            PageW = ps.Width * 0.72f; PageH = ps.Height * 0.72f;
            Ml = (float)m.Left * 0.72f; Mr = (float)m.Right * 0.72f; Mt = (float)m.Top * 0.72f; Mb = (float)m.Bottom * 0.72f;
        }

        /// <summary>Quick width in points (for counting pages).</summary>
        public static float Approx(string s, CharFmt f) => s.Length * f.Size / 20f * (f.Bold ? 0.55f : 0.5f);

        static Graphics _mg;
        public static float MeasureTwips(string s, CharFmt f)
        {
            if (_mg == null) _mg = Graphics.FromImage(new Bitmap(1, 1));
            using (var font = f.ToFont(1f, GraphicsUnit.World)) return _mg.MeasureString(s, font).Width * 20f;
        }

        float Width => PageW - Ml - Mr;
        float Bottom => PageH - Mb;

        void NewPage(int at)
        {
            if (_page != null) _page.End = at;
            _page = new PageOut { Start = at };
            Pages.Add(_page);
            _y = Mt;
        }

        public PageLayout Run()
        {
            NewPage(0);
            int i = 0;
            while (i < _d.Length)
            {
                var t = _d.TableAt(i);
                if (t != null && i == t.Start) { Table(t); i = t.Start + t.Length; continue; }
                int e = _d.ParaEnd(i);
                int s = i;
                for (int k = i; k < e; k++)
                    if (_d.T[k] == '\f') { Paragraph(_d, s, k, Ml, Width, true); NewPage(k + 1); s = k + 1; }
                if (s < e || s == i) Paragraph(_d, s, e, Ml, Width, true);
                i = e + 1;
            }
            _page.End = _d.Length;
            for (int n = 0; n < Pages.Count; n++) HeadersFooters(Pages[n], n + 1);
            return this;
        }

        void HeadersFooters(PageOut pg, int number)
        {
            if (_host == null) return;
            var hf = _host.HeadersAndFooters;
            var head = (number == 1 ? hf.GetItem(HeaderFooterType.FirstPageHeader) : null) ?? hf.GetItem(HeaderFooterType.Header);
            var foot = (number == 1 ? hf.GetItem(HeaderFooterType.FirstPageFooter) : null) ?? hf.GetItem(HeaderFooterType.Footer);
            var keep = _page; var ky = _y;
            _page = pg;
            if (head != null) { _y = Math.Max(10, Mt * 0.35f); Block(head.D, number); }
            if (foot != null)
            {
                var probe = new PageLayout(foot.D, null, _measure) { PageW = PageW, PageH = 1e6f, Ml = Ml, Mr = Mr, Mt = 0, Mb = 0 }.Run();
                float h = 0; foreach (var it in probe.Pages[0].Items) h = Math.Max(h, it.R.Bottom);
                _y = PageH - Mb + Math.Max(4, (Mb - h) * 0.4f); Block(foot.D, number);
            }
            _page = keep; _y = ky;
        }

        void Block(Doc d, int pageNumber)
        {
            var sub = new PageLayout(d, null, _measure) { PageW = PageW, PageH = 1e6f, Ml = Ml, Mr = Mr, Mt = _y, Mb = 0 }.Run();
            foreach (var it in sub.Pages[0].Items)
            {
                if (it.Kind == Kind.Text && it.Text.IndexOf(Doc.PageNumberChar) >= 0)
                {
                    PageNumberField f = null;
                    foreach (var a in d.All<PageNumberAnchor>()) f = a.Field;
                    it.Text = it.Text.Replace(Doc.PageNumberChar.ToString(), (f ?? new PageNumberField()).Format(pageNumber));
                }
                _page.Items.Add(it);
            }
        }

        sealed class Tok { public string S; public CharFmt F; public char K; public float W; public System.Drawing.Image Img; public float H; }

        List<Tok> Tokens(Doc d, int s, int e)
        {
            var list = new List<Tok>();
            int i = s;
            while (i < e)
            {
                char c = d.T[i];
                var f = d.C[i];
                if (c == '\t' || c == ' ' || c == Doc.ImageChar || c == '\f')
                {
                    var t = new Tok { S = c == '\t' ? "" : " ", F = f, K = c == '\f' ? ' ' : c };
                    if (c == Doc.ImageChar)
                    {
                        foreach (var a in d.All<ImageAnchor>()) if (a.Start == i) { t.Img = a.Image.Picture; var sz = a.Image.SizeTwips; t.W = sz.Width / 20; t.H = sz.Height / 20; }
                        if (t.Img == null) { i++; continue; }
                        if (t.W > Width) { t.H *= Width / t.W; t.W = Width; }
                    }
                    list.Add(t); i++; continue;
                }
                int j = i;
                while (j < e && d.C[j] == f && d.T[j] != '\t' && d.T[j] != ' ' && d.T[j] != Doc.ImageChar && d.T[j] != '\f') j++;
                list.Add(new Tok { S = d.T.ToString(i, j - i), F = f, K = 'w' });
                i = j;
            }
            foreach (var t in list) if (t.K == 'w' || t.K == ' ') t.W = _measure(t.S, t.F);
            return list;
        }

        /// <summary>Lays out the paragraph [s, e) in the column x..x+w, moving to a new page
        /// when the body reaches the bottom margin.</summary>
        float Paragraph(Doc d, int s, int e, float x, float w, bool body, TableCellFormat cell = null)
        {
            var pf = d.P[Math.Min(e, d.Length - 1)];
            if (cell != null) { pf = pf.Clone(); pf.Align = cell.Align ?? pf.Align; pf.List = cell.List ?? pf.List; pf.TabPos = new int[14]; }
            HorizontalAlignment? align = null;
            var al = align ?? pf.Align;
            float li = pf.LeftIndent / 20f, ri = pf.RightIndent / 20f, y0 = _y;
            _y += pf.Top / 20f;
            if ((pf.Frame & Frame.TopLine) != 0) _page.Items.Add(new Item { Kind = Kind.Line, R = new RectangleF(x, _y, w, 0), Color = Color.Black });
            var toks = Tokens(d, s, e);
            float size = d.C[Math.Min(e, d.Length - 1)].Size / 20f;
            if (pf.List == ListType.Bulleted) { li = Math.Max(li, 18); _page.Items.Add(new Item { Kind = Kind.Text, R = new RectangleF(x + li - 12, _y, 12, size * 1.2f), Text = "\u2022", F = d.C[s < e ? s : e] }); }
            float avail = w - li - ri;
            int k = 0;
            do
            {
                var line = new List<KeyValuePair<float, Tok>>();
                float lx = 0, lh = 0;
                while (k < toks.Count)
                {
                    var t = toks[k];
                    if (t.K == '\t')
                    {
                        float stop = -1; TabType tt = TabType.Left;
                        for (int n = 0; n < pf.TabPos.Length; n++)
                            if (pf.TabPos[n] > 0 && pf.TabPos[n] / 20f - li > lx + 0.1f && (stop < 0 || pf.TabPos[n] / 20f - li < stop)) { stop = pf.TabPos[n] / 20f - li; tt = pf.TabTypes[n]; }
                        if (stop < 0) stop = ((int)(lx / 36f) + 1) * 36f;
                        if (tt == TabType.Right || tt == TabType.Center)
                        {
                            float gw = 0; for (int m = k + 1; m < toks.Count && toks[m].K != '\t'; m++) gw += toks[m].W;
                            stop = Math.Max(lx, tt == TabType.Right ? stop - gw : stop - gw / 2);
                        }
                        if (stop > avail && line.Count > 0) break;
                        lx = Math.Min(stop, avail); k++; continue;
                    }
                    if (lx + t.W > avail + 0.5f && line.Count > 0 && t.K != ' ') break;
                    if (t.K == ' ' && line.Count == 0 && k > 0) { k++; continue; }
                    line.Add(new KeyValuePair<float, Tok>(lx, t));
                    lx += t.W; k++;
                    lh = Math.Max(lh, t.Img != null ? t.H : t.F.Size / 20f * 1.2f);
                }
                if (lh == 0) lh = size * 1.2f;
                if (body && _y + lh > Bottom && _y > Mt + 1) NewPage(s);
                float used = 0; foreach (var p in line) if (p.Value.K != ' ') used = Math.Max(used, p.Key + p.Value.W);
                float off = al == HorizontalAlignment.Right ? avail - used : al == HorizontalAlignment.Center ? (avail - used) / 2 : 0;
                foreach (var p in line)
                {
                    var t = p.Value;
                    if (t.K == ' ') continue;
                    var r = new RectangleF(x + li + Math.Max(0, off) + p.Key, _y + (t.Img != null ? 0 : lh - t.F.Size / 20f * 1.2f), t.W, t.Img != null ? t.H : t.F.Size / 20f * 1.2f);
                    if (t.Img != null) { _page.Items.Add(new Item { Kind = Kind.Picture, R = r, Img = t.Img }); continue; }
                    if (!t.F.Back.IsEmpty && t.F.Back.A > 0) _page.Items.Add(new Item { Kind = Kind.Fill, R = r, Color = t.F.Back });
                    _page.Items.Add(new Item { Kind = Kind.Text, R = r, Text = t.S, F = t.F });
                }
                _y += lh;
            } while (k < toks.Count);
            if ((pf.Frame & Frame.BottomLine) != 0) _page.Items.Add(new Item { Kind = Kind.Line, R = new RectangleF(x, _y, w, 0), Color = Color.Black });
            _y += pf.Bottom / 20f;
            return _y - y0;
        }

        void Table(Table t)
        {
            var rows = t.RowRanges();
            bool grid = _host?.GridLines ?? false;
            for (int r = 1; r <= rows.Count; r++)
            {
                int cols = t.ColumnCount(r);
                // row height: lay the cells out on a scratch page first
                float h = 0, x = Ml;
                var keep = _page; float ky = _y;
                var scratch = new List<PageOut>();
                for (int c = 1; c <= cols; c++)
                {
                    var cf = t.CellFmt(r, c);
                    float cw = t.CellWidth(r, c) / 20f, pad = Math.Max(2f, cf.LeftTextDistance / 20f), padR = Math.Max(2f, cf.RightTextDistance / 20f);
                    var cr = t.CellRange(r, c);
                    _page = new PageOut(); _y = ky + 1;
                    h = Math.Max(h, Paragraph(_d, cr[0], cr[0] + cr[1], x + pad, cw - pad - padR, false, cf) + 2);
                    scratch.Add(_page);
                    x += cw;
                }
                _page = keep; _y = ky;
                if (_y + h > Bottom && _y > Mt + 1) { NewPage(rows[r - 1][0]); }
                float dy = _y - ky;
                x = Ml;
                for (int c = 1; c <= cols; c++)
                {
                    var cf = t.CellFmt(r, c); float cw = t.CellWidth(r, c) / 20f;
                    var box = new RectangleF(x, _y, cw, h);
                    if (!cf.BackColor.IsEmpty && cf.BackColor.A > 0) _page.Items.Add(new Item { Kind = Kind.Fill, R = box, Color = cf.BackColor });
                    foreach (var it in scratch[c - 1].Items) { it.R.Offset(0, dy); _page.Items.Add(it); }
                    if (cf.TopBorderWidth > 0) _page.Items.Add(new Item { Kind = Kind.Line, R = new RectangleF(x, _y, cw, 0), Color = Color.Black });
                    if (cf.BottomBorderWidth > 0) _page.Items.Add(new Item { Kind = Kind.Line, R = new RectangleF(x, _y + h, cw, 0), Color = Color.Black });
                    if (cf.LeftBorderWidth > 0) _page.Items.Add(new Item { Kind = Kind.Line, R = new RectangleF(x, _y, 0, h), Color = Color.Black });
                    if (cf.RightBorderWidth > 0) _page.Items.Add(new Item { Kind = Kind.Line, R = new RectangleF(x + cw, _y, 0, h), Color = Color.Black });
                    if (grid && cf.TopBorderWidth + cf.BottomBorderWidth + cf.LeftBorderWidth + cf.RightBorderWidth == 0)
                        _page.Items.Add(new Item { Kind = Kind.Line, R = new RectangleF(x, _y + h, cw, 0), Color = Color.LightGray });
                    x += cw;
                }
                _y += h;
            }
        }

        // ---------- output ----------

        /// <summary>Draws a page; the graphics' units are scaled to points first.</summary>
        public void Paint(Graphics g, int page, float unitsPerPoint)
        {
            g.ScaleTransform(unitsPerPoint, unitsPerPoint);
            foreach (var it in Pages[page].Items)
                switch (it.Kind)
                {
                    case Kind.Fill: using (var b = new SolidBrush(it.Color)) g.FillRectangle(b, it.R); break;
                    case Kind.Line: using (var p = new Pen(it.Color, 0.5f)) g.DrawLine(p, it.R.Left, it.R.Top, it.R.Right, it.R.Bottom); break;
                    case Kind.Picture: g.DrawImage(it.Img, it.R); break;
                    case Kind.Text:
                        using (var f = it.F.ToFont(1f, GraphicsUnit.World)) using (var b = new SolidBrush(it.F.Fore.IsEmpty ? Color.Black : it.F.Fore))
                            g.DrawString(it.Text, f, b, it.R.Left, it.R.Top, StringFormat.GenericTypographic);
                        break;
                }
        }

        public static PageLayout ForPrint(Doc d, TextControl host)
        {
            var g = Graphics.FromImage(new Bitmap(1, 1)); // world units taken as points, as Paint draws them
            return new PageLayout(d, host, (s, f) => { using (var font = f.ToFont(1f, GraphicsUnit.World)) return g.MeasureString(s, font, PointF.Empty, StringFormat.GenericTypographic).Width; }).Run();
        }

        public static PrintDocument PrintDocument(Doc d, TextControl host, string name)
        {
            var pd = new PrintDocument { DocumentName = string.IsNullOrEmpty(name) ? "Document" : name };
            PageLayout lay = null; int page = 0;
            pd.BeginPrint += (s, e) => { lay = ForPrint(d, host); page = 0; };
            pd.PrintPage += (s, e) =>
            {
                e.Graphics.PageUnit = GraphicsUnit.Display;
                e.Graphics.TranslateTransform(-e.PageSettings.HardMarginX, -e.PageSettings.HardMarginY);
                lay.Paint(e.Graphics, page++, 100f / 72f);
                e.HasMorePages = page < lay.Pages.Count;
            };
            return pd;
        }

        public static void SavePdf(Doc d, TextControl host, string path)
        {
            PdfFonts.Install();
            var pdf = new PdfDocument();
            // no Flate streams: their deflate output is cut short under Mono
            pdf.Options.NoCompression = true;
            pdf.Options.CompressContentStreams = false;
            var mg = XGraphics.CreateMeasureContext(new XSize(2000, 2000), XGraphicsUnit.Point, XPageDirection.Downwards);
            var fonts = new Dictionary<string, XFont>();
            XFont Font(CharFmt f)
            {
                var key = f.FontName + "|" + f.Size + "|" + f.Bold + "|" + f.Italic;
                if (!fonts.TryGetValue(key, out var x))
                    fonts[key] = x = new XFont(f.FontName, f.Size / 20.0, (f.Bold ? XFontStyleEx.Bold : 0) | (f.Italic ? XFontStyleEx.Italic : 0));
                return x;
            }
            var lay = new PageLayout(d, host, (s, f) => (float)mg.MeasureString(s, Font(f)).Width).Run();
            foreach (var pg in lay.Pages)
            {
                var page = pdf.AddPage();
                page.Width = XUnit.FromPoint(lay.PageW); page.Height = XUnit.FromPoint(lay.PageH);
                using (var g = XGraphics.FromPdfPage(page))
                    foreach (var it in pg.Items)
                        switch (it.Kind)
                        {
                            case Kind.Fill: g.DrawRectangle(new XSolidBrush(XColor.FromArgb(it.Color.ToArgb())), it.R.X, it.R.Y, it.R.Width, it.R.Height); break;
                            case Kind.Line: g.DrawLine(new XPen(XColor.FromArgb(it.Color.ToArgb()), 0.5), it.R.Left, it.R.Top, it.R.Right, it.R.Bottom); break;
                            case Kind.Picture:
                                var ms = new MemoryStream();
                                using (var flat = new Bitmap(it.Img.Width, it.Img.Height))
                                {
                                    using (var fg = Graphics.FromImage(flat)) { fg.Clear(Color.White); fg.DrawImage(it.Img, 0, 0, it.Img.Width, it.Img.Height); }
                                    flat.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg);
                                }
                                ms.Position = 0;
                                g.DrawImage(XImage.FromStream(ms), it.R.X, it.R.Y, it.R.Width, it.R.Height); break;
                            case Kind.Text:
                                var f = Font(it.F);
                                var c = it.F.Fore.IsEmpty ? Color.Black : it.F.Fore;
                                g.DrawString(it.Text, f, new XSolidBrush(XColor.FromArgb(c.ToArgb())), new XRect(it.R.X, it.R.Y, Math.Max(1, it.R.Width) + 2, it.R.Height), XStringFormats.TopLeft);
                                if (it.F.Underline != FontUnderlineStyle.None) g.DrawLine(new XPen(XColor.FromArgb(c.ToArgb()), 0.5), it.R.Left, it.R.Bottom - 1, it.R.Right, it.R.Bottom - 1);
                                break;
                        }
            }
            pdf.Save(path);
        }
    }

    /// <summary>Finds TrueType files for the PDF writer: the system fonts folder, matched by
    /// family name, else a serif, sans or monospaced face of the installed fonts.</summary>
    internal sealed class PdfFonts : IFontResolver
    {
        static bool _done;
        readonly List<string> _files = new List<string>();

        public static void Install()
        {
            if (_done) return;
            _done = true;
            try { if (GlobalFontSettings.FontResolver == null) GlobalFontSettings.FontResolver = new PdfFonts(); }
            catch (InvalidOperationException) { }
        }

        PdfFonts()
        {
            var dirs = new List<string> { Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "/usr/share/fonts", "/usr/local/share/fonts",
                Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".fonts") };
            foreach (var dir in dirs)
                if (!string.IsNullOrEmpty(dir) && Directory.Exists(dir))
                    foreach (var f in Directory.GetFiles(dir, "*.*", SearchOption.AllDirectories))
                        if (f.EndsWith(".ttf", StringComparison.OrdinalIgnoreCase)) _files.Add(f);
        }

        public FontResolverInfo ResolveTypeface(string familyName, bool bold, bool italic)
        {
            string fam = familyName.Replace(" ", "").ToLowerInvariant();
            string kind = fam.Contains("courier") || fam.Contains("mono") ? "mono"
                : fam.Contains("arial") || fam.Contains("sans") || fam.Contains("helvet") || fam.Contains("verdana") || fam.Contains("tahoma") || fam.Contains("calibri") || fam.Contains("segoe") ? "sans" : "serif";
            string[] want = kind == "mono" ? new[] { "dejavusansmono", "liberationmono" } : kind == "sans" ? new[] { "dejavusans", "liberationsans", "arial" } : new[] { "dejavuserif", "liberationserif", "times" };
            string pick = null;
            foreach (var w in new[] { fam }.Concat(want))
            {
                pick = Find(w, bold, italic);
                if (pick != null) break;
            }
            pick = pick ?? (_files.Count > 0 ? _files[0] : null);
            if (pick == null) return null;
            return new FontResolverInfo(pick);
        }

        string Find(string stem, bool bold, bool italic)
        {
            string best = null; int score = -1;
            foreach (var f in _files)
            {
                var n = Path.GetFileNameWithoutExtension(f).Replace(" ", "").ToLowerInvariant();
                var rest = n.Replace("-", "");
                if (!rest.StartsWith(stem)) continue;
                var tail = rest.Substring(stem.Length);
                if (stem.EndsWith("sans") && tail.StartsWith("mono")) continue;
                bool b = tail.Contains("bold") || tail == "bd" || tail == "bi" || tail == "z", i = tail.Contains("italic") || tail.Contains("oblique") || tail == "i" || tail == "bi" || tail == "z";
                if (tail.Contains("condensed") || tail.Contains("light") || tail.Contains("extra")) continue;
                int s = (b == bold ? 2 : 0) + (i == italic ? 2 : 0) + (tail.Length == 0 || tail == "regular" ? 1 : 0);
                if (s > score) { score = s; best = f; }
            }
            return best;
        }

        public byte[] GetFont(string faceName) => File.ReadAllBytes(faceName);
    }

    internal static class Seq
    {
        public static IEnumerable<string> Concat(this string[] a, string[] b) { foreach (var x in a) yield return x; foreach (var x in b) yield return x; }
    }
}
