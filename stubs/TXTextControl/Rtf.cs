// A small stand-in for the TX Text Control library, written for this project: reading and
// writing documents. RTF is written and read here (tables as RTF tables, images as PNG pictures,
// headers, footers and page number fields); Word files are written as RTF; plain text and the
// text of WordprocessingML files are read too.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.IO.Compression;
using System.Text;
using System.Xml;

namespace TXTextControl
{
    /// <summary>
    /// Converts between the Doc model and RTF, HTML and plain text. WriteRtf walks the headers and
    /// footers and then the body, paragraph by paragraph and table by table, adding every font and
    /// colour it meets to shared lists; only after that does it write the font and colour tables in
    /// front of the body. Read picks a reader from the file's first bytes. RtfReader parses RTF in
    /// a single pass, with a stack that restores character formatting at each closing brace. It
    /// collects text, formats and anchors in its own buffers and copies them into the Doc only in
    /// Finish.
    /// </summary>
    internal static class DocIO
    {
        static readonly Encoding Ansi = Encoding.GetEncoding(1252);

        // ---------- writing ----------

        public static string WriteRtf(Doc d, TextControl host, bool view)
        {
            var fonts = new List<string> { "Times New Roman" };
            var colors = new List<Color> { Color.Black };
            var body = new StringBuilder();
            if (!view && host != null)
            {
                var hf = host.HeadersAndFooters.Items;
                if (hf.ContainsKey(HeaderFooterType.FirstPageHeader) || hf.ContainsKey(HeaderFooterType.FirstPageFooter)) body.Append("\\titlepg");
                foreach (var kv in hf)
                {
                    string kw = kv.Key == HeaderFooterType.Header ? "header" : kv.Key == HeaderFooterType.Footer ? "footer"
                        : kv.Key == HeaderFooterType.FirstPageHeader ? "headerf" : "footerf";
                    body.Append("{\\").Append(kw).Append(' ');
                    Body(kv.Value.D, false, fonts, colors, body, host);
                    body.Append("}\n");
                }
            }
            Body(d, view, fonts, colors, body, host);
            var sb = new StringBuilder("{\\rtf1\\ansi\\ansicpg1252\\deff0\\uc1{\\fonttbl");
            for (int i = 0; i < fonts.Count; i++) sb.Append("{\\f").Append(i).Append("\\fnil ").Append(fonts[i]).Append(";}");
            sb.Append("}{\\colortbl;");
            foreach (var c in colors) sb.AppendFormat("\\red{0}\\green{1}\\blue{2};", c.R, c.G, c.B);
            sb.Append("}\n");
            if (host != null && !view)
            {
                var m = host.PageMargins; var ps = host.PageSize;
                sb.AppendFormat(CultureInfo.InvariantCulture, "\\paperw{0}\\paperh{1}\\margl{2}\\margr{3}\\margt{4}\\margb{5}\n",
                    (int)(ps.Width * 14.4), (int)(ps.Height * 14.4), (int)(m.Left * 14.4), (int)(m.Right * 14.4), (int)(m.Top * 14.4), (int)(m.Bottom * 14.4));
            }
            sb.Append(body).Append('}');
            return sb.ToString();
        }

        static int Idx<T>(List<T> l, T v) { int i = l.IndexOf(v); if (i < 0) { l.Add(v); i = l.Count - 1; } return i; }

        static void Body(Doc d, bool view, List<string> fonts, List<Color> colors, StringBuilder sb, TextControl host)
        {
            int i = 0;
            while (i < d.Length)
            {
                var t = d.TableAt(i);
                if (t != null && i == t.Start)
                {
                    if (view) ViewTable(d, t, fonts, colors, sb, host);
                    else FileTable(d, t, fonts, colors, sb);
                    i = t.Start + t.Length;
                    continue;
                }
                int e = d.ParaEnd(i);
                sb.Append("\\pard").Append(Para(d.P[e], view));
                Runs(d, i, e, view, fonts, colors, sb);
                sb.Append("\\par\n");
                i = e + 1;
            }
        }

