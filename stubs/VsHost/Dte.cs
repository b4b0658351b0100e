// Stand-in for Visual Studio's DTE and its windows, documents, output window, commands and command
// bars (Microsoft.Office.Core stand-in), events, add-in object and Solution Explorer (UIHierarchy).
using System;
using System.Collections;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using EnvDTE;
using Extensibility;
using Microsoft.Office.Core;

namespace VsHost
{
    /// <summary>What the main window does for the model; the model runs without one too.</summary>
    public interface IUi
    {
        void Show(Win w, bool visible);
        void Activate(Win w);
        void Output(Pane p, string text);
        void Changed();
    }

    public sealed class Dte : Node
    {
        public const string SolExpKind = "{3AE79031-E1BC-11D0-8F78-00A0C9110057}";
        public readonly Sol Sol;
        internal readonly Dictionary<string, Buf> Bufs = new Dictionary<string, Buf>();
        readonly Dictionary<Buf, Doc> docs = new Dictionary<Buf, Doc>();
        internal readonly Docs Docs;
        internal readonly List<Win> WinList = new List<Win>();
        internal readonly OutWin Out;
        internal readonly Hier Hier;
        internal readonly Cmds Cmds;
        internal readonly Bars Bars = new Bars();
        internal readonly Evts Ev;
        internal Win Active;
        Doc lastDoc;
        internal object Selected;
        internal bool ShowAll;
        public IUi Ui;
        public AddInObj AddIn;
        System.Diagnostics.Process build;
        bool building, cancel;

        public Dte() : base(typeof(DTE), typeof(_DTE))
        {
            Sol = new Sol(this);
            Docs = new Docs(this);
            Ev = new Evts(this);
            Out = new OutWin(this);
            Hier = new Hier(this);
            Cmds = new Cmds(this);
            WinList.Add(Out.Window = new Win(this, "Output", Constants.vsWindowKindOutput, Out));
            WinList.Add(Hier.Window = new Win(this, "Solution Explorer", SolExpKind, Hier));
            Active = Hier.Window;
            Builtins();
        }

        public static string Norm(string path) => Path.GetFullPath(path.Trim().Trim('"').Replace('\\', '/')).TrimEnd('/');
        internal static bool SameView(string a, string b) =>
            b == null || b == Constants.vsViewKindAny || string.Equals(a, b, StringComparison.OrdinalIgnoreCase) || a != Constants.vsViewKindDesigner && b != Constants.vsViewKindDesigner;

        public string Version => "7.10";
        public string Name => "Microsoft Development Environment";
        public string FullName => Assembly.GetEntryAssembly()?.Location;
        public Sol Solution => Sol;
        public Docs Documents => Docs;
        public Doc ActiveDocument => Active?.Doc ?? lastDoc;
        public Win ActiveWindow => Active;
        public Wins Windows => new Wins(this, () => WinList);
        public Cmds Commands => Cmds;
        public object CommandBars => Bars;
        public Evts Events => Ev;
        public void Quit() => (Ui as Form)?.Close();

        /// <summary>The commands the add-in sends; arguments may follow the name.</summary>
        public void ExecuteCommand(string commandName, string commandArgs)
        {
            var s = (commandName + " " + commandArgs).Trim();
            int sp = s.IndexOf(' ');
            var arg = sp < 0 ? "" : s.Substring(sp + 1).Trim().Trim('"');
            var cmd = Cmds.L.FirstOrDefault(c => c.Name.Equals(sp < 0 ? s : s.Substring(0, sp), StringComparison.OrdinalIgnoreCase));
            if (cmd == null || !cmd.IsAvailable) throw new COMException("Command \"" + s + "\" is not available.");
            cmd.Run(arg);
        }

