// Stand-in for Visual Studio's Windows Forms designer: a DesignSurface loaded from a form's InitializeComponent and .resx files, with the root's Language and Localizable properties, its services, and saving to Form.resx / Form.<culture>.resx.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.ComponentModel.Design.Serialization;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Resources;
using System.Threading;
using System.Windows.Forms;
using System.Xml.Linq;

namespace VsHost
{
    /// <summary>One open forms designer. Load gives it; Host is the designer window's Object.</summary>
    public sealed class FormDesigner : DesignerLoader, ITypeDescriptorFilterService, IResourceService
    {
        readonly string codeFile, designerFile, resBase;
        readonly Action<string> addFile;
        readonly Func<string, string> read;
        readonly Action<string, string> write;
        readonly DesignSurface surface = new DesignSurface();
        IDesignerLoaderHost lh;
        ITypeDescriptorFilterService prevFilter;
        DesignerCode code;
        PropertyDescriptor langPd, locPd;
        CultureInfo lang = CultureInfo.InvariantCulture;
        bool localizable, metaDirty, edited, applying, closed;
        // invariant designer values by "<component>.<Property>" ("$this" for the root), and each culture's .resx ("" = Form.resx)
        readonly Dictionary<string, object> inv = new Dictionary<string, object>(), codeValues = new Dictionary<string, object>();
        readonly Dictionary<string, Dictionary<string, object>> res = new Dictionary<string, Dictionary<string, object>>();
        readonly HashSet<string> toWrite = new HashSet<string>();
        readonly Dictionary<string, DateTime> readAt = new Dictionary<string, DateTime>();
        List<XElement> meta = new List<XElement>();

        public IDesignerHost Host { get; private set; }
        public Control View => surface.View as Control;

        FormDesigner(string codeFile, string designerFile, Action<string> addFile, Func<string, string> read, Action<string, string> write)
        {
            this.codeFile = codeFile; this.designerFile = designerFile ?? codeFile; this.addFile = addFile;
            this.read = read ?? File.ReadAllText; this.write = write ?? File.WriteAllText;
            resBase = Path.Combine(Path.GetDirectoryName(codeFile), Path.GetFileNameWithoutExtension(codeFile));
        }

        /// <summary>Opens the designer of a form (codeFile Form1.vb/.cs; designerFile the file holding InitializeComponent, or null).
        /// addFileToProject gets each .resx the designer creates; read/write default to the file system.</summary>
        public static FormDesigner Load(string codeFile, string designerFile, Action<string> addFileToProject,
            Func<string, string> read = null, Action<string, string> write = null)
        {
            var d = new FormDesigner(codeFile, designerFile, addFileToProject, read, write);
            d.surface.BeginLoad(d);
            if (d.Host?.RootComponent == null) throw new InvalidOperationException("The designer could not load " + codeFile);
            return d;
        }

        public override void BeginLoad(IDesignerLoaderHost host)
        {
            lh = host; Host = host; applying = true;
            prevFilter = (ITypeDescriptorFilterService)host.GetService(typeof(ITypeDescriptorFilterService));
            host.RemoveService(typeof(ITypeDescriptorFilterService));
            host.AddService(typeof(ITypeDescriptorFilterService), this);
            host.AddService(typeof(IResourceService), this);
            foreach (var f in Directory.GetFiles(Path.GetDirectoryName(resBase), Path.GetFileName(resBase) + "*.resx"))
            {
                var c = Path.GetFileNameWithoutExtension(f).Substring(Path.GetFileName(resBase).Length).TrimStart('.');
                if (c == "" || IsCulture(c)) { res[c] = ReadResx(f); readAt[c] = File.GetLastWriteTimeUtc(f); }
                if (c == "") meta = XDocument.Load(f).Root.Elements("metadata").ToList();
            }
            localizable = Meta("$this.Localizable") == "True";
            code = new DesignerCode(read(designerFile), designerFile == codeFile ? "" : read(codeFile), designerFile.EndsWith(".vb", StringComparison.OrdinalIgnoreCase));
            code.Run(host, Res(""));
            var root = host.RootComponent;
            langPd = new DesignProp("Language", typeof(CultureInfo), root.GetType(), () => lang, v => SetLanguage((CultureInfo)v));
            locPd = new DesignProp("Localizable", typeof(bool), root.GetType(), () => localizable, v => SetLocalizable((bool)v));
            foreach (IComponent comp in host.Container.Components)
                foreach (PropertyDescriptor pd in TypeDescriptor.GetProperties(comp))
                    if (pd.IsLocalizable && pd.PropertyType == typeof(string) && !pd.IsReadOnly) codeValues[Key(comp, pd.Name)] = pd.GetValue(comp);
            foreach (var k in res.Values.SelectMany(r => r.Keys).Distinct())
                if (!codeValues.ContainsKey(k) && Target(k, out var o, out var p)) codeValues[k] = p.GetValue(o);
            foreach (var kv in codeValues)
            {
                inv[kv.Key] = kv.Value;
                if (localizable && Res("").TryGetValue(kv.Key, out var v)) inv[kv.Key] = Set(kv.Key, Val(v));
            }
            if (IsCulture(Meta("$this.Language") ?? "")) { lang = CultureInfo.GetCultureInfo(Meta("$this.Language")); Apply(); }
            ((IComponentChangeService)host).ComponentChanged += OnChanged;
            applying = false;
            host.EndLoad(code.ClassName, true, null);
        }

