namespace SftTree
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security;

    /// <summary>
    /// Outgoing event interface of the tree control, dispatched through IDispatch only, so the
    /// control finds each event by its DispId and never by its position in this list. The methods
    /// are declared in a different order from their DispIds, and reordering them is harmless, but
    /// changing a DispId breaks the binding to that event.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("6ABB9002-48F8-11CF-AC42-0040332ED4E5")]
    public interface _DSftTreeEvents
    {
        /// <summary>
        /// The ref parameters here and in the other events are written back to the control after
        /// the handler returns, so a handler can veto the edit by setting Cancel or can replace
        /// NewString.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(9)]
        void AfterEdit(ref bool Cancel, [MarshalAs(UnmanagedType.BStr)] ref string NewString, int CBIndex, int Index, short ColNum);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x10)]
        void AutoCancelDragging();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(14)]
        void AutoDragging(int Index, short Button, short Shift, ref bool Allowed);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(15)]
        void AutoEndDragging(int Index, short Button, short Shift, bool Allowed);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
        void CaretChange(int Index);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(20)]
        void CEChange(int Index, short ColNum, [MarshalAs(UnmanagedType.BStr)] string CurrString);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x15)]
        void CEClick(int Selection, int Index, short ColNum, [MarshalAs(UnmanagedType.BStr)] string CurrString);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x11)]
        void CEKeyDown(ref int Key, short Shift, int Index, short ColNum, [MarshalAs(UnmanagedType.BStr)] string CurrString);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x12)]
        void CEKeyPress(ref int Key, short Shift, int Index, short ColNum, [MarshalAs(UnmanagedType.BStr)] string CurrString);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x13)]
        void CEKeyUp(ref int Key, short Shift, int Index, short ColNum, [MarshalAs(UnmanagedType.BStr)] string CurrString);
        /// <summary>
        /// Negative DispIds such as -600 to -607 are the standard stock event ids for Click,
        /// DblClick, KeyDown, KeyPress, KeyUp, MouseDown, MouseMove and MouseUp, so these must keep
        /// those exact values.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-600)]
        void Click();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
        void ColumnSize();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(12)]
        void ColumnsReordered();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-601)]
        void DblClick();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(6)]
        void DragStarting(short Button, short Shift);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)]
        void ItemClick(int Index, short ColNum, short AreaType, short Button, short Shift);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(13)]
        void ItemClickAgain(int Index, short ColNum, short Button);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(5)]
        void ItemDblClick(int Index, short ColNum, short AreaType, short Button, short Shift);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(11)]
        void ItemDeleted(int Index);
        /// <summary>
        /// KeyCode is a short here, but the cell-edit key events (CEKeyDown and the others) carry
        /// the key as an int, so a shared handler cannot take both without a conversion.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-602)]
        void KeyDown(ref short KeyCode, short Shift);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-603)]
        void KeyPress(ref short KeyAscii);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-604)]
        void KeyUp(ref short KeyCode, short Shift);
        /// <summary>
        /// Mouse coordinates are typed through stdole pixel aliases and arrive as whole pixels,
        /// while the drag-and-drop events below report x and y as floats.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-605)]
        void MouseDown(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-606)]
        void MouseMove(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-607)]
        void MouseUp(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(7)]
        void OffsetChange(float offset);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x19)]
        void OLECompleteDrag(ref int Effect);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x17)]
        void OLEDragDrop([MarshalAs(UnmanagedType.Interface)] ref DataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x16)]
        void OLEDragOver([MarshalAs(UnmanagedType.Interface)] ref DataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y, ref short State);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1a)]
        void OLEGiveFeedback(ref int Effect, ref bool DefaultCursors);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1b)]
        void OLESetData([MarshalAs(UnmanagedType.Interface)] ref DataObject Data, ref short Format);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x18)]
        void OLEStartDrag([MarshalAs(UnmanagedType.Interface)] ref DataObject Data, ref int AllowedEffects);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(10)]
        void PostEdit(bool Accepted, int Index, short ColNum);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(8)]
        void SortCompare([MarshalAs(UnmanagedType.BStr)] string StringVal1, [MarshalAs(UnmanagedType.BStr)] string StringVal2, int ItemData1, int ItemData2, ref short RetVal);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(30)]
        void ToolTipCell([MarshalAs(UnmanagedType.BStr)] ref string Text, int ItemIndex, short ColNum);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1d)]
        void ToolTipColumn([MarshalAs(UnmanagedType.BStr)] ref string Text, short ColNum);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1c)]
        void ToolTipVScroll([MarshalAs(UnmanagedType.BStr)] ref string Text, int ItemIndex, short ColNum);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
        void TopChange(int Index);
        /// <summary>
        /// ItemObject is an input interface, not ref, so a handler fills in the row by working on
        /// that object rather than by replacing it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1f)]
        void VirtualItem(int RowIndex, [MarshalAs(UnmanagedType.Interface)] VirtualItem ItemObject);
    }
}