        void Builtins()
        {
            Cmds.Builtin("File.SaveAll", () => true, a => SaveAll());
            Cmds.Builtin("File.OpenFile", () => true, a => Open(Norm(a)).W.Activate());
            Cmds.Builtin("Project.ShowAllFiles", () => Sol.IsOpen, a => { ShowAll = !ShowAll; Changed(); });
            Cmds.Builtin("Edit.Delete", () => Selected is PItem || Selected is string, a => DeleteSelected());
            Cmds.Builtin("Build.Cancel", () => building, a => { cancel = true; try { build?.Kill(); } catch (InvalidOperationException) { } });
            Cmds.Builtin("View.ViewDesigner", () => Selected is PItem i && new[] { "Form", "UserControl", "Component" }.Contains(i.SubType), a => ((PItem)Selected).Open(Constants.vsViewKindDesigner)?.Activate());
        }

        /// <summary>ProjectItem.Open(vsViewKindDesigner): the form's designer window (once), whose Object is
        /// the IDesignerHost; the form's code goes through the text buffers, new .resx files into the project.</summary>
        internal Win OpenDesigner(PItem item)
        {
            var d = DocOf(BufOf(item.Full));
            if (d.DW == null)
            {
                var df = Path.ChangeExtension(item.Full, ".Designer" + Path.GetExtension(item.Full));
                d.Designer = FormDesigner.Load(item.Full, File.Exists(df) ? df : null, f => item.Kids.AddFromFile(f),
                    f => BufOf(f).T, (f, t) => { var b = BufOf(f); b.Set(0, b.T.Length, t, null); b.Save(); });
                d.DW = new Win(this, item.Name + " [Design]", "{7651A702-06E5-11D1-8EBD-00A0C90F26EA}", d.Designer.Host) { Doc = d, Item = item, ViewKind = Constants.vsViewKindDesigner, Kind = "Document" };
                WinList.Add(d.DW);
                if (!Docs.L.Contains(d)) Docs.L.Add(d);
                d.DW.Visible = true;
            }
            return d.DW;
        }

        internal Buf BufOf(string path)
        {
            if (!Bufs.TryGetValue(path, out var b)) Bufs[path] = b = new Buf(this, path);
            return b;
        }
        internal Doc DocOf(Buf b) => docs.TryGetValue(b, out var d) ? d : docs[b] = new Doc(this, b);
        internal PItem ItemOf(string path) => Sol.L.SelectMany(p => p.Files()).FirstOrDefault(i => i.Full == path);

        /// <summary>Opens a file in a text window (once).</summary>
        internal Doc Open(string path)
        {
            var d = DocOf(BufOf(path));
            if (d.W == null)
            {
                var item = ItemOf(path);
                d.W = new Win(this, d.Name, "{F1536EF8-92EC-443C-9ED7-FDADF150DA82}", new TextWin(d.B)) { Doc = d, Item = item, ViewKind = Constants.vsViewKindTextView, Kind = "Document" };
                ((TextWin)d.W.Obj).Window = d.W;
                WinList.Add(d.W);
                Docs.L.Add(d);
                d.W.Visible = true;
            }
            return d;
        }

        internal void CloseWin(Win w)
        {
            if (w.Doc != null && w == w.Doc.DW) w.Doc.DW = null;
            else if (w.Doc != null) { Docs.L.Remove(w.Doc); w.Doc.W = null; if (lastDoc == w.Doc) lastDoc = Docs.L.LastOrDefault(); }
            WinList.Remove(w);
            w.Visible = false;
            if (Active == w) Active = Hier.Window;
            (w.Ui as Form)?.Dispose();
        }

        /// <summary>Makes w the active window and raises WindowActivated; ui is false when the window itself was clicked.</summary>
        internal void Activate(Win w, bool ui)
        {
            if (w.Doc != null) lastDoc = w.Doc;
            if (ui) { if (!w.Visible) w.Visible = true; Ui?.Activate(w); (w.Ui as Form)?.Activate(); }
            if (Active == w) return;
            var lost = Active;
            Active = w;
            Ev.Win.Raise(w, lost);
        }

        public IEnumerable<Buf> DirtyBufs => Bufs.Values.Where(b => b.Dirty);
        public void SaveAll() { foreach (var d in docs.Values.ToList()) d.Designer?.Save(); foreach (var b in DirtyBufs.ToList()) b.Save(); }
        internal void Changed() => Ui?.Changed();

