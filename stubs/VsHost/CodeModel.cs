// Stand-in for Visual Studio's code model (FileCodeModel, CodeModel, CodeElements, CodeElement,
// CodeNamespace, CodeClass, CodeFunction): namespaces, classes, modules and their functions and
// properties, found in VB and C# source by a line scanner, with start and end points in the buffer.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;
using EnvDTE;

namespace VsHost
{
    public sealed class Elem : Node
    {
        internal readonly List<Elem> Kids = new List<Elem>();
        internal readonly List<string> Bases = new List<string>();
        internal readonly PItem Item;
        internal Elem Up;
        internal bool Body = true;
        public Elem(PItem item, vsCMElement kind, string name, Pt start)
            : base(kind == vsCMElement.vsCMElementClass || kind == vsCMElement.vsCMElementModule || kind == vsCMElement.vsCMElementStruct || kind == vsCMElement.vsCMElementInterface ? new[] { typeof(CodeClass), typeof(CodeElement) }
                 : kind == vsCMElement.vsCMElementNamespace ? new[] { typeof(CodeNamespace), typeof(CodeElement) }
                 : kind == vsCMElement.vsCMElementFunction ? new[] { typeof(CodeFunction), typeof(CodeElement) }
                 : new[] { typeof(CodeElement) })
        { Item = item; Kind = kind; Name = name; StartPoint = start; EndPoint = start.CreateEditPoint(); }
        public vsCMElement Kind { get; }
        public string Name { get; }
        public Pt StartPoint { get; }
        public Pt EndPoint { get; internal set; }
        public PItem ProjectItem => Item;
        public object DTE => Item.Proj.Dte.P;
        public Elems Members => new Elems(Kids);
        public Elems Children => Members;
        public bool IsCodeType => Kind == vsCMElement.vsCMElementClass || Kind == vsCMElement.vsCMElementModule;
        public vsCMFunction FunctionKind => Name == "New" || Up != null && Name == Up.Name ? vsCMFunction.vsCMFunctionConstructor : vsCMFunction.vsCMFunctionFunction;
        public string Language => Item.Proj.IsVb ? CodeModelLanguageConstants.vsCMLanguageVB : CodeModelLanguageConstants.vsCMLanguageCSharp;
        public string FullName
        {
            get
            {
                if (Kind == vsCMElement.vsCMElementImportStmt || Kind == vsCMElement.vsCMElementOptionStmt) return Name;
                var root = Item.Proj.IsVb ? Item.Proj.Prop("RootNamespace") : "";
                return Up != null ? Up.FullName + "." + Name : string.IsNullOrEmpty(root) ? Name : root + "." + Name;
            }
        }

        /// <summary>Base types of every part of this class in the project, then of their bases.</summary>
        public bool get_IsDerivedFrom(string fullName)
        {
            var seen = new HashSet<string>();
            var todo = new Queue<Elem>(new[] { this });
            while (todo.Count > 0)
            {
                var c = todo.Dequeue();
                if (!seen.Add(c.FullName)) continue;
                foreach (var part in Item.Proj.Classes().Where(e => e.FullName == c.FullName))
                    foreach (var b in part.Bases)
                    {
                        var own = Item.Proj.Classes().FirstOrDefault(e => e.Name == b.Split('.').Last() && (b.IndexOf('.') < 0 || e.FullName.EndsWith(b)));
                        if (own != null) { todo.Enqueue(own); continue; }
                        for (var t = Framework(b, part.Imports()); t != null; t = t.BaseType)
                            if (string.Equals(t.FullName, fullName, StringComparison.OrdinalIgnoreCase)) return true;
                    }
            }
            return false;
        }
        IEnumerable<string> Imports() => Item.CodeModel?.Top.Where(e => e.Kind == vsCMElement.vsCMElementImportStmt).Select(e => e.Name) ?? Enumerable.Empty<string>();
        static Type Framework(string name, IEnumerable<string> imports)
        {
            name = Regex.Replace(name, @"^(Global\.|global::)", "");
            var asms = new[] { typeof(System.Windows.Forms.Form).Assembly, typeof(System.ComponentModel.Component).Assembly, typeof(object).Assembly };
            return new[] { "" }.Concat(imports.Concat(new[] { "System.Windows.Forms", "System.ComponentModel", "System" }).Select(n => n + "."))
                .SelectMany(p => asms.Select(a => a.GetType(p + name, false, true))).FirstOrDefault(t => t != null);
        }
    }