        public override void Dispose() { }

        static bool IsCulture(string name) { try { return CultureInfo.GetCultureInfo(name).Name != ""; } catch (ArgumentException) { return false; } }
        internal static object Val(object v) => v is ResXDataNode n ? n.GetValue((ITypeResolutionService)null) : v;
        Dictionary<string, object> Res(string c) => res.TryGetValue(c, out var r) ? r : res[c] = new Dictionary<string, object>();
        string Key(IComponent c, string prop) => (c == Host.RootComponent ? "$this" : c.Site.Name) + "." + prop;

        string Meta(string name) => (string)meta.FirstOrDefault(e => (string)e.Attribute("name") == name)?.Element("value");

        static Dictionary<string, object> ReadResx(string path)
        {
            var d = new Dictionary<string, object>();
            var data = new HashSet<string>(XDocument.Load(path).Root.Elements("data").Select(e => (string)e.Attribute("name")));
            using (var r = new ResXResourceReader(path) { UseResXDataNodes = true })
            {
                r.BasePath = Path.GetDirectoryName(path);
                foreach (DictionaryEntry e in r) if (data.Contains((string)e.Key)) d[(string)e.Key] = e.Value;
            }
            return d;
        }

        /// <summary>Reads again each culture's .resx that changed on disk since and has no edits here, as Visual Studio reloads a designer whose files changed outside it.</summary>
        void ReadChanged()
        {
            foreach (var f in Directory.GetFiles(Path.GetDirectoryName(resBase), Path.GetFileName(resBase) + ".*.resx"))
            {
                var c = Path.GetFileNameWithoutExtension(f).Substring(Path.GetFileName(resBase).Length + 1);
                if (IsCulture(c) && !toWrite.Contains(c) && (!readAt.TryGetValue(c, out var t) || t != File.GetLastWriteTimeUtc(f))) { res[c] = ReadResx(f); readAt[c] = File.GetLastWriteTimeUtc(f); }
            }
        }

        /// <summary>The object and descriptor a resource key names, e.g. "Button1.Text" or "$this.Text".</summary>
        bool Target(string key, out object obj, out PropertyDescriptor pd)
        {
            obj = null; pd = null;
            var parts = key.Split('.');
            if (parts.Length < 2 || key.StartsWith(">>")) return false;
            obj = parts[0] == "$this" ? Host.RootComponent : Host.Container.Components[parts[0]];
            for (int k = 1; obj != null && k < parts.Length - 1; k++) obj = TypeDescriptor.GetProperties(obj)[parts[k]]?.GetValue(obj);
            pd = obj == null ? null : TypeDescriptor.GetProperties(obj)[parts.Last()];
            return pd != null;
        }
        object Set(string key, object v)
        {
            if (Target(key, out var o, out var pd) && (v == null || pd.PropertyType.IsInstanceOfType(v)) && !Equals(pd.GetValue(o), v)) pd.SetValue(o, v);
            return v;
        }

        /// <summary>The value of key for culture c: its own .resx, then its parents', then the invariant value.</summary>
        object Resolve(CultureInfo c, string key)
        {
            for (; c.Name != ""; c = c.Parent)
                if (Res(c.Name).TryGetValue(key, out var v)) return Val(v);
            return inv.TryGetValue(key, out var i) ? i : null;
        }

