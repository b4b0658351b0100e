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

        private _DSftTreeEvents_VirtualItemEventHandler virtualItemHandlers;
        private _DSftTreeEvents_TopChangeEventHandler topChangeHandlers;
        private _DSftTreeEvents_ToolTipVScrollEventHandler toolTipVScrollHandlers;
        private _DSftTreeEvents_ToolTipColumnEventHandler toolTipColumnHandlers;
        private _DSftTreeEvents_ToolTipCellEventHandler toolTipCellHandlers;
        private _DSftTreeEvents_SortCompareEventHandler sortCompareHandlers;
        private _DSftTreeEvents_PostEditEventHandler postEditHandlers;
        private _DSftTreeEvents_OLEStartDragEventHandler oleStartDragHandlers;
        private _DSftTreeEvents_OLESetDataEventHandler oleSetDataHandlers;
        private _DSftTreeEvents_OLEGiveFeedbackEventHandler oleGiveFeedbackHandlers;
        private _DSftTreeEvents_OLEDragOverEventHandler oleDragOverHandlers;
        private _DSftTreeEvents_OLEDragDropEventHandler oleDragDropHandlers;
        private _DSftTreeEvents_OLECompleteDragEventHandler oleCompleteDragHandlers;
        private _DSftTreeEvents_OffsetChangeEventHandler offsetChangeHandlers;
        private _DSftTreeEvents_MouseUpEventHandler mouseUpEventHandlers;
        private _DSftTreeEvents_MouseMoveEventHandler mouseMoveEventHandlers;
        private _DSftTreeEvents_MouseDownEventHandler mouseDownEventHandlers;
        private _DSftTreeEvents_KeyUpEventHandler keyUpEventHandlers;
        private _DSftTreeEvents_KeyPressEventHandler keyPressEventHandlers;
        private _DSftTreeEvents_KeyDownEventHandler keyDownEventHandlers;
        private _DSftTreeEvents_ItemDeletedEventHandler itemDeletedHandlers;
        private _DSftTreeEvents_ItemDblClickEventHandler itemDblClickHandlers;
        private _DSftTreeEvents_ItemClickAgainEventHandler itemClickAgainHandlers;
        private _DSftTreeEvents_ItemClickEventHandler itemClickHandlers;
        private _DSftTreeEvents_DragStartingEventHandler dragStartingHandlers;
        private EventHandler dblClickHandlers;
        private EventHandler columnsReorderedHandlers;
        private EventHandler columnSizeHandlers;
        private EventHandler clickEventHandlers;
        private _DSftTreeEvents_CEKeyUpEventHandler ceKeyUpHandlers;
        private _DSftTreeEvents_CEKeyPressEventHandler ceKeyPressHandlers;
        private _DSftTreeEvents_CEKeyDownEventHandler ceKeyDownHandlers;
        private _DSftTreeEvents_CEClickEventHandler ceClickHandlers;
        private _DSftTreeEvents_CEChangeEventHandler ceChangeHandlers;
        private _DSftTreeEvents_CaretChangeEventHandler caretChangeHandlers;
        private _DSftTreeEvents_AutoEndDraggingEventHandler autoEndDraggingHandlers;
        private _DSftTreeEvents_AutoDraggingEventHandler autoDraggingHandlers;
        private EventHandler autoCancelDraggingHandlers;
        private _DSftTreeEvents_AfterEditEventHandler afterEditHandlers;

        public event _DSftTreeEvents_VirtualItemEventHandler VirtualItem { [MethodImpl(MethodImplOptions.Synchronized)] add { virtualItemHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { virtualItemHandlers -= value; } }
        public event _DSftTreeEvents_TopChangeEventHandler TopChange { [MethodImpl(MethodImplOptions.Synchronized)] add { topChangeHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { topChangeHandlers -= value; } }
        public event _DSftTreeEvents_ToolTipVScrollEventHandler ToolTipVScroll { [MethodImpl(MethodImplOptions.Synchronized)] add { toolTipVScrollHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { toolTipVScrollHandlers -= value; } }
        public event _DSftTreeEvents_ToolTipColumnEventHandler ToolTipColumn { [MethodImpl(MethodImplOptions.Synchronized)] add { toolTipColumnHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { toolTipColumnHandlers -= value; } }
        public event _DSftTreeEvents_ToolTipCellEventHandler ToolTipCell { [MethodImpl(MethodImplOptions.Synchronized)] add { toolTipCellHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { toolTipCellHandlers -= value; } }
        public event _DSftTreeEvents_SortCompareEventHandler SortCompare { [MethodImpl(MethodImplOptions.Synchronized)] add { sortCompareHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { sortCompareHandlers -= value; } }
        public event _DSftTreeEvents_PostEditEventHandler PostEdit { [MethodImpl(MethodImplOptions.Synchronized)] add { postEditHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { postEditHandlers -= value; } }
        public event _DSftTreeEvents_OLEStartDragEventHandler OLEStartDrag { [MethodImpl(MethodImplOptions.Synchronized)] add { oleStartDragHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { oleStartDragHandlers -= value; } }
        public event _DSftTreeEvents_OLESetDataEventHandler OLESetData { [MethodImpl(MethodImplOptions.Synchronized)] add { oleSetDataHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { oleSetDataHandlers -= value; } }
        public event _DSftTreeEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback { [MethodImpl(MethodImplOptions.Synchronized)] add { oleGiveFeedbackHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { oleGiveFeedbackHandlers -= value; } }
        public event _DSftTreeEvents_OLEDragOverEventHandler OLEDragOver { [MethodImpl(MethodImplOptions.Synchronized)] add { oleDragOverHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { oleDragOverHandlers -= value; } }
        public event _DSftTreeEvents_OLEDragDropEventHandler OLEDragDrop { [MethodImpl(MethodImplOptions.Synchronized)] add { oleDragDropHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { oleDragDropHandlers -= value; } }
        public event _DSftTreeEvents_OLECompleteDragEventHandler OLECompleteDrag { [MethodImpl(MethodImplOptions.Synchronized)] add { oleCompleteDragHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { oleCompleteDragHandlers -= value; } }
        public event _DSftTreeEvents_OffsetChangeEventHandler OffsetChange { [MethodImpl(MethodImplOptions.Synchronized)] add { offsetChangeHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { offsetChangeHandlers -= value; } }
        public event _DSftTreeEvents_MouseUpEventHandler MouseUpEvent { [MethodImpl(MethodImplOptions.Synchronized)] add { mouseUpEventHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { mouseUpEventHandlers -= value; } }
        public event _DSftTreeEvents_MouseMoveEventHandler MouseMoveEvent { [MethodImpl(MethodImplOptions.Synchronized)] add { mouseMoveEventHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { mouseMoveEventHandlers -= value; } }
        public event _DSftTreeEvents_MouseDownEventHandler MouseDownEvent { [MethodImpl(MethodImplOptions.Synchronized)] add { mouseDownEventHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { mouseDownEventHandlers -= value; } }
        public event _DSftTreeEvents_KeyUpEventHandler KeyUpEvent { [MethodImpl(MethodImplOptions.Synchronized)] add { keyUpEventHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { keyUpEventHandlers -= value; } }
        public event _DSftTreeEvents_KeyPressEventHandler KeyPressEvent { [MethodImpl(MethodImplOptions.Synchronized)] add { keyPressEventHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { keyPressEventHandlers -= value; } }
        public event _DSftTreeEvents_KeyDownEventHandler KeyDownEvent { [MethodImpl(MethodImplOptions.Synchronized)] add { keyDownEventHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { keyDownEventHandlers -= value; } }
        public event _DSftTreeEvents_ItemDeletedEventHandler ItemDeleted { [MethodImpl(MethodImplOptions.Synchronized)] add { itemDeletedHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { itemDeletedHandlers -= value; } }
        public event _DSftTreeEvents_ItemDblClickEventHandler ItemDblClick { [MethodImpl(MethodImplOptions.Synchronized)] add { itemDblClickHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { itemDblClickHandlers -= value; } }
        public event _DSftTreeEvents_ItemClickAgainEventHandler ItemClickAgain { [MethodImpl(MethodImplOptions.Synchronized)] add { itemClickAgainHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { itemClickAgainHandlers -= value; } }
        public event _DSftTreeEvents_ItemClickEventHandler ItemClick { [MethodImpl(MethodImplOptions.Synchronized)] add { itemClickHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { itemClickHandlers -= value; } }
        public event _DSftTreeEvents_DragStartingEventHandler DragStarting { [MethodImpl(MethodImplOptions.Synchronized)] add { dragStartingHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { dragStartingHandlers -= value; } }
        public event EventHandler DblClick { [MethodImpl(MethodImplOptions.Synchronized)] add { dblClickHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { dblClickHandlers -= value; } }
        public event EventHandler ColumnsReordered { [MethodImpl(MethodImplOptions.Synchronized)] add { columnsReorderedHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { columnsReorderedHandlers -= value; } }
        public event EventHandler ColumnSize { [MethodImpl(MethodImplOptions.Synchronized)] add { columnSizeHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { columnSizeHandlers -= value; } }
        public event EventHandler ClickEvent { [MethodImpl(MethodImplOptions.Synchronized)] add { clickEventHandlers += value; } [MethodImpl(MethodImplOptions.Synchronized)] remove { clickEventHandlers -= value; } }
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