    public sealed class Elems : Coll<Elem>
    {
        readonly List<Elem> l;
        public Elems(List<Elem> l) : base(typeof(CodeElements)) { this.l = l; }
        public override IEnumerable<Elem> All => l;
        protected override string Key(Elem e) => e.Name;
    }

    /// <summary>FileCodeModel of a VB or C# file, read again whenever its buffer changed.</summary>
    public sealed class Fcm : Node
    {
        readonly PItem item;
        List<Elem> top;
        int ver = -1;
        public Fcm(PItem item) : base(typeof(FileCodeModel)) { this.item = item; }
        public PItem Parent => item;
        public object DTE => item.Proj.Dte.P;
        public string Language => item.Proj.IsVb ? CodeModelLanguageConstants.vsCMLanguageVB : CodeModelLanguageConstants.vsCMLanguageCSharp;
        public Elems CodeElements => new Elems(Top);
        internal List<Elem> Top
        {
            get
            {
                var b = item.Buf;
                if (ver != b.Ver) { top = item.Proj.IsVb ? ScanVb(b) : ScanCs(b); ver = b.Ver; }
                return top;
            }
        }

        static readonly Regex vbStrings = new Regex("\"[^\"]*\"");
        const string VbMods = @"^(?:(?:Public|Private|Friend|Protected|Partial|MustInherit|NotInheritable|Shadows|Shared|Overloads|Overrides|Overridable|NotOverridable|MustOverride|Static|Default|ReadOnly|WriteOnly|Async|Iterator|Widening|Narrowing|Custom)\s+)*";
        static readonly Regex vbDecl = new Regex(VbMods + @"(Namespace|Class|Module|Structure|Interface|Enum|Sub|Function|Property|Operator|Event|Declare)\s+(?:(?:Auto|Ansi|Unicode)\s+)?(?:(?:Sub|Function)\s+)?\[?([\w.]+)", RegexOptions.IgnoreCase);
        static readonly Regex vbEnd = new Regex(@"^End\s+(Namespace|Class|Module|Structure|Interface|Enum|Sub|Function|Property|Operator|Event)\b", RegexOptions.IgnoreCase);

