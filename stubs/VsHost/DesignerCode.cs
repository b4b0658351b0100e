// Stand-in for Visual Studio's CodeDom designer serializer: runs a form's InitializeComponent (VB or C#) into designer components and writes changed localizable texts back into it.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Globalization;
using System.Linq;
using System.Reflection;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace VsHost
{
    sealed class DesignerCode
    {
        public string ClassName;
        public Type BaseType;
        readonly bool vb;
        string text;
        int bodyStart, bodyEnd;
        IDesignerHost host;
        IDictionary<string, object> res;
        readonly Dictionary<string, object> fields = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
        List<string> t; int i;

        public DesignerCode(string designerText, string otherText, bool vb)
        {
            this.vb = vb; text = designerText;
            var all = designerText + "\n" + otherText;
            ClassName = Regex.Match(all, @"\bclass\s+(\w+)", RegexOptions.IgnoreCase).Groups[1].Value;
            var b = Regex.Match(all, vb ? @"(?im)^\s*Inherits\s+([\w.]+)" : @"\bclass\s+\w+\s*:\s*([\w.]+)").Groups[1].Value;
            BaseType = FindType(b);
            if (BaseType == null || !typeof(Control).IsAssignableFrom(BaseType)) BaseType = b.EndsWith("Form") ? typeof(Form) : typeof(UserControl);
            FindBody();
        }

        void FindBody()
        {
            var m = Regex.Match(text, vb ? @"Sub\s+InitializeComponent\s*\(\s*\)[^\n]*\n" : @"void\s+InitializeComponent\s*\(\s*\)\s*\{", RegexOptions.IgnoreCase);
            if (!m.Success) { bodyStart = bodyEnd = 0; return; }
            bodyStart = m.Index + m.Length;
            if (vb) bodyEnd = Regex.Match(text.Substring(bodyStart), @"(?im)^\s*End\s+Sub").Index + bodyStart;
            else for (int d = 1, k = bodyStart; k < text.Length; k++)
                {
                    if (text[k] == '"') { k++; while (k < text.Length && text[k] != '"') k += text[k] == '\\' ? 2 : 1; }
                    else if (text[k] == '{') d++;
                    else if (text[k] == '}' && --d == 0) { bodyEnd = k; break; }
                }
        }

        /// <summary>Creates the root and the components and runs the statements; unknown statements are skipped.</summary>
        public void Run(IDesignerHost host, IDictionary<string, object> invariantResources)
        {
            this.host = host; res = invariantResources;
            Create(BaseType, ClassName);
            var body = text.Substring(bodyStart, bodyEnd - bodyStart);
            var stmts = vb ? Regex.Replace(body, @"\s_\r?\n", " ").Split('\n').Select(Tokens)
                : Split(Tokens(body));
            foreach (var s in stmts)
                try { t = s; i = 0; Exec(); } catch (Exception) { }
        }

        IComponent Create(Type type, string name)
        {
            var c = (IComponent)Activator.CreateInstance(type);
            var t0 = (c as Control)?.Text;
            host.Container.Add(c, name);
            if (c is Control k) k.Text = t0; // Mono's ControlDesigner sets Text to the name
            return c;
        }

        List<string> Tokens(string s)
        {
            var re = vb ? @"\s*(?:'[^\n]*|(""(?:[^""]|"""")*""c?|\d[\d.]*(?:[eE][+-]?\d+)?[A-Za-z!#@%&]*|\[?[A-Za-z_]\w*\]?|\S))"
                        : @"\s*(?://[^\n]*|/\*.*?\*/|(@""(?:[^""]|"""")*""|""(?:[^""\\]|\\.)*""|'(?:[^'\\]|\\.)+'|\d[\d.]*(?:[eE][+-]?\d+)?[A-Za-z]*|@?[A-Za-z_]\w*|::|\S))";
            return Regex.Matches(s, re, RegexOptions.Singleline).Cast<Match>().Where(x => x.Groups[1].Success)
                .Select(x => Regex.Replace(x.Groups[1].Value, @"^\[(.*)\]$|^@(\w+)$", "$1$2")).ToList();
        }
        static IEnumerable<List<string>> Split(List<string> all)
        {
            var cur = new List<string>();
            foreach (var x in all) if (x == ";") { yield return cur; cur = new List<string>(); } else cur.Add(x);
        }

        string Peek => i < t.Count ? t[i] : "";
        bool Eat(string s) { if (string.Equals(Peek, s, StringComparison.OrdinalIgnoreCase)) { i++; return true; } return false; }
        void Want(string s) { if (!Eat(s)) throw new FormatException(s); }
        bool IsMe(string s) => vb ? s.Equals("Me", StringComparison.OrdinalIgnoreCase) : s == "this";

        void Exec()
        {
            if (Eat("resources") && Eat(".") && Eat("ApplyResources"))
            {
                Want("("); var obj = Expr(); Want(","); var name = (string)Expr() + ".";
                foreach (var k in res.Keys.Where(k => k.StartsWith(name)).ToList())
                    try { SetPath(obj, k.Substring(name.Length), FormDesigner.Val(res[k])); } catch (Exception) { }
                return;
            }
            if (!IsMe(Peek)) return;
            i++;
            var names = new List<string>();
            while (Eat(".")) names.Add(t[i++]);
            var root = host.RootComponent;
            if (Eat("="))
            {
                if (names.Count == 1 && TypeDescriptor.GetProperties(root)[names[0]] == null)
                {
                    int at = i;
                    if (Eat("new")) { var type = TypeName(); if (typeof(IComponent).IsAssignableFrom(type)) { fields[names[0]] = Create(type, names[0]); return; } }
                    i = at;
                    fields[names[0]] = Expr();
                    return;
                }
                if (names.Last() == "Name") return;
                var v = Expr();
                SetPath(Member(root, names.Take(names.Count - 1)), names.Last(), v);
            }
            else if (Eat("("))
                Call(Member(root, names.Take(names.Count - 1)), null, names.Last(), Args(")"));
        }

        object Member(object obj, IEnumerable<string> path)
        {
            bool first = true;
            foreach (var n in path)
            {
                if (first && fields.TryGetValue(n, out var f)) obj = f;
                else obj = Get(obj, obj.GetType(), n);
                first = false;
            }
            return obj;
        }
        static object Get(object obj, Type type, string n)
        {
            var fl = BindingFlags.Public | (obj == null ? BindingFlags.Static : BindingFlags.Instance) | BindingFlags.IgnoreCase;
            var p = type.GetProperty(n, fl);
            if (p != null) return p.GetValue(obj, null);
            var f = type.GetField(n, fl);
            if (f != null) return f.GetValue(obj);
            throw new MissingMemberException(type.Name, n);
        }

        /// <summary>Sets obj's property (a dotted path) through its PropertyDescriptor.</summary>
        public static void SetPath(object obj, string path, object v)
        {
            var parts = path.Split('.');
            for (int k = 0; k < parts.Length - 1; k++) obj = TypeDescriptor.GetProperties(obj)[parts[k]].GetValue(obj);
            var pd = TypeDescriptor.GetProperties(obj)[parts.Last()];
            pd.SetValue(obj, Coerce(v, pd.PropertyType));
        }

        List<object> Args(string close)
        {
            var a = new List<object>();
            if (Eat(close)) return a;
            do a.Add(Expr()); while (Eat(","));
            Want(close);
            return a;
        }

        object Expr()
        {
            var v = Unary();
            while (true)
            {
                if (Eat("Or") || Eat("|")) { var r = Unary(); v = Enum.ToObject(v.GetType(), Convert.ToInt64(v) | Convert.ToInt64(r)); }
                else if (Eat("&") || Eat("+")) { var r = Unary(); v = v is string || r is string || v is char ? string.Concat(v, r) : (object)(Convert.ToDouble(v) + Convert.ToDouble(r)); }
                else return v;
            }
        }
        object Unary()
        {
            if (Eat("-")) { var v = Unary(); return Coerce(-Convert.ToDouble(v), v.GetType()); }
            return Primary();
        }

        object Primary()
        {
            var s = t[i++];
            var lo = s.ToLowerInvariant();
            if (s[0] == '"' && vb) return s.EndsWith("c") ? (object)s[1] : s.Substring(1, s.Length - 2).Replace("\"\"", "\"");
            if (s.StartsWith("@\"")) return s.Substring(2, s.Length - 3).Replace("\"\"", "\"");
            if (s[0] == '"') return Regex.Unescape(s.Substring(1, s.Length - 2));
            if (s[0] == '\'') return Regex.Unescape(s.Substring(1, s.Length - 2))[0];
            if (char.IsDigit(s[0]) || s[0] == '.') return Number(s);
            switch (lo)
            {
                case "true": return true;
                case "false": return false;
                case "nothing": case "null": return null;
                case "new":
                    {
                        var type = TypeName();
                        var a = Eat("(") ? Args(")") : new List<object>();
                        if (Eat("[")) { while (!Eat("]")) i++; }
                        if (!Eat("{")) return Call(null, type, ".ctor", a);
                        var el = Args("}");
                        var arr = Array.CreateInstance(type, el.Count);
                        for (int k = 0; k < el.Count; k++) arr.SetValue(Coerce(el[k], type), k);
                        return arr;
                    }
                case "ctype": case "directcast": case "trycast":
                    { Want("("); var v = Expr(); Want(","); var type = TypeName(); Want(")"); return Coerce(v, type); }
                case "gettype": case "typeof":
                    { Want("("); var type = TypeName(); Want(")"); return type; }
                case "resources":
                    { Want("."); i++; Want("("); var k = (string)Expr(); Want(")"); return res.TryGetValue(k, out var r) ? FormDesigner.Val(r) : null; }
                case "(":
                    {
                        int at = i;
                        try { var type = TypeName(); if (type != null && Eat(")") && (Peek == "(" || Peek == "-" || char.IsLetterOrDigit(Peek.FirstOrDefault()) || Peek.StartsWith("\""))) return Coerce(Unary(), type); } catch (Exception) { }
                        i = at; var v = Expr(); Want(")"); return v;
                    }
            }
            if (IsMe(s)) { var names = new List<string>(); while (Eat(".")) names.Add(t[i++]); return Member(host.RootComponent, names); }
            var parts = new List<string> { s };
            while (Eat(".") || Eat("::")) parts.Add(t[i++]);
            if (parts.Last() == "ChrW" || parts.Last() == "Chr") { Want("("); var c = (char)Convert.ToInt32(Expr()); Want(")"); return c; }
            for (int n = parts.Count; n > 0; n--)
            {
                var type = FindType(string.Join(".", parts.Take(n)));
                if (type == null) continue;
                object obj = null;
                for (int k = n; k < parts.Count; k++)
                {
                    if (k == parts.Count - 1 && Eat("(")) return Call(obj, obj?.GetType() ?? type, parts[k], Args(")"));
                    obj = Get(obj, obj?.GetType() ?? type, parts[k]);
                }
                return obj ?? (n == parts.Count ? type : null);
            }
            throw new FormatException(s);
        }

        object Number(string s)
        {
            var m = Regex.Match(s, @"^([\d.]+(?:[eE][+-]?\d+)?)(\w*|[!#@%&])$");
            var n = m.Groups[1].Value; var suf = m.Groups[2].Value.ToUpperInvariant();
            var ci = CultureInfo.InvariantCulture;
            switch (suf)
            {
                case "F": case "!": return float.Parse(n, ci);
                case "R": case "#": return double.Parse(n, ci);
                case "D": return vb ? (object)decimal.Parse(n, ci) : double.Parse(n, ci);
                case "M": case "@": return decimal.Parse(n, ci);
                case "L": case "&": return long.Parse(n, ci);
            }
            return n.Contains('.') || n.Contains('e') || n.Contains('E') ? (object)double.Parse(n, ci) : int.TryParse(n, NumberStyles.Integer, ci, out var v) ? (object)v : long.Parse(n, ci);
        }

        Type TypeName()
        {
            var name = t[i++];
            while (Eat(".") || Eat("::")) name += "." + t[i++];
            return FindType(name) ?? throw new TypeLoadException(name);
        }

        static readonly Dictionary<string, Type> Keywords = new Dictionary<string, Type>(StringComparer.OrdinalIgnoreCase)
        {
            { "object", typeof(object) }, { "string", typeof(string) }, { "int", typeof(int) }, { "integer", typeof(int) }, { "byte", typeof(byte) },
            { "float", typeof(float) }, { "single", typeof(float) }, { "double", typeof(double) }, { "bool", typeof(bool) }, { "boolean", typeof(bool) },
            { "char", typeof(char) }, { "long", typeof(long) }, { "short", typeof(short) }, { "decimal", typeof(decimal) },
        };
        static Type FindType(string name)
        {
            if (string.IsNullOrEmpty(name)) return null;
            name = Regex.Replace(name, @"^(Global|global)\.", "");
            if (Keywords.TryGetValue(name, out var k)) return k;
            var asms = new[] { typeof(Form).Assembly, typeof(System.Drawing.Point).Assembly, typeof(Component).Assembly, typeof(object).Assembly }
                .Concat(AppDomain.CurrentDomain.GetAssemblies()).Distinct();
            foreach (var n in name.Contains('.') ? new[] { name } : new[] { name, "System.Windows.Forms." + name, "System.Drawing." + name, "System." + name })
                foreach (var a in asms)
                {
                    var type = a.GetType(n, false);
                    if (type != null) return type;
                }
            return null;
        }

        static object Call(object obj, Type type, string name, List<object> a)
        {
            type = type ?? obj.GetType();
            var cands = name == ".ctor" ? type.GetConstructors().Cast<MethodBase>()
                : type.GetMethods(BindingFlags.Public | BindingFlags.Static | BindingFlags.Instance).Where(m => m.Name.Equals(name, StringComparison.OrdinalIgnoreCase));
            if (name == ".ctor" && a.Count == 0 && type.IsValueType) return Activator.CreateInstance(type);
            foreach (var m in cands.Where(m => m.GetParameters().Length == a.Count).OrderBy(m => m.GetParameters().Count(p => !a[p.Position]?.GetType().Equals(p.ParameterType) ?? false)))
                try
                {
                    var args = m.GetParameters().Select(p => Coerce(a[p.Position], p.ParameterType)).ToArray();
                    return m is ConstructorInfo c ? c.Invoke(args) : m.Invoke(obj, args);
                }
                catch (Exception) { }
            throw new MissingMethodException(type.Name, name);
        }

        static object Coerce(object v, Type type)
        {
            if (v == null || type.IsInstanceOfType(v)) return v;
            if (type.IsEnum) return Enum.ToObject(type, Convert.ToInt64(v));
            if (v is IConvertible && typeof(IConvertible).IsAssignableFrom(type)) return Convert.ChangeType(v, type, CultureInfo.InvariantCulture);
            throw new InvalidCastException(type.Name);
        }

        /// <summary>Writes the texts back: each "Me.X.P = ..." of a key in texts gets the text (a literal, or
        /// resources.GetString when localizable); keys changed from codeValues and without a statement get one.</summary>
        public string Rewrite(string current, bool localizable, IDictionary<string, object> texts, IDictionary<string, object> codeValues)
        {
            text = current;
            FindBody();
            if (bodyEnd == 0) return text;
            var lines = text.Substring(bodyStart, bodyEnd - bodyStart).Split('\n').ToList();
            var me = vb ? "Me" : "this";
            var seen = new HashSet<string>();
            var re = new Regex(@"^(\s*)" + me + @"\.(?:(\w+)\.)?(\w+)\s*=\s*(""|@""|resources\.GetString\(|Global\.Microsoft\.VisualBasic|Microsoft\.VisualBasic)");
            for (int k = 0; k < lines.Count; k++)
            {
                var ar = Regex.Match(lines[k], @"resources\.ApplyResources\(" + me + @"\.(\w+)|resources\.ApplyResources\(" + me + ",");
                if (ar.Success) seen.UnionWith(texts.Keys.Where(x => x.StartsWith((ar.Groups[1].Success ? ar.Groups[1].Value : "$this") + ".")));
                var m = re.Match(lines[k]);
                var key = (m.Groups[2].Success ? m.Groups[2].Value : "$this") + "." + m.Groups[3].Value;
                if (!m.Success || !(texts.TryGetValue(key, out var v) && v is string)) continue;
                seen.Add(key);
                if (m.Groups[4].Value.StartsWith("resources") != localizable || !Equals(v, codeValues.TryGetValue(key, out var c0) ? c0 : null))
                    lines[k] = Statement(m.Groups[1].Value, key, (string)v, localizable);
            }
            int at = lines.FindLastIndex(l => Regex.IsMatch(l, @"^\s*" + me + @"\.ResumeLayout\(")); if (at < 0) at = lines.Count - 1;
            var ind = Regex.Match(lines[Math.Max(0, at)], @"^\s*").Value;
            foreach (var kv in texts)
                if (kv.Value is string s && !seen.Contains(kv.Key) && (localizable ? s != "" : !Equals(s, codeValues.TryGetValue(kv.Key, out var c) ? c : null)))
                    lines.Insert(at++, Statement(ind, kv.Key, s, localizable));
            var body = string.Join("\n", lines);
            if (localizable && body.Contains("resources.GetString(") && !body.Contains("ComponentResourceManager"))
            {
                var nl = text.Contains("\r\n") ? "\r\n" : "\n";
                body = (vb ? "" : nl) + ind + (vb ? "Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(" + ClassName + "))"
                                 : "System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(" + ClassName + "));")
                    + nl + body.TrimStart('\r', '\n');
            }
            if (!localizable && Regex.Matches(body, @"\bresources\.").Count == 0) body = Regex.Replace(body, @"^[^\n]*\bresources\b[^\n]*ComponentResourceManager\([^\n]*\n", "", RegexOptions.Multiline);
            return text.Substring(0, bodyStart) + body + text.Substring(bodyEnd);
        }

        string Statement(string ind, string key, string v, bool localizable)
        {
            var lhs = ind + (vb ? "Me" : "this") + (key.StartsWith("$this.") ? key.Substring(5) : "." + key) + " = ";
            string rhs;
            if (localizable) rhs = "resources.GetString(\"" + key + "\")";
            else if (vb) rhs = "\"" + v.Replace("\"", "\"\"").Replace("\r", "\" & Global.Microsoft.VisualBasic.ChrW(13) & \"").Replace("\n", "\" & Global.Microsoft.VisualBasic.ChrW(10) & \"") + "\"";
            else rhs = "\"" + v.Replace("\\", "\\\\").Replace("\"", "\\\"").Replace("\r", "\\r").Replace("\n", "\\n").Replace("\t", "\\t") + "\"";
            return lhs + rhs + (vb ? "" : ";") + (text.Contains("\r\n") ? "\r" : "");
        }
    }
}