        void DeleteSelected()
        {
            if (Selected is PItem i) i.Delete();
            else if (Selected is string p) { if (Directory.Exists(p)) Directory.Delete(p, true); else File.Delete(p); Changed(); }
            Selected = null;
        }

        /// <summary>Raises OnBuildBegin; unless a handler sent Build.Cancel, builds with dotnet into the Build pane.</summary>
        public void Build()
        {
            if (building || !Sol.IsOpen) return;
            building = true; cancel = false;
            var pane = Out.Panes.Find("Build") ?? Out.Panes.Add("Build");
            Ev.Build.Raise("OnBuildBegin", vsBuildScope.vsBuildScopeSolution, vsBuildAction.vsBuildActionBuild);
            if (cancel) { pane.OutputString("Build cancelled.\n"); Done(); return; }
            var target = File.Exists(Sol.FullName) ? Sol.FullName : Sol.L.First().FullName;
            build = new System.Diagnostics.Process { StartInfo = new ProcessStartInfo("dotnet", "build \"" + target + "\"") { UseShellExecute = false, RedirectStandardOutput = true, RedirectStandardError = true }, EnableRaisingEvents = true };
            build.OutputDataReceived += (s, e) => { if (e.Data != null) Post(() => pane.OutputString(e.Data + "\n")); };
            build.ErrorDataReceived += (s, e) => { if (e.Data != null) Post(() => pane.OutputString(e.Data + "\n")); };
            build.Exited += (s, e) => Post(Done);
            try { build.Start(); build.BeginOutputReadLine(); build.BeginErrorReadLine(); }
            catch (Exception ex) { pane.OutputString(ex.Message + "\n"); Done(); }
        }
        void Post(Action a) { if (Ui is Control c && c.InvokeRequired) c.BeginInvoke(a); else a(); }
        void Done() { building = false; build = null; Ev.Build.Raise("OnBuildDone", vsBuildScope.vsBuildScopeSolution, vsBuildAction.vsBuildActionBuild); }

        /// <summary>What Visual Studio does to load an add-in: the AddIn object, then OnConnection.</summary>
        public void Connect(IDTExtensibility2 connect)
        {
            AddIn = new AddInObj(this, connect);
            Array custom = new object[0];
            connect.OnConnection(P, ext_ConnectMode.ext_cm_AfterStartup, AddIn.P, ref custom);
        }

        /// <summary>Closing: OnBeginShutdown, the solution closes, then OnDisconnection.</summary>
        public void Shutdown()
        {
            Array custom = new object[0];
            (AddIn?.Object as IDTExtensibility2)?.OnBeginShutdown(ref custom);
            if (Sol.IsOpen) Sol.Close(false);
            (AddIn?.Object as IDTExtensibility2)?.OnDisconnection(ext_DisconnectMode.ext_dm_HostShutdown, ref custom);
            AddIn = null;
        }
    }

    public sealed class AddInObj : Node
    {
        readonly Dte d;
        public AddInObj(Dte d, object connect) : base(typeof(AddIn))
        {
            this.d = d; Object = connect;
            ProgID = connect.GetType().GetCustomAttribute<ProgIdAttribute>()?.Value ?? connect.GetType().FullName;
            Guid = "{" + connect.GetType().GUID.ToString().ToUpper() + "}";
        }
        public string ProgID { get; }
        public string Guid { get; }
        public string Name => ProgID;
        public string Description => ProgID;
        public object Object { get; set; }
        public bool Connected => d.AddIn == this;
        public object DTE => d.P;
    }

    public sealed class Docs : Coll<Doc>
    {
        internal readonly List<Doc> L = new List<Doc>();
        readonly Dte d;
        public Docs(Dte d) : base(typeof(Documents)) { this.d = d; }
        public override IEnumerable<Doc> All => L;
        public override Doc Item(object index) =>
            index is string s && Path.IsPathRooted(s.Replace('\\', '/')) ? L.FirstOrDefault(x => x.FullName == Dte.Norm(s)) ?? throw new ArgumentException("Not open: " + s) : base.Item(index);
        protected override string Key(Doc x) => x.Name;
        public object DTE => d.P;
        public object Parent => d.P;
        public Doc Open(string path, string kind, bool readOnly) => d.Open(Dte.Norm(path));
        public void SaveAll() => d.SaveAll();
        public void CloseAll(vsSaveChanges save) { foreach (var x in L.ToList()) x.Close(save); }
    }