namespace SftTree
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.InteropServices;
    using System.Security;

    [ClassInterface(ClassInterfaceType.None)]
    public sealed partial class _DSftTreeEvents_SinkHelper : _DSftTreeEvents
    {
        /// <summary>
        /// Every event method below follows the same rule: with no delegate attached the call
        /// returns at once and the ref arguments go back to the control unchanged, so the control's
        /// own defaults apply.
        /// </summary>
        public void VirtualItem(int rowIndex, VirtualItem itemObject)
        {
            // The field is read twice, once for the test and once for the call; if another thread
            // clears it in between, the invoke can throw a NullReferenceException back into the
            // control.
            if (this.m_VirtualItemDelegate != null)
            {
                this.m_VirtualItemDelegate(rowIndex, itemObject);
            }
        }

        public void TopChange(int index)
        {
            if (this.m_TopChangeDelegate != null)
            {
                this.m_TopChangeDelegate(index);
            }
        }

        /// <summary>
        /// The tooltip events pass Text by reference; if no handler is attached, the text the
        /// control supplied is shown unchanged.
        /// </summary>
        public void ToolTipVScroll(ref string text, int itemIndex, short colNum)
        {
            if (this.m_ToolTipVScrollDelegate != null)
            {
                this.m_ToolTipVScrollDelegate(ref text, itemIndex, colNum);
            }
        }

        public void ToolTipColumn(ref string text, short colNum)
        {
            if (this.m_ToolTipColumnDelegate != null)
            {
                this.m_ToolTipColumnDelegate(ref text, colNum);
            }
        }

        public void ToolTipCell(ref string text, int itemIndex, short colNum)
        {
            if (this.m_ToolTipCellDelegate != null)
            {
                this.m_ToolTipCellDelegate(ref text, itemIndex, colNum);
            }
        }

        /// <summary>
        /// With no handler attached, retVal is never written, so the sort order depends entirely on
        /// the value the control put in before raising the event.
        /// </summary>
        public void SortCompare(string stringVal1, string stringVal2, int itemData1, int itemData2, ref short retVal)
        {
            if (this.m_SortCompareDelegate != null)
            {
                this.m_SortCompareDelegate(stringVal1, stringVal2, itemData1, itemData2, ref retVal);
            }
        }

        public void PostEdit(bool accepted, int index, short colNum)
        {
            if (this.m_PostEditDelegate != null)
            {
                this.m_PostEditDelegate(accepted, index, colNum);
            }
        }

        /// <summary>
        /// allowedEffects goes back to the control after the call, so a handler can narrow which
        /// drag effects it offers.
        /// </summary>
        public void OLEStartDrag(ref DataObject data, ref int allowedEffects)
        {
            if (this.m_OLEStartDragDelegate != null)
            {
                this.m_OLEStartDragDelegate(ref data, ref allowedEffects);
            }
        }

        public void OLESetData(ref DataObject data, ref short format)
        {
            if (this.m_OLESetDataDelegate != null)
            {
                this.m_OLESetDataDelegate(ref data, ref format);
            }
        }

        public void OLEGiveFeedback(ref int effect, ref bool defaultCursors)
        {
            if (this.m_OLEGiveFeedbackDelegate != null)
            {
                this.m_OLEGiveFeedbackDelegate(ref effect, ref defaultCursors);
            }
        }

        /// <summary>
        /// Every argument is passed by reference, including the position and button state, so a
        /// handler can change any of them before the control sees them again.
        /// </summary>
        public void OLEDragOver(ref DataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y, ref short state)
        {
            if (this.m_OLEDragOverDelegate != null)
            {
                this.m_OLEDragOverDelegate(ref data, ref effect, ref button, ref shift, ref x, ref y, ref state);
            }
        }

        public void OLEDragDrop(ref DataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y)
        {
            if (this.m_OLEDragDropDelegate != null)
            {
                this.m_OLEDragDropDelegate(ref data, ref effect, ref button, ref shift, ref x, ref y);
            }
        }

        public void OLECompleteDrag(ref int effect)
        {
            if (this.m_OLECompleteDragDelegate != null)
            {
                this.m_OLECompleteDragDelegate(ref effect);
            }
        }

        public void OffsetChange(float offset)
        {
            if (this.m_OffsetChangeDelegate != null)
            {
                this.m_OffsetChangeDelegate(offset);
            }
        }

        public void MouseUp(short button, short shift, int x, int y)
        {
            if (this.m_MouseUpDelegate != null)
            {
                this.m_MouseUpDelegate(button, shift, x, y);
            }
        }

        public void MouseMove(short button, short shift, int x, int y)
        {
            if (this.m_MouseMoveDelegate != null)
            {
                this.m_MouseMoveDelegate(button, shift, x, y);
            }
        }

        public void MouseDown(short button, short shift, int x, int y)
        {
            if (this.m_MouseDownDelegate != null)
            {
                this.m_MouseDownDelegate(button, shift, x, y);
            }
        }

        public void KeyUp(ref short keyCode, short shift)
        {
            if (this.m_KeyUpDelegate != null)
            {
                this.m_KeyUpDelegate(ref keyCode, shift);
            }
        }

        public void KeyPress(ref short keyAscii)
        {
            if (this.m_KeyPressDelegate != null)
            {
                this.m_KeyPressDelegate(ref keyAscii);
            }
        }

        public void KeyDown(ref short keyCode, short shift)
        {
            if (this.m_KeyDownDelegate != null)
            {
                this.m_KeyDownDelegate(ref keyCode, shift);
            }
        }

        public void ItemDeleted(int index)
        {
            if (this.m_ItemDeletedDelegate != null)
            {
                this.m_ItemDeletedDelegate(index);
            }
        }

        public void ItemDblClick(int index, short colNum, short areaType, short button, short shift)
        {
            if (this.m_ItemDblClickDelegate != null)
            {
                this.m_ItemDblClickDelegate(index, colNum, areaType, button, shift);
            }
        }

        public void ItemClickAgain(int index, short colNum, short button)
        {
            if (this.m_ItemClickAgainDelegate != null)
            {
                this.m_ItemClickAgainDelegate(index, colNum, button);
            }
        }

        public void ItemClick(int index, short colNum, short areaType, short button, short shift)
        {
            if (this.m_ItemClickDelegate != null)
            {
                this.m_ItemClickDelegate(index, colNum, areaType, button, shift);
            }
        }

        public void DragStarting(short button, short shift)
        {
            if (this.m_DragStartingDelegate != null)
            {
                this.m_DragStartingDelegate(button, shift);
            }
        }

        public void DblClick()
        {
            if (this.m_DblClickDelegate != null)
            {
                this.m_DblClickDelegate();
            }
        }

        public void ColumnsReordered()
        {
            if (this.m_ColumnsReorderedDelegate != null)
            {
                this.m_ColumnsReorderedDelegate();
            }
        }

        public void ColumnSize()
        {
            if (this.m_ColumnSizeDelegate != null)
            {
                this.m_ColumnSizeDelegate();
            }
        }

        public void Click()
        {
            if (this.m_ClickDelegate != null)
            {
                this.m_ClickDelegate();
            }
        }

        public void CEKeyUp(ref int key, short shift, int index, short colNum, string currString)
        {
            if (this.m_CEKeyUpDelegate != null)
            {
                this.m_CEKeyUpDelegate(ref key, shift, index, colNum, currString);
            }
        }

        public void CEKeyPress(ref int key, short shift, int index, short colNum, string currString)
        {
            if (this.m_CEKeyPressDelegate != null)
            {
                this.m_CEKeyPressDelegate(ref key, shift, index, colNum, currString);
            }
        }

        public void CEKeyDown(ref int key, short shift, int index, short colNum, string currString)
        {
            if (this.m_CEKeyDownDelegate != null)
            {
                this.m_CEKeyDownDelegate(ref key, shift, index, colNum, currString);
            }
        }

        public void CEClick(int selection, int index, short colNum, string currString)
        {
            if (this.m_CEClickDelegate != null)
            {
                this.m_CEClickDelegate(selection, index, colNum, currString);
            }
        }

        public void CEChange(int index, short colNum, string currString)
        {
            if (this.m_CEChangeDelegate != null)
            {
                this.m_CEChangeDelegate(index, colNum, currString);
            }
        }

        public void CaretChange(int index)
        {
            if (this.m_CaretChangeDelegate != null)
            {
                this.m_CaretChangeDelegate(index);
            }
        }

        public void AutoEndDragging(int index, short button, short shift, bool allowed)
        {
            if (this.m_AutoEndDraggingDelegate != null)
            {
                this.m_AutoEndDraggingDelegate(index, button, shift, allowed);
            }
        }

        /// <summary>
        /// Through allowed, a handler can forbid an automatic drag; AutoEndDragging later gets the
        /// result only as a plain value.
        /// </summary>
        public void AutoDragging(int index, short button, short shift, ref bool allowed)
        {
            if (this.m_AutoDraggingDelegate != null)
            {
                this.m_AutoDraggingDelegate(index, button, shift, ref allowed);
            }
        }

        public void AutoCancelDragging()
        {
            if (this.m_AutoCancelDraggingDelegate != null)
            {
                this.m_AutoCancelDraggingDelegate();
            }
        }

        /// <summary>
        /// Cancel and newString come back to the control, so the edit can be rejected or the
        /// committed text rewritten before PostEdit is raised.
        /// </summary>
        public void AfterEdit(ref bool cancel, ref string newString, int cbIndex, int index, short colNum)
        {
            if (this.m_AfterEditDelegate != null)
            {
                this.m_AfterEditDelegate(ref cancel, ref newString, cbIndex, index, colNum);
            }
        }

        /// <summary>
        /// The constructor is internal, so only code inside this assembly can create a sink and
        /// wire it to the control's connection point.
        /// </summary>
        internal _DSftTreeEvents_SinkHelper()
        {
            // A cookie of 0 means the sink is not yet advised to any connection point; the value
            // stored after advising is the one needed to unadvise later.
            this.m_dwCookie = 0;
            // Every delegate starts out null, so an event raised before a handler is attached is
            // silently ignored and does not throw.
            this.m_VirtualItemDelegate = null;
            this.m_TopChangeDelegate = null;
            this.m_ToolTipVScrollDelegate = null;
            this.m_ToolTipColumnDelegate = null;
            this.m_ToolTipCellDelegate = null;
            this.m_SortCompareDelegate = null;
            this.m_PostEditDelegate = null;
            this.m_OLEStartDragDelegate = null;
            this.m_OLESetDataDelegate = null;
            this.m_OLEGiveFeedbackDelegate = null;
            this.m_OLEDragOverDelegate = null;
            this.m_OLEDragDropDelegate = null;
            this.m_OLECompleteDragDelegate = null;
            this.m_OffsetChangeDelegate = null;
            this.m_MouseUpDelegate = null;
            this.m_MouseMoveDelegate = null;
            this.m_MouseDownDelegate = null;
            this.m_KeyUpDelegate = null;
            this.m_KeyPressDelegate = null;
            this.m_KeyDownDelegate = null;
            this.m_ItemDeletedDelegate = null;
            this.m_ItemDblClickDelegate = null;
            this.m_ItemClickAgainDelegate = null;
            this.m_ItemClickDelegate = null;
            this.m_DragStartingDelegate = null;
            this.m_DblClickDelegate = null;
            this.m_ColumnsReorderedDelegate = null;
            this.m_ColumnSizeDelegate = null;
            this.m_ClickDelegate = null;
            this.m_CEKeyUpDelegate = null;
            this.m_CEKeyPressDelegate = null;
            this.m_CEKeyDownDelegate = null;
            this.m_CEClickDelegate = null;
            this.m_CEChangeDelegate = null;
            this.m_CaretChangeDelegate = null;
            this.m_AutoEndDraggingDelegate = null;
            this.m_AutoDraggingDelegate = null;
            this.m_AutoCancelDraggingDelegate = null;
            this.m_AfterEditDelegate = null;
        }
    }
}
