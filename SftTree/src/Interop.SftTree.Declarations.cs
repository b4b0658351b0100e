namespace SftTree
{
    using System.Collections;
    using System.Runtime.InteropServices;

    [ComImport, Guid("6DC16AD3-32B0-11D2-BA9F-0040332EC366"), CoClass(typeof(DataObjectClass))]
    public interface DataObject : ISftTreeDataObject { }

    [ComImport, Guid("550837E1-CB21-11D2-BB61-0040332EC366"), CoClass(typeof(DataObjectFilesClass))]
    public interface DataObjectFiles : ISftTreeDataObjectFiles { }

    [ComImport, Guid("45775251-D573-11D2-BB6A-0040332EC366"), CoClass(typeof(VirtualItemClass))]
    public interface VirtualItem : IVirtItem { }

    public delegate void _DSftTreeEvents_VirtualItemEventHandler(int RowIndex, VirtualItem ItemObject);
    public delegate void _DSftTreeEvents_TopChangeEventHandler(int Index);
    public delegate void _DSftTreeEvents_ToolTipVScrollEventHandler(ref string Text, int ItemIndex, short ColNum);
    public delegate void _DSftTreeEvents_ToolTipColumnEventHandler(ref string Text, short ColNum);
    public delegate void _DSftTreeEvents_ToolTipCellEventHandler(ref string Text, int ItemIndex, short ColNum);
    public delegate void _DSftTreeEvents_SortCompareEventHandler(string StringVal1, string StringVal2, int ItemData1, int ItemData2, ref short RetVal);
    public delegate void _DSftTreeEvents_PostEditEventHandler(bool Accepted, int Index, short ColNum);
    public delegate void _DSftTreeEvents_OLEStartDragEventHandler(ref DataObject Data, ref int AllowedEffects);
    public delegate void _DSftTreeEvents_OLESetDataEventHandler(ref DataObject Data, ref short Format);
    public delegate void _DSftTreeEvents_OLEGiveFeedbackEventHandler(ref int Effect, ref bool DefaultCursors);
    public delegate void _DSftTreeEvents_OLEDragOverEventHandler(ref DataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y, ref short State);
    public delegate void _DSftTreeEvents_OLEDragDropEventHandler(ref DataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y);
    public delegate void _DSftTreeEvents_OLECompleteDragEventHandler(ref int Effect);
    public delegate void _DSftTreeEvents_OffsetChangeEventHandler(float offset);
    public delegate void _DSftTreeEvents_MouseUpEventHandler(short Button, short Shift, int x, int y);
    public delegate void _DSftTreeEvents_MouseMoveEventHandler(short Button, short Shift, int x, int y);
    public delegate void _DSftTreeEvents_MouseDownEventHandler(short Button, short Shift, int x, int y);
    public delegate void _DSftTreeEvents_KeyUpEventHandler(ref short KeyCode, short Shift);
    public delegate void _DSftTreeEvents_KeyPressEventHandler(ref short KeyAscii);
    public delegate void _DSftTreeEvents_KeyDownEventHandler(ref short KeyCode, short Shift);
    public delegate void _DSftTreeEvents_ItemDeletedEventHandler(int Index);
    public delegate void _DSftTreeEvents_ItemDblClickEventHandler(int Index, short ColNum, short AreaType, short Button, short Shift);
    public delegate void _DSftTreeEvents_ItemClickAgainEventHandler(int Index, short ColNum, short Button);
    public delegate void _DSftTreeEvents_ItemClickEventHandler(int Index, short ColNum, short AreaType, short Button, short Shift);
    public delegate void _DSftTreeEvents_DragStartingEventHandler(short Button, short Shift);
    public delegate void _DSftTreeEvents_DblClickEventHandler();
    public delegate void _DSftTreeEvents_ColumnsReorderedEventHandler();
    public delegate void _DSftTreeEvents_ColumnSizeEventHandler();
    public delegate void _DSftTreeEvents_ClickEventHandler();
    public delegate void _DSftTreeEvents_CEKeyUpEventHandler(ref int Key, short Shift, int Index, short ColNum, string CurrString);
    public delegate void _DSftTreeEvents_CEKeyPressEventHandler(ref int Key, short Shift, int Index, short ColNum, string CurrString);
    public delegate void _DSftTreeEvents_CEKeyDownEventHandler(ref int Key, short Shift, int Index, short ColNum, string CurrString);
    public delegate void _DSftTreeEvents_CEClickEventHandler(int Selection, int Index, short ColNum, string CurrString);
    public delegate void _DSftTreeEvents_CEChangeEventHandler(int Index, short ColNum, string CurrString);
    public delegate void _DSftTreeEvents_CaretChangeEventHandler(int Index);
    public delegate void _DSftTreeEvents_AutoEndDraggingEventHandler(int Index, short Button, short Shift, bool Allowed);
    public delegate void _DSftTreeEvents_AutoDraggingEventHandler(int Index, short Button, short Shift, ref bool Allowed);
    public delegate void _DSftTreeEvents_AutoCancelDraggingEventHandler();
    public delegate void _DSftTreeEvents_AfterEditEventHandler(ref bool Cancel, ref string NewString, int CBIndex, int Index, short ColNum);

    public sealed partial class _DSftTreeEvents_SinkHelper
    {
        public int m_dwCookie;
        public _DSftTreeEvents_VirtualItemEventHandler m_VirtualItemDelegate;
        public _DSftTreeEvents_TopChangeEventHandler m_TopChangeDelegate;
        public _DSftTreeEvents_ToolTipVScrollEventHandler m_ToolTipVScrollDelegate;
        public _DSftTreeEvents_ToolTipColumnEventHandler m_ToolTipColumnDelegate;
        public _DSftTreeEvents_ToolTipCellEventHandler m_ToolTipCellDelegate;
        public _DSftTreeEvents_SortCompareEventHandler m_SortCompareDelegate;
        public _DSftTreeEvents_PostEditEventHandler m_PostEditDelegate;
        public _DSftTreeEvents_OLEStartDragEventHandler m_OLEStartDragDelegate;
        public _DSftTreeEvents_OLESetDataEventHandler m_OLESetDataDelegate;
        public _DSftTreeEvents_OLEGiveFeedbackEventHandler m_OLEGiveFeedbackDelegate;
        public _DSftTreeEvents_OLEDragOverEventHandler m_OLEDragOverDelegate;
        public _DSftTreeEvents_OLEDragDropEventHandler m_OLEDragDropDelegate;
        public _DSftTreeEvents_OLECompleteDragEventHandler m_OLECompleteDragDelegate;
        public _DSftTreeEvents_OffsetChangeEventHandler m_OffsetChangeDelegate;
        public _DSftTreeEvents_MouseUpEventHandler m_MouseUpDelegate;
        public _DSftTreeEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        public _DSftTreeEvents_MouseDownEventHandler m_MouseDownDelegate;
        public _DSftTreeEvents_KeyUpEventHandler m_KeyUpDelegate;
        public _DSftTreeEvents_KeyPressEventHandler m_KeyPressDelegate;
        public _DSftTreeEvents_KeyDownEventHandler m_KeyDownDelegate;
        public _DSftTreeEvents_ItemDeletedEventHandler m_ItemDeletedDelegate;
        public _DSftTreeEvents_ItemDblClickEventHandler m_ItemDblClickDelegate;
        public _DSftTreeEvents_ItemClickAgainEventHandler m_ItemClickAgainDelegate;
        public _DSftTreeEvents_ItemClickEventHandler m_ItemClickDelegate;
        public _DSftTreeEvents_DragStartingEventHandler m_DragStartingDelegate;
        public _DSftTreeEvents_DblClickEventHandler m_DblClickDelegate;
        public _DSftTreeEvents_ColumnsReorderedEventHandler m_ColumnsReorderedDelegate;
        public _DSftTreeEvents_ColumnSizeEventHandler m_ColumnSizeDelegate;
        public _DSftTreeEvents_ClickEventHandler m_ClickDelegate;
        public _DSftTreeEvents_CEKeyUpEventHandler m_CEKeyUpDelegate;
        public _DSftTreeEvents_CEKeyPressEventHandler m_CEKeyPressDelegate;
        public _DSftTreeEvents_CEKeyDownEventHandler m_CEKeyDownDelegate;
        public _DSftTreeEvents_CEClickEventHandler m_CEClickDelegate;
        public _DSftTreeEvents_CEChangeEventHandler m_CEChangeDelegate;
        public _DSftTreeEvents_CaretChangeEventHandler m_CaretChangeDelegate;
        public _DSftTreeEvents_AutoEndDraggingEventHandler m_AutoEndDraggingDelegate;
        public _DSftTreeEvents_AutoDraggingEventHandler m_AutoDraggingDelegate;
        public _DSftTreeEvents_AutoCancelDraggingEventHandler m_AutoCancelDraggingDelegate;
        public _DSftTreeEvents_AfterEditEventHandler m_AfterEditDelegate;
    }

    internal sealed partial class _DSftTreeEvents_EventProvider
    {
        private UCOMIConnectionPointContainer m_ConnectionPointContainer;
        private UCOMIConnectionPoint m_ConnectionPoint;
        private ArrayList m_aEventSinkHelpers;

        ~_DSftTreeEvents_EventProvider() { Cleanup(); }

        // Unadvises every sink still connected and releases the connection point.
        private void Cleanup()
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null) return;
                foreach (_DSftTreeEvents_SinkHelper sinkHelper in m_aEventSinkHelpers) m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                Marshal.ReleaseComObject(m_ConnectionPoint);
            }
            catch (System.Exception) { }
            finally
            {
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
                System.Threading.Monitor.Exit(this);
            }
        }
    }
}