    public sealed class Doc : Node
    {
        internal readonly Dte D;
        internal readonly Buf B;
        internal Win W, DW;
        internal FormDesigner Designer;
        public Doc(Dte d, Buf b) : base(typeof(Document)) { D = d; B = b; }
        public string FullName => B.Path;
        public string Name => System.IO.Path.GetFileName(B.Path);
        public string Path => System.IO.Path.GetDirectoryName(B.Path) + "/";
        public string Kind => Constants.vsDocumentKindText;
        public string Language => B.TextDoc.Language;
        public bool ReadOnly => false;
        public PItem ProjectItem => D.ItemOf(B.Path);
        public Wins Windows => new Wins(D, () => W == null ? new Win[0] : new[] { W });
        public Win ActiveWindow => W;
        public Docs Collection => D.Docs;
        public object DTE => D.P;
        public object Object(string modelKind) => B.TextDoc;
        public Sel Selection => B.TextDoc.Selection;
        public bool Saved { get => !B.Dirty; set => B.Dirty = !value; }
        public vsSaveStatus Save(string fileName) { B.Save(); return vsSaveStatus.vsSaveSucceeded; }
        public void Activate() => (W ?? D.Open(B.Path).W).Activate();

        /// <summary>Yes saves, No throws the edits away (the buffer is read again from disk).</summary>
        public void Close(vsSaveChanges save)
        {
            if (DW != null) { D.CloseWin(DW); Designer.Close(save == vsSaveChanges.vsSaveChangesYes); Designer = null; }
            if (B.Dirty && save == vsSaveChanges.vsSaveChangesYes) B.Save();
            else if (B.Dirty && save == vsSaveChanges.vsSaveChangesNo) B.Load();
            if (W != null) D.CloseWin(W);
        }
    }

    public sealed class Wins : Coll<Win>
    {
        readonly Dte d;
        readonly Func<IEnumerable<Win>> all;
        public Wins(Dte d, Func<IEnumerable<Win>> all) : base(typeof(EnvDTE.Windows)) { this.d = d; this.all = all; }
        public override IEnumerable<Win> All => all().ToList();
        public override Win Item(object index) =>
            index is string s ? All.FirstOrDefault(w => string.Equals(w.ObjectKind, s, StringComparison.OrdinalIgnoreCase) || w.Caption == s) ?? throw new ArgumentException("No window " + s) : base.Item(index);
        public object DTE => d.P;
        public object Parent => d.P;

        /// <summary>Makes the object whose class carries the ProgId (as CreateObject does) and puts it in a tool window.</summary>
        public Win CreateToolWindow(AddInObj addIn, string progId, string caption, string guidPosition, ref object docObj)
        {
            var type = AppDomain.CurrentDomain.GetAssemblies().SelectMany(Types)
                .FirstOrDefault(t => t.GetCustomAttribute<ProgIdAttribute>()?.Value == progId) ?? throw new COMException("Class not registered: " + progId);
            var obj = Activator.CreateInstance(type);
            var w = new Win(d, caption, guidPosition, obj);
            var f = new Form { Text = caption, ClientSize = new System.Drawing.Size(640, 480), ShowInTaskbar = false };
            if (obj is Control c) { c.Dock = DockStyle.Fill; f.Controls.Add(c); }
            f.Activated += (s, e) => d.Activate(w, false);
            f.FormClosing += (s, e) => { if (e.CloseReason == CloseReason.UserClosing) { e.Cancel = true; w.Visible = false; } };
            w.Ui = f;
            d.WinList.Add(w);
            docObj = obj;
            return w;
        }

        static IEnumerable<Type> Types(Assembly a)
        {
            try { return a.GetTypes(); } catch (ReflectionTypeLoadException e) { return e.Types.Where(t => t != null); }
        }
    }

