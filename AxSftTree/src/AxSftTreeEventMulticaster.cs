/*
 * Routes each callback of the _DSftTreeEvents interface to the AxSftTree passed to the
 * constructor. Each method packs its arguments into an event-args object and calls the matching
 * RaiseOn... method on that parent, with the parent itself as sender. For every parameter passed
 * by ref, the method then copies the matching field of the args object back into the caller's
 * variable once the raise returns, so handlers can change results such as tooltip text, sort
 * results, drag effects, key codes and edit outcomes. Callbacks without arguments pass a new plain
 * EventArgs, and the parent reference is the only state kept.
 */
using System;
using SftTree;

namespace AxSftTree
{
    public class AxSftTreeEventMulticaster : _DSftTreeEvents
    {
        /// <summary>
        /// Target of every forwarded callback, and also the sender passed to each RaiseOn... call;
        /// it is set once and never reassigned here.
        /// </summary>
        private AxSftTree parent;

        /// <summary>
        /// Nothing checks parent here, so a null parent only shows up later, as a
        /// NullReferenceException in whichever callback runs first.
        /// </summary>
        public AxSftTreeEventMulticaster(AxSftTree parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// By-value forwarding: the args object is built and raised, and nothing is read back
        /// afterwards. Because every method is virtual, a subclass can override one to intercept a
        /// callback before it reaches the parent.
        /// </summary>
        public virtual void VirtualItem(int rowIndex, VirtualItem itemObject)
        {
            _DSftTreeEvents_VirtualItemEvent e = new _DSftTreeEvents_VirtualItemEvent(rowIndex, itemObject);
            this.parent.RaiseOnVirtualItem(this.parent, e);
        }

        public virtual void TopChange(int index)
        {
            _DSftTreeEvents_TopChangeEvent e = new _DSftTreeEvents_TopChangeEvent(index);
            this.parent.RaiseOnTopChange(this.parent, e);
        }

        /// <summary>
        /// The incoming text goes into the args object, and whatever e.text holds after
        /// RaiseOnToolTipVScroll returns replaces the caller's text. itemIndex and colNum go one
        /// way only and are not returned.
        /// </summary>
        public virtual void ToolTipVScroll(ref string text, int itemIndex, short colNum)
        {
            _DSftTreeEvents_ToolTipVScrollEvent e = new _DSftTreeEvents_ToolTipVScrollEvent(text, itemIndex, colNum);
            this.parent.RaiseOnToolTipVScroll(this.parent, e);
            text = e.text;
        }

        /// <summary>
        /// Same write-back as the other tooltip callbacks, with the string only qualified by a
        /// column number.
        /// </summary>
        public virtual void ToolTipColumn(ref string text, short colNum)
        {
            _DSftTreeEvents_ToolTipColumnEvent e = new _DSftTreeEvents_ToolTipColumnEvent(text, colNum);
            this.parent.RaiseOnToolTipColumn(this.parent, e);
            text = e.text;
        }

        /// <summary>
        /// If a handler sets e.text to "Row 3", the caller's text becomes "Row 3" after the raise.
        /// If nothing assigns it, the caller gets back whatever value the args object was built
        /// with.
        /// </summary>
        public virtual void ToolTipCell(ref string text, int itemIndex, short colNum)
        {
            _DSftTreeEvents_ToolTipCellEvent e = new _DSftTreeEvents_ToolTipCellEvent(text, itemIndex, colNum);
            this.parent.RaiseOnToolTipCell(this.parent, e);
            text = e.text;
        }

        /// <summary>
        /// The two strings and two int values are inputs only. The caller's retVal is seeded into
        /// the args object and then overwritten with e.retVal, so the comparison result is whatever
        /// a handler left there.
        /// </summary>
        public virtual void SortCompare(string stringVal1, string stringVal2, int itemData1, int itemData2, ref short retVal)
        {
            _DSftTreeEvents_SortCompareEvent e = new _DSftTreeEvents_SortCompareEvent(stringVal1, stringVal2, itemData1, itemData2, retVal);
            this.parent.RaiseOnSortCompare(this.parent, e);
            retVal = e.retVal;
        }

        /// <summary>
        /// Notification only: accepted, index and colNum are not returned, so a handler cannot
        /// change the edit outcome here.
        /// </summary>
        public virtual void PostEdit(bool accepted, int index, short colNum)
        {
            _DSftTreeEvents_PostEditEvent e = new _DSftTreeEvents_PostEditEvent(accepted, index, colNum);
            this.parent.RaiseOnPostEdit(this.parent, e);
        }

        /// <summary>
        /// Both the data object and the allowed effects are written back, so a handler can replace
        /// the data object as well as change the effects.
        /// </summary>
        public virtual void OLEStartDrag(ref DataObject data, ref int allowedEffects)
        {
            _DSftTreeEvents_OLEStartDragEvent e = new _DSftTreeEvents_OLEStartDragEvent(data, allowedEffects);
            this.parent.RaiseOnOLEStartDrag(this.parent, e);
            data = e.data;
            allowedEffects = e.allowedEffects;
        }

        /// <summary>
        /// data and format are both written back after the raise, in that order.
        /// </summary>
        public virtual void OLESetData(ref DataObject data, ref short format)
        {
            _DSftTreeEvents_OLESetDataEvent e = new _DSftTreeEvents_OLESetDataEvent(data, format);
            this.parent.RaiseOnOLESetData(this.parent, e);
            data = e.data;
            format = e.format;
        }

        /// <summary>
        /// effect and defaultCursors are returned separately, so a handler can change the effect
        /// without touching the cursor flag, or the other way round.
        /// </summary>
        public virtual void OLEGiveFeedback(ref int effect, ref bool defaultCursors)
        {
            _DSftTreeEvents_OLEGiveFeedbackEvent e = new _DSftTreeEvents_OLEGiveFeedbackEvent(effect, defaultCursors);
            this.parent.RaiseOnOLEGiveFeedback(this.parent, e);
            effect = e.effect;
            defaultCursors = e.defaultCursors;
        }

        /// <summary>
        /// All seven ref parameters are copied back, including the pointer and key state, so any
        /// args field a handler changes reaches the caller's variables.
        /// </summary>
        public virtual void OLEDragOver(ref DataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y, ref short state)
        {
            _DSftTreeEvents_OLEDragOverEvent e = new _DSftTreeEvents_OLEDragOverEvent(data, effect, button, shift, x, y, state);
            this.parent.RaiseOnOLEDragOver(this.parent, e);
            data = e.data;
            effect = e.effect;
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
            state = e.state;
        }

        /// <summary>
        /// Same round trip as OLEDragOver, with six values because there is no state parameter.
        /// </summary>
        public virtual void OLEDragDrop(ref DataObject data, ref int effect, ref short button, ref short shift, ref float x, ref float y)
        {
            _DSftTreeEvents_OLEDragDropEvent e = new _DSftTreeEvents_OLEDragDropEvent(data, effect, button, shift, x, y);
            this.parent.RaiseOnOLEDragDrop(this.parent, e);
            data = e.data;
            effect = e.effect;
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
        }

        /// <summary>
        /// Only the final effect is passed in and copied back.
        /// </summary>
        public virtual void OLECompleteDrag(ref int effect)
        {
            _DSftTreeEvents_OLECompleteDragEvent e = new _DSftTreeEvents_OLECompleteDragEvent(effect);
            this.parent.RaiseOnOLECompleteDrag(this.parent, e);
            effect = e.effect;
        }

        /// <summary>
        /// offset is a float passed by value, and nothing flows back.
        /// </summary>
        public virtual void OffsetChange(float offset)
        {
            _DSftTreeEvents_OffsetChangeEvent e = new _DSftTreeEvents_OffsetChangeEvent(offset);
            this.parent.RaiseOnOffsetChange(this.parent, e);
        }

        /// <summary>
        /// The three mouse callbacks take x and y as int and return nothing, unlike the OLE drag
        /// callbacks, which take float coordinates by ref.
        /// </summary>
        public virtual void MouseUp(short button, short shift, int x, int y)
        {
            _DSftTreeEvents_MouseUpEvent e = new _DSftTreeEvents_MouseUpEvent(button, shift, x, y);
            // The ...Event suffix on these Raise methods differs from most other names; call the
            // method with exactly this name.
            this.parent.RaiseOnMouseUpEvent(this.parent, e);
        }

        public virtual void MouseMove(short button, short shift, int x, int y)
        {
            _DSftTreeEvents_MouseMoveEvent e = new _DSftTreeEvents_MouseMoveEvent(button, shift, x, y);
            this.parent.RaiseOnMouseMoveEvent(this.parent, e);
        }

        public virtual void MouseDown(short button, short shift, int x, int y)
        {
            _DSftTreeEvents_MouseDownEvent e = new _DSftTreeEvents_MouseDownEvent(button, shift, x, y);
            this.parent.RaiseOnMouseDownEvent(this.parent, e);
        }

        /// <summary>
        /// keyCode is copied back, but shift is passed by value, so a handler that changes the
        /// shift field on the args has no effect on the caller.
        /// </summary>
        public virtual void KeyUp(ref short keyCode, short shift)
        {
            _DSftTreeEvents_KeyUpEvent e = new _DSftTreeEvents_KeyUpEvent(keyCode, shift);
            this.parent.RaiseOnKeyUpEvent(this.parent, e);
            keyCode = e.keyCode;
        }

        /// <summary>
        /// Only the character code goes in and comes back. A handler that changes e.keyAscii
        /// changes the character the caller continues with.
        /// </summary>
        public virtual void KeyPress(ref short keyAscii)
        {
            _DSftTreeEvents_KeyPressEvent e = new _DSftTreeEvents_KeyPressEvent(keyAscii);
            this.parent.RaiseOnKeyPressEvent(this.parent, e);
            keyAscii = e.keyAscii;
        }

        /// <summary>
        /// Mirrors KeyUp: only keyCode is written back.
        /// </summary>
        public virtual void KeyDown(ref short keyCode, short shift)
        {
            _DSftTreeEvents_KeyDownEvent e = new _DSftTreeEvents_KeyDownEvent(keyCode, shift);
            this.parent.RaiseOnKeyDownEvent(this.parent, e);
            keyCode = e.keyCode;
        }

        /// <summary>
        /// Notification only: the deleted index is passed out and nothing is returned.
        /// </summary>
        public virtual void ItemDeleted(int index)
        {
            _DSftTreeEvents_ItemDeletedEvent e = new _DSftTreeEvents_ItemDeletedEvent(index);
            this.parent.RaiseOnItemDeleted(this.parent, e);
        }

        /// <summary>
        /// ItemDblClick and ItemClick carry areaType, button and shift, while ItemClickAgain
        /// carries only index, colNum and button.
        /// </summary>
        public virtual void ItemDblClick(int index, short colNum, short areaType, short button, short shift)
        {
            _DSftTreeEvents_ItemDblClickEvent e = new _DSftTreeEvents_ItemDblClickEvent(index, colNum, areaType, button, shift);
            this.parent.RaiseOnItemDblClick(this.parent, e);
        }

        public virtual void ItemClickAgain(int index, short colNum, short button)
        {
            _DSftTreeEvents_ItemClickAgainEvent e = new _DSftTreeEvents_ItemClickAgainEvent(index, colNum, button);
            this.parent.RaiseOnItemClickAgain(this.parent, e);
        }

        public virtual void ItemClick(int index, short colNum, short areaType, short button, short shift)
        {
            _DSftTreeEvents_ItemClickEvent e = new _DSftTreeEvents_ItemClickEvent(index, colNum, areaType, button, shift);
            this.parent.RaiseOnItemClick(this.parent, e);
        }

        public virtual void DragStarting(short button, short shift)
        {
            _DSftTreeEvents_DragStartingEvent e = new _DSftTreeEvents_DragStartingEvent(button, shift);
            this.parent.RaiseOnDragStarting(this.parent, e);
        }

        /// <summary>
        /// Callbacks without data pass a fresh EventArgs, so handlers get no fields to set and
        /// nothing is returned.
        /// </summary>
        public virtual void DblClick()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnDblClick(this.parent, e);
        }