        static string Para(ParaFmt p, bool view)
        {
            var s = new StringBuilder();
            s.Append(p.Align == HorizontalAlignment.Right ? "\\qr" : p.Align == HorizontalAlignment.Center ? "\\qc" : p.Align == HorizontalAlignment.Justify && !view ? "\\qj" : "\\ql");
            if (p.LeftIndent != 0) s.Append("\\li").Append(p.LeftIndent);
            if (p.RightIndent != 0) s.Append("\\ri").Append(p.RightIndent);
            if (p.Top != 0) s.Append("\\sb").Append(p.Top);
            if (p.Bottom != 0) s.Append("\\sa").Append(p.Bottom);
            var order = new List<int>();
            for (int k = 0; k < p.TabPos.Length; k++) if (p.TabPos[k] > 0 && !order.Exists(o => p.TabPos[o] == p.TabPos[k])) order.Add(k);
            order.Sort((a, b) => p.TabPos[a].CompareTo(p.TabPos[b]));
            foreach (int k in order)
            {
                var tt = p.TabTypes[k];
                s.Append(tt == TabType.Right ? "\\tqr" : tt == TabType.Center ? "\\tqc" : tt == TabType.Decimal ? "\\tqdec" : "").Append("\\tx").Append(p.TabPos[k]);
            }
            if (!view)
            {
                if ((p.Frame & Frame.TopLine) != 0) s.Append("\\brdrt\\brdrs\\brdrw10");
                if ((p.Frame & Frame.BottomLine) != 0) s.Append("\\brdrb\\brdrs\\brdrw10");
                if ((p.Frame & Frame.LeftLine) != 0) s.Append("\\brdrl\\brdrs\\brdrw10");
                if ((p.Frame & Frame.RightLine) != 0) s.Append("\\brdrr\\brdrs\\brdrw10");
                if (p.List == ListType.Bulleted) return s.Append("\\fi-360\\li").Append(Math.Max(360, p.LeftIndent)).Append("{\\pntext\\'b7\\tab}{\\*\\pn\\pnlvlblt{\\pntxtb\\'b7}}").ToString();
            }
            return s.Append(' ').ToString();
        }

        static void Runs(Doc d, int from, int to, bool view, List<string> fonts, List<Color> colors, StringBuilder sb)
        {
            int i = from;
            while (i < to)
            {
                var f = d.C[i];
                int j = i; while (j < to && (d.C[j] == f || d.C[j].Same(f))) j++;
                sb.Append("{\\f").Append(Idx(fonts, f.FontName)).Append("\\fs").Append(Math.Max(2, f.Size / 10));
                if (f.Bold) sb.Append("\\b");
                if (f.Italic) sb.Append("\\i");
                if (f.Underline != FontUnderlineStyle.None) sb.Append("\\ul");
                if (!f.Fore.IsEmpty && f.Fore.ToArgb() != Color.Black.ToArgb()) sb.Append("\\cf").Append(Idx(colors, Color.FromArgb(f.Fore.ToArgb())) + 1);
                if (!f.Back.IsEmpty && f.Back.A > 0 && f.Back.ToArgb() != Color.White.ToArgb())
                    sb.Append("\\highlight").Append(Idx(colors, Color.FromArgb(f.Back.ToArgb())) + 1);
                sb.Append(' ');
                for (int k = i; k < j; k++) Char(d, k, view, sb);
                sb.Append('}');
                i = j;
            }
        }

        static void Char(Doc d, int k, bool view, StringBuilder sb)
        {
            char c = d.T[k];
            switch (c)
            {
                case '\\': sb.Append("\\\\"); return;
                case '{': sb.Append("\\{"); return;
                case '}': sb.Append("\\}"); return;
                case '\t': sb.Append("\\tab "); return;
                case '\n': sb.Append("\\line "); return;
                case '\f': sb.Append(view ? " " : "\\page "); return; // a blank in the view, so its text keeps the document's length
                case Doc.ImageChar:
                    ImageAnchor ia = null;
                    foreach (var a in d.All<ImageAnchor>()) if (a.Start == k) ia = a;
                    if (view || ia?.Image?.Picture == null) { sb.Append("\\u9633?"); return; }
                    Pict(ia.Image, sb); return;
                case Doc.PageNumberChar:
                    sb.Append(view ? "#" : "{\\field{\\*\\fldinst PAGE }{\\fldrslt 1}}"); return;
            }
            if (c < 128) sb.Append(c);
            else sb.Append("\\u").Append((int)(short)c).Append('?');
        }

