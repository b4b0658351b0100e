// Stand-in for the third-party tree-grid ActiveX control (CLSID 6ABB9003-…): SftTree._DSftTree and its _DSftTreeEvents connection point, drawn with Windows Forms.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Runtime.Remoting.Messaging;
using System.Runtime.Remoting.Proxies;
using System.Windows.Forms;
using SftTree;
using stdole;

namespace SftTreeControl
{
    // Rows are a flat list with levels: a row's parent is the nearest row above it with a lower level.
    [Guid("6ABB9003-48F8-11CF-AC42-0040332ED4E5")]
    public class SftTreeControl : Control, IConnectionPointContainer, IConnectionPoint
    {
        class Cell { public string Text = "", DataString = ""; public int Data; public object Pic; public StdFont Font; public uint? Back, Fore; }
        class Row { public int Level, Data; public string DataString = ""; public object Tag, ItemPic, LabelPic; public bool Expanded = true; public List<Cell> Cells = new(); }
        class Column { public string Text = ""; public float Width = 100, MinWidth; public SftTreeColumnStyleConstants Style; public object Pic; public bool RemainUp; }
        class Editor : TextBox { protected override bool IsInputKey(Keys keyData) => true; }
        record struct Part(int X, int W, short Area, object Pic);

        const int Indent = 16;
        const TextFormatFlags Flags = TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine | TextFormatFlags.NoPrefix | TextFormatFlags.EndEllipsis;
        static readonly Cell Empty = new();
        readonly List<Row> rows = new();
        readonly List<Column> cols = new() { new() };
        readonly List<_DSftTreeEvents> sinks = new();
        readonly VScrollBar vs = new() { Dock = DockStyle.Right, Visible = false };
        readonly HScrollBar hs = new() { Dock = DockStyle.Bottom, Visible = false };
        readonly Editor editor = new() { Visible = false };
        readonly ToolTip tip = new() { ShowAlways = true };
        List<int> vis;
        Row sel, editRow;
        short editCol;
        int sizing = -1;
        bool bulk;
        int fontH;
        (int, short) tipAt = (-2, -2);
        (int, short, short, short, short)? pressed;
        _DSftTree ocx;