        List<Elem> ScanVb(Buf b)
        {
            var top = new List<Elem>();
            var stack = new Stack<Elem>();
            for (int l = 1; l <= b.Lines; l++)
            {
                int first = l;
                string code = VbCode(b.Line(l));
                while (code.EndsWith(" _") && l < b.Lines) code = code.Substring(0, code.Length - 1) + VbCode(b.Line(++l));
                code = Regex.Replace(code, @"^\s*(<[^>]*>\s*)*", "").Trim();
                if (code.Length == 0) continue;
                var start = new Pt(b, b.Off(first, b.Line(first).Length - b.Line(first).TrimStart().Length + 1));
                var end = new Pt(b, b.Off(l, b.Line(l).TrimEnd().Length + 1));
                if (stack.Count > 0 && !stack.Peek().Body && stack.Peek().Kind == vsCMElement.vsCMElementProperty)
                {
                    if (Regex.IsMatch(code, @"^(Get|Set)\b", RegexOptions.IgnoreCase)) stack.Peek().Body = true;
                    else stack.Pop();
                }
                Match m;
                if ((m = vbEnd.Match(code)).Success)
                {
                    var k = Kind(m.Groups[1].Value);
                    while (stack.Count > 0) { var e = stack.Pop(); e.EndPoint = end; if (e.Kind == k || k == vsCMElement.vsCMElementClass && e.IsCodeType) break; }
                }
                else if (Regex.IsMatch(code, @"^Imports\s", RegexOptions.IgnoreCase) && stack.Count == 0)
                    Add(top, stack, new Elem(item, vsCMElement.vsCMElementImportStmt, code.Substring(8).Trim(), start) { EndPoint = end }, false);
                else if (Regex.IsMatch(code, @"^Option\s", RegexOptions.IgnoreCase) && stack.Count == 0)
                    Add(top, stack, new Elem(item, vsCMElement.vsCMElementOptionStmt, code, start) { EndPoint = end }, false);
                else if ((m = vbDecl.Match(code)).Success)
                {
                    var word = m.Groups[1].Value;
                    var e = new Elem(item, Kind(word), m.Groups[2].Value, start) { EndPoint = end };
                    bool body = !(word.Equals("Declare", StringComparison.OrdinalIgnoreCase) || Regex.IsMatch(code, @"\bMustOverride\b", RegexOptions.IgnoreCase)
                        || stack.Count > 0 && stack.Peek().Kind == vsCMElement.vsCMElementInterface && e.Kind != vsCMElement.vsCMElementClass
                        || e.Kind == vsCMElement.vsCMElementEvent && !Regex.IsMatch(code, @"\bCustom\b", RegexOptions.IgnoreCase));
                    if (e.Kind == vsCMElement.vsCMElementProperty && body) e.Body = false;
                    Add(top, stack, e, body);
                }
                else if (stack.Count > 0 && stack.Peek().IsCodeType && Regex.IsMatch(code, @"^Inherits\s", RegexOptions.IgnoreCase))
                    stack.Peek().Bases.AddRange(code.Substring(9).Split(',').Select(s => Regex.Replace(s.Trim(), @"\(Of.*$", "").Trim()));
            }
            return top;
        }

        static string VbCode(string line)
        {
            var s = vbStrings.Replace(line, m => new string(' ', m.Length));
            int c = s.IndexOf('\'');
            if (c >= 0) s = s.Substring(0, c);
            return Regex.IsMatch(s, @"^\s*REM\b", RegexOptions.IgnoreCase) ? "" : s.TrimEnd();
        }

        static vsCMElement Kind(string word)
        {
            switch (word.ToLower())
            {
                case "namespace": return vsCMElement.vsCMElementNamespace;
                case "class": return vsCMElement.vsCMElementClass;
                case "module": return vsCMElement.vsCMElementModule;
                case "structure": case "struct": return vsCMElement.vsCMElementStruct;
                case "interface": return vsCMElement.vsCMElementInterface;
                case "enum": return vsCMElement.vsCMElementEnum;
                case "property": return vsCMElement.vsCMElementProperty;
                case "event": return vsCMElement.vsCMElementEvent;
                default: return vsCMElement.vsCMElementFunction;
            }
        }

        static void Add(List<Elem> top, Stack<Elem> stack, Elem e, bool open)
        {
            if (stack.Count > 0) { e.Up = stack.Peek(); e.Up.Kids.Add(e); } else top.Add(e);
            if (open) stack.Push(e);
        }

        static readonly Regex csType = new Regex(@"\b(class|struct|interface|enum)\s+(\w+)([^:]*:\s*([^{]*?))?\s*(where\b.*)?$");
        static readonly Regex csFunc = new Regex(@"(~?\w+)\s*(<[^>]*>)?\s*\([^;]*\)\s*(:\s*(base|this)\s*\(.*\))?\s*(where\b.*)?$");
        static readonly HashSet<string> csWords = new HashSet<string> { "if", "for", "foreach", "while", "switch", "catch", "using", "lock", "fixed", "return", "new", "checked", "unchecked", "do", "else", "try", "finally", "get", "set", "add", "remove", "nameof", "typeof", "sizeof", "default" };