        static void Pict(Image img, StringBuilder sb)
        {
            byte[] png;
            using (var ms = new MemoryStream()) { img.Picture.Save(ms, System.Drawing.Imaging.ImageFormat.Png); png = ms.ToArray(); }
            var sz = img.SizeTwips;
            sb.AppendFormat("{{\\pict\\pngblip\\picw{0}\\pich{1}\\picwgoal{2}\\pichgoal{3}\n", img.Picture.Width, img.Picture.Height, (int)sz.Width, (int)sz.Height);
            for (int i = 0; i < png.Length; i++) { sb.Append(png[i].ToString("x2")); if (i % 64 == 63) sb.Append('\n'); }
            sb.Append('}');
        }

        static void FileTable(Doc d, Table t, List<string> fonts, List<Color> colors, StringBuilder sb)
        {
            var rows = t.RowRanges();
            for (int r = 1; r <= rows.Count; r++)
            {
                int cols = t.ColumnCount(r), x = 0;
                sb.Append("\\trowd\\trgaph70\\trleft0");
                for (int c = 1; c <= cols; c++)
                {
                    var f = t.CellFmt(r, c);
                    if (f.TopBorderWidth > 0) sb.Append("\\clbrdrt\\brdrs\\brdrw").Append(Math.Max(10, f.TopBorderWidth * 15));
                    if (f.LeftBorderWidth > 0) sb.Append("\\clbrdrl\\brdrs\\brdrw").Append(Math.Max(10, f.LeftBorderWidth * 15));
                    if (f.BottomBorderWidth > 0) sb.Append("\\clbrdrb\\brdrs\\brdrw").Append(Math.Max(10, f.BottomBorderWidth * 15));
                    if (f.RightBorderWidth > 0) sb.Append("\\clbrdrr\\brdrs\\brdrw").Append(Math.Max(10, f.RightBorderWidth * 15));
                    if (!f.BackColor.IsEmpty && f.BackColor.A > 0) sb.Append("\\clcbpat").Append(Idx(colors, Color.FromArgb(f.BackColor.ToArgb())) + 1);
                    x += t.CellWidth(r, c);
                    sb.Append("\\cellx").Append(x);
                }
                sb.Append('\n');
                for (int c = 1; c <= cols; c++)
                {
                    var cr = t.CellRange(r, c);
                    var pf = d.P[rows[r - 1][0] + rows[r - 1][1]].Clone();
                    var al = t.CellFmt(r, c).Align;
                    if (al.HasValue) pf.Align = al.Value;
                    pf.List = t.CellFmt(r, c).List ?? pf.List;
                    pf.TabPos = new int[14];
                    sb.Append("\\pard\\intbl").Append(Para(pf, false));
                    Runs(d, cr[0], cr[0] + cr[1], false, fonts, colors, sb);
                    sb.Append("\\cell\n");
                }
                sb.Append("\\row\n");
            }
            sb.Append("\\pard");
        }

        static void ViewTable(Doc d, Table t, List<string> fonts, List<Color> colors, StringBuilder sb, TextControl host)
        {
            var rows = t.RowRanges();
            for (int r = 1; r <= rows.Count; r++)
            {
                sb.Append("\\pard\\ql");
                int x = 0;
                for (int c = 1; c < t.ColumnCount(r); c++) { x += t.CellWidth(r, c); sb.Append("\\tx").Append(x); }
                sb.Append(' ');
                Runs(d, rows[r - 1][0], rows[r - 1][0] + rows[r - 1][1], true, fonts, colors, sb);
                sb.Append("\\par\n");
            }
        }

        /// <summary>The document as a simple HTML page: paragraphs, tables, bold and italic, images inline.</summary>
        public static string Html(Doc d)
        {
            var sb = new StringBuilder("<html><head><meta charset=\"utf-8\"></head><body>\n");
            int i = 0;
            while (i < d.Length)
            {
                var t = d.TableAt(i);
                if (t != null && i == t.Start)
                {
                    sb.Append("<table border=\"1\" cellspacing=\"0\">\n");
                    for (int r = 1; r <= t.RowRanges().Count; r++)
                    {
                        sb.Append("<tr>");
                        for (int c = 1; c <= t.ColumnCount(r); c++)
                        {
                            var cr = t.CellRange(r, c); var bk = t.CellFmt(r, c).BackColor;
                            sb.Append(bk.IsEmpty || bk.A == 0 ? "<td>" : "<td style=\"background:" + ColorTranslator.ToHtml(Color.FromArgb(bk.ToArgb())) + "\">");
                            HtmlRuns(d, cr[0], cr[0] + cr[1], sb); sb.Append("</td>");
                        }
                        sb.Append("</tr>\n");
                    }
                    sb.Append("</table>\n");
                    i = t.Start + t.Length;
                    continue;
                }
                int e = d.ParaEnd(i);
                var al = d.P[e].Align;
                sb.Append("<p style=\"text-align:").Append(al == HorizontalAlignment.Right ? "right" : al == HorizontalAlignment.Center ? "center" : al == HorizontalAlignment.Justify ? "justify" : "left").Append("\">");
                HtmlRuns(d, i, e, sb);
                sb.Append("</p>\n");
                i = e + 1;
            }
            return sb.Append("</body></html>\n").ToString();
        }