    public sealed class Win : Node
    {
        internal readonly Dte D;
        internal readonly object Obj;
        internal Doc Doc;
        internal PItem Item;
        internal string ViewKind;
        internal object Ui;
        internal object TabPicture;
        bool visible;
        public Win(Dte d, string caption, string objectKind, object obj) : base(typeof(Window)) { D = d; Caption = caption; ObjectKind = objectKind; Obj = obj; }
        public string Caption { get; set; }
        public string ObjectKind { get; }
        public string Kind { get; internal set; } = "Tool";
        public object Object => Obj;
        public Doc Document => Doc;
        public PItem ProjectItem => Item;
        public Proj Project => Item?.Proj;
        public object DTE => D.P;
        public Wins Collection => D.Windows;
        public void Activate() => D.Activate(this, true);
        public void SetTabPicture(object picture) => TabPicture = picture;
        public void Close(vsSaveChanges save) { if (Doc != null) Doc.Close(save); else D.CloseWin(this); }
        public bool Visible
        {
            get => visible;
            set
            {
                visible = value;
                if (Ui is Form f && !f.IsDisposed) { if (value && !f.Visible) { f.Owner = D.Ui as Form; f.Show(); } else if (!value) f.Hide(); }
                D.Ui?.Show(this, value);
            }
        }
    }

    public sealed class OutWin : Node
    {
        readonly Dte d;
        internal Win Window;
        internal readonly Panes Panes;
        internal Pane Active;
        public OutWin(Dte d) : base(typeof(OutputWindow)) { this.d = d; Panes = new Panes(d); }
        public Panes OutputWindowPanes => Panes;
        public Pane ActivePane => Active;
        public Win Parent => Window;
        public object DTE => d.P;
    }

    public sealed class Panes : Coll<Pane>
    {
        readonly List<Pane> l = new List<Pane>();
        readonly Dte d;
        public Panes(Dte d) : base(typeof(OutputWindowPanes)) { this.d = d; }
        public override IEnumerable<Pane> All => l;
        protected override string Key(Pane p) => p.Name;
        public Pane Add(string name) { var p = new Pane(d, name); l.Add(p); d.Ui?.Output(p, ""); return p; }
        public object DTE => d.P;
    }

    /// <summary>An output pane; its text is also written to stdout.</summary>
    public sealed class Pane : Node
    {
        readonly Dte d;
        internal readonly System.Text.StringBuilder Text = new System.Text.StringBuilder();
        public Pane(Dte d, string name) : base(typeof(OutputWindowPane)) { this.d = d; Name = name; Guid = "{" + System.Guid.NewGuid().ToString().ToUpper() + "}"; }
        public string Name { get; }
        public string Guid { get; }
        public object DTE => d.P;
        public void OutputString(string text) { Text.Append(text); Console.Write(text); d.Ui?.Output(this, text); }
        public void Clear() { Text.Clear(); d.Ui?.Output(this, null); }
        public void Activate() { d.Out.Active = this; d.Ui?.Output(this, ""); }
    }

    public sealed class Cmds : Coll<Cmd>
    {
        internal readonly List<Cmd> L = new List<Cmd>();
        readonly Dte d;
        public Cmds(Dte d) : base(typeof(Commands)) { this.d = d; }
        public override IEnumerable<Cmd> All => L;
        protected override string Key(Cmd c) => c.Name;
        public Cmd Item(object index, int id) => Item(index);
        public object DTE => d.P;
        internal void Builtin(string name, Func<bool> available, Action<string> run) => L.Add(new Cmd(d, name, available, run));

        public Cmd AddNamedCommand(AddInObj addIn, string name, string buttonText, string tooltip, bool msoButton, int bitmap, ref object contextUIGUIDs, int disabledFlags)
        {
            var full = addIn.ProgID + "." + name;
            if (L.Any(c => c.Name == full)) throw new ArgumentException("Command " + full + " exists.");
            var cmd = new Cmd(d, full, () => true, null) { ButtonText = buttonText, Tooltip = tooltip, AddIn = addIn };
            L.Add(cmd);
            return cmd;
        }
    }

