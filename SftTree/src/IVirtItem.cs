/*
 * Dispatch interface for one item. Almost every member takes a short column number and changes how
 * that cell looks: its colours, picture, picture alignment, text alignment and font. Most members
 * exist only as setters, and only CellFont and CellPicture also have getters. Members marked
 * SpecialName with get_ or set_ names are property accessors, so COM clients see properties rather
 * than methods.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace SftTree
{
    [ComImport]
    [GuidAttribute("45775251-D573-11D2-BB6A-0040332EC366")]
    [InterfaceTypeAttribute(2)]
    [TypeLibTypeAttribute(4240)]
    public interface IVirtItem
    {
        /// <summary>
        /// ColNum picks the cell. The uint is tagged with the stdole OLE_COLOR alias, so it crosses
        /// as an OLE colour value rather than a managed Color.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(23)]
        [SpecialName]
        void set_CellForeColor(short ColNum, [ComAliasName("stdole.OLE_COLOR")] uint p1);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(24)]
        [SpecialName]
        void set_CellBackColor(short ColNum, [ComAliasName("stdole.OLE_COLOR")] uint p1);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [SpecialName]
        [DispId(25)]
        void set_CellSelectForeColor(short ColNum, [ComAliasName("stdole.OLE_COLOR")] uint p1);

        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(26)]
        void set_CellSelectBackColor(short ColNum, [ComAliasName("stdole.OLE_COLOR")] uint p1);

        /// <summary>
        /// The picture is passed as a raw handle tagged OLE_HANDLE, held in an int, not as a
        /// picture object. set_CellPicture is the object-based counterpart.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [SpecialName]
        [DispId(27)]
        void set_CellPictureH(short ColNum, [ComAliasName("stdole.OLE_HANDLE")] int p1);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(28)]
        [SpecialName]
        void set_CellPictureAlign(short ColNum, SftTreeAlignConstants p1);

        /// <summary>
        /// get_CellFont and set_CellFont share DispId 29, which makes them the get and put halves
        /// of a single CellFont property.
        /// </summary>
        [DispId(29)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [SpecialName]
        [return: MarshalAs(UnmanagedType.Interface)]
        stdole.StdFont get_CellFont(short ColNum);

        [DispId(29)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        void set_CellFont(short ColNum, [MarshalAs(UnmanagedType.Interface)] stdole.StdFont p1);

        /// <summary>
        /// DispId 30 is shared with set_CellPicture, so the two form one readable and writable
        /// CellPicture property.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [SpecialName]
        [DispId(30)]
        stdole.StdPicture get_CellPicture(short ColNum);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(30)]
        [SpecialName]
        void set_CellPicture(short ColNum, [MarshalAs(UnmanagedType.Interface)] stdole.StdPicture p1);

        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(31)]
        void set_CellTextAlign(short ColNum, SftTreeAlignConstants p1);

        /// <summary>
        /// Takes two OLE colours and a width and height as shorts, all for the one cell chosen by
        /// ColNum.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(33)]
        void SetCellColorSample(short ColNum, [ComAliasName("stdole.OLE_COLOR")] uint Clr, [ComAliasName("stdole.OLE_COLOR")] uint FrameClr, short WidthPix, short HeightPix);

        /// <summary>
        /// ImgListObj is passed as a raw IDispatch pointer, and ImgIndex as a short selecting an
        /// entry within it.
        /// </summary>
        [DispId(34)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        void SetItemPictureImage([MarshalAs(UnmanagedType.IDispatch)] object ImgListObj, short ImgIndex);

        [DispId(35)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        void SetCellPictureImage(short ColNum, [MarshalAs(UnmanagedType.IDispatch)] object ImgListObj, short ImgIndex);
    }
}