        static void HtmlRuns(Doc d, int from, int to, StringBuilder sb)
        {
            for (int k = from; k < to; k++)
            {
                var f = d.C[k]; char c = d.T[k];
                if (f.Bold && (k == from || !d.C[k - 1].Bold)) sb.Append("<b>");
                if (f.Italic && (k == from || !d.C[k - 1].Italic)) sb.Append("<i>");
                if (c == '\t') sb.Append("&emsp;");
                else if (c == '\f') sb.Append("<hr>");
                else if (c == Doc.ImageChar)
                {
                    foreach (var a in d.All<ImageAnchor>())
                        if (a.Start == k && a.Image.Picture != null)
                            using (var ms = new MemoryStream())
                            {
                                a.Image.Picture.Save(ms, System.Drawing.Imaging.ImageFormat.Png);
                                sb.Append("<img src=\"data:image/png;base64,").Append(Convert.ToBase64String(ms.ToArray())).Append("\">");
                            }
                }
                else sb.Append(System.Net.WebUtility.HtmlEncode(c.ToString()));
                if (f.Italic && (k == to - 1 || !d.C[k + 1].Italic)) sb.Append("</i>");
                if (f.Bold && (k == to - 1 || !d.C[k + 1].Bold)) sb.Append("</b>");
            }
        }

        public static string PlainText(Doc d)
        {
            var sb = new StringBuilder();
            for (int i = 0; i < d.Length - 1; i++)
            {
                char c = d.T[i];
                if (c == '\n') sb.Append("\r\n");
                else if (c == Doc.ImageChar) continue;
                else if (c == Doc.PageNumberChar) sb.Append('#');
                else sb.Append(c);
            }
            return sb.ToString();
        }

        // ---------- reading ----------

        public static Doc Read(string path, StreamType type, Dictionary<HeaderFooterType, Doc> headers = null)
        {
            // The reader is chosen by the file's first bytes, and the StreamType argument matters
            // only when those are neither RTF nor a zip archive; TX Text Control instead uses the
            // StreamType passed to Load to pick its filter.
            var bytes = File.ReadAllBytes(path);
            var head = Encoding.ASCII.GetString(bytes, 0, Math.Min(bytes.Length, 6));
            if (head.StartsWith("{\\rtf")) return ReadRtf(Ansi.GetString(bytes), headers);
            if (head.StartsWith("PK")) return ReadDocx(bytes);
            if (type == StreamType.PlainText) return FromText(Encoding.UTF8.GetString(bytes));
            if (type == StreamType.AdobePDF) throw new NotSupportedException("PDF files are written, not read.");
            throw new IOException("The file is not in a format this control reads: " + Path.GetFileName(path));
        }

        static Doc FromText(string s)
        {
            var d = new Doc();
            d.Splice(0, 0, s);
            return d;
        }

        /// <summary>
        /// Only w:t text, tabs, page breaks and paragraph ends are kept, so a Word file loses its
        /// formatting, tables, images, headers and footers here, whereas TX Text Control loads
        /// them.
        /// </summary>
        static Doc ReadDocx(byte[] bytes)
        {
            var sb = new StringBuilder();
            using (var z = new ZipArchive(new MemoryStream(bytes)))
            {
                var e = z.GetEntry("word/document.xml") ?? throw new IOException("No document in the Word file.");
                using (var r = XmlReader.Create(e.Open()))
                    while (r.Read())
                    {
                        if (r.NodeType == XmlNodeType.Element && r.LocalName == "t") sb.Append(r.ReadElementContentAsString());
                        if (r.NodeType == XmlNodeType.Element && r.LocalName == "tab" && r.Depth > 0) sb.Append('\t');
                        if (r.NodeType == XmlNodeType.Element && r.LocalName == "br" && r.GetAttribute("type", r.NamespaceURI) == "page") sb.Append('\f');
                        if (r.NodeType == XmlNodeType.EndElement && r.LocalName == "p") sb.Append('\n');
                    }
            }
            return FromText(sb.ToString());
        }