        void Apply()
        {
            applying = true;
            try { foreach (var k in inv.Keys) Set(k, Resolve(lang, k)); }
            finally { applying = false; }
        }

        /// <summary>Keeps the current culture's edits: invariant values, or a culture's values that differ from its parent's.</summary>
        public override void Flush()
        {
            if (!edited) return;
            edited = false;
            foreach (var k in inv.Keys.ToList())
            {
                if (!Target(k, out var o, out var pd) || lang.Name != "" && !pd.IsLocalizable) continue;
                var v = pd.GetValue(o);
                if (lang.Name == "") inv[k] = v;
                else if (Equals(v, Resolve(lang.Parent, k))) Res(lang.Name).Remove(k);
                else Res(lang.Name)[k] = v;
            }
            toWrite.Add(lang.Name);
        }

        void OnChanged(object sender, ComponentChangedEventArgs e)
        {
            if (!applying && e.Member != langPd && e.Member != locPd) edited = true;
        }

        void SetLanguage(CultureInfo ci)
        {
            ci = ci ?? CultureInfo.InvariantCulture;
            if (ci.Equals(lang)) return;
            var old = lang;
            Flush();
            ReadChanged();
            lang = ci; metaDirty = true;
            if (ci.Name != "" && !localizable) { localizable = true; ((IComponentChangeService)Host).OnComponentChanged(Host.RootComponent, locPd, false, true); }
            Apply();
            ((IComponentChangeService)Host).OnComponentChanged(Host.RootComponent, langPd, old, ci);
            // reloading, as Visual Studio does after a Language change: Loading until LoadComplete
            Host.GetType().GetField("_loading", BindingFlags.NonPublic | BindingFlags.Instance)?.SetValue(Host, true);
            var ctx = SynchronizationContext.Current;
            if (ctx == null) EndReload(); else ctx.Post(_ => EndReload(), null);
        }
        void EndReload() { if (!closed) lh.EndLoad(code.ClassName, true, null); }

        void SetLocalizable(bool v)
        {
            if (v == localizable) return;
            if (!v) SetLanguage(CultureInfo.InvariantCulture);
            localizable = v; metaDirty = true;
            ((IComponentChangeService)Host).OnComponentChanged(Host.RootComponent, locPd, !v, v);
        }

        /// <summary>Writes Form.resx and the edited cultures' Form.<culture>.resx, and the texts into InitializeComponent.</summary>
        public void Save()
        {
            if (closed) return;
            Flush();
            var r0 = Res("");
            var changed = metaDirty || toWrite.Contains("");
            foreach (var kv in inv)
                if (!localizable) changed |= kv.Value is string && r0.Remove(kv.Key);
                else if ((r0.ContainsKey(kv.Key) || kv.Value is string s && s != "") && !(r0.TryGetValue(kv.Key, out var o) && Equals(Val(o), kv.Value))) { r0[kv.Key] = kv.Value; changed = true; }
            if (changed && (localizable || File.Exists(resBase + ".resx"))) WriteResx("");
            foreach (var c in toWrite.Where(c => c != "" && (Res(c).Count > 0 || File.Exists(resBase + "." + c + ".resx")))) WriteResx(c);
            toWrite.Clear(); metaDirty = false;
            var before = read(designerFile);
            var after = code.Rewrite(before, localizable, inv, codeValues);
            if (after != before) write(designerFile, after);
        }

        void WriteResx(string c)
        {
            var path = resBase + (c == "" ? "" : "." + c) + ".resx";
            var isNew = !File.Exists(path);
            using (var w = new ResXResourceWriter(path))
            {
                foreach (var kv in Res(c))
                    if (kv.Value is ResXDataNode n) w.AddResource(n);
                    else if (kv.Value is string s) w.AddResource(kv.Key, s);
                    else w.AddResource(kv.Key, kv.Value);
                if (Res(c).Count == 0) w.AddResource(">>", ""); // Mono's writer fails on no entries
                w.Generate();
            }
            var x = XDocument.Load(path);
            x.Root.Elements("data").Where(e => (string)e.Attribute("name") == ">>").Remove();
            if (c == "")
            {
                meta.RemoveAll(e => ((string)e.Attribute("name")).StartsWith("$this.L"));
                const string ms = ", mscorlib, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089";
                if (localizable) meta.Add(new XElement("metadata", new XAttribute("name", "$this.Localizable"), new XAttribute("type", "System.Boolean" + ms), new XElement("value", "True")));
                if (lang.Name != "") meta.Add(new XElement("metadata", new XAttribute("name", "$this.Language"), new XAttribute("type", "System.Globalization.CultureInfo" + ms), new XElement("value", lang.Name)));
                x.Root.Add(meta);
            }
            x.Save(path);
            readAt[c] = File.GetLastWriteTimeUtc(path);
            if (isNew) addFile?.Invoke(path);
        }

