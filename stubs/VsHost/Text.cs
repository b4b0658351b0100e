// Stand-in for Visual Studio's text editor objects (TextDocument, EditPoint, TextPoint, VirtualPoint,
// TextSelection, TextRanges, TextWindow): one buffer per file, edited in memory, written on Save.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using EnvDTE;

namespace VsHost
{
    /// <summary>A file's text, lines joined by '\n' (written back with the file's own line ends).</summary>
    public sealed class Buf
    {
        public readonly string Path;
        public readonly Dte Dte;
        public string T = "";
        public string Eol = "\r\n";
        public bool Dirty;
        public int Ver;
        bool bom;
        int[] starts;
        readonly List<WeakReference<Pt>> pts = new List<WeakReference<Pt>>();
        TextDoc doc;
        public event Action<Buf> Changed;

        public Buf(Dte dte, string path) { Dte = dte; Path = path; Load(); }
        public TextDoc TextDoc => doc ?? (doc = new TextDoc(this));

        public void Load()
        {
            var b = File.Exists(Path) ? File.ReadAllBytes(Path) : new byte[0];
            bom = b.Length >= 3 && b[0] == 0xEF && b[1] == 0xBB && b[2] == 0xBF;
            var s = Encoding.UTF8.GetString(b, bom ? 3 : 0, b.Length - (bom ? 3 : 0));
            if (s.Contains("\n") && !s.Contains("\r\n")) Eol = "\n";
            Set(0, T.Length, s, null);
            Dirty = false;
        }

        public void Save() { File.WriteAllText(Path, T.Replace("\n", Eol), new UTF8Encoding(bom)); Dirty = false; Changed?.Invoke(this); }

        int[] Starts
        {
            get
            {
                if (starts != null) return starts;
                var l = new List<int> { 0 };
                for (int i = 0; i < T.Length; i++) if (T[i] == '\n') l.Add(i + 1);
                return starts = l.ToArray();
            }
        }
        public int Lines => Starts.Length;
        public int LineOf(int off) { int i = Array.BinarySearch(Starts, off); return i >= 0 ? i + 1 : ~i; }
        public int StartOf(int line) => Starts[Math.Max(1, Math.Min(line, Lines)) - 1];
        public int LenOf(int line) { line = Math.Max(1, Math.Min(line, Lines)); return (line < Lines ? Starts[line] - 1 : T.Length) - Starts[line - 1]; }
        public int Off(int line, int col) { line = Math.Max(1, Math.Min(line, Lines)); return StartOf(line) + Math.Max(0, Math.Min(col - 1, LenOf(line))); }
        public string Text(int a, int b) => T.Substring(Math.Min(a, b), Math.Abs(b - a)).Replace("\n", Eol);
        public string Line(int line) => T.Substring(StartOf(line), LenOf(line));

        internal void Track(Pt p) { pts.RemoveAll(w => !w.TryGetTarget(out _)); pts.Add(new WeakReference<Pt>(p)); }

        /// <summary>Replaces [a, b) with s: points after the replaced text move with it, points inside go to a,
        /// the mover ends after s.</summary>
        public void Set(int a, int b, string s, Pt mover)
        {
            s = s.Replace("\r\n", "\n").Replace('\r', '\n');
            T = T.Substring(0, a) + s + T.Substring(b);
            starts = null; Ver++; Dirty = true;
            foreach (var w in pts)
                if (w.TryGetTarget(out var p))
                    p.O = p.O > b || p.O == b && b > a ? p.O - (b - a) + s.Length : p.O > a ? a : p.O;
            if (mover != null) mover.O = a + s.Length;
            Changed?.Invoke(this);
        }

        internal static Regex Rx(string pattern, int opt)
        {
            // The add-in's patterns (^, [ \t], *, +, .) mean the same in Visual Studio's old syntax and in .NET's.
            var s = (opt & (int)vsFindOptions.vsFindOptionsRegularExpression) != 0 ? pattern : Regex.Escape(pattern);
            if ((opt & (int)vsFindOptions.vsFindOptionsMatchWholeWord) != 0) s = @"\b" + s + @"\b";
            return new Regex(s, RegexOptions.Multiline | ((opt & (int)vsFindOptions.vsFindOptionsMatchCase) != 0 ? 0 : RegexOptions.IgnoreCase));
        }
    }

