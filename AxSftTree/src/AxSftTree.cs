/*
 * Exposes a hosted tree control's events and methods on a Windows Forms AxHost-style wrapper,
 * forwarding each call to the object held in ocx. Every method first checks ocx for null and
 * throws AxHost.InvalidActiveXStateException, naming itself with the MethodInvoke kind. Otherwise
 * it passes its arguments on unchanged, including ref arguments, which carry back whatever the
 * control writes into them. The four column color getters are the only calls that transform a
 * result: they turn the returned OLE color into a System.Drawing.Color, while their setters and
 * the cell color sample methods keep raw uint values. Each event has custom add and remove
 * accessors that update its own delegate field under a lock on the instance; nothing here raises
 * an event.
 */
#pragma warning disable 1591

namespace AxSftTree
{


    public  partial class AxSftTree : AxSftTreeIndexed
    {
        /// <summary>
        /// Handlers subscribed with += on CEKeyUp are stored in ceKeyUpHandlers rather than in a
        /// compiler-generated field, so whatever raises the event must read that field.
        /// </summary>
        public event _DSftTreeEvents_CEKeyUpEventHandler CEKeyUp
        {
            // Synchronized on an instance accessor locks on this object, so concurrent add and
            // remove calls on the same control run one at a time and cannot lose a combined
            // delegate; any other code that locks on the control instance contends for the same
            // lock.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                // Delegate combination keeps duplicates: subscribing the same handler twice stores
                // it twice, and it would then run twice for one event.
                this.ceKeyUpHandlers += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                // Removal takes out only the last matching occurrence; removing a handler that was
                // never added leaves the field as it was, and removing the only handler sets the
                // field to null.
                this.ceKeyUpHandlers -= value;
            }
        }