        public static Doc ReadRtf(string rtf, Dictionary<HeaderFooterType, Doc> headers)
        {
            var r = new RtfReader(rtf, headers);
            r.Run(0, rtf.Length);
            return r.Finish();
        }

        /// <summary>Puts the text of src, with its formats, tables and images, into d at pos.</summary>
        public static int Insert(Doc d, int pos, int del, Doc src)
        {
            string s = src.T.ToString(0, src.Length - 1);
            pos = Math.Max(0, Math.Min(pos, d.Length - 1));
            int n = d.Splice(pos, del, s);
            for (int i = 0; i < n; i++) { d.C[pos + i] = src.C[i]; d.P[pos + i] = src.P[i]; }
            if (n > 0) { var pf = src.P[src.Length - 1]; for (int i = pos + n; i <= d.ParaEnd(pos + n); i++) d.P[i] = pf; }
            foreach (var a in src.Anchors)
            {
                if (a is TableAnchor ta)
                {
                    var t = ta.T;
                    var nt = new Table(d, t.ID) { Start = t.Start + pos, Length = t.Length };
                    t.EnsureFmt();
                    foreach (var l in t.Fmt) nt.Fmt.Add(l);
                    foreach (var l in t.Widths) nt.Widths.Add(l);
                    d.Anchors.Add(nt.A);
                }
                else if (a is ImageAnchor ia) d.Anchors.Add(new ImageAnchor { Start = ia.Start + pos, Length = 1, Image = ia.Image });
                else if (a is PageNumberAnchor pa) d.Anchors.Add(new PageNumberAnchor { Start = pa.Start + pos, Length = 1, Field = pa.Field });
            }
            return n;
        }

        sealed class RtfReader
        {
            readonly string _s;
            readonly Dictionary<HeaderFooterType, Doc> _headers;
            readonly Dictionary<int, string> _fonts;
            readonly List<Color> _colors;
            readonly Doc _d = new Doc();
            readonly StringBuilder _t = new StringBuilder();
            readonly List<CharFmt> _c = new List<CharFmt>();
            readonly List<ParaFmt> _p = new List<ParaFmt>();
            readonly List<Anchor> _anchors = new List<Anchor>();
            CharFmt _cf = new CharFmt();
            ParaFmt _pf = new ParaFmt();
            bool _intbl; int _paraStart;
            TabType _nextTab = TabType.Left;
            int _uc = 1, _skipChars;
            // table being read
            Table _table; readonly List<int> _cellx = new List<int>(); readonly List<TableCellFormat> _cellFmt = new List<TableCellFormat>();
            TableCellFormat _nextCell = new TableCellFormat(); int _rowCell;
            bool _pageField;

            public RtfReader(string s, Dictionary<HeaderFooterType, Doc> headers, Dictionary<int, string> fonts = null, List<Color> colors = null)
            {
                _s = s; _headers = headers; _fonts = fonts ?? new Dictionary<int, string>(); _colors = colors ?? new List<Color>();
                _d.T.Clear(); _d.C.Clear(); _d.P.Clear();
            }

            int GroupEnd(int p)
            {
                int depth = 0;
                for (; p < _s.Length; p++)
                {
                    char c = _s[p];
                    if (c == '\\') { p++; continue; }
                    if (c == '{') depth++;
                    else if (c == '}' && --depth == 0) return p;
                }
                return _s.Length - 1;
            }

            void Emit(char ch)
            {
                if (_skipChars > 0) { _skipChars--; return; }
                if (_table != null && !_intbl) CloseTable();
                if (_intbl && _table == null) { _table = new Table(_d, 0) { Start = _t.Length }; _rowCell = 0; }
                if (ch == '\n' && _intbl) ch = ' ';
                _t.Append(ch); _c.Add(_cf); _p.Add(_pf);
                if (ch == '\n') EndPara();
            }

            void EndPara()
            {
                var pf = _pf.Clone();
                for (int i = _paraStart; i < _t.Length; i++) _p[i] = pf;
                _paraStart = _t.Length;
            }

            void CloseTable()
            {
                var t = _table; _table = null;
                t.Length = _t.Length - t.Start;
                if (t.Length > 0) _anchors.Add(t.A);
            }

