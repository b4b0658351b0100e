/*
 * Wraps a COM item object whose members match IVirtItem DispId for DispId. No member has a managed
 * body: the runtime passes each call to the COM object. Each call changes one cell's look, picked
 * by a short column number, or the item picture. Values cross as OLE colours, an OLE handle,
 * stdole font and picture objects, or an IDispatch image list paired with a short index.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace SftTree
{
    [Guid("45775253-D573-11D2-BB6A-0040332EC366")]
    [ClassInterface((short)0)]
    [ComImport]
    public class VirtualItemClass : IVirtItem, VirtualItem
    {
        /// <summary>
        /// The four colour setters, DispIds 23–26, take an OLE_COLOR-aliased uint for the cell
        /// given by ColNum.
        /// </summary>
        [SpecialName, DispId(23)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        public virtual extern void set_CellForeColor(short ColNum, [ComAliasName("stdole.OLE_COLOR")] uint p1);

        [SpecialName, DispId(24), MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        public virtual extern void set_CellBackColor(short ColNum, [ComAliasName("stdole.OLE_COLOR")] uint p1);

        [SpecialName, MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(25)]
        public virtual extern void set_CellSelectForeColor(short ColNum, [ComAliasName("stdole.OLE_COLOR")] uint p1);

        [DispId(26), MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), SpecialName]
        public virtual extern void set_CellSelectBackColor(short ColNum, [ComAliasName("stdole.OLE_COLOR")] uint p1);

        /// <summary>
        /// Takes a raw handle in an int. set_CellPicture at DispId 30 takes a StdPicture object
        /// instead.
        /// </summary>
        [DispId(27), SpecialName, MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        public virtual extern void set_CellPictureH(short ColNum, [ComAliasName("stdole.OLE_HANDLE")] int p1);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(28), SpecialName]
        public virtual extern void set_CellPictureAlign(short ColNum, SftTreeAlignConstants p1);

        /// <summary>
        /// Shares DispId 29 with set_CellFont, so both are accessors of a single CellFont property.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(29)]
        public virtual extern stdole.StdFont get_CellFont(short ColNum);

        [DispId(29), SpecialName, MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        public virtual extern void set_CellFont(short ColNum, [MarshalAs(UnmanagedType.Interface)] stdole.StdFont p1);

        /// <summary>
        /// Pairs with set_CellPicture under DispId 30 to form a readable and writable CellPicture
        /// property.
        /// </summary>
        [SpecialName, DispId(30), MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern stdole.StdPicture get_CellPicture(short ColNum);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(30), SpecialName]
        public virtual extern void set_CellPicture(short ColNum, [MarshalAs(UnmanagedType.Interface)] stdole.StdPicture p1);

        [DispId(31), MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), SpecialName]
        public virtual extern void set_CellTextAlign(short ColNum, SftTreeAlignConstants p1);

        /// <summary>
        /// Takes a fill colour, a frame colour, and a width and height in shorts.
        /// </summary>
        [DispId(33), MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        public virtual extern void SetCellColorSample(short ColNum, [ComAliasName("stdole.OLE_COLOR")] uint Clr, [ComAliasName("stdole.OLE_COLOR")] uint FrameClr, short WidthPix, short HeightPix);

        /// <summary>
        /// Unlike the cell members, this takes no column number. The image list goes across as
        /// IDispatch.
        /// </summary>
        [DispId(34), MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        public virtual extern void SetItemPictureImage([MarshalAs(UnmanagedType.IDispatch)] object ImgListObj, short ImgIndex);

        /// <summary>
        /// Same image list and index as SetItemPictureImage, but aimed at the single cell selected
        /// by ColNum.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(35)]
        public virtual extern void SetCellPictureImage(short ColNum, [MarshalAs(UnmanagedType.IDispatch)] object ImgListObj, short ImgIndex);
    }
}
