// A small stand-in for the TX Text Control library, written for this project: the document
// model behind TextControl and its headers and footers. The text is held with '\n' ending each
// paragraph (the last one always there), '\t' as tab and cell separator, '\f' as page break and
// one placeholder character for each image and page number field; every character carries its
// character and paragraph format. Tables, images, text fields and links are anchored ranges that
// move with the edits.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Text;

namespace TXTextControl
{
    /// <summary>
    /// CharFmt and ParaFmt objects are shared by reference: Doc keeps one CharFmt and one ParaFmt
    /// entry per character in C and P, in step with the text in T. ApplyChar and ApplyPara
    /// therefore clone each distinct format only once and point every affected position at that
    /// clone. Splice clamps its range so the final '\n' is never removed, gives all inserted
    /// characters one format, moves or drops anchors through Map, keeps the selection inside the
    /// text and raises Changed. A paragraph's format is the entry at its closing '\n', which ParaAt
    /// reaches through ParaEnd.
    /// </summary>
    internal sealed class CharFmt
    {
        public string FontName = "Times New Roman";
        public int Size = 240; // twips
        public bool Bold, Italic;
        public FontUnderlineStyle Underline = FontUnderlineStyle.None;
        public Color Fore = Color.Black, Back = Color.Empty;
        public string Style = "";
        public CharFmt Clone() => (CharFmt)MemberwiseClone();
        public bool Same(CharFmt o) => o != null && FontName == o.FontName && Size == o.Size && Bold == o.Bold
            && Italic == o.Italic && Underline == o.Underline && Fore == o.Fore && Back == o.Back;
        public Font ToFont(float scale = 1f, GraphicsUnit unit = GraphicsUnit.Point)
        {
            var st = (Bold ? FontStyle.Bold : 0) | (Italic ? FontStyle.Italic : 0) | (Underline != FontUnderlineStyle.None ? FontStyle.Underline : 0);
            return new Font(FontName, Math.Max(1f, Size / 20f * scale), st, unit);
        }
    }

    internal sealed class ParaFmt
    {
        public HorizontalAlignment Align = HorizontalAlignment.Left;
        public int LeftIndent, RightIndent, Top, Bottom;
        public int[] TabPos = new int[14];
        public TabType[] TabTypes = new TabType[14];
        public Frame Frame = Frame.None;
        public ListType List = ListType.None;
        public ParaFmt Clone()
        {
            var p = (ParaFmt)MemberwiseClone();
            p.TabPos = (int[])TabPos.Clone(); p.TabTypes = (TabType[])TabTypes.Clone();
            return p;
        }
    }

    internal class Anchor
    {
        public int Start, Length;
    }

    /// <summary>The text of a document: a plain character array, quick to index.</summary>
    internal sealed class TextBuf
    {
        char[] _a = new char[1024];
        public int Length { get; private set; }
        public TextBuf(string s) { Insert(0, s); }
        public char this[int i] { get => _a[i]; set => _a[i] = value; }
        public void Insert(int pos, string s)
        {
            if (Length + s.Length > _a.Length) Array.Resize(ref _a, Math.Max(_a.Length * 2, Length + s.Length));
            Array.Copy(_a, pos, _a, pos + s.Length, Length - pos);
            s.CopyTo(0, _a, pos, s.Length);
            Length += s.Length;
        }
        public void Remove(int pos, int len) { Array.Copy(_a, pos + len, _a, pos, Length - pos - len); Length -= len; }
        public void Append(char c) => Insert(Length, c.ToString());
        public void Append(object s) => Insert(Length, s.ToString());
        public void Clear() => Length = 0;
        public override string ToString() => new string(_a, 0, Length);
        public string ToString(int start, int len) => new string(_a, start, len);
    }

    internal sealed class Doc
    {
        public const char ImageChar = '\uFFFC', PageNumberChar = '\uE000';
        public readonly TextBuf T = new TextBuf("\n");
        public readonly List<CharFmt> C = new List<CharFmt> { new CharFmt() };
        public readonly List<ParaFmt> P = new List<ParaFmt> { new ParaFmt() };
        public readonly List<Anchor> Anchors = new List<Anchor>();
        public int SelStart, SelLength;
        public CharFmt Caret; // format given at the caret for the next insertion
        public CharFmt Default = new CharFmt();
        public bool FromView;
        public event EventHandler Changed;

        public int Length => T.Length;
        public int Version; // counts the text edits

        public IEnumerable<A> All<A>() where A : Anchor
        {
            foreach (var a in Anchors.ToArray()) if (a is A x) yield return x;
        }