            public Doc Finish()
            {
                if (_table != null) CloseTable();
                if (_t.Length == 0 || _t[_t.Length - 1] != '\n') { bool tb = _intbl; _intbl = false; Emit('\n'); _intbl = tb; }
                _d.T.Append(_t); _d.C.AddRange(_c); _d.P.AddRange(_p); _d.Anchors.AddRange(_anchors);
                foreach (var a in _anchors) if (a is TableAnchor t) t.T.EnsureFmt();
                return _d;
            }

            public void Run(int from, int to)
            {
                var stack = new Stack<object[]>();
                int p = from;
                while (p < to)
                {
                    char c = _s[p];
                    if (c == '{')
                    {
                        stack.Push(new object[] { _cf });
                        p++;
                        if (Group(ref p)) continue;
                        continue;
                    }
                    if (c == '}') { if (stack.Count > 0) _cf = (CharFmt)stack.Pop()[0]; p++; continue; }
                    if (c == '\r' || c == '\n') { p++; continue; }
                    if (c != '\\') { Emit(c); p++; continue; }
                    p++;
                    if (p >= to) break;
                    c = _s[p];
                    if (c == '\\' || c == '{' || c == '}') { Emit(c); p++; continue; }
                    if (c == '\'') { Emit(Ansi.GetString(new[] { byte.Parse(_s.Substring(p + 1, 2), NumberStyles.HexNumber) })[0]); p += 3; continue; }
                    if (c == '~') { Emit('\u00a0'); p++; continue; }
                    if (c == '-' || c == '_') { p++; continue; }
                    if (c == '\r' || c == '\n') { Emit('\n'); p++; continue; }
                    if (c == '*') { p++; continue; }
                    ReadWord(ref p, out var word, out var num, out var has);
                    Word(word, num, has);
                }
            }

            void ReadWord(ref int p, out string word, out int num, out bool has)
            {
                int s = p;
                while (p < _s.Length && char.IsLetter(_s[p])) p++;
                word = _s.Substring(s, p - s);
                int n = p;
                if (p < _s.Length && (_s[p] == '-' || char.IsDigit(_s[p]))) { p++; while (p < _s.Length && char.IsDigit(_s[p])) p++; }
                has = p > n;
                num = has ? int.Parse(_s.Substring(n, p - n), CultureInfo.InvariantCulture) : 0;
                if (p < _s.Length && _s[p] == ' ') p++;
            }

            // Handles a group that opens a destination; returns true when it was consumed whole.
            bool Group(ref int p)
            {
                int q = p;
                bool star = false;
                if (q + 1 < _s.Length && _s[q] == '\\' && _s[q + 1] == '*') { star = true; q += 2; while (q < _s.Length && char.IsWhiteSpace(_s[q])) q++; }
                if (q >= _s.Length || _s[q] != '\\') return false;
                int w = q + 1;
                ReadWord(ref w, out var word, out var num, out var has);
                int end = GroupEnd(p - 1);
                switch (word)
                {
                    case "fonttbl": Fonts(p, end); break;
                    case "colortbl": Colors(w, end); break;
                    case "pict": Picture(w, end); break;
                    case "shppict": return false;
                    case "pn": if (_s.Substring(w, end - w).Contains("\\pnlvlblt")) _pf.List = ListType.Bulleted; break;
                    case "field": return false;
                    case "fldinst":
                        _pageField = _s.Substring(w, end - w).Contains("PAGE") && !_s.Substring(w, end - w).Contains("NUMPAGES");
                        break;
                    case "fldrslt":
                        if (!_pageField) return false;
                        _anchors.Add(new PageNumberAnchor { Start = _t.Length, Length = 1, Field = new PageNumberField() });
                        Emit(Doc.PageNumberChar); _pageField = false;
                        break;
                    case "header": case "headerr": case "headerf": case "footer": case "footerr": case "footerf":
                        if (_headers != null)
                        {
                            var hr = new RtfReader(_s, null, _fonts, _colors);
                            hr.Run(w, end);
                            var type = word.StartsWith("header") ? (word == "headerf" ? HeaderFooterType.FirstPageHeader : HeaderFooterType.Header)
                                : (word == "footerf" ? HeaderFooterType.FirstPageFooter : HeaderFooterType.Footer);
                            _headers[type] = hr.Finish();
                        }
                        break;
                    default:
                        if (!star && !Skip.Contains(word)) return false;
                        break;
                }
                p = end; // the closing brace pops the state
                return true;
            }