        /// <summary>Closes the designer, saving first if asked.</summary>
        public void Close(bool save)
        {
            if (closed) return;
            if (save) Save();
            closed = true;
            ((IComponentChangeService)Host).ComponentChanged -= OnChanged;
            surface.Dispose();
        }

        // ITypeDescriptorFilterService: the designer's own, which others may wrap; adds Language and Localizable to the root
        public bool FilterAttributes(IComponent component, IDictionary attributes) => prevFilter?.FilterAttributes(component, attributes) ?? true;
        public bool FilterEvents(IComponent component, IDictionary events) => prevFilter?.FilterEvents(component, events) ?? true;
        public bool FilterProperties(IComponent component, IDictionary properties)
        {
            prevFilter?.FilterProperties(component, properties);
            if (component == Host.RootComponent && langPd != null) { properties["Language"] = langPd; properties["Localizable"] = locPd; }
            return false; // not cached, so a wrapping filter takes effect at once
        }

        // IResourceService: readers and writers of the form's .resx per culture
        public IResourceReader GetResourceReader(CultureInfo info)
        {
            Flush();
            var d = new Hashtable();
            var name = (info ?? CultureInfo.InvariantCulture).Name;
            foreach (var kv in Res(name)) d[kv.Key] = Val(kv.Value);
            if (name == "" && localizable) foreach (var kv in inv) if (kv.Value is string) d[kv.Key] = kv.Value;
            return new DictReader(d);
        }
        public IResourceWriter GetResourceWriter(CultureInfo info) => new ResWriter(this, (info ?? CultureInfo.InvariantCulture).Name);

        sealed class DictReader : IResourceReader
        {
            readonly Hashtable d;
            public DictReader(Hashtable d) { this.d = d; }
            public IDictionaryEnumerator GetEnumerator() => d.GetEnumerator();
            IEnumerator IEnumerable.GetEnumerator() => d.GetEnumerator();
            public void Close() { }
            public void Dispose() { }
        }

        /// <summary>Writes its entries into the culture's .resx on Generate (merged with the entries already there).</summary>
        sealed class ResWriter : IResourceWriter
        {
            readonly FormDesigner d; readonly string c; readonly Dictionary<string, object> add = new Dictionary<string, object>();
            public ResWriter(FormDesigner d, string c) { this.d = d; this.c = c; }
            public void AddResource(string name, string value) => add[name] = value;
            public void AddResource(string name, object value) => add[name] = value;
            public void AddResource(string name, byte[] value) => add[name] = value;
            public void Generate()
            {
                d.Flush();
                foreach (var kv in add) { d.Res(c)[kv.Key] = kv.Value; if (c == "" && d.inv.ContainsKey(kv.Key)) d.inv[kv.Key] = kv.Value; }
                add.Clear();
                d.WriteResx(c);
                d.Apply();
            }
            public void Close() { }
            public void Dispose() { }
        }

        sealed class DesignProp : PropertyDescriptor
        {
            readonly Type type, owner; readonly Func<object> get; readonly Action<object> set;
            public DesignProp(string name, Type type, Type owner, Func<object> get, Action<object> set)
                : base(name, new Attribute[] { new CategoryAttribute("Design"), DesignOnlyAttribute.Yes }) { this.type = type; this.owner = owner; this.get = get; this.set = set; }
            public override Type ComponentType => owner;
            public override Type PropertyType => type;
            public override bool IsReadOnly => false;
            public override bool CanResetValue(object component) => false;
            public override void ResetValue(object component) { }
            public override bool ShouldSerializeValue(object component) => false;
            public override object GetValue(object component) => get();
            public override void SetValue(object component, object value) => set(value);
        }
    }
}