        public virtual void ColumnsReordered()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnColumnsReordered(this.parent, e);
        }

        public virtual void ColumnSize()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnColumnSize(this.parent, e);
        }

        public virtual void Click()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnClickEvent(this.parent, e);
        }

        /// <summary>
        /// The three CEKey callbacks return only key. shift, index, colNum and currString are
        /// read-only to handlers.
        /// </summary>
        public virtual void CEKeyUp(ref int key, short shift, int index, short colNum, string currString)
        {
            _DSftTreeEvents_CEKeyUpEvent e = new _DSftTreeEvents_CEKeyUpEvent(key, shift, index, colNum, currString);
            this.parent.RaiseOnCEKeyUp(this.parent, e);
            key = e.key;
        }

        public virtual void CEKeyPress(ref int key, short shift, int index, short colNum, string currString)
        {
            _DSftTreeEvents_CEKeyPressEvent e = new _DSftTreeEvents_CEKeyPressEvent(key, shift, index, colNum, currString);
            this.parent.RaiseOnCEKeyPress(this.parent, e);
            key = e.key;
        }

        public virtual void CEKeyDown(ref int key, short shift, int index, short colNum, string currString)
        {
            _DSftTreeEvents_CEKeyDownEvent e = new _DSftTreeEvents_CEKeyDownEvent(key, shift, index, colNum, currString);
            this.parent.RaiseOnCEKeyDown(this.parent, e);
            key = e.key;
        }

        /// <summary>
        /// Notification only: the selection and the current string are not written back.
        /// </summary>
        public virtual void CEClick(int selection, int index, short colNum, string currString)
        {
            _DSftTreeEvents_CEClickEvent e = new _DSftTreeEvents_CEClickEvent(selection, index, colNum, currString);
            this.parent.RaiseOnCEClick(this.parent, e);
        }

        /// <summary>
        /// currString is passed by value, so a handler cannot change the string through this
        /// callback.
        /// </summary>
        public virtual void CEChange(int index, short colNum, string currString)
        {
            _DSftTreeEvents_CEChangeEvent e = new _DSftTreeEvents_CEChangeEvent(index, colNum, currString);
            this.parent.RaiseOnCEChange(this.parent, e);
        }

        public virtual void CaretChange(int index)
        {
            _DSftTreeEvents_CaretChangeEvent e = new _DSftTreeEvents_CaretChangeEvent(index);
            this.parent.RaiseOnCaretChange(this.parent, e);
        }

        /// <summary>
        /// Here allowed is by value and only reported, unlike AutoDragging, where a handler's
        /// choice is returned.
        /// </summary>
        public virtual void AutoEndDragging(int index, short button, short shift, bool allowed)
        {
            _DSftTreeEvents_AutoEndDraggingEvent e = new _DSftTreeEvents_AutoEndDraggingEvent(index, button, shift, allowed);
            this.parent.RaiseOnAutoEndDragging(this.parent, e);
        }

        /// <summary>
        /// The caller's allowed is seeded into the args object and replaced by e.allowed after the
        /// raise, so a handler can refuse or permit the drag.
        /// </summary>
        public virtual void AutoDragging(int index, short button, short shift, ref bool allowed)
        {
            _DSftTreeEvents_AutoDraggingEvent e = new _DSftTreeEvents_AutoDraggingEvent(index, button, shift, allowed);
            this.parent.RaiseOnAutoDragging(this.parent, e);
            allowed = e.allowed;
        }

        public virtual void AutoCancelDragging()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnAutoCancelDragging(this.parent, e);
        }

        /// <summary>
        /// cancel and newString are written back after the raise, so a handler can cancel the edit
        /// or replace the text. cBIndex, index and colNum go one way only.
        /// </summary>
        public virtual void AfterEdit(ref bool cancel, ref string newString, int cBIndex, int index, short colNum)
        {
            _DSftTreeEvents_AfterEditEvent e = new _DSftTreeEvents_AfterEditEvent(cancel, newString, cBIndex, index, colNum);
            this.parent.RaiseOnAfterEdit(this.parent, e);
            cancel = e.cancel;
            newString = e.newString;
        }
    }
}