    /// <summary>A command; an add-in's named command runs through its IDTCommandTarget (QueryStatus, then Exec).</summary>
    public sealed class Cmd : Node
    {
        readonly Dte d;
        readonly Func<bool> available;
        readonly Action<string> run;
        internal string ButtonText, Tooltip;
        internal AddInObj AddIn;
        public Cmd(Dte d, string name, Func<bool> available, Action<string> run) : base(typeof(Command)) { this.d = d; Name = name; this.available = available; this.run = run; }
        public string Name { get; }
        public string LocalizedName => Name;
        public string Guid => "{5EFC7975-14BC-11CF-9B2B-00AA00573819}";
        public object DTE => d.P;
        public bool IsAvailable => AddIn == null ? available() : Status().HasFlag(vsCommandStatus.vsCommandStatusEnabled);

        internal vsCommandStatus Status()
        {
            var status = vsCommandStatus.vsCommandStatusUnsupported;
            object text = null;
            (AddIn.Object as IDTCommandTarget)?.QueryStatus(Name, vsCommandStatusTextWanted.vsCommandStatusTextWantedNone, ref status, ref text);
            return status;
        }

        internal void Run(string arg)
        {
            if (AddIn == null) { run(arg); return; }
            object varIn = arg, varOut = null;
            bool handled = false;
            ((IDTCommandTarget)AddIn.Object).Exec(Name, vsCommandExecOption.vsCommandExecOptionDoDefault, ref varIn, ref varOut, ref handled);
        }

        /// <summary>Puts a button for this command on a command bar (the "Tools" menu of the main window).</summary>
        public object AddControl(object owner, int position)
        {
            var bar = (Bar)owner;
            var c = new BarCtl(this) { Caption = ButtonText ?? Name };
            bar.L.Insert(Math.Max(0, Math.Min(position - 1, bar.L.Count)), c);
            d.Changed();
            return c;
        }
        public void Delete() => d.Cmds.L.Remove(this);
    }

    public sealed class Bars : _CommandBars
    {
        internal readonly List<Bar> L = new List<Bar> { new Bar("MenuBar"), new Bar("Tools") };
        public CommandBar this[object index] => index is string s ? L.First(b => b.Name == s) : L[Convert.ToInt32(index) - 1];
        public IEnumerator GetEnumerator() => L.GetEnumerator();
    }

    public sealed class Bar : CommandBar, CommandBarControls
    {
        internal readonly List<BarCtl> L = new List<BarCtl>();
        public Bar(string name) { Name = name; }
        public string Name { get; }
        public CommandBarControls Controls => this;
        public IEnumerator GetEnumerator() => L.GetEnumerator();
    }

    public sealed class BarCtl : CommandBarControl
    {
        internal readonly Cmd Cmd;
        public BarCtl(Cmd cmd) { Cmd = cmd; }
        public string Caption { get; set; }
        public bool Visible { get; set; } = true;
    }

    public sealed class Evts : Node
    {
        internal readonly SolEvts Sol = new SolEvts();
        internal readonly WinEvts Win = new WinEvts();
        internal readonly BuildEvts Build = new BuildEvts();
        readonly Dte d;
        public Evts(Dte d) : base(typeof(Events)) { this.d = d; }
        public SolEvts SolutionEvents => Sol;
        public BuildEvts BuildEvents => Build;
        public WinEvts get_WindowEvents(object windowFilter) => Win;
        public object DTE => d.P;
    }

    /// <summary>Base of the event objects: raises an event field by name.</summary>
    public abstract class EvNode : Node
    {
        protected EvNode(Type t) : base(t) { }
        internal void Raise(string name, params object[] args) =>
            ((Delegate)GetType().GetField(name, BindingFlags.NonPublic | BindingFlags.Instance).GetValue(this))?.DynamicInvoke(args);
    }

#pragma warning disable CS0067 // raised by name
    public sealed class SolEvts : EvNode
    {
        public SolEvts() : base(typeof(SolutionEvents)) { }
        public event _dispSolutionEvents_OpenedEventHandler Opened;
        public event _dispSolutionEvents_BeforeClosingEventHandler BeforeClosing;
        public event _dispSolutionEvents_AfterClosingEventHandler AfterClosing;
        public event _dispSolutionEvents_ProjectAddedEventHandler ProjectAdded;
        public event _dispSolutionEvents_ProjectRemovedEventHandler ProjectRemoved;
        public event _dispSolutionEvents_ProjectRenamedEventHandler ProjectRenamed;
    }

