// Stand-in for Visual Studio's solution and project objects (Solution, Projects, Project,
// ProjectItems, ProjectItem, Properties, Property, VSLangProj.VSProject/References/Reference) over a
// .sln or a VB/C# project file (SDK-style or not) and the files it names; changes are written back.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Xml;
using System.Xml.Linq;
using EnvDTE;

namespace VsHost
{
    public sealed class Sol : Node
    {
        internal readonly Dte Dte;
        internal readonly List<Proj> L = new List<Proj>();
        public Sol(Dte dte) : base(typeof(Solution)) { Dte = dte; }
        public string FullName { get; private set; } = "";
        public string FileName => FullName;
        public bool IsOpen => FullName != "";
        public object DTE => Dte.P;
        public object Parent => Dte.P;
        public Projs Projects => new Projs(this);
        public int Count => L.Count;
        public Proj Item(object index) => Projects.Item(index);
        public System.Collections.IEnumerator GetEnumerator() => Projects.GetEnumerator();
        internal string Dir => Path.GetDirectoryName(FullName);
        bool Backed;

        /// <summary>Opens a .sln, or a project file in a solution of its own name.</summary>
        public void Open(string fileName)
        {
            fileName = Dte.Norm(fileName);
            if (IsOpen) Close(false);
            if (fileName.EndsWith(".sln", StringComparison.OrdinalIgnoreCase))
            {
                FullName = fileName;
                Backed = true;
                foreach (Match m in Regex.Matches(File.ReadAllText(fileName), @"^Project\(""[^""]*""\)\s*=\s*""[^""]*"",\s*""([^""]*\.(vb|cs)proj)""", RegexOptions.Multiline))
                    L.Add(new Proj(this, Dte.Norm(Path.Combine(Dir, m.Groups[1].Value))));
            }
            else { FullName = Path.ChangeExtension(fileName, ".sln"); Backed = false; L.Add(new Proj(this, fileName)); }
            Dte.Changed();
            Dte.Ev.Sol.Raise("Opened");
        }

        public void Close(bool saveFirst)
        {
            if (saveFirst) Dte.SaveAll();
            foreach (var d in Dte.Docs.L.ToList()) d.Close(vsSaveChanges.vsSaveChangesNo);
            Dte.Ev.Sol.Raise("BeforeClosing");
            L.Clear();
            FullName = "";
            Dte.Changed();
            Dte.Ev.Sol.Raise("AfterClosing");
        }

        public Proj AddFromFile(string fileName, bool exclusive)
        {
            var p = new Proj(this, Dte.Norm(fileName));
            if (Backed)
            {
                var kind = p.IsVb ? Proj.VbKind : Proj.CsKind;
                var s = File.ReadAllText(FullName);
                var entry = $"Project(\"{kind}\") = \"{p.Name}\", \"{p.UniqueName.Replace('/', '\\')}\", \"{{{Guid.NewGuid().ToString().ToUpper()}}}\"\r\nEndProject\r\n";
                int g = s.IndexOf("Global", StringComparison.Ordinal);
                File.WriteAllText(FullName, g < 0 ? s + entry : s.Insert(g, entry));
            }
            L.Add(p);
            Dte.Changed();
            Dte.Ev.Sol.Raise("ProjectAdded", p.P);
            return p;
        }

