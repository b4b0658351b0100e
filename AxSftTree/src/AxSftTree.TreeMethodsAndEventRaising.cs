/*
 * Wraps a COM tree control for Windows Forms. Each public method checks that the interface pointer
 * in ocx has been obtained, forwards its arguments unchanged, and otherwise throws
 * AxHost.InvalidActiveXStateException naming itself. Getters for fonts, pictures and colours
 * convert the COM values to System.Drawing types through AxHost helpers, but the matching setters
 * pass COM values through as given. AxHost calls AttachInterfaces to fill ocx and CreateSink to
 * register an event multicaster on the control. The internal Raise methods pass one event to its
 * handler delegate field, using the argument classes at the end, whose public fields carry that
 * event's values.
 */
namespace AxSftTree
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;
    using System.Drawing;

    public partial class AxSftTree : AxSftTreeIndexed
    {
        /// <summary>
        /// Passes the stdole font straight to the control with no conversion, unlike get_CellFont,
        /// so callers must supply a stdole.StdFont rather than a System.Drawing.Font; index and
        /// colNum address the cell as the control numbers items and columns.
        /// </summary>
        public virtual void set_CellFont(int index, short colNum, stdole.StdFont param0)
        {
            // ocx is assigned only in AttachInterfaces, so while it is still null every wrapper
            // takes its else branch instead of calling into the control.
            if ((this.ocx != null))
            {
                this.ocx.set_CellFont(index, colNum, param0);
            }
            else
            {
                // The exception carries the method name and MethodInvoke kind so the message shows
                // which wrapper was called without a live control; every wrapper below repeats
                // this pattern with its own name.
                throw new AxHost.InvalidActiveXStateException("set_CellFont", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// Reads the cell's COM font and turns it into a managed Font with AxHost.GetFontFromIFont,
        /// so the getter and setter use different font types.
        /// </summary>
        public virtual Font get_CellFont(int index, short colNum)
        {
            if ((this.ocx != null))
            {
                return GetFontFromIFont(this.ocx.get_CellFont(index, colNum));
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("get_CellFont", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// Hands the picture object to the control unchanged; the getter converts back through
        /// GetPictureFromIPicture.
        /// </summary>
        public virtual void set_ItemPicture(int index, stdole.StdPicture param0)
        {
            if ((this.ocx != null))
            {
                this.ocx.set_ItemPicture(index, param0);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("set_ItemPicture", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// AxHost.GetPictureFromIPicture turns the control's picture into a System.Drawing.Image
        /// for the caller.
        /// </summary>
        public virtual Image get_ItemPicture(int index)
        {
            if ((this.ocx != null))
            {
                return GetPictureFromIPicture(this.ocx.get_ItemPicture(index));
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("get_ItemPicture", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// The colour is a raw OLE colour in uint form laid out as 0x00BBGGRR, so pure red is
        /// 0x000000FF rather than 0xFF0000; nothing here translates a Color for the caller.
        /// </summary>
        public virtual void set_CellForeColor(int index, short colNum, uint param0)
        {
            if ((this.ocx != null))
            {
                this.ocx.set_CellForeColor(index, colNum, param0);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("set_CellForeColor", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// AxHost.GetColorFromOleColor decodes the uint, so a cell set with 0x00FF0000 reads back
        /// as a Color with R 0, G 0, B 255.
        /// </summary>
        public virtual Color get_CellForeColor(int index, short colNum)
        {
            if ((this.ocx != null))
            {
                return GetColorFromOleColor(this.ocx.get_CellForeColor(index, colNum));
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("get_CellForeColor", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// The navigation getters each return an item index computed by the control from the
        /// starting index; the wrapper does no range check, so how a bad index is handled is up to
        /// the control.
        /// </summary>
        public virtual int get_FirstSibling(int index)
        {
            if ((this.ocx != null))
            {
                return this.ocx.get_FirstSibling(index);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("get_FirstSibling", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// Forwards to the control's get_LastSibling; like its neighbours it only adds the ocx
        /// check.
        /// </summary>
        public virtual int get_LastSibling(int index)
        {
            if ((this.ocx != null))
            {
                return this.ocx.get_LastSibling(index);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("get_LastSibling", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// Returns the control's result for get_PrevSibling without interpreting it.
        /// </summary>
        public virtual int get_PrevSibling(int index)
        {
            if ((this.ocx != null))
            {
                return this.ocx.get_PrevSibling(index);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("get_PrevSibling", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// dependentType is passed through as a raw short; which values are accepted is decided by
        /// the control, not checked here.
        /// </summary>
        public virtual int get_DependentCount(int index, short dependentType)
        {
            if ((this.ocx != null))
            {
                return this.ocx.get_DependentCount(index, dependentType);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("get_DependentCount", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// Forwards to get_LastDependent on the control with the index unchanged.
        /// </summary>
        public virtual int get_LastDependent(int index)
        {
            if ((this.ocx != null))
            {
                return this.ocx.get_LastDependent(index);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("get_LastDependent", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// Forwards to get_NextSibling on the control with the index unchanged.
        /// </summary>
        public virtual int get_NextSibling(int index)
        {
            if ((this.ocx != null))
            {
                return this.ocx.get_NextSibling(index);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("get_NextSibling", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// Forwards to get_TopParent on the control with the index unchanged.
        /// </summary>
        public virtual int get_TopParent(int index)
        {
            if ((this.ocx != null))
            {
                return this.ocx.get_TopParent(index);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("get_TopParent", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// Exposed as Ctlget_Parent yet calls the control's get_Parent, and the exception text uses
        /// the wrapper's name, so searches for failures must look for Ctlget_Parent.
        /// </summary>
        public virtual int Ctlget_Parent(int index)
        {
            if ((this.ocx != null))
            {
                return this.ocx.get_Parent(index);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("Ctlget_Parent", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// Forwards to get_FirstDependent on the control with the index unchanged.
        /// </summary>
        public virtual int get_FirstDependent(int index)
        {
            if ((this.ocx != null))
            {
                return this.ocx.get_FirstDependent(index);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("get_FirstDependent", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// Stores param0 in the control's List property for item index and column colNum; the
        /// string goes through without trimming or null checks.
        /// </summary>
        public virtual void set_List(int index, short colNum, string param0)
        {
            if ((this.ocx != null))
            {
                this.ocx.set_List(index, colNum, param0);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("set_List", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// Returns the control's string for the same item and column pair that set_List writes.
        /// </summary>
        public virtual string get_List(int index, short colNum)
        {
            if ((this.ocx != null))
            {
                return this.ocx.get_List(index, colNum);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("get_List", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// Column-level setters take only colNum, with no item index; the value is an SftTree enum
        /// member passed through unchanged.
        /// </summary>
        public virtual void set_ColumnTextStyle(short colNum, SftTree.SftTreeAlignConstants param0)
        {
            if ((this.ocx != null))
            {
                this.ocx.set_ColumnTextStyle(colNum, param0);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("set_ColumnTextStyle", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// Returns the enum value the control reports for column colNum.
        /// </summary>
        public virtual SftTree.SftTreeAlignConstants get_ColumnTextStyle(short colNum)
        {
            if ((this.ocx != null))
            {
                return this.ocx.get_ColumnTextStyle(colNum);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("get_ColumnTextStyle", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// Forwards the column style enum to the control for column colNum.
        /// </summary>
        public virtual void set_ColumnStyle(short colNum, SftTree.SftTreeColumnStyleConstants param0)
        {
            if ((this.ocx != null))
            {
                this.ocx.set_ColumnStyle(colNum, param0);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("set_ColumnStyle", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// Returns the column style enum the control reports for colNum.
        /// </summary>
        public virtual SftTree.SftTreeColumnStyleConstants get_ColumnStyle(short colNum)
        {
            if ((this.ocx != null))
            {
                return this.ocx.get_ColumnStyle(colNum);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("get_ColumnStyle", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// Forwards param0 as the ColumnText of column colNum.
        /// </summary>
        public virtual void set_ColumnText(short colNum, string param0)
        {
            if ((this.ocx != null))
            {
                this.ocx.set_ColumnText(colNum, param0);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("set_ColumnText", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }

        /// <summary>
        /// Returns the control's ColumnText for colNum.
        /// </summary>
        public virtual string get_ColumnText(short colNum)
        {
            if ((this.ocx != null))
            {
                return this.ocx.get_ColumnText(colNum);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("get_ColumnText", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// sortType defaults to ascending when a caller omits it; the bool returned is the
        /// control's own result, not computed here.
        /// </summary>
        public virtual bool SortDependents(int index, short colNum, SftTree.SftTreeSortTypeConstants sortType = SftTree.SftTreeSortTypeConstants.sortSftTreeAscending)
        {
            if ((this.ocx != null))
            {
                return this.ocx.SortDependents(index, colNum, sortType);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("SortDependents", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// Takes no arguments but still throws when ocx is null, rather than returning quietly.
        /// </summary>
        public virtual void Clear()
        {
            if ((this.ocx != null))
            {
                this.ocx.Clear();
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("Clear", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// Forwards the bool for item index to the control's ItemStatus.
        /// </summary>
        public virtual void set_ItemStatus(int index, bool param0)
        {
            if ((this.ocx != null))
            {
                this.ocx.set_ItemStatus(index, param0);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("set_ItemStatus", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// Returns the ItemStatus bool the control reports for index.
        /// </summary>
        public virtual bool get_ItemStatus(int index)
        {
            if ((this.ocx != null))
            {
                return this.ocx.get_ItemStatus(index);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("get_ItemStatus", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// The level is a short, matching the type get_ItemLevel returns.
        /// </summary>
        public virtual void set_ItemLevel(int index, short param0)
        {
            if ((this.ocx != null))
            {
                this.ocx.set_ItemLevel(index, param0);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("set_ItemLevel", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// Returns the level the control reports for index as a short.
        /// </summary>
        public virtual short get_ItemLevel(int index)
        {
            if ((this.ocx != null))
            {
                return this.ocx.get_ItemLevel(index);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("get_ItemLevel", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// InsertItem, RemoveItem and AddItem return the int produced by the control; the wrapper
        /// does not interpret or adjust it.
        /// </summary>
        public virtual int InsertItem(int index, string text)
        {
            if ((this.ocx != null))
            {
                return this.ocx.InsertItem(index, text);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("InsertItem", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// Returns the control's int result for removing index, unchanged.
        /// </summary>
        public virtual int RemoveItem(int index)
        {
            if ((this.ocx != null))
            {
                return this.ocx.RemoveItem(index);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("RemoveItem", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// Appends through the control and returns the int it yields, unchanged.
        /// </summary>
        public virtual int AddItem(string text)
        {
            if ((this.ocx != null))
            {
                return this.ocx.AddItem(text);
            }
            else
            {
                throw new AxHost.InvalidActiveXStateException("AddItem", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
        }
        
        /// <summary>
        /// Registers a multicaster as the sink for the control's _DSftTreeEvents interface and
        /// keeps the cookie so DetachSink can undo it. Any exception from either constructor is
        /// caught and discarded, which leaves no event connection and cookie at its earlier value.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // The multicaster is built first, with a reference to this wrapper, so the cookie
                // constructor has a sink object to register.
                this.eventMulticaster = new AxSftTreeEventMulticaster(this);
                // The interface type tells ConnectionPointCookie which connection point on ocx to
                // advise; ocx must already be set by AttachInterfaces for this to connect.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(SftTree._DSftTreeEvents));
            }
            catch (System.Exception )
            {
            }
        }
        
        /// <summary>
        /// Undoes CreateSink by disconnecting the cookie; if cookie was never assigned, the
        /// resulting exception is caught along with any failure from Disconnect, so teardown
        /// continues either way.
        /// </summary>
        protected override void DetachSink()
        {
            // Detach the event sink.
            try
            {
                // Disconnect releases the advise made in CreateSink; the cookie field itself is
                // left as it is.
                this.cookie.Disconnect();
            }
            catch (System.Exception)
            {
            }
        }
        
        /// <summary>
        /// Casts the COM object from GetOcx to the control's dispatch interface and stores it in
        /// ocx, the field every wrapper checks. If the cast throws, the exception is dropped and
        /// ocx keeps its earlier value, so wrappers still see it as null if it was.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // The explicit cast throws InvalidCastException when the object does not implement
                // _DSftTree, which the catch below absorbs.
                this.ocx = ((SftTree._DSftTree)(this.GetOcx()));
            }
            catch (System.Exception )
            {
            }
        }
        
        /// <summary>
        /// Each Raise method forwards one control event to its host delegate and does nothing when
        /// no handler is attached. Each event's handlers are held in a field named after it.
        /// </summary>
        internal void RaiseOnVirtualItem(object sender, _DSftTreeEvents_VirtualItemEvent e)
        {
            // The check is needed because invoking a delegate field that holds no handlers throws
            // NullReferenceException.
            if (this.virtualItemHandlers != null)
            {
                // All attached handlers run in order on the calling thread and receive the same e
                // object, so a field one handler changes is seen by the next.
                this.virtualItemHandlers(sender, e);
            }
        }
        
        /// <summary>
        /// Passes the top-change argument object to every handler in topChangeHandlers.
        /// </summary>
        internal void RaiseOnTopChange(object sender, _DSftTreeEvents_TopChangeEvent e)
        {
            if (this.topChangeHandlers != null)
            {
                this.topChangeHandlers(sender, e);
            }
        }
        
        /// <summary>
        /// The tooltip events carry a text field that handlers can overwrite on the shared argument
        /// object.
        /// </summary>
        internal void RaiseOnToolTipVScroll(object sender, _DSftTreeEvents_ToolTipVScrollEvent e)
        {
            if (this.toolTipVScrollHandlers != null)
            {
                this.toolTipVScrollHandlers(sender, e);
            }
        }
        
        internal void RaiseOnToolTipColumn(object sender, _DSftTreeEvents_ToolTipColumnEvent e)
        {
            if (this.toolTipColumnHandlers != null)
            {
                this.toolTipColumnHandlers(sender, e);
            }
        }
        
        internal void RaiseOnToolTipCell(object sender, _DSftTreeEvents_ToolTipCellEvent e)
        {
            if (this.toolTipCellHandlers != null)
            {
                this.toolTipCellHandlers(sender, e);
            }
        }
        
        /// <summary>
        /// e.retVal is a public field on a reference type, so a handler can assign it and whoever
        /// built e can read the new value after this returns.
        /// </summary>
        internal void RaiseOnSortCompare(object sender, _DSftTreeEvents_SortCompareEvent e)
        {
            if (this.sortCompareHandlers != null)
            {
                this.sortCompareHandlers(sender, e);
            }
        }
        
        /// <summary>
        /// The accepted flag on e is writable by handlers in the same way as other argument fields.
        /// </summary>
        internal void RaiseOnPostEdit(object sender, _DSftTreeEvents_PostEditEvent e)
        {
            if (this.postEditHandlers != null)
            {
                this.postEditHandlers(sender, e);
            }
        }
        
        /// <summary>
        /// The OLE drag methods pass the argument object by reference, so handlers can change
        /// fields such as allowedEffects or effect in place.
        /// </summary>
        internal void RaiseOnOLEStartDrag(object sender, _DSftTreeEvents_OLEStartDragEvent e)
        {
            if (this.oleStartDragHandlers != null)
            {
                this.oleStartDragHandlers(sender, e);
            }
        }
        
        internal void RaiseOnOLESetData(object sender, _DSftTreeEvents_OLESetDataEvent e)
        {
            if (this.oleSetDataHandlers != null)
            {
                this.oleSetDataHandlers(sender, e);
            }
        }
        
        internal void RaiseOnOLEGiveFeedback(object sender, _DSftTreeEvents_OLEGiveFeedbackEvent e)
        {
            if (this.oleGiveFeedbackHandlers != null)
            {
                this.oleGiveFeedbackHandlers(sender, e);
            }
        }
        
        internal void RaiseOnOLEDragOver(object sender, _DSftTreeEvents_OLEDragOverEvent e)
        {
            if (this.oleDragOverHandlers != null)
            {
                this.oleDragOverHandlers(sender, e);
            }
        }
        
        internal void RaiseOnOLEDragDrop(object sender, _DSftTreeEvents_OLEDragDropEvent e)
        {
            if (this.oleDragDropHandlers != null)
            {
                this.oleDragDropHandlers(sender, e);
            }
        }
        
        internal void RaiseOnOLECompleteDrag(object sender, _DSftTreeEvents_OLECompleteDragEvent e)
        {
            if (this.oleCompleteDragHandlers != null)
            {
                this.oleCompleteDragHandlers(sender, e);
            }
        }
        
        internal void RaiseOnOffsetChange(object sender, _DSftTreeEvents_OffsetChangeEvent e)
        {
            if (this.offsetChangeHandlers != null)
            {
                this.offsetChangeHandlers(sender, e);
            }
        }
        
        /// <summary>
        /// The mouse and key events share this forward-if-attached pattern; sender is whatever the
        /// caller supplies, not necessarily this wrapper.
        /// </summary>
        internal void RaiseOnMouseUpEvent(object sender, _DSftTreeEvents_MouseUpEvent e)
        {
            if (this.mouseUpEventHandlers != null)
            {
                this.mouseUpEventHandlers(sender, e);
            }
        }
        
        internal void RaiseOnMouseMoveEvent(object sender, _DSftTreeEvents_MouseMoveEvent e)
        {
            if (this.mouseMoveEventHandlers != null)
            {
                this.mouseMoveEventHandlers(sender, e);
            }
        }
        
        internal void RaiseOnMouseDownEvent(object sender, _DSftTreeEvents_MouseDownEvent e)
        {
            if (this.mouseDownEventHandlers != null)
            {
                this.mouseDownEventHandlers(sender, e);
            }
        }
        
        internal void RaiseOnKeyUpEvent(object sender, _DSftTreeEvents_KeyUpEvent e)
        {
            if (this.keyUpEventHandlers != null)
            {
                this.keyUpEventHandlers(sender, e);
            }
        }
        
        internal void RaiseOnKeyPressEvent(object sender, _DSftTreeEvents_KeyPressEvent e)
        {
            if (this.keyPressEventHandlers != null)
            {
                this.keyPressEventHandlers(sender, e);
            }
        }
        
        internal void RaiseOnKeyDownEvent(object sender, _DSftTreeEvents_KeyDownEvent e)
        {
            if (this.keyDownEventHandlers != null)
            {
                this.keyDownEventHandlers(sender, e);
            }
        }
        
        /// <summary>
        /// Forwards the deleted item's index to itemDeletedHandlers.
        /// </summary>
        internal void RaiseOnItemDeleted(object sender, _DSftTreeEvents_ItemDeletedEvent e)
        {
            if (this.itemDeletedHandlers != null)
            {
                this.itemDeletedHandlers(sender, e);
            }
        }
        
        internal void RaiseOnItemDblClick(object sender, _DSftTreeEvents_ItemDblClickEvent e)
        {
            if (this.itemDblClickHandlers != null)
            {
                this.itemDblClickHandlers(sender, e);
            }
        }
        
        internal void RaiseOnItemClickAgain(object sender, _DSftTreeEvents_ItemClickAgainEvent e)
        {
            if (this.itemClickAgainHandlers != null)
            {
                this.itemClickAgainHandlers(sender, e);
            }
        }
        
        /// <summary>
        /// Forwards the click argument object to itemClickHandlers.
        /// </summary>
        internal void RaiseOnItemClick(object sender, _DSftTreeEvents_ItemClickEvent e)
        {
            if (this.itemClickHandlers != null)
            {
                this.itemClickHandlers(sender, e);
            }
        }
        
        internal void RaiseOnDragStarting(object sender, _DSftTreeEvents_DragStartingEvent e)
        {
            if (this.dragStartingHandlers != null)
            {
                this.dragStartingHandlers(sender, e);
            }
        }
        
        /// <summary>
        /// Events with no data of their own use System.EventArgs instead of a dedicated argument
        /// class.
        /// </summary>
        internal void RaiseOnDblClick(object sender, System.EventArgs e)
        {
            if ((this.dblClickHandlers != null))
            {
                this.dblClickHandlers(sender, e);
            }
        }
        
        internal void RaiseOnColumnsReordered(object sender, System.EventArgs e)
        {
            if ((this.columnsReorderedHandlers != null))
            {
                this.columnsReorderedHandlers(sender, e);
            }
        }
        
        internal void RaiseOnColumnSize(object sender, System.EventArgs e)
        {
            if ((this.columnSizeHandlers != null))
            {
                this.columnSizeHandlers(sender, e);
            }
        }
        
        /// <summary>
        /// Uses System.EventArgs like the other data-less events.
        /// </summary>
        internal void RaiseOnClickEvent(object sender, System.EventArgs e)
        {
            if ((this.clickEventHandlers != null))
            {
                this.clickEventHandlers(sender, e);
            }
        }
        
        /// <summary>
        /// The CE key and click events carry the current string, item and column alongside the key
        /// data.
        /// </summary>
        internal void RaiseOnCEKeyUp(object sender, _DSftTreeEvents_CEKeyUpEvent e)
        {
            if (this.ceKeyUpHandlers != null)
            {
                this.ceKeyUpHandlers(sender, e);
            }
        }
        
        internal void RaiseOnCEKeyPress(object sender, _DSftTreeEvents_CEKeyPressEvent e)
        {
            if (this.ceKeyPressHandlers != null)
            {
                this.ceKeyPressHandlers(sender, e);
            }
        }
        
        internal void RaiseOnCEKeyDown(object sender, _DSftTreeEvents_CEKeyDownEvent e)
        {
            if (this.ceKeyDownHandlers != null)
            {
                this.ceKeyDownHandlers(sender, e);
            }
        }
        
        internal void RaiseOnCEClick(object sender, _DSftTreeEvents_CEClickEvent e)
        {
            if (this.ceClickHandlers != null)
            {
                this.ceClickHandlers(sender, e);
            }
        }
        
        internal void RaiseOnCEChange(object sender, _DSftTreeEvents_CEChangeEvent e)
        {
            if (this.ceChangeHandlers != null)
            {
                this.ceChangeHandlers(sender, e);
            }
        }
        
        /// <summary>
        /// Forwards the caret-change index to caretChangeHandlers.
        /// </summary>
        internal void RaiseOnCaretChange(object sender, _DSftTreeEvents_CaretChangeEvent e)
        {
            if (this.caretChangeHandlers != null)
            {
                this.caretChangeHandlers(sender, e);
            }
        }
        
        /// <summary>
        /// The allowed flag on e can be changed by handlers, as with AutoDragging.
        /// </summary>
        internal void RaiseOnAutoEndDragging(object sender, _DSftTreeEvents_AutoEndDraggingEvent e)
        {
            if (this.autoEndDraggingHandlers != null)
            {
                this.autoEndDraggingHandlers(sender, e);
            }
        }
        
        internal void RaiseOnAutoDragging(object sender, _DSftTreeEvents_AutoDraggingEvent e)
        {
            if (this.autoDraggingHandlers != null)
            {
                this.autoDraggingHandlers(sender, e);
            }
        }
        
        /// <summary>
        /// Data-less, so handlers receive System.EventArgs.
        /// </summary>
        internal void RaiseOnAutoCancelDragging(object sender, System.EventArgs e)
        {
            if ((this.autoCancelDraggingHandlers != null))
            {
                this.autoCancelDraggingHandlers(sender, e);
            }
        }
        
        /// <summary>
        /// cancel and newString are public fields that handlers can assign on the shared argument
        /// object.
        /// </summary>
        internal void RaiseOnAfterEdit(object sender, _DSftTreeEvents_AfterEditEvent e)
        {
            if (this.afterEditHandlers != null)
            {
                this.afterEditHandlers(sender, e);
            }
        }
    }
    
    /// <summary>
    /// Holds a row index and an item object; the constructor stores the reference it is given
    /// rather than copying the object.
    /// </summary>
    public class _DSftTreeEvents_VirtualItemEvent
    {
        public int rowIndex;

        public SftTree.VirtualItem itemObject;

        public _DSftTreeEvents_VirtualItemEvent(int rowIndex, SftTree.VirtualItem itemObject)
        {
            this.rowIndex = rowIndex;
            this.itemObject = itemObject;
        }
    }
    
    /// <summary>
    /// Holds the single index reported with a TopChange event.
    /// </summary>
    public class _DSftTreeEvents_TopChangeEvent
    {
        public int index;

        public _DSftTreeEvents_TopChangeEvent(int index)
        {
            this.index = index;
        }
    }
    
    /// <summary>
    /// Text plus the item and column a vertical-scroll tooltip refers to; all three fields are
    /// public and mutable.
    /// </summary>
    public class _DSftTreeEvents_ToolTipVScrollEvent
    {
        public string text;

        public int itemIndex;

        public short colNum;

        public _DSftTreeEvents_ToolTipVScrollEvent(string text, int itemIndex, short colNum)
        {
            this.text = text;
            this.itemIndex = itemIndex;
            this.colNum = colNum;
        }
    }
    
    /// <summary>
    /// Text for a column tooltip, with only a column number and no item index.
    /// </summary>
    public class _DSftTreeEvents_ToolTipColumnEvent
    {
        public string text;

        public short colNum;

        public _DSftTreeEvents_ToolTipColumnEvent(string text, short colNum)
        {
            this.text = text;
            this.colNum = colNum;
        }
    }
    
    /// <summary>
    /// Same field set as the vertical-scroll tooltip class, kept as a separate type for its own
    /// event.
    /// </summary>
    public class _DSftTreeEvents_ToolTipCellEvent
    {
        public string text;

        public int itemIndex;

        public short colNum;

        public _DSftTreeEvents_ToolTipCellEvent(string text, int itemIndex, short colNum)
        {
            this.text = text;
            this.itemIndex = itemIndex;
            this.colNum = colNum;
        }
    }
    
    /// <summary>
    /// Two strings and two item data values stored side by side, plus retVal, which starts as the
    /// constructor argument and may be replaced by a handler.
    /// </summary>
    public class _DSftTreeEvents_SortCompareEvent
    {
        public string stringVal1;

        public string stringVal2;

        public int itemData1;

        public int itemData2;

        public short retVal;

        public _DSftTreeEvents_SortCompareEvent(string stringVal1, string stringVal2, int itemData1, int itemData2, short retVal)
        {
            this.stringVal1 = stringVal1;
            this.stringVal2 = stringVal2;
            this.itemData1 = itemData1;
            this.itemData2 = itemData2;
            this.retVal = retVal;
        }
    }
    
    /// <summary>
    /// The accepted flag plus the item index and column number for a PostEdit event.
    /// </summary>
    public class _DSftTreeEvents_PostEditEvent
    {
        public bool accepted;

        public int index;

        public short colNum;

        public _DSftTreeEvents_PostEditEvent(bool accepted, int index, short colNum)
        {
            this.accepted = accepted;
            this.index = index;
            this.colNum = colNum;
        }
    }
    
    /// <summary>
    /// Holds the data object reference and an int of allowed effects; the reference is stored, not
    /// copied.
    /// </summary>
    public class _DSftTreeEvents_OLEStartDragEvent
    {
        public SftTree.DataObject data;

        public int allowedEffects;

        public _DSftTreeEvents_OLEStartDragEvent(SftTree.DataObject data, int allowedEffects)
        {
            this.data = data;
            this.allowedEffects = allowedEffects;
        }
    }
    
    /// <summary>
    /// Pairs a data object reference with a short format value.
    /// </summary>
    public class _DSftTreeEvents_OLESetDataEvent
    {
        public SftTree.DataObject data;

        public short format;

        public _DSftTreeEvents_OLESetDataEvent(SftTree.DataObject data, short format)
        {
            this.data = data;
            this.format = format;
        }
    }
    
    /// <summary>
    /// An int effect and a bool defaultCursors flag, both writable by handlers.
    /// </summary>
    public class _DSftTreeEvents_OLEGiveFeedbackEvent
    {
        public int effect;

        public bool defaultCursors;

        public _DSftTreeEvents_OLEGiveFeedbackEvent(int effect, bool defaultCursors)
        {
            this.effect = effect;
            this.defaultCursors = defaultCursors;
        }
    }
    
    /// <summary>
    /// Position fields are float here, while the mouse event classes use int; state is kept as a
    /// raw short.
    /// </summary>
    public class _DSftTreeEvents_OLEDragOverEvent
    {
        public SftTree.DataObject data;

        public int effect;

        public short button;

        public short shift;

        public float x;

        public float y;

        public short state;

        public _DSftTreeEvents_OLEDragOverEvent(SftTree.DataObject data, int effect, short button, short shift, float x, float y, short state)
        {
            this.data = data;
            this.effect = effect;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
            this.state = state;
        }
    }
    
    /// <summary>
    /// The same fields as the drag-over class except for state.
    /// </summary>
    public class _DSftTreeEvents_OLEDragDropEvent
    {
        public SftTree.DataObject data;

        public int effect;

        public short button;

        public short shift;

        public float x;

        public float y;

        public _DSftTreeEvents_OLEDragDropEvent(SftTree.DataObject data, int effect, short button, short shift, float x, float y)
        {
            this.data = data;
            this.effect = effect;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    
    /// <summary>
    /// Holds only the final effect value.
    /// </summary>
    public class _DSftTreeEvents_OLECompleteDragEvent
    {
        public int effect;

        public _DSftTreeEvents_OLECompleteDragEvent(int effect)
        {
            this.effect = effect;
        }
    }
    
    /// <summary>
    /// offset is a float, unlike the int indices used by most other events.
    /// </summary>
    public class _DSftTreeEvents_OffsetChangeEvent
    {
        public float offset;

        public _DSftTreeEvents_OffsetChangeEvent(float offset)
        {
            this.offset = offset;
        }
    }
    
    /// <summary>
    /// The mouse up, move and down classes have identical layouts; button and shift stay raw shorts
    /// and x and y are ints.
    /// </summary>
    public class _DSftTreeEvents_MouseUpEvent
    {
        public short button;

        public short shift;

        public int x;

        public int y;

        public _DSftTreeEvents_MouseUpEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    
    /// <summary>
    /// Same layout as the mouse-up class, kept as a separate type.
    /// </summary>
    public class _DSftTreeEvents_MouseMoveEvent
    {
        public short button;

        public short shift;

        public int x;

        public int y;

        public _DSftTreeEvents_MouseMoveEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    
    /// <summary>
    /// Same layout as the mouse-up class, kept as a separate type.
    /// </summary>
    public class _DSftTreeEvents_MouseDownEvent
    {
        public short button;

        public short shift;

        public int x;

        public int y;

        public _DSftTreeEvents_MouseDownEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    
    /// <summary>
    /// keyCode and shift are shorts, unlike the int key used by the CE key classes.
    /// </summary>
    public class _DSftTreeEvents_KeyUpEvent
    {
        public short keyCode;

        public short shift;

        public _DSftTreeEvents_KeyUpEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
    
    /// <summary>
    /// A single short character code for a key press.
    /// </summary>
    public class _DSftTreeEvents_KeyPressEvent
    {
        public short keyAscii;

        public _DSftTreeEvents_KeyPressEvent(short keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }
    
    /// <summary>
    /// Same layout as the key-up class.
    /// </summary>
    public class _DSftTreeEvents_KeyDownEvent
    {
        public short keyCode;

        public short shift;

        public _DSftTreeEvents_KeyDownEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
    
    /// <summary>
    /// Holds the index reported for the deleted item.
    /// </summary>
    public class _DSftTreeEvents_ItemDeletedEvent
    {
        public int index;

        public _DSftTreeEvents_ItemDeletedEvent(int index)
        {
            this.index = index;
        }
    }
    
    /// <summary>
    /// Index, column, area type, button and shift in constructor order; the click class uses the
    /// same layout.
    /// </summary>
    public class _DSftTreeEvents_ItemDblClickEvent
    {
        public int index;

        public short colNum;

        public short areaType;

        public short button;

        public short shift;

        public _DSftTreeEvents_ItemDblClickEvent(int index, short colNum, short areaType, short button, short shift)
        {
            this.index = index;
            this.colNum = colNum;
            this.areaType = areaType;
            this.button = button;
            this.shift = shift;
        }
    }
    
    /// <summary>
    /// Like the click class but without areaType and shift.
    /// </summary>
    public class _DSftTreeEvents_ItemClickAgainEvent
    {
        public int index;

        public short colNum;

        public short button;

        public _DSftTreeEvents_ItemClickAgainEvent(int index, short colNum, short button)
        {
            this.index = index;
            this.colNum = colNum;
            this.button = button;
        }
    }
    
    /// <summary>
    /// Same five fields as the double-click class.
    /// </summary>
    public class _DSftTreeEvents_ItemClickEvent
    {
        public int index;

        public short colNum;

        public short areaType;

        public short button;

        public short shift;

        public _DSftTreeEvents_ItemClickEvent(int index, short colNum, short areaType, short button, short shift)
        {
            this.index = index;
            this.colNum = colNum;
            this.areaType = areaType;
            this.button = button;
            this.shift = shift;
        }
    }
    
    /// <summary>
    /// Only button and shift, with no item index.
    /// </summary>
    public class _DSftTreeEvents_DragStartingEvent
    {
        public short button;

        public short shift;

        public _DSftTreeEvents_DragStartingEvent(short button, short shift)
        {
            this.button = button;
            this.shift = shift;
        }
    }
    
    /// <summary>
    /// key is an int here, with the item, column and current string recorded alongside it.
    /// </summary>
    public class _DSftTreeEvents_CEKeyUpEvent
    {
        public int key;

        public short shift;

        public int index;

        public short colNum;

        public string currString;

        public _DSftTreeEvents_CEKeyUpEvent(int key, short shift, int index, short colNum, string currString)
        {
            this.key = key;
            this.shift = shift;
            this.index = index;
            this.colNum = colNum;
            this.currString = currString;
        }
    }
    
    /// <summary>
    /// Same layout as the CE key-up class.
    /// </summary>
    public class _DSftTreeEvents_CEKeyPressEvent
    {
        public int key;

        public short shift;

        public int index;

        public short colNum;

        public string currString;

        public _DSftTreeEvents_CEKeyPressEvent(int key, short shift, int index, short colNum, string currString)
        {
            this.key = key;
            this.shift = shift;
            this.index = index;
            this.colNum = colNum;
            this.currString = currString;
        }
    }
    
    /// <summary>
    /// Same layout as the CE key-up class.
    /// </summary>
    public class _DSftTreeEvents_CEKeyDownEvent
    {
        public int key;

        public short shift;

        public int index;

        public short colNum;

        public string currString;

        public _DSftTreeEvents_CEKeyDownEvent(int key, short shift, int index, short colNum, string currString)
        {
            this.key = key;
            this.shift = shift;
            this.index = index;
            this.colNum = colNum;
            this.currString = currString;
        }
    }
    
    /// <summary>
    /// An int selection plus item, column and current string.
    /// </summary>
    public class _DSftTreeEvents_CEClickEvent
    {
        public int selection;

        public int index;

        public short colNum;

        public string currString;

        public _DSftTreeEvents_CEClickEvent(int selection, int index, short colNum, string currString)
        {
            this.selection = selection;
            this.index = index;
            this.colNum = colNum;
            this.currString = currString;
        }
    }
    
    /// <summary>
    /// Item, column and current string, with no key data.
    /// </summary>
    public class _DSftTreeEvents_CEChangeEvent
    {
        public int index;

        public short colNum;

        public string currString;

        public _DSftTreeEvents_CEChangeEvent(int index, short colNum, string currString)
        {
            this.index = index;
            this.colNum = colNum;
            this.currString = currString;
        }
    }
    
    /// <summary>
    /// Holds the single index reported with a CaretChange event.
    /// </summary>
    public class _DSftTreeEvents_CaretChangeEvent
    {
        public int index;

        public _DSftTreeEvents_CaretChangeEvent(int index)
        {
            this.index = index;
        }
    }
    
    /// <summary>
    /// Same four fields as the AutoDragging class; allowed is writable by handlers.
    /// </summary>
    public class _DSftTreeEvents_AutoEndDraggingEvent
    {
        public int index;

        public short button;

        public short shift;

        public bool allowed;

        public _DSftTreeEvents_AutoEndDraggingEvent(int index, short button, short shift, bool allowed)
        {
            this.index = index;
            this.button = button;
            this.shift = shift;
            this.allowed = allowed;
        }
    }
    
    /// <summary>
    /// Index, button, shift and an allowed flag, stored in constructor order.
    /// </summary>
    public class _DSftTreeEvents_AutoDraggingEvent
    {
        public int index;

        public short button;

        public short shift;

        public bool allowed;

        public _DSftTreeEvents_AutoDraggingEvent(int index, short button, short shift, bool allowed)
        {
            this.index = index;
            this.button = button;
            this.shift = shift;
            this.allowed = allowed;
        }
    }
    
    /// <summary>
    /// cancel and newString are set from the constructor and left public so handlers can change
    /// them; cBIndex is stored as given.
    /// </summary>
    public class _DSftTreeEvents_AfterEditEvent
    {
        public bool cancel;

        public string newString;

        public int cBIndex;

        public int index;

        public short colNum;

        public _DSftTreeEvents_AfterEditEvent(bool cancel, string newString, int cBIndex, int index, short colNum)
        {
            this.cancel = cancel;
            this.newString = newString;
            this.cBIndex = cBIndex;
            this.index = index;
            this.colNum = colNum;
        }
    }
}