    public sealed class WinEvts : EvNode
    {
        public WinEvts() : base(typeof(WindowEvents)) { }
        public event _dispWindowEvents_WindowActivatedEventHandler WindowActivated;
        internal void Raise(Win got, Win lost) => WindowActivated?.Invoke((Window)got.P, (Window)lost?.P);
    }

    public sealed class BuildEvts : EvNode
    {
        public BuildEvts() : base(typeof(BuildEvents)) { }
        public event _dispBuildEvents_OnBuildBeginEventHandler OnBuildBegin;
        public event _dispBuildEvents_OnBuildDoneEventHandler OnBuildDone;
    }
#pragma warning restore CS0067

    /// <summary>Solution Explorer: solution, projects, folders and files; with Show All Files also what is on disk only.</summary>
    public sealed class Hier : Node
    {
        readonly Dte d;
        internal Win Window;
        public Hier(Dte d) : base(typeof(UIHierarchy)) { this.d = d; }
        public HierItems UIHierarchyItems => new HierItems(d, d.Sol.IsOpen ? new object[] { d.Sol } : new object[0]);
        public Win Parent => Window;
        public object DTE => d.P;
        public object SelectedItems => d.Selected == null ? new object[0] : new[] { new HierItem(d, d.Selected).P };

        /// <summary>A path of names from the solution down, separated by backslashes.</summary>
        public HierItem GetItem(string names)
        {
            HierItem cur = null;
            foreach (var n in names.Split(new[] { '\\', '/' }, StringSplitOptions.RemoveEmptyEntries))
                cur = (cur == null ? UIHierarchyItems : cur.UIHierarchyItems).Find(n) ?? throw new ArgumentException("Invalid path: " + names);
            return cur ?? throw new ArgumentException("Invalid path: " + names);
        }
    }

    public sealed class HierItems : Coll<HierItem>
    {
        readonly Dte d;
        readonly object[] keys;
        public HierItems(Dte d, IEnumerable<object> keys) : base(typeof(UIHierarchyItems)) { this.d = d; this.keys = keys.ToArray(); }
        public override IEnumerable<HierItem> All => keys.Select(k => new HierItem(d, k));
        protected override string Key(HierItem h) => h.Name;
        public bool Expanded { get; set; } = true;
        public object DTE => d.P;
    }

    public sealed class HierItem : Node
    {
        readonly Dte d;
        internal readonly object K;
        public HierItem(Dte d, object key) : base(typeof(UIHierarchyItem)) { this.d = d; K = key; }
        public string Name =>
            K is Sol s ? Path.GetFileNameWithoutExtension(s.FullName) : K is Proj p ? p.Name : K is PItem i ? i.Name : Path.GetFileName((string)K);
        public object Object => K is Node n ? n.P : K;
        public object DTE => d.P;
        public bool IsSelected => Equals(d.Selected, K);
        public void Select(vsUISelectionType how) { d.Selected = K; d.Changed(); }
        public HierItems UIHierarchyItems => new HierItems(d, Kids());

        IEnumerable<object> Kids()
        {
            if (K is Sol s) return s.L;
            var items = K is Proj p ? p.Root.L : K is PItem i ? i.Kids.L : new List<PItem>();
            var dir = K is Proj p2 ? p2.Dir : K is PItem f && f.IsFolder ? f.Full : K as string;
            if (!d.ShowAll || dir == null || !Directory.Exists(dir)) return items;
            var proj = K is Proj p3 ? p3 : (K as PItem)?.Proj;
            var known = new HashSet<string>(proj?.Files().Select(x => x.Full) ?? new string[0]);
            var extra = Directory.EnumerateFileSystemEntries(dir).OrderBy(x => x)
                .Where(x => !known.Contains(x) && items.All(x2 => x2.Full != x) && x != proj?.FullName && !Path.GetFileName(x).StartsWith("."));
            return items.Cast<object>().Concat(extra);
        }
    }
}