        /// <summary>Walks the code outside comments and strings; each '{' opens what the text before it declares.</summary>
        List<Elem> ScanCs(Buf b)
        {
            var top = new List<Elem>();
            var stack = new Stack<Elem>();
            var t = b.T;
            var head = new System.Text.StringBuilder();
            int headStart = -1;
            for (int i = 0; i < t.Length; i++)
            {
                char c = t[i];
                if (c == '/' && i + 1 < t.Length && t[i + 1] == '/') { while (i < t.Length && t[i] != '\n') i++; continue; }
                if (c == '/' && i + 1 < t.Length && t[i + 1] == '*') { i = t.IndexOf("*/", i + 2); if (i < 0) break; i++; continue; }
                if (c == '"' || c == '\'')
                {
                    if (headStart < 0) headStart = i;
                    bool verbatim = i > 0 && t[i - 1] == '@';
                    for (i++; i < t.Length && t[i] != c; i++) if (t[i] == '\\' && !verbatim) i++; else if (verbatim && t[i] == '"' && i + 1 < t.Length && t[i + 1] == '"') i++;
                    head.Append("\"\"");
                    continue;
                }
                if (c == '{' || c == '}' || c == ';')
                {
                    var h = Regex.Replace(head.ToString(), @"^\s*(\[[^\]]*\]\s*)*", "").Trim();
                    var at = headStart < 0 ? i : headStart;
                    if (c == ';' && stack.All(e => e.Kind == vsCMElement.vsCMElementNamespace) && h.StartsWith("using "))
                        Add(top, stack, new Elem(item, vsCMElement.vsCMElementImportStmt, Regex.Replace(h.Substring(6), @"^.*=", "").Trim(), new Pt(b, at)) { EndPoint = new Pt(b, i + 1) }, false);
                    else if (c == '{')
                    {
                        var up = stack.Count > 0 ? stack.Peek() : null;
                        bool inType = up != null && up.IsCodeType;
                        Match m;
                        Elem e;
                        if ((m = Regex.Match(h, @"^namespace\s+([\w.]+)$")).Success) e = new Elem(item, vsCMElement.vsCMElementNamespace, m.Groups[1].Value, new Pt(b, at));
                        else if ((m = csType.Match(h)).Success && (up == null || up.Kind == vsCMElement.vsCMElementNamespace || inType))
                        {
                            e = new Elem(item, Kind(m.Groups[1].Value), m.Groups[2].Value, new Pt(b, at));
                            if (m.Groups[4].Success) e.Bases.AddRange(m.Groups[4].Value.Split(',').Select(s => Regex.Replace(s.Trim(), "<.*$", "")));
                        }
                        else if (inType && (m = csFunc.Match(h)).Success && !csWords.Contains(m.Groups[1].Value)) e = new Elem(item, vsCMElement.vsCMElementFunction, m.Groups[1].Value, new Pt(b, at));
                        else if (inType && (m = Regex.Match(h, @"\s(\w+)$")).Success) e = new Elem(item, vsCMElement.vsCMElementProperty, m.Groups[1].Value, new Pt(b, at));
                        else e = new Elem(item, vsCMElement.vsCMElementOther, "", new Pt(b, at));
                        if (e.Kind == vsCMElement.vsCMElementOther) { e.Up = up; stack.Push(e); }
                        else Add(top, stack, e, true);
                    }
                    else if (c == '}' && stack.Count > 0) stack.Pop().EndPoint = new Pt(b, i + 1);
                    head.Clear(); headStart = -1;
                    continue;
                }
                if (headStart < 0 && !char.IsWhiteSpace(c)) headStart = i;
                head.Append(c);
            }
            return top;
        }
    }

    /// <summary>Project.CodeModel: the top elements of all the project's code files.</summary>
    public sealed class Cm : Node
    {
        readonly Proj p;
        public Cm(Proj p) : base(typeof(CodeModel)) { this.p = p; }
        public Elems CodeElements => new Elems(p.CodeItems().SelectMany(i => i.CodeModel.Top).ToList());
        public Proj Parent => p;
        public string Language => p.IsVb ? CodeModelLanguageConstants.vsCMLanguageVB : CodeModelLanguageConstants.vsCMLanguageCSharp;
    }
}