    /// <summary>EditPoint, TextPoint and VirtualPoint: a place in a buffer that moves with edits before it.</summary>
    public sealed class Pt : Node
    {
        internal readonly Buf B;
        internal int O;
        public Pt(Buf b, int o) : base(typeof(EditPoint), typeof(VirtualPoint)) { B = b; O = Math.Max(0, Math.Min(o, b.T.Length)); b.Track(this); }
        public TextDoc Parent => B.TextDoc;
        public object DTE => B.Dte.P;
        public int Line => B.LineOf(O);
        public int LineCharOffset => O - B.StartOf(Line) + 1;
        public int DisplayColumn => LineCharOffset;
        public int VirtualCharOffset => LineCharOffset;
        public int AbsoluteCharOffset => O + 1;
        public int LineLength => B.LenOf(Line);
        public bool AtStartOfDocument => O == 0;
        public bool AtEndOfDocument => O >= B.T.Length;
        public bool AtStartOfLine => LineCharOffset == 1;
        public bool AtEndOfLine => LineCharOffset > LineLength;
        public Pt CreateEditPoint() => new Pt(B, O);
        public bool LessThan(Pt p) => O < p.O;
        public bool GreaterThan(Pt p) => O > p.O;
        public bool EqualTo(Pt p) => O == p.O;
        public void CharLeft(int n) => O = Math.Max(0, O - n);
        public void CharRight(int n) => O = Math.Min(B.T.Length, O + n);
        public void StartOfLine() => O = B.StartOf(Line);
        public void EndOfLine() => O = B.StartOf(Line) + LineLength;
        public void StartOfDocument() => O = 0;
        public void EndOfDocument() => O = B.T.Length;
        public void LineUp(int n) => MoveToLineAndOffset(Math.Max(1, Line - n), LineCharOffset);
        public void LineDown(int n) => MoveToLineAndOffset(Math.Min(B.Lines, Line + n), LineCharOffset);
        public void MoveToLineAndOffset(int line, int col) => O = B.Off(line, col);
        public void MoveToAbsoluteOffset(int o) => O = Math.Max(0, Math.Min(o - 1, B.T.Length));
        public void MoveToPoint(Pt p) => O = p.O;
        int Other(object pointOrCount) => pointOrCount is Pt p ? p.O : Math.Max(0, Math.Min(B.T.Length, O + Convert.ToInt32(pointOrCount)));
        public string GetText(object pointOrCount) => B.Text(O, Other(pointOrCount));
        public string GetLines(int start, int exclusiveEnd) =>
            string.Join(B.Eol, Enumerable.Range(start, Math.Max(0, exclusiveEnd - start)).Select(B.Line));
        public void Insert(string s) => B.Set(O, O, s, this);
        public void Delete(object pointOrCount) { int o = Other(pointOrCount); B.Set(Math.Min(O, o), Math.Max(O, o), "", this); }
        public void ReplaceText(object pointOrCount, string text, int flags) { int o = Other(pointOrCount); B.Set(Math.Min(O, o), Math.Max(O, o), text, this); }

        /// <summary>Searches forward; found: this point moves to the match, endPoint to its end, tags hold the groups.</summary>
        public bool FindPattern(string pattern, int opt, ref object endPoint, ref object tags)
        {
            var m = Buf.Rx(pattern, opt).Match(B.T, O);
            if (!m.Success) return false;
            O = m.Index;
            endPoint = new Pt(B, m.Index + m.Length);
            tags = new Ranges(B, m);
            return true;
        }

        /// <summary>Replaces every match between this point and the given one.</summary>
        public bool ReplacePattern(Pt point, string pattern, string replace, int opt, ref object tags)
        {
            int a = Math.Min(O, point.O), b = Math.Max(O, point.O);
            bool re = (opt & (int)vsFindOptions.vsFindOptionsRegularExpression) != 0;
            var ms = Buf.Rx(pattern, opt).Matches(B.T.Substring(0, b), a).Cast<Match>().ToList();
            for (int i = ms.Count - 1; i >= 0; i--)
                B.Set(ms[i].Index, ms[i].Index + ms[i].Length, re ? ms[i].Result(Regex.Replace(replace, @"\\(\d)", "$$$1")) : replace, null);
            return ms.Count > 0;
        }
    }

