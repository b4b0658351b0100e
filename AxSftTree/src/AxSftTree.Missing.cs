namespace AxSftTree
{
    using System;
    using System.Reflection;
    using System.Reflection.Emit;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Windows.Forms;

    // CLSID inferred from the control's interface GUIDs (_DSftTree 6ABB9001, _DSftTreeEvents 6ABB9002).
    [AxHost.Clsid("{6ABB9003-48F8-11CF-AC42-0040332ED4E5}")]
    public partial class AxSftTree : AxSftTreeIndexed
    {
        private SftTree._DSftTree ocx;
        private AxSftTreeEventMulticaster eventMulticaster;
        private AxHost.ConnectionPointCookie cookie;

        private Control standIn;

        public AxSftTree() : base("6ABB9003-48F8-11CF-AC42-0040332ED4E5")
        {
            // Mono's AxHost makes no ActiveX control: host the stand-in tree-grid (stubs/SftTreeControl) and join its events.
            if (Type.GetType("Mono.Runtime") == null) return;
            var tree = new SftTreeControl.SftTreeControl { Dock = DockStyle.Fill };
            this.standIn = tree;
            this.Controls.Add(tree);
            this.ocx = tree.Ocx;
            this.eventMulticaster = new AxSftTreeEventMulticaster(this);
            Guid iid = typeof(SftTree._DSftTreeEvents).GUID;
            IConnectionPoint point;
            int sinkCookie;
            ((IConnectionPointContainer)tree).FindConnectionPoint(ref iid, out point);
            point.Advise(this.eventMulticaster, out sinkCookie);
        }

        // Mono's AxHost throws in these; around the stand-in they run Control's own code.
        protected override void CreateHandle() { if (standIn == null) base.CreateHandle(); else ControlCode.CreateHandle(this); }
        protected override void OnHandleCreated(EventArgs e) { if (standIn == null) base.OnHandleCreated(e); else ControlCode.OnHandleCreated(this, e); }
        protected override void OnLostFocus(EventArgs e) { if (standIn == null) base.OnLostFocus(e); else ControlCode.OnLostFocus(this, e); }
        protected override void SetVisibleCore(bool value) { if (standIn == null) base.SetVisibleCore(value); else ControlCode.SetVisibleCore(this, value); }
        protected override bool IsInputChar(char charCode) { return standIn == null ? base.IsInputChar(charCode) : ControlCode.IsInputChar(this, charCode); }
        protected override bool ProcessMnemonic(char charCode) { return standIn == null ? base.ProcessMnemonic(charCode) : ControlCode.ProcessMnemonic(this, charCode); }
        public override bool PreProcessMessage(ref Message msg) { return standIn == null ? base.PreProcessMessage(ref msg) : ControlCode.PreProcessMessage(this, ref msg); }
        protected override void WndProc(ref Message m) { if (standIn == null) base.WndProc(ref m); else ControlCode.WndProc(this, ref m); }
        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); if (standIn != null) standIn.Focus(); }

        // Mono's AxHost throws on ContainingControl, which the forms' designer code sets.
        private ContainerControl containingControl;
        public new ContainerControl ContainingControl
        {
            get { return standIn == null ? base.ContainingControl : containingControl; }
            set { if (standIn == null) base.ContainingControl = value; else containingControl = value; }
        }

        // Mono's AxHost throws in PropsValid and the OLE conversions; these stand in for them with the stand-in's fonts and pictures.
        private new bool PropsValid() { return standIn == null && base.PropsValid(); }
        private static new System.Drawing.Font GetFontFromIFont(object font)
        {
            SftTreeControl.OleFont ole = font as SftTreeControl.OleFont;
            return ole != null ? ole.Font : font == null ? null : AxHost.GetFontFromIFont(font);
        }
        private static new object GetIFontFromFont(System.Drawing.Font font)
        {
            try { return font == null ? null : AxHost.GetIFontFromFont(font); }
            catch (NotImplementedException) { return new SftTreeControl.OleFont(font); }
        }
        private static new System.Drawing.Image GetPictureFromIPicture(object picture)
        {
            SftTreeControl.OlePicture ole = picture as SftTreeControl.OlePicture;
            return ole != null ? ole.Image : picture == null ? null : AxHost.GetPictureFromIPicture(picture);
        }

        private delegate void MessageCode(Control c, ref Message m);
        private delegate bool MessageTest(Control c, ref Message m);

        // Control's implementations of the methods above, called without virtual dispatch (past AxHost's overrides).
        private static class ControlCode
        {
            internal static readonly Action<Control> CreateHandle = Make<Action<Control>>("CreateHandle");
            internal static readonly Action<Control, EventArgs> OnHandleCreated = Make<Action<Control, EventArgs>>("OnHandleCreated", typeof(EventArgs));
            internal static readonly Action<Control, EventArgs> OnLostFocus = Make<Action<Control, EventArgs>>("OnLostFocus", typeof(EventArgs));
            internal static readonly Action<Control, bool> SetVisibleCore = Make<Action<Control, bool>>("SetVisibleCore", typeof(bool));
            internal static readonly Func<Control, char, bool> IsInputChar = Make<Func<Control, char, bool>>("IsInputChar", typeof(char));
            internal static readonly Func<Control, char, bool> ProcessMnemonic = Make<Func<Control, char, bool>>("ProcessMnemonic", typeof(char));
            internal static readonly MessageTest PreProcessMessage = Make<MessageTest>("PreProcessMessage", typeof(Message).MakeByRefType());
            internal static readonly MessageCode WndProc = Make<MessageCode>("WndProc", typeof(Message).MakeByRefType());

            private static T Make<T>(string name, params Type[] args) where T : class
            {
                MethodInfo method = typeof(Control).GetMethod(name, BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic, null, args, null);
                Type[] all = new Type[args.Length + 1];
                all[0] = typeof(Control);
                args.CopyTo(all, 1);
                DynamicMethod code = new DynamicMethod(name, method.ReturnType, all, typeof(Control), true);
                ILGenerator il = code.GetILGenerator();
                for (int i = 0; i < all.Length; i++) il.Emit(OpCodes.Ldarg, i);
                il.Emit(OpCodes.Call, method);
                il.Emit(OpCodes.Ret);
                return code.CreateDelegate(typeof(T)) as T;
            }
        }

        private _DSftTreeEvents_VirtualItemEventHandler a;
        private _DSftTreeEvents_TopChangeEventHandler b;
        private _DSftTreeEvents_ToolTipVScrollEventHandler c;
        private _DSftTreeEvents_ToolTipColumnEventHandler d;
        private _DSftTreeEvents_ToolTipCellEventHandler f;
        private _DSftTreeEvents_SortCompareEventHandler g;
        private _DSftTreeEvents_PostEditEventHandler h;
        private _DSftTreeEvents_OLEStartDragEventHandler i;
        private _DSftTreeEvents_OLESetDataEventHandler j;
        private _DSftTreeEvents_OLEGiveFeedbackEventHandler k;
        private _DSftTreeEvents_OLEDragOverEventHandler l;
        private _DSftTreeEvents_OLEDragDropEventHandler m;
        private _DSftTreeEvents_OLECompleteDragEventHandler n;
        private _DSftTreeEvents_OffsetChangeEventHandler o;
        private _DSftTreeEvents_MouseUpEventHandler p;
        private _DSftTreeEvents_MouseMoveEventHandler q;
        private _DSftTreeEvents_MouseDownEventHandler r;
        private _DSftTreeEvents_KeyUpEventHandler s;
        private _DSftTreeEvents_KeyPressEventHandler t;
        private _DSftTreeEvents_KeyDownEventHandler u;
        private _DSftTreeEvents_ItemDeletedEventHandler v;
        private _DSftTreeEvents_ItemDblClickEventHandler w;
        private _DSftTreeEvents_ItemClickAgainEventHandler z;
        private _DSftTreeEvents_ItemClickEventHandler aa;
        private _DSftTreeEvents_DragStartingEventHandler ab;
        private EventHandler ac;
        private EventHandler ad;
        private EventHandler ae;
        private EventHandler af;
        private _DSftTreeEvents_CEKeyUpEventHandler ag;
        private _DSftTreeEvents_CEKeyPressEventHandler ah;
        private _DSftTreeEvents_CEKeyDownEventHandler ai;
        private _DSftTreeEvents_CEClickEventHandler aj;
        private _DSftTreeEvents_CEChangeEventHandler ak;
        private _DSftTreeEvents_CaretChangeEventHandler al;
        private _DSftTreeEvents_AutoEndDraggingEventHandler am;
        private _DSftTreeEvents_AutoDraggingEventHandler an;
        private EventHandler ao;
        private _DSftTreeEvents_AfterEditEventHandler ap;

        public event _DSftTreeEvents_VirtualItemEventHandler VirtualItem { [MethodImpl(MethodImplOptions.Synchronized)] add { a += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { a -= value; } }
        public event _DSftTreeEvents_TopChangeEventHandler TopChange { [MethodImpl(MethodImplOptions.Synchronized)] add { b += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { b -= value; } }
        public event _DSftTreeEvents_ToolTipVScrollEventHandler ToolTipVScroll { [MethodImpl(MethodImplOptions.Synchronized)] add { c += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { c -= value; } }
        public event _DSftTreeEvents_ToolTipColumnEventHandler ToolTipColumn { [MethodImpl(MethodImplOptions.Synchronized)] add { d += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { d -= value; } }
        public event _DSftTreeEvents_ToolTipCellEventHandler ToolTipCell { [MethodImpl(MethodImplOptions.Synchronized)] add { f += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { f -= value; } }
        public event _DSftTreeEvents_SortCompareEventHandler SortCompare { [MethodImpl(MethodImplOptions.Synchronized)] add { g += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { g -= value; } }
        public event _DSftTreeEvents_PostEditEventHandler PostEdit { [MethodImpl(MethodImplOptions.Synchronized)] add { h += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { h -= value; } }
        public event _DSftTreeEvents_OLEStartDragEventHandler OLEStartDrag { [MethodImpl(MethodImplOptions.Synchronized)] add { i += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { i -= value; } }
        public event _DSftTreeEvents_OLESetDataEventHandler OLESetData { [MethodImpl(MethodImplOptions.Synchronized)] add { j += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { j -= value; } }
        public event _DSftTreeEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback { [MethodImpl(MethodImplOptions.Synchronized)] add { k += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { k -= value; } }
        public event _DSftTreeEvents_OLEDragOverEventHandler OLEDragOver { [MethodImpl(MethodImplOptions.Synchronized)] add { l += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { l -= value; } }
        public event _DSftTreeEvents_OLEDragDropEventHandler OLEDragDrop { [MethodImpl(MethodImplOptions.Synchronized)] add { m += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { m -= value; } }
        public event _DSftTreeEvents_OLECompleteDragEventHandler OLECompleteDrag { [MethodImpl(MethodImplOptions.Synchronized)] add { n += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { n -= value; } }
        public event _DSftTreeEvents_OffsetChangeEventHandler OffsetChange { [MethodImpl(MethodImplOptions.Synchronized)] add { o += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { o -= value; } }
        public event _DSftTreeEvents_MouseUpEventHandler MouseUpEvent { [MethodImpl(MethodImplOptions.Synchronized)] add { p += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { p -= value; } }
        public event _DSftTreeEvents_MouseMoveEventHandler MouseMoveEvent { [MethodImpl(MethodImplOptions.Synchronized)] add { q += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { q -= value; } }
        public event _DSftTreeEvents_MouseDownEventHandler MouseDownEvent { [MethodImpl(MethodImplOptions.Synchronized)] add { r += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { r -= value; } }
        public event _DSftTreeEvents_KeyUpEventHandler KeyUpEvent { [MethodImpl(MethodImplOptions.Synchronized)] add { s += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { s -= value; } }
        public event _DSftTreeEvents_KeyPressEventHandler KeyPressEvent { [MethodImpl(MethodImplOptions.Synchronized)] add { t += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { t -= value; } }
        public event _DSftTreeEvents_KeyDownEventHandler KeyDownEvent { [MethodImpl(MethodImplOptions.Synchronized)] add { u += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { u -= value; } }
        public event _DSftTreeEvents_ItemDeletedEventHandler ItemDeleted { [MethodImpl(MethodImplOptions.Synchronized)] add { v += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { v -= value; } }
        public event _DSftTreeEvents_ItemDblClickEventHandler ItemDblClick { [MethodImpl(MethodImplOptions.Synchronized)] add { w += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { w -= value; } }
        public event _DSftTreeEvents_ItemClickAgainEventHandler ItemClickAgain { [MethodImpl(MethodImplOptions.Synchronized)] add { z += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { z -= value; } }
        public event _DSftTreeEvents_ItemClickEventHandler ItemClick { [MethodImpl(MethodImplOptions.Synchronized)] add { aa += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { aa -= value; } }
        public event _DSftTreeEvents_DragStartingEventHandler DragStarting { [MethodImpl(MethodImplOptions.Synchronized)] add { ab += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { ab -= value; } }
        public event EventHandler DblClick { [MethodImpl(MethodImplOptions.Synchronized)] add { ac += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { ac -= value; } }
        public event EventHandler ColumnsReordered { [MethodImpl(MethodImplOptions.Synchronized)] add { ad += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { ad -= value; } }
        public event EventHandler ColumnSize { [MethodImpl(MethodImplOptions.Synchronized)] add { ae += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { ae -= value; } }
        public event EventHandler ClickEvent { [MethodImpl(MethodImplOptions.Synchronized)] add { af += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { af -= value; } }
    }

    public delegate void _DSftTreeEvents_VirtualItemEventHandler(object sender, _DSftTreeEvents_VirtualItemEvent e);
    public delegate void _DSftTreeEvents_TopChangeEventHandler(object sender, _DSftTreeEvents_TopChangeEvent e);
    public delegate void _DSftTreeEvents_ToolTipVScrollEventHandler(object sender, _DSftTreeEvents_ToolTipVScrollEvent e);
    public delegate void _DSftTreeEvents_ToolTipColumnEventHandler(object sender, _DSftTreeEvents_ToolTipColumnEvent e);
    public delegate void _DSftTreeEvents_ToolTipCellEventHandler(object sender, _DSftTreeEvents_ToolTipCellEvent e);
    public delegate void _DSftTreeEvents_SortCompareEventHandler(object sender, _DSftTreeEvents_SortCompareEvent e);
    public delegate void _DSftTreeEvents_PostEditEventHandler(object sender, _DSftTreeEvents_PostEditEvent e);
    public delegate void _DSftTreeEvents_OLEStartDragEventHandler(object sender, _DSftTreeEvents_OLEStartDragEvent e);
    public delegate void _DSftTreeEvents_OLESetDataEventHandler(object sender, _DSftTreeEvents_OLESetDataEvent e);
    public delegate void _DSftTreeEvents_OLEGiveFeedbackEventHandler(object sender, _DSftTreeEvents_OLEGiveFeedbackEvent e);
    public delegate void _DSftTreeEvents_OLEDragOverEventHandler(object sender, _DSftTreeEvents_OLEDragOverEvent e);
    public delegate void _DSftTreeEvents_OLEDragDropEventHandler(object sender, _DSftTreeEvents_OLEDragDropEvent e);
    public delegate void _DSftTreeEvents_OLECompleteDragEventHandler(object sender, _DSftTreeEvents_OLECompleteDragEvent e);
    public delegate void _DSftTreeEvents_OffsetChangeEventHandler(object sender, _DSftTreeEvents_OffsetChangeEvent e);
    public delegate void _DSftTreeEvents_MouseUpEventHandler(object sender, _DSftTreeEvents_MouseUpEvent e);
    public delegate void _DSftTreeEvents_MouseMoveEventHandler(object sender, _DSftTreeEvents_MouseMoveEvent e);
    public delegate void _DSftTreeEvents_MouseDownEventHandler(object sender, _DSftTreeEvents_MouseDownEvent e);
    public delegate void _DSftTreeEvents_KeyUpEventHandler(object sender, _DSftTreeEvents_KeyUpEvent e);
    public delegate void _DSftTreeEvents_KeyPressEventHandler(object sender, _DSftTreeEvents_KeyPressEvent e);
    public delegate void _DSftTreeEvents_KeyDownEventHandler(object sender, _DSftTreeEvents_KeyDownEvent e);
    public delegate void _DSftTreeEvents_ItemDeletedEventHandler(object sender, _DSftTreeEvents_ItemDeletedEvent e);
    public delegate void _DSftTreeEvents_ItemDblClickEventHandler(object sender, _DSftTreeEvents_ItemDblClickEvent e);
    public delegate void _DSftTreeEvents_ItemClickAgainEventHandler(object sender, _DSftTreeEvents_ItemClickAgainEvent e);
    public delegate void _DSftTreeEvents_ItemClickEventHandler(object sender, _DSftTreeEvents_ItemClickEvent e);
    public delegate void _DSftTreeEvents_DragStartingEventHandler(object sender, _DSftTreeEvents_DragStartingEvent e);
    public delegate void _DSftTreeEvents_CEKeyUpEventHandler(object sender, _DSftTreeEvents_CEKeyUpEvent e);
    public delegate void _DSftTreeEvents_CEKeyPressEventHandler(object sender, _DSftTreeEvents_CEKeyPressEvent e);
    public delegate void _DSftTreeEvents_CEKeyDownEventHandler(object sender, _DSftTreeEvents_CEKeyDownEvent e);
    public delegate void _DSftTreeEvents_CEClickEventHandler(object sender, _DSftTreeEvents_CEClickEvent e);
    public delegate void _DSftTreeEvents_CEChangeEventHandler(object sender, _DSftTreeEvents_CEChangeEvent e);
    public delegate void _DSftTreeEvents_CaretChangeEventHandler(object sender, _DSftTreeEvents_CaretChangeEvent e);
    public delegate void _DSftTreeEvents_AutoEndDraggingEventHandler(object sender, _DSftTreeEvents_AutoEndDraggingEvent e);
    public delegate void _DSftTreeEvents_AutoDraggingEventHandler(object sender, _DSftTreeEvents_AutoDraggingEvent e);
    public delegate void _DSftTreeEvents_AfterEditEventHandler(object sender, _DSftTreeEvents_AfterEditEvent e);
}