        public void Remove(Proj proj)
        {
            if (Backed)
            {
                var rel = Regex.Escape(proj.UniqueName).Replace("/", @"[\\/]");
                File.WriteAllText(FullName, Regex.Replace(File.ReadAllText(FullName), @"^Project\([^\n]*""" + rel + @""".*?^EndProject\r?\n", "", RegexOptions.Multiline | RegexOptions.Singleline));
            }
            L.Remove(proj);
            Dte.Changed();
            Dte.Ev.Sol.Raise("ProjectRemoved", proj.P);
        }

        public PItem FindProjectItem(string fileName) => Dte.ItemOf(Dte.Norm(fileName));
    }

    public sealed class Projs : Coll<Proj>
    {
        readonly Sol s;
        public Projs(Sol s) : base(typeof(Projects)) { this.s = s; }
        public override IEnumerable<Proj> All => s.L;
        protected override string Key(Proj p) => p.Name;
        public override Proj Item(object index) => Find(index) ?? s.L.FirstOrDefault(p => p.UniqueName == index as string) ?? throw new ArgumentException("No project " + index);
        public Sol Parent => s;
        public object DTE => s.Dte.P;
        public string Kind => "{96410B9F-3542-4A14-877F-BC7227B51D3B}";
    }

    public sealed class Proj : Node
    {
        public const string VbKind = "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", CsKind = "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}";
        static readonly string[] actions = { "None", "Compile", "Content", "EmbeddedResource" };
        internal readonly Sol Sol;
        internal readonly Dte Dte;
        internal XDocument X;
        internal bool Sdk;
        internal PItems Root;
        public Proj(Sol sol, string fullName) : base(typeof(Project))
        {
            Sol = sol; Dte = sol.Dte; FullName = fullName;
            Load();
        }
        public string FullName { get; private set; }
        public string FileName => FullName;
        internal string Ext => Path.GetExtension(FullName);
        internal bool IsVb => Ext.Equals(".vbproj", StringComparison.OrdinalIgnoreCase);
        internal string CodeExt => IsVb ? ".vb" : ".cs";
        internal string Dir => Path.GetDirectoryName(FullName);
        public string Kind => IsVb ? VbKind : CsKind;
        public string UniqueName => Sol.IsOpen ? MakeRel(Sol.Dir, FullName) : FullName;
        public PItems ProjectItems => Root;
        public object DTE => Dte.P;
        public Projs Collection => Sol.Projects;
        public Cm CodeModel => new Cm(this);
        public VsProj Object => new VsProj(this);
        public bool Saved => true;
        public void Save(string fileName) => SaveXml();

        /// <summary>Renaming renames the project file.</summary>
        public string Name
        {
            get => Path.GetFileNameWithoutExtension(FullName);
            set
            {
                var old = Name;
                var to = Path.Combine(Dir, value + Ext);
                File.Move(FullName, to);
                FullName = to;
                Dte.Changed();
                Dte.Ev.Sol.Raise("ProjectRenamed", P, old);
            }
        }

        public Props Properties => new Props(new[] {
            new Prop("OutputType", () => Array.IndexOf(new[] { "winexe", "exe", "library" }, (Prop("OutputType") ?? (Sdk ? "Library" : "Exe")).ToLower()),
                     v => SetProp("OutputType", new[] { "WinExe", "Exe", "Library" }[Convert.ToInt32(v)])),
            new Prop("StartupObject", () => Prop("StartupObject") ?? "", v => SetProp("StartupObject", Convert.ToString(v))),
            new Prop("RootNamespace", () => Prop("RootNamespace"), v => SetProp("RootNamespace", Convert.ToString(v))),
            new Prop("DefaultNamespace", () => Prop("RootNamespace"), v => SetProp("RootNamespace", Convert.ToString(v))),
            new Prop("AssemblyName", () => Prop("AssemblyName") ?? Name, v => SetProp("AssemblyName", Convert.ToString(v))),
            new Prop("FullPath", () => Dir + Path.DirectorySeparatorChar, null),
            new Prop("FileName", () => Path.GetFileName(FullName), null) });

        XNamespace Ns => X.Root.Name.Namespace;
        IEnumerable<XElement> ItemEls(params string[] kinds) => X.Root.Elements(Ns + "ItemGroup").Elements().Where(e => kinds.Length == 0 || kinds.Contains(e.Name.LocalName));

        internal string Prop(string name)
        {
            var v = X.Root.Elements(Ns + "PropertyGroup").Elements(Ns + name).Select(e => e.Value).FirstOrDefault();
            return v ?? (name == "RootNamespace" ? Name : null);
        }

        internal void SetProp(string name, string value)
        {
            var e = X.Root.Elements(Ns + "PropertyGroup").Elements(Ns + name).FirstOrDefault();
            if (e != null) e.Value = value;
            else X.Root.Elements(Ns + "PropertyGroup").First().Add(new XElement(Ns + name, value));
            SaveXml();
        }

        internal void SaveXml()
        {
            using (var w = XmlWriter.Create(FullName, new XmlWriterSettings { Indent = true, OmitXmlDeclaration = X.Declaration == null }))
                X.Save(w);
        }

        internal static string MakeRel(string dir, string path) =>
            Uri.UnescapeDataString(new Uri(dir.TrimEnd('/') + "/").MakeRelativeUri(new Uri(path)).ToString()).Replace('/', Path.DirectorySeparatorChar);
        internal string Rel(string path) => MakeRel(Dir, path);
        internal string DefaultAction(string path) =>
            Path.GetExtension(path).Equals(CodeExt, StringComparison.OrdinalIgnoreCase) ? "Compile" : Path.GetExtension(path).Equals(".resx", StringComparison.OrdinalIgnoreCase) ? "EmbeddedResource" : "None";
        bool Globbed(string path) =>
            Sdk && Prop("EnableDefaultItems") != "false" && path.StartsWith(Dir + "/") && !Regex.IsMatch(Rel(path), @"(^|/)(bin|obj|\.[^/]*)(/|$)|\.user$|\.\w*proj$|\.sln$");

        /// <summary>Reads the items: an SDK project's default globs, then each item element's Include, Remove and Update.</summary>
        void Load()
        {
            X = XDocument.Load(FullName);
            Sdk = X.Root.Attribute("Sdk") != null || X.Root.Elements(Ns + "Import").Any(e => e.Attribute("Sdk") != null);
            var files = new Dictionary<string, (string act, XElement el)>();
            if (Sdk)
                foreach (var f in Directory.EnumerateFiles(Dir, "*", SearchOption.AllDirectories).Where(Globbed).OrderBy(f => f))
                    files[f] = (DefaultAction(f), null);
            foreach (var e in ItemEls("Compile", "EmbeddedResource", "None", "Content", "Folder"))
            {
                var path = new Func<string, string>(a => Dte.Norm(Path.Combine(Dir, a.Replace('\\', '/'))));
                if (e.Attribute("Remove") is XAttribute r) { files.Remove(path(r.Value)); continue; }
                var inc = (string)e.Attribute("Include") ?? (string)e.Attribute("Update");
                if (inc == null || inc.Contains("*")) continue;
                var full = path(inc);
                if (e.Attribute("Include") != null || files.ContainsKey(full))
                    files[full] = (e.Attribute("Include") == null ? files[full].act : e.Name.LocalName, e);
            }
            Root = new PItems(this, null, Dir);
            var byPath = new Dictionary<string, PItem>();
            foreach (var kv in files.OrderBy(f => Dependent(f.Key, f.Value.el, files) != null).ThenBy(f => f.Key))
            {
                string full = kv.Key, act = kv.Value.act;
                var el = kv.Value.el;
                var dep = Dependent(full, el, files);
                var into = dep != null && byPath.TryGetValue(dep, out var parent) ? parent.Kids : Folder(Path.GetDirectoryName(full), byPath);
                var it = new PItem(this, into, full, act == "Folder", act, el);
                into.L.Add(it);
                byPath[full] = it;
            }
        }

        string Dependent(string full, XElement el, Dictionary<string, (string, XElement)> files)
        {
            var dep = (string)el?.Element(Ns + "DependentUpon") ?? (string)el?.Attribute("DependentUpon");
            if (dep != null) return Dte.Norm(Path.Combine(Path.GetDirectoryName(full), dep));
            var name = Path.GetFileName(full);
            var main = Path.Combine(Path.GetDirectoryName(full), name.Split('.')[0] + CodeExt);
            return Sdk && main != full && files.ContainsKey(main) ? main : null;
        }

        PItems Folder(string dir, Dictionary<string, PItem> byPath)
        {
            if (dir == Dir || !dir.StartsWith(Dir + "/")) return Root;
            if (!byPath.TryGetValue(dir, out var f))
            {
                var up = Folder(Path.GetDirectoryName(dir), byPath);
                up.L.Add(f = new PItem(this, up, dir, true, "Folder", null));
                byPath[dir] = f;
            }
            return f.Kids;
        }

        internal IEnumerable<PItem> Files() => Walk(Root).Where(i => !i.IsFolder);
        static IEnumerable<PItem> Walk(PItems items) => items.L.SelectMany(i => new[] { i }.Concat(Walk(i.Kids)));
        internal IEnumerable<PItem> CodeItems() => Files().Where(i => i.CodeModel != null);
        internal IEnumerable<Elem> Classes() => CodeItems().SelectMany(i => Deep(i.CodeModel.Top)).Where(e => e.IsCodeType);
        static IEnumerable<Elem> Deep(IEnumerable<Elem> l) => l.SelectMany(e => new[] { e }.Concat(Deep(e.Kids)));

        /// <summary>Adds a file to the project (written to the project file unless an SDK glob already takes it).</summary>
        internal PItem AddFile(PItems into, string full)
        {
            var it = Files().FirstOrDefault(i => i.Full == full);
            if (it != null) return it;
            var act = DefaultAction(full);
            XElement el = null;
            if (!Globbed(full))
            {
                el = new XElement(Ns + act, new XAttribute("Include", Rel(full)));
                if (into.Owner is PItem p && !p.IsFolder) el.Add(new XElement(Ns + "DependentUpon", p.Name));
                Group(act).Add(el);
                SaveXml();
            }
            into.L.Add(it = new PItem(this, into, full, false, act, el));
            Dte.Changed();
            return it;
        }

        XElement Group(string act)
        {
            var g = ItemEls(act).FirstOrDefault()?.Parent;
            if (g == null) X.Root.Add(g = new XElement(Ns + "ItemGroup"));
            return g;
        }

        internal void SetAction(PItem it, string act)
        {
            if (it.Action == act) return;
            if (it.El?.Attribute("Include") != null) it.El.Name = Ns + act;
            else
            {
                Group(it.Action).Add(new XElement(Ns + it.Action, new XAttribute("Remove", Rel(it.Full))));
                Group(act).Add(it.El = new XElement(Ns + act, new XAttribute("Include", Rel(it.Full))));
            }
            it.Action = act;
            SaveXml();
        }

        internal static int ActionIndex(string act) => Math.Max(0, Array.IndexOf(actions, act));
        internal static string ActionName(object v) => actions[Convert.ToInt32(v)];

        /// <summary>Removes an item and the items under it; delete also removes the files.</summary>
        internal void RemoveItem(PItem it, bool delete)
        {
            foreach (var k in it.Kids.L.ToList()) RemoveItem(k, delete);
            var doc = Dte.Docs.L.FirstOrDefault(d => d.FullName == it.Full);
            doc?.Close(vsSaveChanges.vsSaveChangesNo);
            if (it.El?.Attribute("Include") != null) it.El.Remove();
            else if (!delete && Globbed(it.Full)) Group(it.Action).Add(new XElement(Ns + it.Action, new XAttribute("Remove", Rel(it.Full))));
            SaveXml();
            if (delete) { if (it.IsFolder) Directory.Delete(it.Full, true); else File.Delete(it.Full); }
            it.Coll.L.Remove(it);
            Dte.Changed();
        }

        internal IEnumerable<XElement> RefEls => ItemEls("Reference", "ProjectReference");
        internal XElement AddRef(Proj p)
        {
            var e = new XElement(Ns + "ProjectReference", new XAttribute("Include", Rel(p.FullName)), new XElement(Ns + "Name", p.Name));
            Group("ProjectReference").Add(e);
            SaveXml();
            return e;
        }
    }

    public sealed class PItems : Coll<PItem>
    {
        internal readonly List<PItem> L = new List<PItem>();
        internal readonly Proj Proj;
        internal readonly PItem Owner;
        readonly string dir;
        public PItems(Proj p, PItem owner, string dir) : base(typeof(ProjectItems)) { Proj = p; Owner = owner; this.dir = dir; }
        public override IEnumerable<PItem> All => L;
        protected override string Key(PItem i) => i.Name;
        public object Parent => (object)Owner ?? Proj;
        public Proj ContainingProject => Proj;
        public object DTE => Proj.Dte.P;
        public string Kind => Constants.vsProjectItemKindPhysicalFolder;
        public PItem AddFromFile(string fileName) => Proj.AddFile(this, Dte.Norm(fileName));
        /// <summary>Copies the template into this folder under the new name and adds it.</summary>
        public PItem AddFromTemplate(string fileName, string name)
        {
            var to = Path.Combine(dir, name);
            File.Copy(Dte.Norm(fileName), to);
            return AddFromFile(to);
        }
        public PItem AddFromFileCopy(string filePath) => AddFromTemplate(filePath, Path.GetFileName(filePath));
    }

    public sealed class PItem : Node
    {
        internal readonly Proj Proj;
        internal readonly PItems Coll, Kids;
        internal readonly string Full;
        internal readonly bool IsFolder;
        internal string Action;
        internal XElement El;
        Fcm fcm;
        public PItem(Proj p, PItems coll, string full, bool folder, string action, XElement el) : base(typeof(ProjectItem))
        {
            Proj = p; Coll = coll; Full = full; IsFolder = folder; Action = action; El = el;
            Kids = new PItems(p, this, folder ? full : Path.GetDirectoryName(full));
        }
        public string Name => Path.GetFileName(Full);
        public string Kind => IsFolder ? Constants.vsProjectItemKindPhysicalFolder : Constants.vsProjectItemKindPhysicalFile;
        public short FileCount => 1;
        public string get_FileNames(short index) => Full;
        public PItems ProjectItems => Kids;
        public PItems Collection => Coll;
        public Proj ContainingProject => Proj;
        public object DTE => Proj.Dte.P;
        internal Buf Buf => Proj.Dte.BufOf(Full);
        internal Fcm CodeModel => !IsFolder && Path.GetExtension(Full).Equals(Proj.CodeExt, StringComparison.OrdinalIgnoreCase) ? fcm ?? (fcm = new Fcm(this)) : null;
        public Fcm FileCodeModel => CodeModel;
        public Doc Document => Proj.Dte.Docs.L.FirstOrDefault(d => d.FullName == Full);
        public bool get_IsOpen(string viewKind) => Proj.Dte.WinList.Any(w => w.Item == this && Dte.SameView(w.ViewKind, viewKind));
        public bool Saved => !Proj.Dte.Bufs.TryGetValue(Full, out var b) || !b.Dirty;
        public bool get_IsDirty() => !Saved;
        public void Save(string fileName) { if (Proj.Dte.Bufs.TryGetValue(Full, out var b)) b.Save(); }
        public void Remove() => Proj.RemoveItem(this, false);
        public void Delete() => Proj.RemoveItem(this, true);

        /// <summary>Opens a text window, or (vsViewKindDesigner) the designer, which Dte.OpenDesigner makes.</summary>
        public Win Open(string viewKind) =>
            string.Equals(viewKind, Constants.vsViewKindDesigner, StringComparison.OrdinalIgnoreCase) ? Proj.Dte.OpenDesigner(this) : Proj.Dte.Open(Full).W;

        public Props Properties => new Props(new[] {
            new Prop("SubType", () => SubType, null),
            new Prop("BuildAction", () => Proj.ActionIndex(Action), v => Proj.SetAction(this, Proj.ActionName(v))),
            new Prop("FullPath", () => Full, null),
            new Prop("FileName", () => Name, null),
            new Prop("Extension", () => Path.GetExtension(Full), null) });

        /// <summary>From the project file, else Form/UserControl/Component by the class's base in this file and its nested files.</summary>
        internal string SubType
        {
            get
            {
                var s = (string)El?.Element(El.Name.Namespace + "SubType");
                if (s != null || CodeModel == null) return s ?? "";
                if (Coll.Owner != null && !Coll.Owner.IsFolder) return "";
                var text = string.Join("\n", new[] { this }.Concat(Kids.L).Where(i => i.CodeModel != null).Select(i => i.Buf.T));
                var m = Regex.Match(text, Proj.IsVb ? @"^\s*Inherits\s+([\w.]+)" : @"\bclass\s+\w+\s*:\s*([\w.]+)", RegexOptions.Multiline | RegexOptions.IgnoreCase);
                var b = m.Success ? m.Groups[1].Value.Split('.').Last() : "";
                return b == "Form" || b == "UserControl" || b == "Component" ? b : "Code";
            }
        }
    }

    public sealed class Props : Coll<Prop>
    {
        readonly Prop[] l;
        public Props(Prop[] l) : base(typeof(Properties)) { this.l = l; }
        public override IEnumerable<Prop> All => l;
        protected override string Key(Prop p) => p.Name;
    }

    public sealed class Prop : Node
    {
        readonly Func<object> get;
        readonly Action<object> set;
        public Prop(string name, Func<object> get, Action<object> set) : base(typeof(Property)) { Name = name; this.get = get; this.set = set; }
        public string Name { get; }
        public short NumIndices => 0;
        public object Value
        {
            get => get();
            set { if (set == null) throw new InvalidOperationException(Name + " is read-only"); set(value); }
        }
        public void let_Value(object v) => Value = v;
    }

    public sealed class VsProj : Node
    {
        readonly Proj p;
        public VsProj(Proj p) : base(typeof(VSLangProj.VSProject)) { this.p = p; }
        public Proj Project => p;
        public object DTE => p.Dte.P;
        public Refs References => new Refs(p);
    }

    public sealed class Refs : Coll<Ref>
    {
        readonly Proj p;
        public Refs(Proj p) : base(typeof(VSLangProj.References)) { this.p = p; }
        public override IEnumerable<Ref> All => p.RefEls.Select(e => new Ref(p, e)).ToList();
        protected override string Key(Ref r) => r.Name;
        public Proj ContainingProject => p;
        public Ref AddProject(Proj project) => new Ref(p, p.AddRef(project));
    }

    public sealed class Ref : Node
    {
        readonly Proj p;
        readonly XElement e;
        public Ref(Proj p, XElement e) : base(typeof(VSLangProj.Reference)) { this.p = p; this.e = e; }
        public string Name => (string)e.Element(e.Name.Namespace + "Name") ?? (e.Name.LocalName == "ProjectReference"
            ? Path.GetFileNameWithoutExtension(((string)e.Attribute("Include")).Replace('\\', '/')) : ((string)e.Attribute("Include")).Split(',')[0]);
        public Proj SourceProject => p.Sol.L.FirstOrDefault(x => x.Name == Name && e.Name.LocalName == "ProjectReference");
        public Proj ContainingProject => p;
        public void Remove() { e.Remove(); p.SaveXml(); }
    }
}