            static readonly HashSet<string> Skip = new HashSet<string> { "stylesheet", "info", "listtable", "listoverridetable", "revtbl", "rsidtbl", "generator", "pntext", "pn", "nonshppict", "object", "xmlnstbl", "latentstyles", "themedata", "colorschememapping", "datastore", "filetbl", "bkmkstart", "bkmkend" };

            void Fonts(int p, int end)
            {
                int num = 0; var name = new StringBuilder();
                for (int i = p; i < end; i++)
                {
                    char c = _s[i];
                    if (c == '\\')
                    {
                        int w = i + 1;
                        if (w < end && (_s[w] == '*' || _s[w] == '\'')) { i = w + (_s[w] == '\'' ? 2 : 0); continue; }
                        ReadWord(ref w, out var word, out var n, out _);
                        if (word == "f") num = n;
                        i = w - 1;
                    }
                    else if (c == '{') { if (i + 2 < end && _s[i + 1] == '\\' && _s[i + 2] == '*') i = GroupEnd(i); else name.Clear(); }
                    else if (c == '}') { }
                    else if (c == ';') { _fonts[num] = name.ToString().Trim(); name.Clear(); }
                    else if (c != '\r' && c != '\n') name.Append(c);
                }
            }

            void Colors(int p, int end)
            {
                int r = 0, g = 0, b = 0; bool any = false;
                for (int i = p; i < end; i++)
                {
                    char c = _s[i];
                    if (c == '\\')
                    {
                        int w = i + 1;
                        ReadWord(ref w, out var word, out var n, out _);
                        if (word == "red") { r = n; any = true; } else if (word == "green") { g = n; any = true; } else if (word == "blue") { b = n; any = true; }
                        i = w - 1;
                    }
                    else if (c == ';') { _colors.Add(any ? Color.FromArgb(r, g, b) : Color.Empty); r = g = b = 0; any = false; }
                }
            }

            void Picture(int p, int end)
            {
                int wgoal = 0, hgoal = 0, sx = 100, sy = 100; var hex = new StringBuilder();
                for (int i = p; i < end; i++)
                {
                    char c = _s[i];
                    if (c == '\\')
                    {
                        int w = i + 1;
                        ReadWord(ref w, out var word, out var n, out _);
                        if (word == "picwgoal") wgoal = n; else if (word == "pichgoal") hgoal = n;
                        else if (word == "picscalex") sx = n; else if (word == "picscaley") sy = n;
                        else if (word == "bin") return;
                        i = w - 1;
                    }
                    else if (c == '{') i = GroupEnd(i);
                    else if (Uri.IsHexDigit(c)) hex.Append(c);
                }
                try
                {
                    var bytes = new byte[hex.Length / 2];
                    for (int i = 0; i < bytes.Length; i++) bytes[i] = Convert.ToByte(hex.ToString(i * 2, 2), 16);
                    var bmp = new Bitmap(new MemoryStream(bytes));
                    var img = new Image(bmp);
                    img.HorizontalScaling = wgoal > 0 ? wgoal * sx / 100.0 / (bmp.Width * 15) * 100 : sx;
                    img.VerticalScaling = hgoal > 0 ? hgoal * sy / 100.0 / (bmp.Height * 15) * 100 : sy;
                    _anchors.Add(new ImageAnchor { Start = _t.Length, Length = 1, Image = img });
                    Emit(Doc.ImageChar);
                }
                catch (Exception) { } // a picture format GDI+ can't read is left out
            }

            void CharSet(Action<CharFmt> a) { _cf = _cf.Clone(); a(_cf); }