        public SftTreeControl()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint | ControlStyles.ResizeRedraw | ControlStyles.Selectable, true);
            BackColor = SystemColors.Window;
            Controls.AddRange(new Control[] { editor, vs, hs });
            vs.ValueChanged += (s, e) => Invalidate();
            hs.ValueChanged += (s, e) => Invalidate();
            editor.KeyDown += EditorKeyDown;
            editor.Leave += (s, e) => EndEdit(true);
        }

        protected override void Dispose(bool disposing) { if (disposing) tip.Dispose(); base.Dispose(disposing); }

        // The _DSftTree the wrapper calls: each call goes to this class's public member of the same name and signature.
        public _DSftTree Ocx => ocx ??= (_DSftTree)new Dispatch(this).GetTransparentProxy();

        class Dispatch : RealProxy
        {
            readonly object target;
            readonly Dictionary<MethodBase, MethodInfo> map = new();
            public Dispatch(object target) : base(typeof(_DSftTree)) { this.target = target; }
            public override IMessage Invoke(IMessage msg)
            {
                var call = (IMethodCallMessage)msg;
                var m = (MethodInfo)call.MethodBase;
                if (!map.TryGetValue(m, out var impl))
                {
                    impl = target.GetType().GetMethod(m.Name, m.GetParameters().Select(p => p.ParameterType).ToArray());
                    map[m] = impl = impl?.ReturnType == m.ReturnType ? impl : null;
                }
                if (impl == null) return new ReturnMessage(new NotSupportedException("tree-grid stand-in: " + m.Name), call);
                try
                {
                    var args = call.Args;
                    return new ReturnMessage(impl.Invoke(target, args), args, args.Length, call.LogicalCallContext, call);
                }
                catch (TargetInvocationException e) { return new ReturnMessage(e.InnerException, call); }
            }
        }

        // Connection point for _DSftTreeEvents.
        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP) =>
            ppCP = riid == typeof(_DSftTreeEvents).GUID ? this : throw new COMException("No such connection point", unchecked((int)0x80040200));
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) => throw new NotSupportedException();
        public void GetConnectionInterface(out Guid pIID) => pIID = typeof(_DSftTreeEvents).GUID;
        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) => ppCPC = this;
        public void Advise(object pUnkSink, out int pdwCookie) { sinks.Add((_DSftTreeEvents)pUnkSink); pdwCookie = sinks.Count; }
        public void Unadvise(int dwCookie) => sinks[dwCookie - 1] = null;
        public void EnumConnections(out IEnumConnections ppEnum) => throw new NotSupportedException();
        void Raise(Action<_DSftTreeEvents> a) { foreach (var s in sinks.ToArray()) if (s != null) a(s); }

        // Items and their tree.
        Row R(int i) => i >= 0 && i < rows.Count ? rows[i] : throw new ArgumentOutOfRangeException(nameof(i), i, "no such item");
        int Lvl(int i) => i < 0 ? -1 : R(i).Level;
        int End(int i) { int j = i + 1, l = Lvl(i); while (j < rows.Count && rows[j].Level > l) j++; return j; }
        IEnumerable<int> Children(int i) { for (int j = i + 1, e = End(i); j < e; j = End(j)) yield return j; }
        void Changed() { vis = null; if (!bulk) Invalidate(); }
        void Forget() { Changed(); if (!rows.Contains(sel)) sel = null; if (editRow != null && !rows.Contains(editRow)) EndEdit(false); }

        public int ListCount => rows.Count;
        public int ListIndex { get => sel == null ? -1 : rows.IndexOf(sel); set { sel = value < 0 ? null : R(value); Changed(); } }
        public bool BulkUpdate { get => bulk; set { bulk = value; Changed(); } }
        public StdFont ItemEditFont { get; set; }
        public int AddItem(string Text) => InsertItem(-1, Text);
        public int InsertItem(int Index, string Text)
        {
            if (Index < 0 || Index > rows.Count) Index = rows.Count;
            var r = new Row();
            r.Cells.Add(new Cell { Text = Text ?? "" });
            rows.Insert(Index, r);
            Changed();
            return Index;
        }
        public int RemoveItem(int Index) { rows.RemoveRange(Index, End(Index) - Index); Forget(); return rows.Count; }
        public void DeleteDependents(int Index) { rows.RemoveRange(Index + 1, End(Index) - Index - 1); Forget(); }
        public void Clear() { rows.Clear(); Forget(); }
        public short get_ItemLevel(int Index) => (short)R(Index).Level;
        public void set_ItemLevel(int Index, short p1) { R(Index).Level = p1; Changed(); }
        public int get_Parent(int Index) { int l = R(Index).Level; for (int j = Index - 1; j >= 0; j--) if (rows[j].Level < l) return j; return -1; }
        public int get_DependentCount(int Index, short DependentType) => DependentType == 0 ? Children(Index).Count() : End(Index) - Index - 1;
        public int get_FirstDependent(int Index) => Index + 1 < End(Index) ? Index + 1 : -1;
        public int get_LastDependent(int Index) => End(Index) - 1 > Index ? End(Index) - 1 : -1;
        public int get_NextSibling(int Index) { int e = End(Index); return e < rows.Count && rows[e].Level == rows[Index].Level ? e : -1; }
        public int get_PrevSibling(int Index) => Children(get_Parent(Index)).TakeWhile(j => j != Index).DefaultIfEmpty(-1).Last();
        public int get_ItemData(int Index) => R(Index).Data;
        public void set_ItemData(int Index, int p1) => R(Index).Data = p1;
        public string get_ItemDataString(int Index) => R(Index).DataString;
        public void set_ItemDataString(int Index, string p1) => R(Index).DataString = p1 ?? "";
        public object get_ItemDataTag(int Index) => R(Index).Tag;
        public void set_ItemDataTag(int Index, object p1) => R(Index).Tag = p1;
        public StdPicture get_ItemPicture(int Index) => (StdPicture)R(Index).ItemPic;
        public void set_ItemPicture(int Index, StdPicture p1) { R(Index).ItemPic = p1; Changed(); }
        public void set_LabelPicture(int Index, StdPicture p1) { R(Index).LabelPic = p1; Changed(); }
        public void set_Selected(int Index, bool p1) { if (p1) sel = R(Index); else if (sel == R(Index)) sel = null; Changed(); }

        // Expanding and collapsing: a row is shown when all its parents are expanded; -1 stands for the whole tree.
        List<int> Vis
        {
            get
            {
                if (vis != null) return vis;
                vis = new();
                for (int i = 0, hide = int.MaxValue; i < rows.Count; i++)
                {
                    if (rows[i].Level > hide) continue;
                    hide = rows[i].Expanded ? int.MaxValue : rows[i].Level;
                    vis.Add(i);
                }
                return vis;
            }
        }
        void Expansion(int i, bool on, bool deep)
        {
            if (i >= 0) R(i).Expanded = on;
            foreach (int j in deep ? Enumerable.Range(i + 1, End(i) - i - 1) : Children(i).Where(_ => i < 0)) rows[j].Expanded = on;
            Changed();
        }
        public bool get_ItemExpand(int Index) => R(Index).Expanded;
        public void set_ItemExpand(int Index, bool p1) { R(Index).Expanded = p1; Changed(); }
        public void Expand(int Index, bool Preserve, bool Depth) => Expansion(Index, true, Depth);
        public void Collapse(int Index, bool Preserve) => Expansion(Index, false, Index < 0 || !Preserve);
        public int GetNextShown(int Index) => Vis.Where(j => j > Index).DefaultIfEmpty(-1).First();
        public int GetPrevShown(int Index) => Vis.Where(j => j < Index).DefaultIfEmpty(-1).Last();

        // Cells.
        Cell Get(int i, short c) { var r = R(i); return c >= 0 && c < r.Cells.Count ? r.Cells[c] : Empty; }
        Cell Set(int i, short c)
        {
            var cells = R(i).Cells;
            if (c < 0) throw new ArgumentOutOfRangeException(nameof(c));
            while (cells.Count <= c) cells.Add(new());
            while (cols.Count <= c) cols.Add(new());
            Changed();
            return cells[c];
        }
        static string TextOf(Row r, int c) => c < r.Cells.Count ? r.Cells[c].Text : "";
        public string get_CellText(int Index, short ColNum) => Get(Index, ColNum).Text;
        public void set_CellText(int Index, short ColNum, string p2) => Set(Index, ColNum).Text = p2 ?? "";
        public StdPicture get_CellPicture(int Index, short ColNum) => (StdPicture)Get(Index, ColNum).Pic;
        public void set_CellPicture(int Index, short ColNum, StdPicture p2) => Set(Index, ColNum).Pic = p2;
        public void set_CellPictureH(int Index, short ColNum, int p2) => Set(Index, ColNum).Pic = p2 == 0 ? null : throw new NotSupportedException();
        public int get_CellItemData(int Index, short ColNum) => Get(Index, ColNum).Data;
        public void set_CellItemData(int Index, short ColNum, int p2) => Set(Index, ColNum).Data = p2;
        public string get_CellItemDataString(int Index, short ColNum) => Get(Index, ColNum).DataString;
        public void set_CellItemDataString(int Index, short ColNum, string p2) => Set(Index, ColNum).DataString = p2 ?? "";
        public void set_CellBackColor(int Index, short ColNum, uint p2) => Set(Index, ColNum).Back = p2;
        public void set_CellForeColor(int Index, short ColNum, uint p2) => Set(Index, ColNum).Fore = p2;
        public StdFont get_CellFont(int Index, short ColNum) => Get(Index, ColNum).Font;
        public void set_CellFont(int Index, short ColNum, StdFont p2) { Set(Index, ColNum).Font = p2; fontH = Math.Max(fontH, FontOf(p2).Height); }

        // Columns; writing to a cell or column past the last one adds columns.
        Column Col(short c) { while (cols.Count <= c) cols.Add(new()); Changed(); return cols[c]; }
        static bool Shown(Column c) => (c.Style & SftTreeColumnStyleConstants.SftTreeColStyleHidden) == 0 && c.Width > 0;
        public short Columns
        {
            get => (short)cols.Count;
            set { int n = Math.Max(1, (int)value); while (cols.Count < n) cols.Add(new()); cols.RemoveRange(n, cols.Count - n); Changed(); }
        }
        public void set_ColumnText(short ColNum, string p1) => Col(ColNum).Text = p1 ?? "";
        public void set_ColumnWidth(short ColNum, float p1) => Col(ColNum).Width = p1;
        public void set_ColumnMinWidth(short ColNum, float p1) => Col(ColNum).MinWidth = p1;
        public SftTreeColumnStyleConstants get_ColumnStyle(short ColNum) => Col(ColNum).Style;
        public void set_ColumnStyle(short ColNum, SftTreeColumnStyleConstants p1) => Col(ColNum).Style = p1;
        public void set_ColumnPicture(short ColNum, StdPicture p1) => Col(ColNum).Pic = p1;
        public void set_ColumnPictureH(short ColNum, int p1) => Col(ColNum).Pic = p1 == 0 ? null : throw new NotSupportedException();
        public void set_ColumnButtonRemainUp(short ColNum, bool p1) => Col(ColNum).RemainUp = p1;
        public void MakeColumnOptimal(short ColNum)
        {
            for (short c = 0; c < cols.Count; c++)
                if (ColNum < 0 || c == ColNum)
                    cols[c].Width = Enumerable.Range(0, rows.Count).Select(i => Parts(i, c).Last()).Select(p => p.X + p.W + 4)
                        .Append(TextRenderer.MeasureText(cols[c].Text, Font).Width + (cols[c].Pic != null ? 26 : 8)).Append((int)cols[c].MinWidth).Max();
            Changed();
        }
        public void RecalcHorizontalExtent() => Changed();
        public void CancelMode() => Capture = false;

        // Finding and sorting.
        int Find(int from, Func<Row, bool> hit) { for (int i = Math.Max(from, 0); i < rows.Count; i++) if (hit(rows[i])) return i; return -1; }
        public int FindItemData(int Index, int ItemData) => Find(Index, r => r.Data == ItemData);
        public int FindString(int Index, short ColNum, string SearchString) => Find(Index, r => TextOf(r, ColNum).StartsWith(SearchString, StringComparison.OrdinalIgnoreCase));
        public int FindStringExact(int Index, short ColNum, string SearchString) => Find(Index, r => string.Equals(TextOf(r, ColNum), SearchString, StringComparison.OrdinalIgnoreCase));
        // Sorts the direct dependents of Index (each moves with its own dependents).
        public bool SortDependents(int Index, short ColNum, SftTreeSortTypeConstants SortType)
        {
            int t = (int)SortType;
            if (SortType == SftTreeSortTypeConstants.sftNoSort) return true;
            Func<Row, IComparable> key = t switch
            {
                0 or 1 or 0x11 or (>= 0xC and <= 0xF) => r => TextOf(r, ColNum),
                2 or 3 => r => r.Data,
                8 or 9 => r => ColNum < r.Cells.Count ? r.Cells[ColNum].Data : 0,
                0xA or 0xB => r => r.DataString,
                _ => throw new NotSupportedException("sort type " + SortType),
            };
            bool noCase = t >= 0xC && t <= 0xF;
            var cmp = Comparer<IComparable>.Create((a, b) => a is string s ? string.Compare(s, (string)b, noCase, CultureInfo.CurrentCulture) : a.CompareTo(b));
            int start = Index + 1, end = End(Index);
            var blocks = Children(Index).Select(j => rows.GetRange(j, End(j) - j)).ToList();
            var sorted = t < 0x10 && (t & 1) == 1 ? blocks.OrderByDescending(b => key(b[0]), cmp) : blocks.OrderBy(b => key(b[0]), cmp);
            var order = sorted.SelectMany(b => b).ToList();
            rows.RemoveRange(start, end - start);
            rows.InsertRange(start, order);
            Changed();
            return true;
        }

        // Layout: a cell's parts (plus/minus, item and label pictures in column 0, the cell picture, the text) with their hit-test areas.
        static System.Drawing.Font FontOf(object f, System.Drawing.Font dflt = null) => (f as OleFont)?.Font ?? dflt ?? Control.DefaultFont;
        static Image ImageOf(object p) => (p as OlePicture)?.Image;
        static Color Ole(uint c) => ColorTranslator.FromOle(unchecked((int)c));
        int RowH => Math.Max(18, Math.Max(Font.Height, fontH) + 4);
        int HeadH => cols.Any(c => c.Text != "" || c.Pic != null) ? Math.Max(20, Font.Height + 8) : 0;
        int X(int c) { int x = -hs.Value; for (int k = 0; k < c; k++) if (Shown(cols[k])) x += (int)cols[k].Width; return x; }
        // Column width; the last shown column reaches to the right edge.
        int W(int c) => c == cols.FindLastIndex(Shown) ? Math.Max((int)cols[c].Width, ClientSize.Width - (vs.Visible ? vs.Width : 0) - X(c)) : (int)cols[c].Width;
        List<Part> Parts(int i, int c)
        {
            var r = rows[i];
            var cell = c < r.Cells.Count ? r.Cells[c] : Empty;
            var ps = new List<Part>();
            int x = 2;
            void Add(int w, short area, object pic) { ps.Add(new Part(x, w, area, pic)); x += w; }
            if (c == 0)
            {
                x += r.Level * Indent;
                Add(Indent, (short)(End(i) > i + 1 ? 1 : 2), null);
                if (r.ItemPic != null) Add(18, 0, r.ItemPic);
                if (r.LabelPic != null) Add(18, 0, r.LabelPic);
            }
            if (cell.Pic != null) Add(18, 10, cell.Pic);
            Add(TextRenderer.MeasureText(cell.Text, FontOf(cell.Font, Font)).Width, 5, null);
            return ps;
        }
        (int index, short col, short area) Hit(int x, int y)
        {
            short c = -1;
            for (short k = 0; k < cols.Count; k++) if (Shown(cols[k]) && x >= X(k) && x < X(k) + W(k)) c = k;
            if (c < 0) return (-1, -1, -1);
            if (y < HeadH) return (-1, c, 6);
            int v = vs.Value + (y - HeadH) / RowH;
            if (v >= Vis.Count) return (-1, c, -1);
            var p = Parts(vis[v], c).LastOrDefault(q => x - X(c) >= q.X);
            return (vis[v], c, p.W > 0 && x - X(c) < p.X + p.W ? p.Area : (short)2);
        }
        // The header divider at the right edge of a shown column, which the user drags to size it.
        int Divider(int x, int y) => y >= HeadH ? -1 : Enumerable.Range(0, cols.Count).Where(k => Shown(cols[k]) && Math.Abs(x - X(k) - (int)cols[k].Width) <= 3).DefaultIfEmpty(-1).Last();
        void ScrollTo(int v) => vs.Value = Math.Max(0, Math.Min(v, vs.Maximum - vs.LargeChange + 1));
        void UpdateScroll()
        {
            int page = Math.Max(1, (ClientSize.Height - HeadH - (hs.Visible ? hs.Height : 0)) / RowH);
            vs.Maximum = Math.Max(0, Vis.Count - 1);
            vs.LargeChange = page;
            vs.Visible = vis.Count > page;
            ScrollTo(vs.Value);
            int total = cols.Where(Shown).Sum(c => (int)c.Width), view = Math.Max(1, ClientSize.Width - (vs.Visible ? vs.Width : 0));
            hs.Maximum = Math.Max(0, total - 1);
            hs.LargeChange = view;
            hs.Visible = total > view;
            hs.Value = Math.Max(0, Math.Min(hs.Value, total - view));
        }
        public void MakeCellVisible(int Index, short ColNum)
        {
            for (int p = get_Parent(Index); p >= 0; p = get_Parent(p)) rows[p].Expanded = true;
            Changed();
            UpdateScroll();
            int k = Vis.IndexOf(Index);
            if (k < vs.Value || k >= vs.Value + vs.LargeChange) ScrollTo(k - vs.LargeChange / 2);
            int x = X(ColNum) + hs.Value;
            if (x < hs.Value || x + W(ColNum) > hs.Value + hs.LargeChange) hs.Value = Math.Max(0, Math.Min(x, hs.Maximum - hs.LargeChange + 1));
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            UpdateScroll();
            var g = e.Graphics;
            int h = RowH, top = HeadH;
            for (short c = 0; c < cols.Count; c++)
            {
                var col = cols[c];
                if (!Shown(col)) continue;
                int l = X(c), w = W(c);
                if (top > 0)
                {
                    var hr = new Rectangle(l, 0, w, top);
                    g.SetClip(hr);
                    ControlPaint.DrawButton(g, hr, ButtonState.Normal);
                    int tx = l + 4;
                    if (ImageOf(col.Pic) is Image hi) { g.DrawImage(hi, tx, (top - 16) / 2, 16, 16); tx += 18; }
                    TextRenderer.DrawText(g, col.Text, Font, new Rectangle(tx, 0, l + w - tx, top), SystemColors.ControlText, Flags);
                }
                for (int v = vs.Value, y = top; v < Vis.Count && y < ClientSize.Height; v++, y += h)
                {
                    var r = rows[vis[v]];
                    var cell = c < r.Cells.Count ? r.Cells[c] : Empty;
                    bool s = r == sel;
                    var rc = new Rectangle(l, y, w, h);
                    g.SetClip(rc);
                    using (var b = new SolidBrush(s ? SystemColors.Highlight : cell.Back is uint bk ? Ole(bk) : BackColor)) g.FillRectangle(b, rc);
                    g.DrawLine(Pens.Gainsboro, l, y + h - 1, l + w - 1, y + h - 1);
                    g.DrawLine(Pens.Gainsboro, l + w - 1, y, l + w - 1, y + h - 1);
                    foreach (var p in Parts(vis[v], c))
                    {
                        int px = l + p.X;
                        if (ImageOf(p.Pic) is Image img) g.DrawImage(img, px + 1, y + (h - 16) / 2, 16, 16);
                        else if (p.Area == 1)
                        {
                            var box = new Rectangle(px + 3, y + h / 2 - 5, 8, 8);
                            g.FillRectangle(SystemBrushes.Window, box);
                            g.DrawRectangle(SystemPens.GrayText, box);
                            g.DrawLine(SystemPens.WindowText, box.X + 2, box.Y + 4, box.Right - 2, box.Y + 4);
                            if (!r.Expanded) g.DrawLine(SystemPens.WindowText, box.X + 4, box.Y + 2, box.X + 4, box.Bottom - 2);
                        }
                        else if (p.Area == 5)
                            TextRenderer.DrawText(g, cell.Text, FontOf(cell.Font, Font), new Rectangle(px, y, l + w - px, h),
                                s ? SystemColors.HighlightText : cell.Fore is uint fc ? Ole(fc) : ForeColor, Flags);
                    }
                }
            }
            g.ResetClip();
        }

        // Mouse and keyboard, raised to the sinks with VB's button (1 left, 2 right, 4 middle) and shift (1 Shift, 2 Ctrl, 4 Alt) codes.
        static short Shift(Keys m) => (short)(((m & Keys.Shift) != 0 ? 1 : 0) | ((m & Keys.Control) != 0 ? 2 : 0) | ((m & Keys.Alt) != 0 ? 4 : 0));
        static short Btn(MouseButtons b) => (short)(b == MouseButtons.Left ? 1 : b == MouseButtons.Right ? 2 : b == MouseButtons.Middle ? 4 : 0);
        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            Focus();
            short b = Btn(e.Button), s = Shift(ModifierKeys);
            Raise(k => k.MouseDown(b, s, e.X, e.Y));
            if ((sizing = b == 1 ? Divider(e.X, e.Y) : -1) >= 0) return;
            var (i, c, a) = Hit(e.X, e.Y);
            pressed = a == 6 || i >= 0 ? (i, c, a, b, s) : null;
            if (i < 0) return;
            sel = rows[i];
            if (a == 1 && e.Clicks == 1) rows[i].Expanded = !rows[i].Expanded;
            Changed();
        }
        // Click comes first, then ItemClick for the item pressed: an edit that ItemClick starts is not ended by what Click does.
        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            if (sizing >= 0) { sizing = -1; Raise(k => k.ColumnSize()); return; }
            Raise(k => k.Click());
            if (!pressed.HasValue) return;
            var (i, c, a, b, s) = pressed.Value;
            pressed = null;
            Raise(k => k.ItemClick(i, c, a, b, s));
        }
        protected override void OnDoubleClick(EventArgs e)
        {
            base.OnDoubleClick(e);
            var at = PointToClient(MousePosition);
            var (i, c, a) = Hit(at.X, at.Y);
            short s = Shift(ModifierKeys);
            Raise(k => k.DblClick());
            if (i >= 0) Raise(k => k.ItemDblClick(i, c, a, 1, s));
        }
        protected override void OnMouseWheel(MouseEventArgs e) { base.OnMouseWheel(e); ScrollTo(vs.Value - e.Delta / 40); }
        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            if (sizing >= 0) { cols[sizing].Width = Math.Max(cols[sizing].MinWidth, Math.Max(4, e.X - X(sizing))); Changed(); return; }
            Cursor = Divider(e.X, e.Y) >= 0 ? Cursors.VSplit : Cursors.Default;
            var (i, c, a) = Hit(e.X, e.Y);
            if ((i, c) == tipAt) return;
            tipAt = (i, c);
            string t = "";
            if (a == 6) { t = cols[c].Text; Raise(k => k.ToolTipColumn(ref t, c)); }
            else if (i >= 0)
            {
                var p = Parts(i, c).Last();
                t = p.X + p.W > W(c) ? Get(i, c).Text : "";
                Raise(k => k.ToolTipCell(ref t, i, c));
            }
            tip.Hide(this);
            tip.SetToolTip(this, t);
        }
        // The right button's WM_CONTEXTMENU ends here: the grid's owner shows its own menu from ItemClick.
        protected override void WndProc(ref Message m) { if (m.Msg != 0x7B) base.WndProc(ref m); }
        protected override bool IsInputKey(Keys keyData) =>
            (keyData & Keys.KeyCode) is Keys.Up or Keys.Down or Keys.Left or Keys.Right or Keys.PageUp or Keys.PageDown or Keys.Home or Keys.End || base.IsInputKey(keyData);
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            short key = (short)e.KeyCode, s = Shift(e.Modifiers);
            Raise(k => k.KeyDown(ref key, s));
            e.Handled = true;
            int v = Vis.IndexOf(ListIndex);
            switch ((Keys)key)
            {
                case Keys.Up: v--; break;
                case Keys.Down: v++; break;
                case Keys.PageUp: v -= vs.LargeChange; break;
                case Keys.PageDown: v += vs.LargeChange; break;
                case Keys.Home: v = 0; break;
                case Keys.End: v = vis.Count - 1; break;
                case Keys.Left or Keys.Right when sel != null: sel.Expanded = key == (short)Keys.Right; Changed(); return;
                default: e.Handled = key == 0; return;
            }
            if (vis.Count == 0) return;
            int i = vis[Math.Max(0, Math.Min(v, vis.Count - 1))];
            sel = rows[i];
            MakeCellVisible(i, 0);
        }

        // In-place edit: Enter (or leaving the box) ends it through AfterEdit, Escape drops it.
        public void StartEdit(int Index, short ColNum)
        {
            EndEdit(true);
            MakeCellVisible(Index, ColNum);
            var text = Parts(Index, ColNum).Last();
            var cell = Get(Index, ColNum);
            editRow = rows[Index];
            editCol = ColNum;
            editor.Font = FontOf(ItemEditFont ?? cell.Font, Font);
            editor.Bounds = new Rectangle(X(ColNum) + text.X, HeadH + (Vis.IndexOf(Index) - vs.Value) * RowH, W(ColNum) - text.X, RowH);
            editor.Text = cell.Text;
            editor.Visible = true;
            editor.BringToFront();
            editor.Focus();
            editor.SelectAll();
        }
        public bool EndEdit(bool Validate)
        {
            if (editRow == null) return false;
            var r = editRow;
            editRow = null;
            int i = rows.IndexOf(r);
            bool cancel = !Validate || i < 0;
            string text = editor.Text;
            if (!cancel) Raise(k => k.AfterEdit(ref cancel, ref text, -1, i, editCol));
            if (!cancel) Set(i, editCol).Text = text ?? "";
            if (editor.Focused) Focus();
            editor.Visible = false;
            return true;
        }
        void EditorKeyDown(object sender, KeyEventArgs e)
        {
            int key = (int)e.KeyCode, i = rows.IndexOf(editRow);
            short s = Shift(e.Modifiers);
            string text = editor.Text;
            Raise(k => k.CEKeyDown(ref key, s, i, editCol, text));
            if (key != 0 && key != (int)Keys.Enter && key != (int)Keys.Escape) return;
            e.Handled = e.SuppressKeyPress = true;
            if (key != 0) EndEdit(key == (int)Keys.Enter);
        }
    }
}