        /// <summary>
        /// Follows the CEKeyUp pattern but keeps its handlers in ceKeyPressHandlers, so subscribing
        /// here never affects the key-up or key-down lists.
        /// </summary>
        public event _DSftTreeEvents_CEKeyPressEventHandler CEKeyPress
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.ceKeyPressHandlers += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.ceKeyPressHandlers -= value;
            }
        }

        /// <summary>
        /// Same locked add/remove pattern; key-down handlers are stored separately in
        /// ceKeyDownHandlers.
        /// </summary>
        public event _DSftTreeEvents_CEKeyDownEventHandler CEKeyDown
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.ceKeyDownHandlers += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.ceKeyDownHandlers -= value;
            }
        }

        /// <summary>
        /// Click handlers go to ceClickHandlers under the same per-instance lock used by every
        /// other event accessor in this class.
        /// </summary>
        public event _DSftTreeEvents_CEClickEventHandler CEClick
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.ceClickHandlers += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.ceClickHandlers -= value;
            }
        }

        /// <summary>
        /// Change handlers are combined into ceChangeHandlers; the lock is shared with the other
        /// accessors, so adding here waits on a concurrent add to any other event of this control.
        /// </summary>
        public event _DSftTreeEvents_CEChangeEventHandler CEChange
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.ceChangeHandlers += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.ceChangeHandlers -= value;
            }
        }

        /// <summary>
        /// Caret-change subscriptions are kept in caretChangeHandlers using the same add/remove
        /// rules as the other events.
        /// </summary>
        public event _DSftTreeEvents_CaretChangeEventHandler CaretChange
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.caretChangeHandlers += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.caretChangeHandlers -= value;
            }
        }

        /// <summary>
        /// Handlers for the end-of-drag notification live in autoEndDraggingHandlers, separate from
        /// the AutoDragging list below.
        /// </summary>
        public event _DSftTreeEvents_AutoEndDraggingEventHandler AutoEndDragging
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.autoEndDraggingHandlers += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.autoEndDraggingHandlers -= value;
            }
        }

        /// <summary>
        /// Subscriptions are stored in autoDraggingHandlers; an unsubscribe must pass the same
        /// delegate instance, or an equal one, to take effect.
        /// </summary>
        public event _DSftTreeEvents_AutoDraggingEventHandler AutoDragging
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.autoDraggingHandlers += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.autoDraggingHandlers -= value;
            }
        }

        /// <summary>
        /// Unlike the other events, this one uses the plain System.EventHandler delegate, so any
        /// (object, EventArgs) method can subscribe; handlers go into autoCancelDraggingHandlers.
        /// </summary>
        public event System.EventHandler AutoCancelDragging
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.autoCancelDraggingHandlers += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.autoCancelDraggingHandlers -= value;
            }
        }

        /// <summary>
        /// After-edit handlers are combined into afterEditHandlers under the instance lock, like
        /// the other nine events above.
        /// </summary>
        public event _DSftTreeEvents_AfterEditEventHandler AfterEdit
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.afterEditHandlers += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.afterEditHandlers -= value;
            }
        }

        /// <summary>
        /// Sets the pattern every method below follows: guard against a null ocx, then make one
        /// direct call on it. Being virtual, it can be overridden by a subclass.
        /// </summary>
        public virtual void AboutBox()
        {
            // Without this check the call on the next line would fail with a
            // NullReferenceException; this way the caller gets an exception that names the failing
            // member.
            if (this.ocx == null)
            {
                // The string passed is the method's own name and the kind is MethodInvoke, so a
                // handler can tell which member was called while ocx was null.
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AboutBox", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AboutBox();
        }

        /// <summary>
        /// The int code is forwarded as given; no range or value is checked on this side.
        /// </summary>
        public virtual void SetCustomCode(int code)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCustomCode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetCustomCode(code);
        }

        /// <summary>
        /// Both license and value go straight to the control; a null license string is not rejected
        /// here and is passed on as is.
        /// </summary>
        public virtual void SetRuntimeLicense(string license, int value)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetRuntimeLicense", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetRuntimeLicense(license, value);
        }

        /// <summary>
        /// imgListObj is typed object, so any value compiles here; only the control decides whether
        /// it accepts it. imgIndex is a short, so indexes above 32767 need an explicit, overflowing
        /// cast.
        /// </summary>
        public virtual void SetItemPictureImage(int index, object imgListObj, short imgIndex)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetItemPictureImage", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetItemPictureImage(index, imgListObj, imgIndex);
        }

        /// <summary>
        /// Same as SetItemPictureImage, but aimed at one cell, given by index and column number
        /// colNum.
        /// </summary>
        public virtual void SetCellPictureImage(int index, short colNum, object imgListObj, short imgIndex)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCellPictureImage", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetCellPictureImage(index, colNum, imgListObj, imgIndex);
        }

        /// <summary>
        /// Both ref arguments are passed by reference into the control call, so after it returns
        /// they hold whatever the control wrote; the values passed in reach the control first.
        /// </summary>
        public virtual void GetItemPictureImage(int index, ref  object imgListObj, ref  short imgIndex)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetItemPictureImage", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.GetItemPictureImage(index, ref imgListObj, ref imgIndex);
        }

        /// <summary>
        /// Cell-level counterpart of GetItemPictureImage; colNum picks the column, and the two ref
        /// arguments are overwritten in place by the control.
        /// </summary>
        public virtual void GetCellPictureImage(int index, short colNum, ref  object imgListObj, ref  short imgIndex)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCellPictureImage", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.GetCellPictureImage(index, colNum, ref imgListObj, ref imgIndex);
        }

        /// <summary>
        /// Colors are raw uint values handed to the control without conversion; a
        /// System.Drawing.Color must be turned into an OLE color value by the caller first.
        /// </summary>
        public virtual void SetCellColorSample(int index, short colNum, uint clr, uint frameClr, short widthPix, short heightPix)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCellColorSample", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetCellColorSample(index, colNum, clr, frameClr, widthPix, heightPix);
        }

        /// <summary>
        /// All four values come back through ref parameters as the control writes them; clr and
        /// frameClr stay raw uint and are not turned into Color, unlike the column color getters
        /// further down.
        /// </summary>
        public virtual void GetCellColorSample(int index, short colNum, ref  uint clr, ref  uint frameClr, ref  short widthPix, ref  short heightPix)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCellColorSample", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.GetCellColorSample(index, colNum, ref clr, ref frameClr, ref widthPix, ref heightPix);
        }

        /// <summary>
        /// Forms a get/set pair with get_RowTextAlign below, both keyed by the row index; the enum
        /// value is passed on without checking that it is a defined member.
        /// </summary>
        public virtual void set_RowTextAlign(int index, SftTree.SftTreeAlignConstants param0)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_RowTextAlign", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_RowTextAlign(index, param0);
        }

        /// <summary>
        /// Returns the control's enum value directly; a value outside the declared members would be
        /// passed through unchanged.
        /// </summary>
        public virtual SftTree.SftTreeAlignConstants get_RowTextAlign(int index)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_RowTextAlign", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_RowTextAlign(index);
        }

        /// <summary>
        /// Cell-level setter keyed by both index and colNum; it pairs with get_CellTextAlign.
        /// </summary>
        public virtual void set_CellTextAlign(int index, short colNum, SftTree.SftTreeAlignConstants param0)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_CellTextAlign", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_CellTextAlign(index, colNum, param0);
        }

        /// <summary>
        /// Reads back what set_CellTextAlign stores for the same index and colNum pair, as reported
        /// by the control.
        /// </summary>
        public virtual SftTree.SftTreeAlignConstants get_CellTextAlign(int index, short colNum)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_CellTextAlign", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_CellTextAlign(index, colNum);
        }

        /// <summary>
        /// All four parameters share the type StdPicture, so swapping two arguments still compiles;
        /// the order itemPic, cellPic, labelPic, rowPic is the order the control receives them in.
        /// </summary>
        public virtual void VirtualPictures(stdole.StdPicture itemPic, stdole.StdPicture cellPic, stdole.StdPicture labelPic, stdole.StdPicture rowPic)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VirtualPictures", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.VirtualPictures(itemPic, cellPic, labelPic, rowPic);
        }

        /// <summary>
        /// Passes a single item index to the control; nothing is returned, so any effect shows only
        /// in the control's state.
        /// </summary>
        public virtual void VirtualItemChanged(int index)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VirtualItemChanged", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.VirtualItemChanged(index);
        }

        /// <summary>
        /// The item count is an int forwarded as given; a negative count is not rejected here.
        /// </summary>
        public virtual void VirtualCount(int items)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VirtualCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.VirtualCount(items);
        }

        /// <summary>
        /// The tag is typed object and is handed over as given, so boxed value types and null both
        /// reach the control.
        /// </summary>
        public virtual void set_ItemDataTag(int index, object param0)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_ItemDataTag", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ItemDataTag(index, param0);
        }

        /// <summary>
        /// Returns the object the control reports for the index; value types come back boxed and
        /// need a cast.
        /// </summary>
        public virtual object get_ItemDataTag(int index)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_ItemDataTag", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ItemDataTag(index);
        }

        /// <summary>
        /// Same shape as set_ItemDataTag but calls the control's separate ItemDataObject setter, so
        /// the two values are set through different calls.
        /// </summary>
        public virtual void set_ItemDataObject(int index, object param0)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_ItemDataObject", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ItemDataObject(index, param0);
        }

        /// <summary>
        /// Counterpart of set_ItemDataObject; the result is whatever object the control returns for
        /// that index.
        /// </summary>
        public virtual object get_ItemDataObject(int index)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_ItemDataObject", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ItemDataObject(index);
        }

        /// <summary>
        /// Takes no arguments; the only work done on this side is the null guard.
        /// </summary>
        public virtual void MakeSplitterOptimal()
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MakeSplitterOptimal", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.MakeSplitterOptimal();
        }

        /// <summary>
        /// Despite the noun-like name, this is a void, argument-free method call on the control,
        /// not a property.
        /// </summary>
        public virtual void SplitterResizeMode()
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SplitterResizeMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SplitterResizeMode();
        }

        /// <summary>
        /// Read-only here, with no matching setter in this class; groupIndex is forwarded as given
        /// and the int comes straight from the control.
        /// </summary>
        public virtual int get_SelectionGroupEnd(int groupIndex)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_SelectionGroupEnd", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_SelectionGroupEnd(groupIndex);
        }

        /// <summary>
        /// Mirrors get_SelectionGroupEnd for the start of the same group, with the same groupIndex
        /// argument.
        /// </summary>
        public virtual int get_SelectionGroupStart(int groupIndex)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_SelectionGroupStart", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_SelectionGroupStart(groupIndex);
        }

        /// <summary>
        /// The width is a float, unlike the short column number; fractional widths reach the
        /// control unrounded.
        /// </summary>
        public virtual void set_ColumnMinWidth(short colNum, float param0)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_ColumnMinWidth", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ColumnMinWidth(colNum, param0);
        }

        /// <summary>
        /// Returns the float the control holds for colNum, without rounding.
        /// </summary>
        public virtual float get_ColumnMinWidth(short colNum)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_ColumnMinWidth", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ColumnMinWidth(colNum);
        }

        /// <summary>
        /// Both this and GetNextShown take and return an item index as int, so a result can be fed
        /// straight back in to step through items one at a time.
        /// </summary>
        public virtual int GetPrevShown(int index)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetPrevShown", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetPrevShown(index);
        }

        /// <summary>
        /// Forward-stepping counterpart of GetPrevShown; no bounds checks are done here, so
        /// stepping past the end is left to the control.
        /// </summary>
        public virtual int GetNextShown(int index)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetNextShown", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetNextShown(index);
        }

        /// <summary>
        /// The parameter iD is passed unchanged; together with get_ItemID this maps between the two
        /// kinds of item number the control keeps.
        /// </summary>
        public virtual int get_ItemIndex(int iD)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_ItemIndex", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ItemIndex(iD);
        }

        /// <summary>
        /// Inverse lookup of get_ItemIndex; an index read back through get_ItemIndex(get_ItemID(i))
        /// gives whatever the control's mapping returns.
        /// </summary>
        public virtual int get_ItemID(int index)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_ItemID", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ItemID(index);
        }

        /// <summary>
        /// Starts the control's OLEDrag call with no arguments; the result arrives only through the
        /// control's own behaviour.
        /// </summary>
        public virtual void OLEDrag()
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OLEDrag", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.OLEDrag();
        }

        /// <summary>
        /// Because num is an object marked Optional, a C# caller may leave it out and the compiler
        /// then passes Type.Missing, which is forwarded to the control unchanged.
        /// </summary>
        public virtual int get_ListSelection([System.Runtime.InteropServices.Optional] object num)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_ListSelection", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ListSelection(num);
        }

        /// <summary>
        /// Row index is an int and column a short, the same pairing used by all the cell methods in
        /// this class.
        /// </summary>
        public virtual void MakeCellVisible(int index, short colNum)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MakeCellVisible", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.MakeCellVisible(index, colNum);
        }

        /// <summary>
        /// Start and end are forwarded in that order; no check that iStart is not above iEnd is
        /// made here.
        /// </summary>
        public virtual void SetCellEditSelection(int iStart, int iEnd)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCellEditSelection", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetCellEditSelection(iStart, iEnd);
        }

        /// <summary>
        /// Counterpart of SetCellEditSelection; both ints are overwritten through ref by the
        /// control.
        /// </summary>
        public virtual void GetCellEditSelection(ref  int iStart, ref  int iEnd)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCellEditSelection", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.GetCellEditSelection(ref iStart, ref iEnd);
        }

        /// <summary>
        /// Float-valued variant; GetSplitterPosPix returns the same four measurements as ints, so
        /// callers pick the one that matches the units they need.
        /// </summary>
        public virtual void GetSplitterPos(ref  float left, ref  float top, ref  float width, ref  float height)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetSplitterPos", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.GetSplitterPos(ref left, ref top, ref width, ref height);
        }

        /// <summary>
        /// Integer version of GetSplitterPos; all four ref ints are written by the control.
        /// </summary>
        public virtual void GetSplitterPosPix(ref  int leftPix, ref  int topPix, ref  int widthPix, ref  int heightPix)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetSplitterPosPix", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.GetSplitterPosPix(ref leftPix, ref topPix, ref widthPix, ref heightPix);
        }

        /// <summary>
        /// Returns the control's bool result together with four float outputs; callers should check
        /// the bool before trusting the ref values, since the control decides what it writes when
        /// it returns false.
        /// </summary>
        public virtual bool GetCellTextPos(int index, short colNum, ref  float left, ref  float top, ref  float width, 
                    ref  float height)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCellTextPos", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCellTextPos(index, colNum, ref left, ref top, ref width, ref height);
        }

        /// <summary>
        /// Int-typed counterpart of GetCellTextPos with the same argument order and bool result.
        /// </summary>
        public virtual bool GetCellTextPosPix(int index, short colNum, ref  int leftPix, ref  int topPix, ref  int widthPix, 
                    ref  int heightPix)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCellTextPosPix", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCellTextPosPix(index, colNum, ref leftPix, ref topPix, ref widthPix, ref heightPix);
        }

        /// <summary>
        /// Same signature shape as GetCellTextPos but asks for the picture area of the cell instead
        /// of its text.
        /// </summary>
        public virtual bool GetCellPicturePos(int index, short colNum, ref  float left, ref  float top, ref  float width, 
                    ref  float height)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCellPicturePos", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCellPicturePos(index, colNum, ref left, ref top, ref width, ref height);
        }

        /// <summary>
        /// Int-typed variant of GetCellPicturePos; the four ref ints receive the control's values.
        /// </summary>
        public virtual bool GetCellPicturePosPix(int index, short colNum, ref  int leftPix, ref  int topPix, ref  int widthPix, 
                    ref  int heightPix)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCellPicturePosPix", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCellPicturePosPix(index, colNum, ref leftPix, ref topPix, ref widthPix, ref heightPix);
        }

        /// <summary>
        /// Item-level position query: no column argument, four float outputs, and the control's
        /// bool returned as is.
        /// </summary>
        public virtual bool GetItemPos(int index, ref  float left, ref  float top, ref  float width, ref  float height)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetItemPos", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetItemPos(index, ref left, ref top, ref width, ref height);
        }

        /// <summary>
        /// Adds a ref short span output after the four floats; like every ref here, its incoming
        /// value is also sent to the control.
        /// </summary>
        public virtual bool GetHeaderPos(short colNum, ref  float left, ref  float top, ref  float width, ref  float height, 
                    ref  short span)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetHeaderPos", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetHeaderPos(colNum, ref left, ref top, ref width, ref height, ref span);
        }

        /// <summary>
        /// Combines the item index and colNum inputs with the four float outputs and span; the bool
        /// result is the control's.
        /// </summary>
        public virtual bool GetCellPos(int index, short colNum, ref  float left, ref  float top, ref  float width, ref  float height, 
                    ref  short span)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCellPos", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCellPos(index, colNum, ref left, ref top, ref width, ref height, ref span);
        }

        /// <summary>
        /// Hit test from a float point: index and rowHeader are filled through ref, and the bool
        /// result reports the control's answer.
        /// </summary>
        public virtual bool CalcIndexFromPos(float xPos, float yPos, ref  int index, ref  bool rowHeader)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CalcIndexFromPos", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CalcIndexFromPos(xPos, yPos, ref index, ref rowHeader);
        }

        /// <summary>
        /// Column-only hit test; colNum is a short, so the control's answer arrives in that range.
        /// </summary>
        public virtual bool CalcColumnFromPos(float xPos, float yPos, ref  short colNum)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CalcColumnFromPos", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CalcColumnFromPos(xPos, yPos, ref colNum);
        }

        /// <summary>
        /// Cell hit test that fills both index and colNum; compare CalcIndexFromPos, which also
        /// reports rowHeader.
        /// </summary>
        public virtual bool CalcCellFromPos(float xPos, float yPos, ref  int index, ref  short colNum)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CalcCellFromPos", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CalcCellFromPos(xPos, yPos, ref index, ref colNum);
        }

        /// <summary>
        /// Int-typed counterpart of GetHeaderPos, including the span output.
        /// </summary>
        public virtual bool GetHeaderPosPix(short colNum, ref  int leftPix, ref  int topPix, ref  int widthPix, ref  int heightPix, 
                    ref  short span)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetHeaderPosPix", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetHeaderPosPix(colNum, ref leftPix, ref topPix, ref widthPix, ref heightPix, ref span);
        }

        /// <summary>
        /// Int-typed counterpart of GetItemPos with identical argument order.
        /// </summary>
        public virtual bool GetItemPosPix(int index, ref  int leftPix, ref  int topPix, ref  int widthPix, ref  int heightPix)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetItemPosPix", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetItemPosPix(index, ref leftPix, ref topPix, ref widthPix, ref heightPix);
        }

        /// <summary>
        /// Int-typed counterpart of GetCellPos; seven arguments, five of them written back by the
        /// control.
        /// </summary>
        public virtual bool GetCellPosPix(int index, short colNum, ref  int leftPix, ref  int topPix, ref  int widthPix, 
                    ref  int heightPix, ref  short span)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCellPosPix", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCellPosPix(index, colNum, ref leftPix, ref topPix, ref widthPix, ref heightPix, ref span);
        }

        /// <summary>
        /// Integer-coordinate version of CalcIndexFromPos; passing float coordinates requires a
        /// cast, which truncates, for example 10.7 becomes 10.
        /// </summary>
        public virtual bool CalcIndexFromPosPix(int xPosPix, int yPosPix, ref  int index, ref  bool rowHeader)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CalcIndexFromPosPix", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CalcIndexFromPosPix(xPosPix, yPosPix, ref index, ref rowHeader);
        }

        /// <summary>
        /// Integer-coordinate version of CalcColumnFromPos.
        /// </summary>
        public virtual bool CalcColumnFromPosPix(int xPosPix, int yPosPix, ref  short colNum)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CalcColumnFromPosPix", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CalcColumnFromPosPix(xPosPix, yPosPix, ref colNum);
        }

        /// <summary>
        /// Integer-coordinate version of CalcCellFromPos; index and colNum receive the control's
        /// result.
        /// </summary>
        public virtual bool CalcCellFromPosPix(int xPosPix, int yPosPix, ref  int index, ref  short colNum)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CalcCellFromPosPix", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CalcCellFromPosPix(xPosPix, yPosPix, ref index, ref colNum);
        }

        /// <summary>
        /// Argument-free call on the control; like AboutBox it does nothing on this side beyond the
        /// null guard.
        /// </summary>
        public virtual void CancelMode()
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CancelMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.CancelMode();
        }

        /// <summary>
        /// The three ints go to the control in the order fromIndex, count, toIndex, and its int
        /// result is returned without interpretation.
        /// </summary>
        public virtual int CopyItems(int fromIndex, int count, int toIndex)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CopyItems", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CopyItems(fromIndex, count, toIndex);
        }

        /// <summary>
        /// index is passed first and the search string second; a null itemDataString is not
        /// rejected here.
        /// </summary>
        public virtual int FindItemDataString(int index, string itemDataString)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FindItemDataString", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.FindItemDataString(index, itemDataString);
        }

        /// <summary>
        /// Both arguments are display column numbers; get_RealColumn and get_DisplayColumn
        /// translate between those and real column numbers.
        /// </summary>
        public virtual void MoveColumn(short fromDisplayColumn, short toDisplayColumn)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MoveColumn", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.MoveColumn(fromDisplayColumn, toDisplayColumn);
        }

        /// <summary>
        /// Maps a real column number to its display position as reported by the control; a
        /// MoveColumn call can change the result afterwards.
        /// </summary>
        public virtual short get_DisplayColumn(short realColumn)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_DisplayColumn", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_DisplayColumn(realColumn);
        }

        /// <summary>
        /// Inverse of get_DisplayColumn; takes a display position and returns the real column
        /// number.
        /// </summary>
        public virtual short get_RealColumn(short dispColNum)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_RealColumn", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_RealColumn(dispColNum);
        }

        /// <summary>
        /// index is an optional object; when left out in C# the compiler supplies Type.Missing,
        /// which is passed to the control.
        /// </summary>
        public virtual float get_ItemHeight([System.Runtime.InteropServices.Optional] object index)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_ItemHeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ItemHeight(index);
        }

        /// <summary>
        /// Takes a raw uint OLE color while the matching getter returns System.Drawing.Color, so a
        /// value read from get_ColumnBackColor must be converted back to a uint before it can be
        /// passed here.
        /// </summary>
        public virtual void set_ColumnBackColor(short colNum, uint param0)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_ColumnBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ColumnBackColor(colNum, param0);
        }

        /// <summary>
        /// Converts the control's uint through AxHost.GetColorFromOleColor; OLE colors store red in
        /// the low byte, so 0x000000FF comes back as red.
        /// </summary>
        public virtual System.Drawing.Color get_ColumnBackColor(short colNum)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_ColumnBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The conversion happens after the control call, so any exception from the control
            // surfaces before a Color is built.
            return System.Windows.Forms.AxHost.GetColorFromOleColor(this.ocx.get_ColumnBackColor(colNum));
        }

        /// <summary>
        /// Same raw uint convention as set_ColumnBackColor; no conversion is applied.
        /// </summary>
        public virtual void set_ColumnForeColor(short colNum, uint param0)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_ColumnForeColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ColumnForeColor(colNum, param0);
        }

        /// <summary>
        /// Converts through GetColorFromOleColor exactly as get_ColumnBackColor does.
        /// </summary>
        public virtual System.Drawing.Color get_ColumnForeColor(short colNum)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_ColumnForeColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return System.Windows.Forms.AxHost.GetColorFromOleColor(this.ocx.get_ColumnForeColor(colNum));
        }

        /// <summary>
        /// Raw uint color for selected cells in the column, forwarded unconverted.
        /// </summary>
        public virtual void set_ColumnSelectBackColor(short colNum, uint param0)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_ColumnSelectBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ColumnSelectBackColor(colNum, param0);
        }

        /// <summary>
        /// Returns a System.Drawing.Color built from the control's uint, like the other column
        /// color getters.
        /// </summary>
        public virtual System.Drawing.Color get_ColumnSelectBackColor(short colNum)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_ColumnSelectBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return System.Windows.Forms.AxHost.GetColorFromOleColor(this.ocx.get_ColumnSelectBackColor(colNum));
        }

        /// <summary>
        /// Fourth raw-uint column color setter; same caller-side conversion rule as
        /// set_ColumnBackColor.
        /// </summary>
        public virtual void set_ColumnSelectForeColor(short colNum, uint param0)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_ColumnSelectForeColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ColumnSelectForeColor(colNum, param0);
        }

        /// <summary>
        /// Last of the four getters that wrap the result with GetColorFromOleColor.
        /// </summary>
        public virtual System.Drawing.Color get_ColumnSelectForeColor(short colNum)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_ColumnSelectForeColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return System.Windows.Forms.AxHost.GetColorFromOleColor(this.ocx.get_ColumnSelectForeColor(colNum));
        }

        /// <summary>
        /// The bool is forwarded as is; whether it is honoured for an item is up to the control.
        /// </summary>
        public virtual void set_ItemExpandable(int index, bool param0)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_ItemExpandable", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ItemExpandable(index, param0);
        }

        /// <summary>
        /// Returns the control's bool for the item index.
        /// </summary>
        public virtual bool get_ItemExpandable(int index)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_ItemExpandable", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ItemExpandable(index);
        }

        /// <summary>
        /// The string goes to the control as given; null is not rejected here.
        /// </summary>
        public virtual void set_CellItemDataString(int index, short colNum, string param0)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_CellItemDataString", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_CellItemDataString(index, colNum, param0);
        }

        /// <summary>
        /// Returns the string the control reports for that cell, without trimming or null handling.
        /// </summary>
        public virtual string get_CellItemDataString(int index, short colNum)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_CellItemDataString", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_CellItemDataString(index, colNum);
        }

        /// <summary>
        /// Int-valued companion of set_CellItemDataString for the same index and colNum pair; it
        /// has no matching getter in this class.
        /// </summary>
        public virtual void set_CellItemData(int index, short colNum, int param0)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_CellItemData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_CellItemData(index, colNum, param0);
        }
    }
}