namespace SftTree
{
    using System.Runtime.InteropServices;

    public partial interface _DSftTree
    {
        [System.Runtime.CompilerServices.SpecialName, DispId(122)] short get_ItemLevel(int Index);
        [System.Runtime.CompilerServices.SpecialName, DispId(122)] void set_ItemLevel(int Index, short p1);
        [DispId(9)] float ItemHeight1 { get; set; }
        [DispId(30)] [ComAliasName("stdole.OLE_COLOR")] uint ColHeaderHilightColor { get; set; }
        [DispId(31)] [ComAliasName("stdole.OLE_COLOR")] uint ColHeaderShadowColor { get; set; }
        [DispId(32)] [ComAliasName("stdole.OLE_COLOR")] uint GridVerticalColor { get; set; }
        [DispId(33)] [ComAliasName("stdole.OLE_COLOR")] uint GridHorizontalColor { get; set; }
        [DispId(34)] [ComAliasName("stdole.OLE_COLOR")] uint SelectForeColor { get; set; }
        [DispId(35)] [ComAliasName("stdole.OLE_COLOR")] uint SelectBackColor { get; set; }
        [DispId(36)] [ComAliasName("stdole.OLE_COLOR")] uint HilightColor { get; set; }
        [DispId(37)] [ComAliasName("stdole.OLE_COLOR")] uint ShadowColor { get; set; }
        [DispId(38)] SftTreeDragTypeConstants DragType { get; set; }
        [DispId(39)] int ItemsShown { get; set; }
        [DispId(40)] int ItemsShownComplete { get; set; }
        [DispId(41)] SftTreeScrollbarsConstants Scrollbars { get; set; }
        [DispId(42)] float HorizontalExtent { get; set; }
        [DispId(43)] float HorizontalOffset { get; set; }
        [DispId(44)] SftTreeSelectStyleConstants SelectStyle { get; set; }
        [DispId(45)] SftTreeNoFocusStyleConstants NoFocusStyle { get; set; }
        [DispId(46)] [ComAliasName("stdole.OLE_COLOR")] uint RowHeaderBackColor { get; set; }
        [DispId(47)] [ComAliasName("stdole.OLE_COLOR")] uint RowHeaderForeColor { get; set; }
        [DispId(48)] [ComAliasName("stdole.OLE_COLOR")] uint RowHeaderHilightColor { get; set; }
        [DispId(49)] [ComAliasName("stdole.OLE_COLOR")] uint RowHeaderShadowColor { get; set; }
        [DispId(50)] [ComAliasName("stdole.OLE_COLOR")] uint RowColHeaderForeColor { get; set; }
        [DispId(51)] [ComAliasName("stdole.OLE_COLOR")] uint RowColHeaderBackColor { get; set; }
        [DispId(52)] [ComAliasName("stdole.OLE_COLOR")] uint RowColHeaderHilightColor { get; set; }
        [DispId(53)] [ComAliasName("stdole.OLE_COLOR")] uint RowColHeaderShadowColor { get; set; }
        [DispId(54)] [ComAliasName("stdole.OLE_COLOR")] uint GrayedColor { get; set; }
        [DispId(55)] [ComAliasName("stdole.OLE_COLOR")] uint ColHeaderGrayedColor { get; set; }
        [DispId(56)] [ComAliasName("stdole.OLE_COLOR")] uint RowHeaderGrayedColor { get; set; }
        [DispId(57)] [ComAliasName("stdole.OLE_COLOR")] uint RowColHeaderGrayedColor { get; set; }
        [DispId(58)] bool RowColButtonDown { get; set; }
        [DispId(59)] bool RowColHeaderEnabled { get; set; }
        [DispId(60)] bool RowColButtonRemainUp { get; set; }
        [DispId(61)] stdole.StdPicture RowColPicture { get; set; }
        [DispId(62)] SftTreeAlignConstants RowColPictureAlign { get; set; }
        [DispId(63)] string RowColText { get; set; }
        [DispId(64)] SftTreeAlignConstants RowColTextStyle { get; set; }
        [DispId(65)] [ComAliasName("stdole.OLE_COLOR")] uint DropHighlightColor { get; set; }
        [DispId(66)] int DropHighlight { get; set; }
        [DispId(67)] SftTreeDropHighlightStyleConstants DropHighlightStyle { get; set; }
        [DispId(68)] bool BulkUpdate { get; set; }
        [DispId(69)] SftTreeHeaderAppearanceConstants RowColHeaderAppearance { get; set; }
        [DispId(70)] SftTreeHeaderAppearanceConstants ColHeaderAppearance { get; set; }
        [DispId(71)] SftTreeRowHeaderAppearanceConstants RowHeaderAppearance { get; set; }
        [DispId(72)] bool LeftButtonOnly { get; set; }
        [DispId(73)] bool RowHeaderEnabled { get; set; }
        [DispId(74)] bool RowHeaderButtonRemainUp { get; set; }
        [DispId(75)] SftTreeAlignConstants RowHeaderTextStyle { get; set; }
        [DispId(76)] stdole.StdFont RowHeaderFont { get; set; }
        [DispId(77)] float RowHeaderWidth { get; set; }
        [DispId(78)] [ComAliasName("stdole.OLE_COLOR")] uint RowHeaderSelectForeColor { get; set; }
        [DispId(79)] [ComAliasName("stdole.OLE_COLOR")] uint RowHeaderSelectBackColor { get; set; }
        [DispId(80)] [ComAliasName("stdole.OLE_COLOR")] uint TreeLineGrayedColor { get; set; }
        [DispId(81)] float OverheadWidth { get; set; }
        [DispId(82)] object NullValue { get; set; }
        [DispId(83)] int ItemPictureExpandableH { get; set; }
        [DispId(84)] int ItemPictureExpandedH { get; set; }
        [DispId(85)] int ItemPictureLeafH { get; set; }
        [DispId(86)] int ButtonPictureH { get; set; }
        [DispId(87)] int MouseIconH { get; set; }
        [DispId(88)] int PlusMinusPictureExpandableH { get; set; }
        [DispId(89)] int PlusMinusPictureExpandedH { get; set; }
        [DispId(90)] int PlusMinusPictureLeafH { get; set; }
        [DispId(91)] int RowColPictureH { get; set; }
        [DispId(92)] stdole.StdFont ItemEditFont { get; set; }
        [DispId(173)] bool DefaultItemBitmaps { get; set; }
        [DispId(175)] SftTreeItemStyleConstants ItemStyle { get; set; }
        [DispId(176)] [ComAliasName("stdole.OLE_COLOR")] uint ForeColorOdd { get; set; }
        [DispId(177)] [ComAliasName("stdole.OLE_COLOR")] uint BackColorOdd { get; set; }
        [DispId(178)] bool FlybyHighlight { get; set; }
        [DispId(179)] bool ToolTipAlways { get; set; }
        [DispId(184)] bool OpenEnded { get; set; }
        [DispId(185)] bool ReorderColumns { get; set; }
        [DispId(186)] bool MultilineHeader { get; set; }
        [DispId(188)] bool NoSelection { get; set; }
        [DispId(189)] bool InheritBgColor { get; set; }
        [DispId(195)] short FirstDisplayColumn { get; set; }
        [DispId(196)] short LastDisplayColumn { get; set; }
        [DispId(199)] int CalcLimit { get; set; }
        [DispId(200)] bool CalcVisibleOnly { get; set; }
        [DispId(203)] bool CopyItemDataString { get; set; }
        [DispId(205)] SftTreeDragMethodConstants DragMethod { get; set; }
        [DispId(207)] bool CellEventHandling { get; set; }
        [DispId(220)] bool LeftItemClickOnly { get; set; }
        [DispId(221)] SftTreeCellEditStyleConstants CellEditStyle { get; set; }
        [DispId(224)] int ObjPtr { get; set; }
        [DispId(225)] SftTreeOLEDropModeConstants OLEDropMode { get; set; }
        [DispId(227)] stdole.StdPicture BackgroundPicture { get; set; }
        [DispId(228)] int BackgroundPictureH { get; set; }
        [DispId(229)] float BackgroundX { get; set; }
        [DispId(230)] float BackgroundY { get; set; }
        [DispId(231)] SftTreeBackgroundStyleConstants BackgroundStyle { get; set; }
        [DispId(236)] SftTreeCharSearchModeConstants CharSearchMode { get; set; }
        [DispId(237)] short CharSearchColumn { get; set; }
        [DispId(238)] bool CrossColumnResize { get; set; }
        [DispId(243)] short ResizeColumn { get; set; }
        [DispId(244)] bool ScrollTips { get; set; }
        [DispId(245)] bool ShowFocusRectangle { get; set; }
        [DispId(246)] [ComAliasName("stdole.OLE_COLOR")] uint ToolTipForeColor { get; set; }
        [DispId(247)] [ComAliasName("stdole.OLE_COLOR")] uint ToolTipBackColor { get; set; }
        [DispId(249)] bool ItemPictureAlign { get; set; }
        [DispId(250)] int SelectionGroups { get; set; }
        [DispId(253)] bool SplitterBar { get; set; }
        [DispId(255)] short SplitColumn { get; set; }
        [DispId(-501)] [ComAliasName("stdole.OLE_COLOR")] uint BackColor { get; set; }
        [DispId(-504)] short BorderStyle { get; set; }
        [DispId(-513)] [ComAliasName("stdole.OLE_COLOR")] uint ForeColor { get; set; }
        [DispId(1)] int ListCount { get; }
        [DispId(2)] int ListIndex { get; set; }
        [DispId(3)] short Columns { get; set; }
    }
}