            void Word(string w, int n, bool has)
            {
                switch (w)
                {
                    case "par": Emit('\n'); break;
                    case "line": Emit(_intbl ? ' ' : '\n'); break;
                    case "tab": Emit('\t'); break;
                    case "page": Emit('\f'); break;
                    case "sect": Emit('\f'); break;
                    case "u": Emit((char)(n < 0 ? n + 65536 : n)); _skipChars = _uc; break;
                    case "uc": _uc = n; break;
                    case "bullet": Emit('\u2022'); break;
                    case "emdash": Emit('\u2014'); break;
                    case "endash": Emit('\u2013'); break;
                    case "lquote": Emit('\u2018'); break;
                    case "rquote": Emit('\u2019'); break;
                    case "ldblquote": Emit('\u201c'); break;
                    case "rdblquote": Emit('\u201d'); break;
                    case "plain": _cf = new CharFmt(); break;
                    case "b": CharSet(f => f.Bold = !has || n != 0); break;
                    case "i": CharSet(f => f.Italic = !has || n != 0); break;
                    case "ul": CharSet(f => f.Underline = !has || n != 0 ? FontUnderlineStyle.Single : FontUnderlineStyle.None); break;
                    case "ulnone": CharSet(f => f.Underline = FontUnderlineStyle.None); break;
                    case "fs": CharSet(f => f.Size = n * 10); break;
                    case "f": CharSet(f => f.FontName = _fonts.TryGetValue(n, out var fn) ? fn : f.FontName); break;
                    case "cf": CharSet(f => f.Fore = n > 0 && n < _colors.Count ? _colors[n] : Color.Black); break;
                    case "highlight": case "cb": case "chcbpat": CharSet(f => f.Back = n > 0 && n < _colors.Count ? _colors[n] : Color.Empty); break;
                    case "pard": _pf = new ParaFmt(); _intbl = false; _tabIdx = 0; break;
                    case "intbl": _intbl = true; break;
                    case "ql": _pf.Align = HorizontalAlignment.Left; break;
                    case "qr": _pf.Align = HorizontalAlignment.Right; break;
                    case "qc": _pf.Align = HorizontalAlignment.Center; break;
                    case "qj": _pf.Align = HorizontalAlignment.Justify; break;
                    case "li": _pf.LeftIndent = n; break;
                    case "ri": _pf.RightIndent = n; break;
                    case "sb": _pf.Top = n; break;
                    case "sa": _pf.Bottom = n; break;
                    case "brdrt": if (!_inCellDef) _pf.Frame |= Frame.TopLine; break;
                    case "brdrb": if (!_inCellDef) _pf.Frame |= Frame.BottomLine; break;
                    case "tqr": _nextTab = TabType.Right; break;
                    case "tqc": _nextTab = TabType.Center; break;
                    case "tqdec": _nextTab = TabType.Decimal; break;
                    case "tx":
                        if (_tabIdx < 14) { _pf.TabPos[_tabIdx] = n; _pf.TabTypes[_tabIdx] = _nextTab; _tabIdx++; }
                        _nextTab = TabType.Left; break;
                    case "trowd": _cellx.Clear(); _cellFmt.Clear(); _nextCell = new TableCellFormat(); _rowCell = 0; _inCellDef = true; break;
                    case "clbrdrt": _border = 't'; break;
                    case "clbrdrb": _border = 'b'; break;
                    case "clbrdrl": _border = 'l'; break;
                    case "clbrdrr": _border = 'r'; break;
                    case "brdrw":
                        if (_border == 't') _nextCell.TopBorderWidth = 1; else if (_border == 'b') _nextCell.BottomBorderWidth = 1;
                        else if (_border == 'l') _nextCell.LeftBorderWidth = 1; else if (_border == 'r') _nextCell.RightBorderWidth = 1;
                        break;
                    case "clcbpat": _nextCell.BackColor = n > 0 && n < _colors.Count ? _colors[n] : Color.Empty; break;
                    case "cellx": _cellx.Add(n); _cellFmt.Add(_nextCell); _nextCell = new TableCellFormat(); _border = ' '; break;
                    case "cell":
                        {
                            _intbl = true;
                            var f = _rowCell < _cellFmt.Count ? _cellFmt[_rowCell].Copy() : new TableCellFormat();
                            f.Align = _pf.Align; f.List = _pf.List;
                            _rowFmt.Add(f); _rowCell++;
                            Emit('\t');
                            _inCellDef = false;
                            break;
                        }
                    case "row":
                        if (_table != null && _t.Length > 0 && _t[_t.Length - 1] == '\t')
                        {
                            _t[_t.Length - 1] = '\n'; EndPara();
                            _table.Fmt.Add(new List<TableCellFormat>(_rowFmt));
                            var ws = new List<int>(); int last = 0;
                            for (int i = 0; i < _rowFmt.Count; i++) { int x = i < _cellx.Count ? _cellx[i] : last + 1500; ws.Add(Math.Max(100, x - last)); last = x; }
                            _table.Widths.Add(ws);
                        }
                        _rowFmt.Clear(); _rowCell = 0; _intbl = false;
                        break;
                }
            }
            int _tabIdx; char _border = ' '; bool _inCellDef;
            readonly List<TableCellFormat> _rowFmt = new List<TableCellFormat>();
        }
    }
}
