// Stand-in for Visual Studio's main window: Solution Explorer, text editor tabs, output window, and the
// File, Build and Tools menus (Tools holds the controls that add-ins put on the "Tools" command bar).
using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace VsHost
{
    public sealed class MainForm : Form, IUi
    {
        readonly Dte d;
        readonly TreeView tree = new TreeView { Dock = DockStyle.Fill, HideSelection = false };
        readonly TabControl tabs = new TabControl { Dock = DockStyle.Fill };
        readonly TextBox output = new TextBox { Dock = DockStyle.Fill, Multiline = true, ReadOnly = true, ScrollBars = ScrollBars.Both, WordWrap = false };
        readonly ComboBox panes = new ComboBox { Dock = DockStyle.Top, DropDownStyle = ComboBoxStyle.DropDownList };
        readonly ToolStripMenuItem tools = new ToolStripMenuItem("&Tools");

        public MainForm(Dte dte)
        {
            d = dte;
            Text = "VsHost";
            ClientSize = new Size(1000, 700);
            var menu = new MenuStrip();
            var file = new ToolStripMenuItem("&File");
            file.DropDownItems.Add("&Open Solution or Project...", null, (s, e) => OpenSolution());
            file.DropDownItems.Add("&Close Solution", null, (s, e) => { if (AskSave()) d.Sol.Close(false); });
            file.DropDownItems.Add("Save &All", null, (s, e) => d.SaveAll());
            file.DropDownItems.Add("E&xit", null, (s, e) => Close());
            var build = new ToolStripMenuItem("&Build");
            build.DropDownItems.Add("&Build Solution", null, (s, e) => d.Build());
            build.DropDownItems.Add("&Cancel", null, (s, e) => Try(() => d.ExecuteCommand("Build.Cancel", "")));
            tools.DropDownOpening += (s, e) => { foreach (ToolStripItem i in tools.DropDownItems) i.Enabled = ((BarCtl)i.Tag).Cmd.IsAvailable; };
            menu.Items.AddRange(new ToolStripItem[] { file, build, tools });
            var right = new SplitContainer { Dock = DockStyle.Fill, Orientation = Orientation.Horizontal };
            right.Panel1.Controls.Add(tabs);
            right.Panel2.Controls.Add(output);
            right.Panel2.Controls.Add(panes);
            var split = new SplitContainer { Dock = DockStyle.Fill };
            split.Panel1.Controls.Add(tree);
            split.Panel2.Controls.Add(right);
            Controls.Add(split);
            Controls.Add(menu);
            MainMenuStrip = menu;
            Load += (s, e) => { split.SplitterDistance = 250; right.SplitterDistance = ClientSize.Height * 2 / 3; };
            tree.AfterSelect += (s, e) => d.Selected = e.Node.Tag;
            tree.NodeMouseDoubleClick += (s, e) => { if (e.Node.Tag is PItem i && !i.IsFolder) d.Open(i.Full).W.Activate(); };
            tree.KeyDown += (s, e) => { if (e.KeyCode == Keys.Delete) Try(() => d.ExecuteCommand("Edit.Delete", "")); };
            tree.Enter += (s, e) => d.Activate(d.Hier.Window, false);
            output.Enter += (s, e) => d.Activate(d.Out.Window, false);
            panes.SelectedIndexChanged += (s, e) => output.Text = (panes.SelectedItem as Pane)?.Text.ToString().Replace("\n", Environment.NewLine);
            panes.DisplayMember = "Name";
            tabs.SelectedIndexChanged += (s, e) => { if (tabs.SelectedTab?.Tag is Win w) d.Activate(w, false); };
            FormClosing += (s, e) => { if (!AskSave()) e.Cancel = true; else d.Shutdown(); };
            d.Ui = this;
            Changed();
        }

        static void Try(Action a) { try { a(); } catch (Exception ex) { MessageBox.Show(ex.Message); } }

        void OpenSolution()
        {
            using (var dlg = new OpenFileDialog { Filter = "Solutions and projects|*.sln;*.vbproj;*.csproj" })
                if (dlg.ShowDialog(this) == DialogResult.OK && AskSave()) d.Sol.Open(dlg.FileName);
        }

        /// <summary>Offers to save changed files; false means Cancel.</summary>
        bool AskSave()
        {
            var dirty = d.DirtyBufs.ToList();
            if (dirty.Count == 0) return true;
            var r = MessageBox.Show(this, "Save changes to the following items?\n" + string.Join("\n", dirty.Select(b => b.Path)), Text, MessageBoxButtons.YesNoCancel);
            if (r == DialogResult.Yes) d.SaveAll();
            else if (r == DialogResult.No) foreach (var b in dirty) b.Load();
            return r != DialogResult.Cancel;
        }

        public void Show(Win w, bool visible)
        {
            if (w.Doc == null) return;
            if (visible && w.Ui == null) tabs.TabPages.Add((TabPage)(w.Ui = Page(w)));
            else if (!visible && w.Ui is TabPage p) { ((Action)p.Controls[0].Tag)(); tabs.TabPages.Remove(p); p.Dispose(); w.Ui = null; }
        }

        public void Activate(Win w)
        {
            if (w.Ui is TabPage p) tabs.SelectedTab = p;
            else if (w == d.Hier.Window) tree.Focus();
            else if (w == d.Out.Window) output.Focus();
        }

        public void Output(Pane p, string text)
        {
            if (!panes.Items.Contains(p)) panes.Items.Add(p);
            if (panes.SelectedItem == null || text == "" && p == d.Out.ActivePane) panes.SelectedItem = p;
            else if (panes.SelectedItem == p) { if (text == null) output.Clear(); else output.AppendText(text.Replace("\n", Environment.NewLine)); }
        }

        public void Changed()
        {
            tree.BeginUpdate();
            tree.Nodes.Clear();
            foreach (var h in d.Hier.UIHierarchyItems.All) tree.Nodes.Add(Node(h));
            tree.ExpandAll();
            tree.EndUpdate();
            tools.DropDownItems.Clear();
            foreach (var c in ((Bar)d.Bars["Tools"]).L.Where(c => c.Visible))
                tools.DropDownItems.Add(new ToolStripMenuItem(c.Caption, null, (s, e) => Try(() => c.Cmd.Run(""))) { Tag = c });
        }

        TreeNode Node(HierItem h)
        {
            var n = new TreeNode(h.Name) { Tag = h.K };
            foreach (var k in h.UIHierarchyItems.All) n.Nodes.Add(Node(k));
            if (Equals(h.K, d.Selected)) tree.SelectedNode = n;
            return n;
        }

        /// <summary>A text editor tab: shows the buffer and its selection, and passes typing and caret moves back.</summary>
        TabPage Page(Win w)
        {
            if (w == w.Doc.DW)
            {
                var dp = new TabPage(w.Caption) { Tag = w };
                var v = w.Doc.Designer.View;
                v.Dock = DockStyle.Fill;
                v.Tag = (Action)(() => dp.Controls.Remove(v));
                dp.Controls.Add(v);
                return dp;
            }
            var b = w.Doc.B;
            var sel = b.TextDoc.Selection;
            var page = new TabPage(w.Caption) { Tag = w };
            var tb = new TextBox { Multiline = true, ScrollBars = ScrollBars.Both, WordWrap = false, Dock = DockStyle.Fill, AcceptsTab = true, HideSelection = false, Font = new Font(FontFamily.GenericMonospace, 9) };
            bool busy = false;
            void Run(Action a) { if (busy) return; busy = true; try { a(); } finally { busy = false; } }
            void Caret() => tb.Select(Math.Min(sel.Anchor.O, sel.Active.O), Math.Abs(sel.Anchor.O - sel.Active.O));
            void Pull() => Run(() => { tb.Text = b.T; Caret(); page.Text = w.Caption + (b.Dirty ? "*" : ""); });
            Action<Buf> changed = x => Pull();
            Action moved = () => Run(() => { Caret(); tb.ScrollToCaret(); });
            b.Changed += changed;
            sel.Moved += moved;
            tb.Tag = (Action)(() => { b.Changed -= changed; sel.Moved -= moved; });
            tb.TextChanged += (s, e) => Run(() =>
            {
                var n = tb.Text.Replace("\r\n", "\n");
                int a = 0, e1 = b.T.Length, e2 = n.Length;
                while (a < e1 && a < e2 && n[a] == b.T[a]) a++;
                while (e1 > a && e2 > a && n[e2 - 1] == b.T[e1 - 1]) { e1--; e2--; }
                b.Set(a, e1, n.Substring(a, e2 - a), null);
                page.Text = w.Caption + "*";
            });
            EventHandler caret = (s, e) => Run(() => { sel.Move(tb.SelectionStart, false); sel.Move(tb.SelectionStart + tb.SelectionLength, true); });
            tb.MouseUp += (s, e) => caret(s, e);
            tb.KeyUp += (s, e) => caret(s, e);
            page.Controls.Add(tb);
            Pull();
            return page;
        }
    }

    static class Program
    {
        /// <summary>VsHost.exe [solution or project]: opens it, loads the add-in once the window shows, runs until closed.</summary>
        [STAThread]
        static void Main(string[] args)
        {
            Application.EnableVisualStyles();
            var d = new Dte();
            if (args.Length > 0) d.Sol.Open(args[0]);
            var f = new MainForm(d);
            f.Shown += (s, e) => d.Connect(new MultiLang.Connect());
            Application.Run(f);
        }
    }
}