    public sealed class Ranges : Coll<Range>
    {
        readonly List<Range> l;
        public Ranges(Buf b, Match m) : base(typeof(TextRanges)) { l = m.Groups.Cast<Group>().Select(g => new Range(new Pt(b, g.Index), new Pt(b, g.Index + g.Length))).ToList(); }
        public override IEnumerable<Range> All => l;
    }

    public sealed class Range : Node
    {
        public Range(Pt s, Pt e) : base(typeof(TextRange)) { StartPoint = s; EndPoint = e; }
        public Pt StartPoint { get; }
        public Pt EndPoint { get; }
    }

    public sealed class TextDoc : Node
    {
        readonly Buf b;
        Sel sel;
        public TextDoc(Buf b) : base(typeof(TextDocument)) { this.b = b; }
        public Doc Parent => b.Dte.DocOf(b);
        public object DTE => b.Dte.P;
        public Sel Selection => sel ?? (sel = new Sel(b));
        public Pt StartPoint => new Pt(b, 0);
        public Pt EndPoint => new Pt(b, b.T.Length);
        public Pt CreateEditPoint(object point) => new Pt(b, Node.Of(point) is Pt p ? p.O : 0);
        public string Language => Path.GetExtension(b.Path).ToLower() == ".cs" ? "CSharp" : "Basic";
    }

    /// <summary>TextSelection: an anchor and an active point; the text window shows it.</summary>
    public sealed class Sel : Node
    {
        readonly Buf b;
        internal readonly Pt Anchor, Active;
        public event Action Moved;
        public Sel(Buf b) : base(typeof(TextSelection)) { this.b = b; Anchor = new Pt(b, 0); Active = new Pt(b, 0); }
        public TextDoc Parent => b.TextDoc;
        public Pt ActivePoint => Active;
        public Pt AnchorPoint => Anchor;
        public Pt TopPoint => Anchor.O <= Active.O ? Anchor : Active;
        public Pt BottomPoint => Anchor.O <= Active.O ? Active : Anchor;
        public int CurrentLine => Active.Line;
        public int CurrentColumn => Active.LineCharOffset;
        public bool IsEmpty => Anchor.O == Active.O;
        public string Text { get => b.Text(Anchor.O, Active.O); set { b.Set(TopPoint.O, BottomPoint.O, value, Active); Anchor.O = Active.O; Moved?.Invoke(); } }
        internal void Move(int o, bool extend) { Active.O = o; if (!extend) Anchor.O = o; Moved?.Invoke(); }
        public void MoveToLineAndOffset(int line, int col, bool extend) => Move(b.Off(line, col), extend);
        public void MoveToPoint(Pt p, bool extend) => Move(p.O, extend);
        public void GotoLine(int line, bool select) { Move(b.Off(line, 1), false); if (select) Move(b.Off(line + 1, 1), true); }
        public void StartOfLine(vsStartOfLineOptions where, bool extend)
        {
            int l = Active.Line, s = b.StartOf(l);
            var t = b.Line(l);
            Move(where == vsStartOfLineOptions.vsStartOfLineOptionsFirstText ? s + t.Length - t.TrimStart().Length : s, extend);
        }
        public void EndOfLine(bool extend) => Move(b.StartOf(Active.Line) + b.LenOf(Active.Line), extend);
        public void SelectAll() { Move(0, false); Move(b.T.Length, true); }
    }

    /// <summary>The Object of a text editor window.</summary>
    public sealed class TextWin : Node
    {
        readonly Buf b;
        internal Win Window;
        public TextWin(Buf b) : base(typeof(TextWindow)) { this.b = b; }
        public Sel Selection => b.TextDoc.Selection;
        public Win Parent => Window;
        public object DTE => b.Dte.P;
    }
}