        public void Clear()
        {
            T.Clear(); T.Append('\n'); C.Clear(); C.Add(Default.Clone()); P.Clear(); P.Add(new ParaFmt());
            Anchors.Clear(); SelStart = SelLength = 0; Caret = null; Version++;
            Changed?.Invoke(this, EventArgs.Empty);
        }

        public CharFmt FmtAt(int pos)
        {
            if (SelLength == 0 && pos == SelStart && Caret != null) return Caret;
            if (pos > 0 && pos <= T.Length && T[pos - 1] != '\n') return C[pos - 1];
            return C[Math.Min(Math.Max(pos, 0), T.Length - 1)];
        }

        public ParaFmt ParaAt(int pos) => P[ParaEnd(pos)];
        public int ParaStart(int pos)
        {
            pos = Math.Min(pos, T.Length - 1);
            while (pos > 0 && T[pos - 1] != '\n') pos--;
            return pos;
        }
        public int ParaEnd(int pos)
        {
            pos = Math.Max(0, Math.Min(pos, T.Length - 1));
            while (T[pos] != '\n') pos++;
            return pos;
        }

        public static string Clean(string s) => (s ?? "").Replace("\r\n", "\n").Replace('\r', '\n');

        /// <summary>Replaces del characters at pos with ins; anchors move with the text. An edit
        /// made for the anchor "inside" widens or narrows it instead of moving it.</summary>
        public int Splice(int pos, int del, string ins, CharFmt cf = null, ParaFmt pf = null, Anchor inside = null)
        {
            ins = Clean(ins);
            pos = Math.Max(0, Math.Min(pos, T.Length - 1));
            del = Math.Max(0, Math.Min(del, T.Length - 1 - pos));
            cf = cf ?? FmtAt(pos);
            var pBase = ParaAt(pos);
            T.Remove(pos, del); C.RemoveRange(pos, del); P.RemoveRange(pos, del);
            T.Insert(pos, ins);
            var cs = new CharFmt[ins.Length]; var ps = new ParaFmt[ins.Length];
            for (int i = 0; i < ins.Length; i++) { cs[i] = cf; ps[i] = pf ?? pBase; }
            C.InsertRange(pos, cs); P.InsertRange(pos, ps);
            int d = ins.Length - del;
            Version++;
            foreach (var a in Anchors.ToArray())
            {
                if (a == inside) { a.Length += d; continue; }
                int s = Map(a.Start, pos, del, ins.Length, true), e = Map(a.Start + a.Length, pos, del, ins.Length, false);
                if (e <= s && a.Length > 0) { Anchors.Remove(a); continue; }
                a.Start = s; a.Length = Math.Max(0, e - s);
            }
            if (SelStart > pos) SelStart = Map(SelStart, pos, del, ins.Length, true);
            SelLength = Math.Max(0, Math.Min(SelLength, T.Length - 1 - SelStart));
            Changed?.Invoke(this, EventArgs.Empty);
            return ins.Length;
        }

        static int Map(int x, int pos, int del, int ins, bool start)
        {
            if (x < pos) return x;
            if (x == pos && del == 0) return start ? x + ins : x;
            if (x < pos + del) return start ? pos + ins : pos;
            if (x == pos) return x;
            return x + ins - del;
        }

        public void ApplyChar(int start, int len, Action<CharFmt> set)
        {
            var done = new Dictionary<CharFmt, CharFmt>();
            for (int i = start; i < Math.Min(start + len, T.Length); i++)
            {
                if (!done.TryGetValue(C[i], out var n)) { n = C[i].Clone(); set(n); done[C[i]] = n; }
                C[i] = n;
            }
            Changed?.Invoke(this, EventArgs.Empty);
        }

        public void ApplyPara(int start, int len, Action<ParaFmt> set)
        {
            int a = ParaStart(start), b = ParaEnd(start + Math.Max(0, len - 1));
            var done = new Dictionary<ParaFmt, ParaFmt>();
            for (int i = a; i <= b; i++)
            {
                if (!done.TryGetValue(P[i], out var n)) { n = P[i].Clone(); set(n); done[P[i]] = n; }
                P[i] = n;
            }
            Changed?.Invoke(this, EventArgs.Empty);
        }

        public void Touch() => Changed?.Invoke(this, EventArgs.Empty);

        public Table TableAt(int pos)
        {
            foreach (var a in Anchors)
                if (a is TableAnchor t && pos >= t.Start && pos < t.Start + t.Length) return t.T;
            return null;
        }

        public IEnumerable<Table> Tables() { foreach (var a in All<TableAnchor>()) yield return a.T; }

        public string Range(int start, int len) => T.ToString(start, Math.Max(0, Math.Min(len, T.Length - start)));
    }
}
