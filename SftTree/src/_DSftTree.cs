#pragma warning disable CS1591

namespace SftTree
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// The runtime supplies this interface from the control's type library; no managed class
    /// implements it. The Guid must match the library's dispatch interface, or casting the control
    /// object to this type fails.
    /// </summary>
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [Guid("6ABB9001-48F8-11CF-AC42-0040332ED4E5")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public partial interface _DSftTree
    {
        
        /// <summary>
        /// Returns the index of the new row. Each index is a row's position, so it changes once
        /// rows are inserted, removed or moved before it. Code that needs a lasting handle to a row
        /// should convert it with get_ItemID.
        /// </summary>
        [DispId(93)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int AddItem([In()] [MarshalAs(UnmanagedType.BStr)] string Text);
        
        /// <summary>
        /// Removing a row shifts every later index down by one. When removing several rows in a
        /// loop, go from the highest index to the lowest, or the loop will skip rows.
        /// </summary>
        [DispId(94)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int RemoveItem([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Index is the position to insert at, and the return value is where the row actually
        /// landed. Read the row back through that returned index rather than assuming it equals the
        /// argument.
        /// </summary>
        [DispId(95)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int InsertItem([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] [MarshalAs(UnmanagedType.BStr)] string Text);
        
        /// <summary>
        /// Property accessors come in get_/set_ pairs marked SpecialName, and each pair shares one
        /// DispId. The pair is told apart only by whether the dispatch call is a property get or a
        /// property put, so both halves must keep the same DispId.
        /// </summary>
        [SpecialName()]
        [DispId(123)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool get_ItemStatus([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Put half of DispId 123, so the runtime sends it as a property put rather than a method
        /// call. The bool travels as VARIANT_BOOL, the COM interop default for bool, so true
        /// arrives as -1 and false as 0.
        /// </summary>
        [SpecialName()]
        [DispId(123)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ItemStatus([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] bool p1);
        
        /// <summary>
        /// Removes every row, so any stored index or item ID is stale afterwards.
        /// </summary>
        [DispId(96)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Clear();
        
        /// <summary>
        /// Column numbers are 16-bit (short) throughout this interface while row indexes are
        /// 32-bit. Passing an int column needs an explicit cast, and values outside the short range
        /// cannot be expressed.
        /// </summary>
        [DispId(97)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool SortDependents([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [In()] SftTreeSortTypeConstants SortType);
        
        /// <summary>
        /// Column-level properties take only ColNum, because they apply to the header and to the
        /// whole column rather than to any single row.
        /// </summary>
        [SpecialName()]
        [DispId(124)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_ColumnText([In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 124. ColNum has no [In] here while the getter's ColNum does. For a
        /// by-value short this changes nothing, because by-value arguments only flow into the call.
        /// The text is marshalled as a BSTR built for the call.
        /// </summary>
        [SpecialName()]
        [DispId(124)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ColumnText(short ColNum, [In()] [MarshalAs(UnmanagedType.BStr)] string p1);
        
        /// <summary>
        /// Getter for DispId 125. The integer that comes back is turned into
        /// SftTreeColumnStyleConstants without any range check. A number the enum does not name
        /// therefore still arrives as an enum value, so test it with Enum.IsDefined where that
        /// matters.
        /// </summary>
        [SpecialName()]
        [DispId(125)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        SftTreeColumnStyleConstants get_ColumnStyle(short ColNum);
        
        /// <summary>
        /// Put half of DispId 125. Neither parameter carries [In] or MarshalAs, so the interop
        /// defaults apply: ColNum goes as a 16-bit integer and the enum as its underlying integer
        /// type.
        /// </summary>
        [SpecialName()]
        [DispId(125)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ColumnStyle(short ColNum, SftTreeColumnStyleConstants p1);
        
        /// <summary>
        /// Getter for DispId 126. SftTreeAlignConstants is also the type of CellPictureAlign,
        /// ColumnPictureAlign, RowPictureAlign, CellTextAlign and RowTextAlign, so one set of enum
        /// values serves all of these members.
        /// </summary>
        [SpecialName()]
        [DispId(126)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        SftTreeAlignConstants get_ColumnTextStyle(short ColNum);
        
        /// <summary>
        /// Put half of DispId 126. As with set_ColumnStyle, the enum relies on default marshalling.
        /// Changing the underlying type of SftTreeAlignConstants would change what both halves of
        /// every alignment pair send and receive.
        /// </summary>
        [SpecialName()]
        [DispId(126)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ColumnTextStyle(short ColNum, SftTreeAlignConstants p1);
        
        /// <summary>
        /// The indexed get/set pair is a parameterized property keyed by row and column. The
        /// setter's last argument (p2) is the new value, coming after both keys, as it does for
        /// every set_ accessor here.
        /// </summary>
        [SpecialName()]
        [DispId(127)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_List([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 127, with arguments in the order Index, ColNum, value. An int
        /// variable passed as ColNum needs a cast, which catches swapped row and column variables.
        /// A constant such as 3 converts to short implicitly and is not caught.
        /// </summary>
        [SpecialName()]
        [DispId(127)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_List([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [In()] [MarshalAs(UnmanagedType.BStr)] string p2);
        
        /// <summary>
        /// The tree-navigation getters take a row index and return another row index. Anything
        /// returned from them goes stale whenever rows are inserted, removed or moved.
        /// </summary>
        [SpecialName()]
        [DispId(128)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int get_FirstDependent([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// get_Parent uses DispId 129. Like every navigation getter, it takes one Index and returns
        /// an I4. Nothing in the signature marks a result as invalid, so code that chains these
        /// calls must check each result before passing it back as an Index.
        /// </summary>
        [SpecialName()]
        [DispId(129)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int get_Parent([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// get_TopParent uses DispId 130, with Index passed as an I4. Each navigation call is one
        /// IDispatch Invoke, so walking many rows with these getters costs one cross-boundary call
        /// per step.
        /// </summary>
        [SpecialName()]
        [DispId(130)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int get_TopParent([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// get_NextSibling uses DispId 131. A loop over siblings feeds each result back in as the
        /// next Index, so the loop's stop condition rests entirely on the value the control returns
        /// after the last sibling.
        /// </summary>
        [SpecialName()]
        [DispId(131)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int get_NextSibling([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// get_LastDependent uses DispId 132 and is the counterpart of get_FirstDependent at 128.
        /// Both address rows only, so neither takes a ColNum.
        /// </summary>
        [SpecialName()]
        [DispId(132)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int get_LastDependent([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// DependentType is passed as a raw short with no enum, so the accepted values come from
        /// the control alone.
        /// </summary>
        [SpecialName()]
        [DispId(133)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int get_DependentCount([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short DependentType);
        
        /// <summary>
        /// get_PrevSibling uses DispId 134. The sibling getters sit at 131, 134, 135 and 136, not
        /// in a continuous run, so each DispId has to be matched individually against the type
        /// library.
        /// </summary>
        [SpecialName()]
        [DispId(134)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int get_PrevSibling([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// get_LastSibling uses DispId 135, with Index in and the result out as I4. The interface
        /// is dispatch-only, so swapping the DispIds of two same-shaped getters would compile and
        /// run but read the other property.
        /// </summary>
        [SpecialName()]
        [DispId(135)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int get_LastSibling([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// get_FirstSibling uses DispId 136. It returns the same I4 type as the other navigation
        /// getters, so its result can be passed straight into get_NextSibling or into any member
        /// that takes an Index.
        /// </summary>
        [SpecialName()]
        [DispId(136)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int get_FirstSibling([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Colors are OLE_COLOR values carried as uint. Convert from System.Drawing.Color with
        /// ColorTranslator.ToOle and back with ColorTranslator.FromOle; a raw Color.ToArgb value
        /// has its red and blue bytes in the other order.
        /// </summary>
        [SpecialName()]
        [DispId(137)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_CellForeColor([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 137. p2 is an OLE_COLOR held in a uint.
        /// ColorTranslator.ToOle(Color.Blue) gives 0x00FF0000, with blue in the third byte, while
        /// Color.Blue.ToArgb() is 0xFF0000FF. ToOle returns an int, so cast its result with (uint).
        /// </summary>
        [SpecialName()]
        [DispId(137)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_CellForeColor([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [In()] [ComAliasName("stdole.OLE_COLOR")] uint p2);
        
        /// <summary>
        /// Pictures are passed as COM StdPicture objects from stdole, not as System.Drawing images.
        /// A managed Image must first be converted to an IPictureDisp-compatible object.
        /// </summary>
        [SpecialName()]
        [DispId(139)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        stdole.StdPicture get_ItemPicture([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Put half of DispId 139. The picture goes as an interface pointer
        /// (UnmanagedType.Interface), so the control receives a reference to the StdPicture object
        /// rather than pixel data.
        /// </summary>
        [SpecialName()]
        [DispId(139)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ItemPicture([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] [MarshalAs(UnmanagedType.Interface)] stdole.StdPicture p1);
        
        /// <summary>
        /// Fonts are stdole.StdFont COM objects. A System.Drawing.Font cannot be passed directly.
        /// </summary>
        [SpecialName()]
        [DispId(138)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        stdole.StdFont get_CellFont([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 138. p2 is passed as an interface pointer to a stdole.StdFont.
        /// ItemPicture (139) is declared before CellFont (138) here, which shows that declaration
        /// order does not follow DispId order.
        /// </summary>
        [SpecialName()]
        [DispId(138)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_CellFont([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [In()] [MarshalAs(UnmanagedType.Interface)] stdole.StdFont p2);
        
        /// <summary>
        /// Getter for DispId 140. The uint carries an OLE_COLOR. ColorTranslator.FromOle takes an
        /// int, so cast the value with unchecked((int)value); a value with the high bit set does
        /// not fit a checked conversion.
        /// </summary>
        [SpecialName()]
        [DispId(140)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_CellBackColor([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 140. The ComAliasName on p2 only records the stdole.OLE_COLOR alias.
        /// Marshalling treats the value as a plain 32-bit unsigned integer.
        /// </summary>
        [SpecialName()]
        [DispId(140)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_CellBackColor([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [In()] [ComAliasName("stdole.OLE_COLOR")] uint p2);
        
        /// <summary>
        /// Getter for DispId 141. The select colours have their own DispIds, separate from the
        /// normal fore and back colours at 137 and 140, so each of the four cell colours is read
        /// and written through its own pair.
        /// </summary>
        [SpecialName()]
        [DispId(141)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_CellSelectForeColor([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 141. The argument order is Index, ColNum, then the value, the same as
        /// every other per-cell setter in this interface.
        /// </summary>
        [SpecialName()]
        [DispId(141)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_CellSelectForeColor([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [In()] [ComAliasName("stdole.OLE_COLOR")] uint p2);
        
        /// <summary>
        /// Getter for DispId 142, the selected-cell counterpart of get_CellBackColor at 140. It is
        /// keyed by the same Index and ColNum and returns the same uint OLE_COLOR type.
        /// </summary>
        [SpecialName()]
        [DispId(142)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_CellSelectBackColor([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 142. Color.Red.ToArgb() is 0xFFFF0000, and read as an OLE_COLOR its
        /// low three bytes, 0xFF0000, mean blue. ColorTranslator.ToOle(Color.Red) gives 0x000000FF
        /// instead.
        /// </summary>
        [SpecialName()]
        [DispId(142)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_CellSelectBackColor([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [In()] [ComAliasName("stdole.OLE_COLOR")] uint p2);
        
        /// <summary>
        /// Getter for DispId 143. The flag comes back as a VARIANT_BOOL, and any non-zero value
        /// becomes true on the managed side.
        /// </summary>
        [SpecialName()]
        [DispId(143)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool get_ItemExpand([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Put half of DispId 143. This property is separate from set_ItemExpandAll (145), which
        /// has no getter, and from the Expand and Collapse methods at 181 and 180.
        /// </summary>
        [SpecialName()]
        [DispId(143)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ItemExpand([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] bool p1);
        
        /// <summary>
        /// Widths are floats in the control's own scale units rather than pixels. The *Pix members
        /// elsewhere work in pixels, so the two families must not be mixed.
        /// </summary>
        [SpecialName()]
        [DispId(144)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        float get_ColumnWidth([In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 144. The width goes as R4, so a double computed elsewhere is rounded
        /// to single precision: 100.123456789 becomes about 100.12346. A double beyond float's
        /// range becomes infinity when cast.
        /// </summary>
        [SpecialName()]
        [DispId(144)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ColumnWidth([In()] short ColNum, [In()] [MarshalAs(UnmanagedType.R4)] float p1);
        
        /// <summary>
        /// This is a setter with no matching getter, so it can only be written.
        /// </summary>
        [SpecialName()]
        [DispId(145)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ItemExpandAll([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] bool p1);
        
        /// <summary>
        /// Getter for DispId 146, which reads one row's selection flag as a bool. SelectRange (101)
        /// covers many rows in a single call, while this pair touches one row per Invoke.
        /// </summary>
        [SpecialName()]
        [DispId(146)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool get_Selected([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Put half of DispId 146. Setting n rows through this setter costs n dispatch calls,
        /// whereas SelectRange takes a start and an end index in one call.
        /// </summary>
        [SpecialName()]
        [DispId(146)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_Selected([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] bool p1);
        
        /// <summary>
        /// ItemData is one 32-bit integer per row. Alongside it sit the separate ItemDataFloat,
        /// ItemDataString, ItemDataObject and ItemDataTag slots, each read and written through its
        /// own pair.
        /// </summary>
        [SpecialName()]
        [DispId(147)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int get_ItemData([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Put half of DispId 147. The value is an I4, so anything wider, such as a long key or a
        /// pointer-sized handle in a 64-bit process, must be narrowed or kept in one of the other
        /// slots.
        /// </summary>
        [SpecialName()]
        [DispId(147)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ItemData([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] [MarshalAs(UnmanagedType.I4)] int p1);
        
        /// <summary>
        /// Getter for DispId 148, which returns the row's float slot. The return has no MarshalAs,
        /// and the default for float matches the R4 that the setter sends.
        /// </summary>
        [SpecialName()]
        [DispId(148)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        float get_ItemDataFloat([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Put half of DispId 148. An integer stored here passes through float, which holds
        /// integers exactly only up to 16,777,216; 16,777,217 is already 16,777,216 when it leaves
        /// C#.
        /// </summary>
        [SpecialName()]
        [DispId(148)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ItemDataFloat([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] [MarshalAs(UnmanagedType.R4)] float p1);
        
        /// <summary>
        /// The height is given as a float in scale units, like the other non-pixel measurements.
        /// </summary>
        [DispId(98)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void IntegralHeight([In()] [MarshalAs(UnmanagedType.R4)] float Height);
        
        /// <summary>
        /// DispId -550 is the standard OLE DISPID_REFRESH, so this maps to the control's stock
        /// Refresh method.
        /// </summary>
        [DispId(-550)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Refresh();
        
        /// <summary>
        /// RecalcHorizontalExtent (DispId 99) takes no arguments and returns nothing, so its effect
        /// cannot be checked from a return value.
        /// </summary>
        [DispId(99)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RecalcHorizontalExtent();
        
        /// <summary>
        /// Getter for DispId 149, a per-row flag returned as a VARIANT_BOOL, like get_ItemExpand
        /// and get_Selected. GetNextShown and GetPrevShown (241, 242) are separate methods, not
        /// part of this property.
        /// </summary>
        [SpecialName()]
        [DispId(149)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool get_ItemShown([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Put half of DispId 149. It takes Index and then the new flag; as with every indexed
        /// setter, the value comes last.
        /// </summary>
        [SpecialName()]
        [DispId(149)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ItemShown([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] bool p1);
        
        /// <summary>
        /// Getter for DispId 150. The StdPicture returned is a runtime callable wrapper over a COM
        /// object. Its reference is released when the wrapper is collected, or at once with
        /// Marshal.ReleaseComObject.
        /// </summary>
        [SpecialName()]
        [DispId(150)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        stdole.StdPicture get_LabelPicture([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Put half of DispId 150. Label pictures also have a handle-based pair at DispId 169, and
        /// ClearLabelPictures at DispId 100 takes no arguments at all.
        /// </summary>
        [SpecialName()]
        [DispId(150)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_LabelPicture([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] [MarshalAs(UnmanagedType.Interface)] stdole.StdPicture p1);
        
        /// <summary>
        /// ClearLabelPictures (DispId 100) takes no arguments. It is one of four argument-free
        /// Clear*Pictures methods; the others are ClearCellPictures, ClearRowHeaderPictures and
        /// ClearItemPictures.
        /// </summary>
        [DispId(100)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ClearLabelPictures();
        
        /// <summary>
        /// Both ends of the range are given as row indexes, and Status chooses between selecting
        /// and deselecting the rows in the range.
        /// </summary>
        [DispId(101)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SelectRange([In()] [MarshalAs(UnmanagedType.I4)] int IndexStart, [In()] [MarshalAs(UnmanagedType.I4)] int IndexEnd, [In()] bool Status);
        
        /// <summary>
        /// The Find* methods take a starting row index in Index and return a row index. Compare the
        /// returned value against the control's not-found result before using it as a row.
        /// </summary>
        [DispId(102)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int FindItemData([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] [MarshalAs(UnmanagedType.I4)] int ItemData);
        
        /// <summary>
        /// FindString and FindStringExact take the same arguments and differ only in DispId.
        /// Calling one under the other's DispId would silently change how matching is done.
        /// </summary>
        [DispId(103)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int FindString([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [In()] [MarshalAs(UnmanagedType.BStr)] string SearchString);
        
        /// <summary>
        /// FindStringExact uses DispId 104. Index, ColNum and SearchString have the same order and
        /// types as in FindString, so the compiler cannot catch a call to the wrong one; only the
        /// DispId separates them.
        /// </summary>
        [DispId(104)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int FindStringExact([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [In()] [MarshalAs(UnmanagedType.BStr)] string SearchString);
        
        /// <summary>
        /// Removes only the rows below Index, not the row itself. Indexes of every row after that
        /// subtree shift down.
        /// </summary>
        [DispId(105)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DeleteDependents([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Only computes and returns a width; nothing is changed. MakeColumnOptimal under the next
        /// DispId is the call that applies the width to the column.
        /// </summary>
        [DispId(106)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.R4)]
        float CalcOptimalColumnWidth([In()] short ColNum);
        
        /// <summary>
        /// MakeColumnOptimal (DispId 107) takes the same short ColNum as CalcOptimalColumnWidth but
        /// returns nothing. get_ColumnWidth at 144 is the member that reads a column's width.
        /// </summary>
        [DispId(107)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MakeColumnOptimal([In()] short ColNum);
        
        /// <summary>
        /// Getter for DispId 151. Unlike get_ItemPicture and get_RowPicture, this one is keyed by
        /// both Index and ColNum, so each row-and-column pair has its own picture slot.
        /// </summary>
        [SpecialName()]
        [DispId(151)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        stdole.StdPicture get_CellPicture([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 151. The interface pointer follows Index and ColNum. The handle-based
        /// counterpart is set_CellPictureH at DispId 167.
        /// </summary>
        [SpecialName()]
        [DispId(151)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_CellPicture([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [In()] [MarshalAs(UnmanagedType.Interface)] stdole.StdPicture p2);
        
        /// <summary>
        /// Getter for DispId 152. Cell picture alignment is a separate property from cell text
        /// alignment at DispId 285, although both use SftTreeAlignConstants.
        /// </summary>
        [SpecialName()]
        [DispId(152)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        SftTreeAlignConstants get_CellPictureAlign([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 152. Unlike Index and ColNum, p2 has no [In], but as a by-value enum
        /// it still only flows into the call, marshalled as its underlying integer.
        /// </summary>
        [SpecialName()]
        [DispId(152)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_CellPictureAlign([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, SftTreeAlignConstants p2);
        
        /// <summary>
        /// Getter for DispId 153. It is keyed only by ColNum and returns a VARIANT_BOOL that maps
        /// to bool, so it needs no row Index.
        /// </summary>
        [SpecialName()]
        [DispId(153)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool get_ColHeaderEnabled([In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 153. The flag follows ColNum, as in every column-level setter, and
        /// goes as VARIANT_BOOL.
        /// </summary>
        [SpecialName()]
        [DispId(153)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ColHeaderEnabled([In()] short ColNum, [In()] bool p1);
        
        /// <summary>
        /// Getter for DispId 154, another ColNum-only bool property, so it holds one value per
        /// column number and none per row.
        /// </summary>
        [SpecialName()]
        [DispId(154)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool get_ColumnButtonRemainUp([In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 154. Nothing on the managed side checks ColNum; the short is sent as
        /// it is, and any rejection comes back from the control through a failed Invoke, which the
        /// runtime raises as an exception.
        /// </summary>
        [SpecialName()]
        [DispId(154)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ColumnButtonRemainUp([In()] short ColNum, [In()] bool p1);
        
        /// <summary>
        /// Getter for DispId 155, which returns the column's picture as a StdPicture interface. The
        /// handle-based form is get_ColumnPictureH at DispId 166.
        /// </summary>
        [SpecialName()]
        [DispId(155)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        stdole.StdPicture get_ColumnPicture([In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 155. The picture is passed by interface reference, so during the call
        /// the caller and the control refer to the same COM object.
        /// </summary>
        [SpecialName()]
        [DispId(155)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ColumnPicture([In()] short ColNum, [In()] [MarshalAs(UnmanagedType.Interface)] stdole.StdPicture p1);
        
        /// <summary>
        /// Getter for DispId 156. Column picture alignment is a separate property from
        /// get_ColumnTextStyle at 126, although both return SftTreeAlignConstants.
        /// </summary>
        [SpecialName()]
        [DispId(156)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        SftTreeAlignConstants get_ColumnPictureAlign([In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 156. Like set_ColumnTextStyle, it relies on default enum marshalling
        /// for p1.
        /// </summary>
        [SpecialName()]
        [DispId(156)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ColumnPictureAlign([In()] short ColNum, SftTreeAlignConstants p1);
        
        /// <summary>
        /// Coordinates here are floats in scale units. get_HitTestPix takes integer pixels for the
        /// same kind of lookup.
        /// </summary>
        [DispId(108)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int HitTest([In()] [MarshalAs(UnmanagedType.R4)] float xPos, [In()] [MarshalAs(UnmanagedType.R4)] float yPos);
        
        /// <summary>
        /// StartEdit (DispId 109) takes a row and a column and returns nothing. EndEdit (120) is
        /// the editing member that returns a result, and GetCellEditSelection and
        /// SetCellEditSelection (265, 266) work on the selection while an edit is active.
        /// </summary>
        [DispId(109)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StartEdit([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum);
        
        /// <summary>
        /// Strings is one BSTR holding several entries, which the control splits on Delim. An entry
        /// that contains the delimiter itself will be split into two.
        /// </summary>
        [DispId(110)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StartCombo([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [In()] [MarshalAs(UnmanagedType.BStr)] string Strings, [In()] [MarshalAs(UnmanagedType.BStr)] string Delim);
        
        /// <summary>
        /// MakeRowVisible (DispId 111) takes only Index. MakeColumnVisible (112) and
        /// MakeCellVisible (222) cover the column and cell forms.
        /// </summary>
        [DispId(111)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MakeRowVisible([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// MakeColumnVisible (DispId 112) takes only the short ColNum and returns nothing, so a
        /// column number above 32,767 cannot be passed.
        /// </summary>
        [DispId(112)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MakeColumnVisible([In()] short ColNum);
        
        /// <summary>
        /// ClearCellPictures (DispId 113) takes no arguments, so it cannot be limited to one row or
        /// column through this signature.
        /// </summary>
        [DispId(113)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ClearCellPictures();
        
        /// <summary>
        /// ClearRowHeaderPictures (DispId 114) also takes no arguments and returns nothing. The row
        /// pictures themselves are set per row through set_RowPicture or set_RowPictureH.
        /// </summary>
        [DispId(114)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ClearRowHeaderPictures();
        
        /// <summary>
        /// Getter for DispId 157. Row colours take only Index, while the cell colours at 137 and
        /// 140 also take ColNum.
        /// </summary>
        [SpecialName()]
        [DispId(157)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_RowForeColor([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Put half of DispId 157. The OLE_COLOR uint comes after the row Index.
        /// </summary>
        [SpecialName()]
        [DispId(157)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_RowForeColor([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] [ComAliasName("stdole.OLE_COLOR")] uint p1);
        
        /// <summary>
        /// Getter for DispId 158, the row background colour as an OLE_COLOR. Convert it with
        /// ColorTranslator.FromOle after an unchecked cast to int.
        /// </summary>
        [SpecialName()]
        [DispId(158)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_RowBackColor([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Put half of DispId 158. A system colour from ColorTranslator.ToOle, such as
        /// SystemColors.Window, has 0x80 in its high byte and is negative as an int, so cast it to
        /// uint in an unchecked context.
        /// </summary>
        [SpecialName()]
        [DispId(158)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_RowBackColor([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] [ComAliasName("stdole.OLE_COLOR")] uint p1);
        
        /// <summary>
        /// Getter for DispId 159. The row select colours are declared back colour first (159) and
        /// fore colour second (160), the reverse of the cell select pair at 141 and 142.
        /// </summary>
        [SpecialName()]
        [DispId(159)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_RowSelectBackColor([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Put half of DispId 159. In a checked context, (uint) applied to a negative int throws
        /// OverflowException, which is why system colour values need unchecked.
        /// </summary>
        [SpecialName()]
        [DispId(159)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_RowSelectBackColor([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] [ComAliasName("stdole.OLE_COLOR")] uint p1);
        
        /// <summary>
        /// Getter for DispId 160, the row's select foreground colour, returned as a uint OLE_COLOR
        /// like every other colour getter here.
        /// </summary>
        [SpecialName()]
        [DispId(160)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_RowSelectForeColor([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Put half of DispId 160. Like the other row-level setters, it takes Index and then the
        /// value, with no ColNum.
        /// </summary>
        [SpecialName()]
        [DispId(160)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_RowSelectForeColor([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] [ComAliasName("stdole.OLE_COLOR")] uint p1);
        
        /// <summary>
        /// Getter for DispId 161, which returns the row picture as a StdPicture interface.
        /// get_RowPictureH at 170 returns a raw handle instead.
        /// </summary>
        [SpecialName()]
        [DispId(161)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        stdole.StdPicture get_RowPicture([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Put half of DispId 161. The StdPicture goes by interface pointer, the same marshalling
        /// as the item, label, cell and column picture setters.
        /// </summary>
        [SpecialName()]
        [DispId(161)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_RowPicture([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] [MarshalAs(UnmanagedType.Interface)] stdole.StdPicture p1);
        
        /// <summary>
        /// Getter for DispId 162, the row picture's alignment as SftTreeAlignConstants, keyed by
        /// Index alone.
        /// </summary>
        [SpecialName()]
        [DispId(162)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        SftTreeAlignConstants get_RowPictureAlign([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Put half of DispId 162. p1 is an SftTreeAlignConstants marshalled by default as its
        /// underlying integer, with no [In] attribute.
        /// </summary>
        [SpecialName()]
        [DispId(162)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_RowPictureAlign([In()] [MarshalAs(UnmanagedType.I4)] int Index, SftTreeAlignConstants p1);
        
        /// <summary>
        /// Getter for DispId 163. The returned BSTR is converted to a managed string and freed by
        /// the marshaller, so the caller holds only the managed copy.
        /// </summary>
        [SpecialName()]
        [DispId(163)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_RowText([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Put half of DispId 163. RowText takes only Index, unlike CellText (164) and List (127),
        /// which also take ColNum.
        /// </summary>
        [SpecialName()]
        [DispId(163)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_RowText([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] [MarshalAs(UnmanagedType.BStr)] string p1);
        
        /// <summary>
        /// Getter for DispId 164. It has the same Index and ColNum parameters and BSTR return as
        /// get_List at 127, so only the DispId tells the two properties apart.
        /// </summary>
        [SpecialName()]
        [DispId(164)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_CellText([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 164. It has the same shape as set_List, so a call written against one
        /// compiles against the other unchanged.
        /// </summary>
        [SpecialName()]
        [DispId(164)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_CellText([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [In()] [MarshalAs(UnmanagedType.BStr)] string p2);
        
        /// <summary>
        /// CalcOptimalRowHeaderWidth (DispId 115) takes no column and returns an R4 width. It is
        /// the row-header counterpart of CalcOptimalColumnWidth.
        /// </summary>
        [DispId(115)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.R4)]
        float CalcOptimalRowHeaderWidth();
        
        /// <summary>
        /// MakeRowHeaderOptimal (DispId 116) takes no arguments and returns nothing. It sits next
        /// to CalcOptimalRowHeaderWidth, just as MakeColumnOptimal sits next to
        /// CalcOptimalColumnWidth.
        /// </summary>
        [DispId(116)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MakeRowHeaderOptimal();
        
        /// <summary>
        /// CopyItem, MoveItem and their plural forms return the index where the row or rows ended
        /// up. After a move, every other stored index between the source and the target positions
        /// is stale.
        /// </summary>
        [DispId(117)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int CopyItem([In()] [MarshalAs(UnmanagedType.I4)] int FromIndex, [In()] [MarshalAs(UnmanagedType.I4)] int ToIndex);
        
        /// <summary>
        /// MoveItem (DispId 118) has the same FromIndex, ToIndex and I4 return as CopyItem (117).
        /// Swapping the two compiles, so the DispId alone separates a copy from a move.
        /// </summary>
        [DispId(118)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int MoveItem([In()] [MarshalAs(UnmanagedType.I4)] int FromIndex, [In()] [MarshalAs(UnmanagedType.I4)] int ToIndex);
        
        /// <summary>
        /// Count is the number of consecutive rows starting at FromIndex that are moved together.
        /// </summary>
        [DispId(174)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int MoveItems([In()] [MarshalAs(UnmanagedType.I4)] int FromIndex, [In()] [MarshalAs(UnmanagedType.I4)] int Count, [In()] [MarshalAs(UnmanagedType.I4)] int ToIndex);
        
        /// <summary>
        /// Collapse and Expand are methods, while ItemExpand and ItemExpandAll are properties, so
        /// each form needs its own DispId. Preserve and Depth are plain flags the control
        /// interprets.
        /// </summary>
        [DispId(180)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Collapse([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] bool Preserve);
        
        /// <summary>
        /// Expand (DispId 181) takes Preserve, as Collapse does, and adds Depth. All three flags
        /// are bools sent as VARIANT_BOOL.
        /// </summary>
        [DispId(181)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Expand([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] bool Preserve, [In()] bool Depth);
        
        /// <summary>
        /// StartComboEdit (DispId 119) has exactly the signature of StartCombo under a different
        /// DispId, so only that number tells the two calls apart.
        /// </summary>
        [DispId(119)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StartComboEdit([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [In()] [MarshalAs(UnmanagedType.BStr)] string Strings, [In()] [MarshalAs(UnmanagedType.BStr)] string Delim);
        
        /// <summary>
        /// The result is marshalled as VARIANT_BOOL. Validate is passed straight to the control,
        /// which decides how the pending edit ends.
        /// </summary>
        [DispId(120)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        bool EndEdit([In()] bool Validate);
        
        /// <summary>
        /// This form takes Num as a plain int. get_ListSelection under DispId 223 takes Num as an
        /// optional VARIANT instead, so the two members are not interchangeable by name.
        /// </summary>
        [SpecialName()]
        [DispId(165)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int get_ListSelection1([In()] [MarshalAs(UnmanagedType.I4)] int Num);
        
        /// <summary>
        /// ClearItemPictures (DispId 121) takes no arguments. Item pictures can also be set per row
        /// through set_ItemPicture, set_ItemPictureH or SetItemPictureImage.
        /// </summary>
        [DispId(121)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ClearItemPictures();
        
        /// <summary>
        /// The *H accessors exchange a raw OLE_HANDLE as int instead of a picture object. No
        /// managed wrapper tracks the handle's lifetime, so the handle has to stay valid for as
        /// long as the control uses it.
        /// </summary>
        [SpecialName()]
        [DispId(166)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: ComAliasName("stdole.OLE_HANDLE")]
        int get_ColumnPictureH([In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 166. p1 is a 32-bit int whatever the process bitness. ComAliasName
        /// records OLE_HANDLE but does not change how the value is marshalled.
        /// </summary>
        [SpecialName()]
        [DispId(166)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ColumnPictureH([In()] short ColNum, [In()] [ComAliasName("stdole.OLE_HANDLE")] int p1);
        
        /// <summary>
        /// Getter for DispId 167, which returns the cell's picture as a raw handle keyed by Index
        /// and ColNum.
        /// </summary>
        [SpecialName()]
        [DispId(167)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: ComAliasName("stdole.OLE_HANDLE")]
        int get_CellPictureH([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 167. The handle travels as a plain int, so the interop layer does no
        /// reference counting for it, unlike the interface pointer that set_CellPicture passes.
        /// </summary>
        [SpecialName()]
        [DispId(167)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_CellPictureH([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [In()] [ComAliasName("stdole.OLE_HANDLE")] int p2);
        
        /// <summary>
        /// Getter for DispId 168, which returns the item picture as a raw handle. get_ItemPicture
        /// at 139 returns the StdPicture form.
        /// </summary>
        [SpecialName()]
        [DispId(168)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: ComAliasName("stdole.OLE_HANDLE")]
        int get_ItemPictureH([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Put half of DispId 168. It sends the handle as an int after Index.
        /// </summary>
        [SpecialName()]
        [DispId(168)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ItemPictureH([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] [ComAliasName("stdole.OLE_HANDLE")] int p1);
        
        /// <summary>
        /// Getter for DispId 169, which returns the label picture as an int handle rather than the
        /// StdPicture that get_LabelPicture at 150 returns.
        /// </summary>
        [SpecialName()]
        [DispId(169)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: ComAliasName("stdole.OLE_HANDLE")]
        int get_LabelPictureH([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Put half of DispId 169. A handle held in an IntPtr has to go through ToInt32, which
        /// throws OverflowException in a 64-bit process when the value does not fit in 32 bits.
        /// </summary>
        [SpecialName()]
        [DispId(169)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_LabelPictureH([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] [ComAliasName("stdole.OLE_HANDLE")] int p1);
        
        /// <summary>
        /// Getter for DispId 170, which returns the row picture handle as an int keyed by Index.
        /// </summary>
        [SpecialName()]
        [DispId(170)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: ComAliasName("stdole.OLE_HANDLE")]
        int get_RowPictureH([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Put half of DispId 170, the last of the *H setters. DispIds 166 to 170 run in order for
        /// the column, cell, item, label and row handles.
        /// </summary>
        [SpecialName()]
        [DispId(170)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_RowPictureH([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] [ComAliasName("stdole.OLE_HANDLE")] int p1);
        
        /// <summary>
        /// Getter for DispId 171, which returns the row's string slot as a managed string built
        /// from the BSTR.
        /// </summary>
        [SpecialName()]
        [DispId(171)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_ItemDataString([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Put half of DispId 171. FindItemDataString at DispId 202 takes a BSTR of the same kind
        /// together with a starting Index.
        /// </summary>
        [SpecialName()]
        [DispId(171)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ItemDataString([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] [MarshalAs(UnmanagedType.BStr)] string p1);
        
        /// <summary>
        /// Despite the get_ prefix, this is a read-only indexed property that takes pixel
        /// coordinates and returns a row index. A 32-bit int suits 32-bit handles and pixel
        /// positions.
        /// </summary>
        [SpecialName()]
        [DispId(172)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int get_HitTestPix([In()] [ComAliasName("stdole.OLE_XPOS_PIXELS")] int xPosPix, [In()] [ComAliasName("stdole.OLE_YPOS_PIXELS")] int yPosPix);
        
        /// <summary>
        /// Getter for DispId 182. This integer slot takes ColNum as well as Index, unlike the
        /// per-row get_ItemData at 147.
        /// </summary>
        [SpecialName()]
        [DispId(182)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int get_CellItemData([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 182, which stores an I4 for each cell, with the value after both
        /// keys.
        /// </summary>
        [SpecialName()]
        [DispId(182)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_CellItemData([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [In()] [MarshalAs(UnmanagedType.I4)] int p2);
        
        /// <summary>
        /// Getter for DispId 183, which returns the per-cell string slot as a managed string.
        /// </summary>
        [SpecialName()]
        [DispId(183)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_CellItemDataString([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 183. The cell-level slots are the integer at 182 and the string at
        /// 183; rows also have float, object and tag slots.
        /// </summary>
        [SpecialName()]
        [DispId(183)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_CellItemDataString([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [In()] [MarshalAs(UnmanagedType.BStr)] string p2);
        
        /// <summary>
        /// Getter for DispId 187, a per-row bool and a separate property from get_ItemExpand at
        /// 143.
        /// </summary>
        [SpecialName()]
        [DispId(187)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool get_ItemExpandable([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Put half of DispId 187. It takes Index and then the bool, sent as VARIANT_BOOL.
        /// </summary>
        [SpecialName()]
        [DispId(187)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ItemExpandable([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] bool p1);
        
        /// <summary>
        /// Getter for DispId 190. The column colours at 190 to 193 are keyed by ColNum alone, so
        /// unlike the cell colours they take no row Index.
        /// </summary>
        [SpecialName()]
        [DispId(190)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_ColumnSelectForeColor([In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 190. For columns the select colours come first (190, 191) and the
        /// plain fore and back colours after (192, 193), the reverse of the row colour order at 157
        /// to 160.
        /// </summary>
        [SpecialName()]
        [DispId(190)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ColumnSelectForeColor([In()] short ColNum, [In()] [ComAliasName("stdole.OLE_COLOR")] uint p1);
        
        /// <summary>
        /// Getter for DispId 191, the column's select background colour as an OLE_COLOR uint.
        /// </summary>
        [SpecialName()]
        [DispId(191)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_ColumnSelectBackColor([In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 191. The colour follows ColNum and goes as a plain 32-bit unsigned
        /// value.
        /// </summary>
        [SpecialName()]
        [DispId(191)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ColumnSelectBackColor([In()] short ColNum, [In()] [ComAliasName("stdole.OLE_COLOR")] uint p1);
        
        /// <summary>
        /// Getter for DispId 192, the column foreground colour as an OLE_COLOR uint.
        /// </summary>
        [SpecialName()]
        [DispId(192)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_ColumnForeColor([In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 192. Every colour member here uses the same uint type, so a value
        /// read from any colour getter can be passed to any colour setter without conversion.
        /// </summary>
        [SpecialName()]
        [DispId(192)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ColumnForeColor([In()] short ColNum, [In()] [ComAliasName("stdole.OLE_COLOR")] uint p1);
        
        /// <summary>
        /// Getter for DispId 193, the column background colour as an OLE_COLOR uint.
        /// </summary>
        [SpecialName()]
        [DispId(193)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_ColumnBackColor([In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 193. As a worked value, ColorTranslator.ToOle(Color.White) is
        /// 0x00FFFFFF, so (uint) of it is 16,777,215.
        /// </summary>
        [SpecialName()]
        [DispId(193)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ColumnBackColor([In()] short ColNum, [In()] [ComAliasName("stdole.OLE_COLOR")] uint p1);
        
        /// <summary>
        /// Index is declared Optional and marshalled as a VARIANT (UnmanagedType.Struct). When a C#
        /// caller omits it, Type.Missing is sent, which reaches the control as a missing argument;
        /// otherwise pass a boxed row index.
        /// </summary>
        [SpecialName()]
        [DispId(194)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.R4)]
        float get_ItemHeight([In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object Index);
        
        /// <summary>
        /// get_RealColumn and get_DisplayColumn translate between the order columns appear on
        /// screen and their fixed column numbers. After MoveColumn the two numberings differ, so a
        /// position on screen must be translated before being used as ColNum.
        /// </summary>
        [SpecialName()]
        [DispId(197)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I2)]
        short get_RealColumn([In()] [MarshalAs(UnmanagedType.I2)] short DispColNum);
        
        /// <summary>
        /// get_DisplayColumn (DispId 198) converts the other way from get_RealColumn (197). Both
        /// take and return I2, so no column position above 32,767 can be expressed on either side.
        /// </summary>
        [SpecialName()]
        [DispId(198)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I2)]
        short get_DisplayColumn([In()] [MarshalAs(UnmanagedType.I2)] short RealColumn);
        
        /// <summary>
        /// Both arguments are display positions, not column numbers.
        /// </summary>
        [DispId(201)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MoveColumn([In()] [MarshalAs(UnmanagedType.I2)] short FromDisplayColumn, [In()] [MarshalAs(UnmanagedType.I2)] short ToDisplayColumn);
        
        /// <summary>
        /// FindItemDataString (DispId 202) takes a starting Index and a BSTR. Its DispId sits apart
        /// from FindItemData (102), FindString (103) and FindStringExact (104).
        /// </summary>
        [DispId(202)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int FindItemDataString([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] [MarshalAs(UnmanagedType.BStr)] string ItemDataString);
        
        /// <summary>
        /// Like MoveItems, this acts on Count consecutive rows starting at FromIndex.
        /// </summary>
        [DispId(204)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int CopyItems([In()] [MarshalAs(UnmanagedType.I4)] int FromIndex, [In()] [MarshalAs(UnmanagedType.I4)] int Count, [In()] [MarshalAs(UnmanagedType.I4)] int ToIndex);
        
        /// <summary>
        /// CancelMode (DispId 206) takes no arguments and returns nothing. It is a method, so it is
        /// invoked as a method call rather than as a property get or put.
        /// </summary>
        [DispId(206)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void CancelMode();
        
        /// <summary>
        /// These ref parameters are in/out: the caller passes an initialized variable and the
        /// control writes the result back. The returned VARIANT_BOOL reports whether the position
        /// hit anything. When it is false, do not rely on the written-back values.
        /// </summary>
        [DispId(208)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        bool CalcCellFromPosPix([In()] [ComAliasName("stdole.OLE_XPOS_PIXELS")] int xPosPix, [In()] [ComAliasName("stdole.OLE_YPOS_PIXELS")] int yPosPix, ref int Index, [MarshalAs(UnmanagedType.I2)] ref short ColNum);
        
        /// <summary>
        /// CalcColumnFromPosPix (DispId 209) needs both xPosPix and yPosPix even though it writes
        /// back only a column. ColNum is a ref argument, so C# requires it to be assigned before
        /// the call.
        /// </summary>
        [DispId(209)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        bool CalcColumnFromPosPix([In()] [ComAliasName("stdole.OLE_XPOS_PIXELS")] int xPosPix, [In()] [ComAliasName("stdole.OLE_YPOS_PIXELS")] int yPosPix, [MarshalAs(UnmanagedType.I2)] ref short ColNum);
        
        /// <summary>
        /// RowHeader comes back true or false depending on whether the point fell on the row header
        /// area rather than a cell.
        /// </summary>
        [DispId(210)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        bool CalcIndexFromPosPix([In()] [ComAliasName("stdole.OLE_XPOS_PIXELS")] int xPosPix, [In()] [ComAliasName("stdole.OLE_YPOS_PIXELS")] int yPosPix, ref int Index, ref bool RowHeader);
        
        /// <summary>
        /// Left, top, width and height are written back in pixels, and Span reports how many
        /// columns the cell covers. The false return has the same meaning as for the Calc*FromPos
        /// methods.
        /// </summary>
        [DispId(211)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        bool GetCellPosPix([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [ComAliasName("stdole.OLE_XPOS_PIXELS")] ref int LeftPix, [ComAliasName("stdole.OLE_YPOS_PIXELS")] ref int TopPix, [ComAliasName("stdole.OLE_XSIZE_PIXELS")] ref int WidthPix, [ComAliasName("stdole.OLE_YSIZE_PIXELS")] ref int HeightPix, [MarshalAs(UnmanagedType.I2)] ref short Span);
        
        /// <summary>
        /// GetItemPosPix (DispId 212) is the row form of GetCellPosPix. It has the same four pixel
        /// outputs, but no ColNum input and no Span output.
        /// </summary>
        [DispId(212)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        bool GetItemPosPix([In()] [MarshalAs(UnmanagedType.I4)] int Index, [ComAliasName("stdole.OLE_XPOS_PIXELS")] ref int LeftPix, [ComAliasName("stdole.OLE_YPOS_PIXELS")] ref int TopPix, [ComAliasName("stdole.OLE_XSIZE_PIXELS")] ref int WidthPix, [ComAliasName("stdole.OLE_YSIZE_PIXELS")] ref int HeightPix);
        
        /// <summary>
        /// GetHeaderPosPix (DispId 213) takes only ColNum. It writes back the header rectangle and
        /// Span, the same outputs as GetCellPosPix.
        /// </summary>
        [DispId(213)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        bool GetHeaderPosPix([In()] short ColNum, [ComAliasName("stdole.OLE_XPOS_PIXELS")] ref int LeftPix, [ComAliasName("stdole.OLE_YPOS_PIXELS")] ref int TopPix, [ComAliasName("stdole.OLE_XSIZE_PIXELS")] ref int WidthPix, [ComAliasName("stdole.OLE_YSIZE_PIXELS")] ref int HeightPix, [MarshalAs(UnmanagedType.I2)] ref short Span);
        
        /// <summary>
        /// This is the scale-unit counterpart of CalcCellFromPosPix: its coordinates and outputs
        /// are floats instead of integer pixels.
        /// </summary>
        [DispId(214)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        bool CalcCellFromPos([In()] [MarshalAs(UnmanagedType.R4)] float xPos, [In()] [MarshalAs(UnmanagedType.R4)] float yPos, ref int Index, [MarshalAs(UnmanagedType.I2)] ref short ColNum);
        
        /// <summary>
        /// CalcColumnFromPos (DispId 215) is the scale-unit twin of CalcColumnFromPosPix: float
        /// positions go in and a short column is written back.
        /// </summary>
        [DispId(215)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        bool CalcColumnFromPos([In()] [MarshalAs(UnmanagedType.R4)] float xPos, [In()] [MarshalAs(UnmanagedType.R4)] float yPos, [MarshalAs(UnmanagedType.I2)] ref short ColNum);
        
        /// <summary>
        /// CalcIndexFromPos (DispId 216) mirrors CalcIndexFromPosPix with float coordinates. Index
        /// and RowHeader are still an int and a bool, because only the position changes units.
        /// </summary>
        [DispId(216)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        bool CalcIndexFromPos([In()] [MarshalAs(UnmanagedType.R4)] float xPos, [In()] [MarshalAs(UnmanagedType.R4)] float yPos, ref int Index, ref bool RowHeader);
        
        /// <summary>
        /// GetCellPos (DispId 217) writes back the cell rectangle as four R4 values plus Span.
        /// Declare the outputs as float, not double, because a ref argument must match its
        /// parameter type exactly.
        /// </summary>
        [DispId(217)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        bool GetCellPos([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [MarshalAs(UnmanagedType.R4)] ref float Left, [MarshalAs(UnmanagedType.R4)] ref float Top, [MarshalAs(UnmanagedType.R4)] ref float Width, [MarshalAs(UnmanagedType.R4)] ref float Height, [MarshalAs(UnmanagedType.I2)] ref short Span);
        
        /// <summary>
        /// GetHeaderPos (DispId 218) is the scale-unit form of GetHeaderPosPix, with the same Span
        /// output.
        /// </summary>
        [DispId(218)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        bool GetHeaderPos([In()] short ColNum, [MarshalAs(UnmanagedType.R4)] ref float Left, [MarshalAs(UnmanagedType.R4)] ref float Top, [MarshalAs(UnmanagedType.R4)] ref float Width, [MarshalAs(UnmanagedType.R4)] ref float Height, [MarshalAs(UnmanagedType.I2)] ref short Span);
        
        /// <summary>
        /// GetItemPos (DispId 219) is the scale-unit form of GetItemPosPix. Like that method, it
        /// has no Span output.
        /// </summary>
        [DispId(219)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        bool GetItemPos([In()] [MarshalAs(UnmanagedType.I4)] int Index, [MarshalAs(UnmanagedType.R4)] ref float Left, [MarshalAs(UnmanagedType.R4)] ref float Top, [MarshalAs(UnmanagedType.R4)] ref float Width, [MarshalAs(UnmanagedType.R4)] ref float Height);
        
        /// <summary>
        /// GetCellPicturePosPix (DispId 232) writes back a rectangle for the cell's picture in
        /// pixels and, unlike GetCellPosPix, has no Span output.
        /// </summary>
        [DispId(232)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        bool GetCellPicturePosPix([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [ComAliasName("stdole.OLE_XPOS_PIXELS")] ref int LeftPix, [ComAliasName("stdole.OLE_YPOS_PIXELS")] ref int TopPix, [ComAliasName("stdole.OLE_XSIZE_PIXELS")] ref int WidthPix, [ComAliasName("stdole.OLE_YSIZE_PIXELS")] ref int HeightPix);
        
        /// <summary>
        /// GetCellPicturePos (DispId 233) is the scale-unit form of GetCellPicturePosPix, so its
        /// four ref outputs must be float variables.
        /// </summary>
        [DispId(233)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        bool GetCellPicturePos([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [MarshalAs(UnmanagedType.R4)] ref float Left, [MarshalAs(UnmanagedType.R4)] ref float Top, [MarshalAs(UnmanagedType.R4)] ref float Width, [MarshalAs(UnmanagedType.R4)] ref float Height);
        
        /// <summary>
        /// GetCellTextPosPix (DispId 234) writes back a rectangle for the cell's text in pixels,
        /// with the same four outputs as GetCellPicturePosPix.
        /// </summary>
        [DispId(234)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        bool GetCellTextPosPix([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [ComAliasName("stdole.OLE_XPOS_PIXELS")] ref int LeftPix, [ComAliasName("stdole.OLE_YPOS_PIXELS")] ref int TopPix, [ComAliasName("stdole.OLE_XSIZE_PIXELS")] ref int WidthPix, [ComAliasName("stdole.OLE_YSIZE_PIXELS")] ref int HeightPix);
        
        /// <summary>
        /// GetCellTextPos (DispId 235) is the scale-unit form. DispIds 232 to 235 alternate between
        /// pixel and scale-unit variants.
        /// </summary>
        [DispId(235)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        bool GetCellTextPos([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [MarshalAs(UnmanagedType.R4)] ref float Left, [MarshalAs(UnmanagedType.R4)] ref float Top, [MarshalAs(UnmanagedType.R4)] ref float Width, [MarshalAs(UnmanagedType.R4)] ref float Height);
        
        /// <summary>
        /// This returns void, so there is no success flag; the four ref values are simply
        /// overwritten.
        /// </summary>
        [DispId(259)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetSplitterPosPix([ComAliasName("stdole.OLE_XPOS_PIXELS")] ref int LeftPix, [ComAliasName("stdole.OLE_YPOS_PIXELS")] ref int TopPix, [ComAliasName("stdole.OLE_XSIZE_PIXELS")] ref int WidthPix, [ComAliasName("stdole.OLE_YSIZE_PIXELS")] ref int HeightPix);
        
        /// <summary>
        /// GetSplitterPos (DispId 260) returns nothing, as GetSplitterPosPix does, and writes four
        /// R4 values back into float variables.
        /// </summary>
        [DispId(260)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetSplitterPos([MarshalAs(UnmanagedType.R4)] ref float Left, [MarshalAs(UnmanagedType.R4)] ref float Top, [MarshalAs(UnmanagedType.R4)] ref float Width, [MarshalAs(UnmanagedType.R4)] ref float Height);
        
        /// <summary>
        /// iStart and iEnd are written back and only make sense while an in-place edit is active.
        /// </summary>
        [DispId(265)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetCellEditSelection([MarshalAs(UnmanagedType.I4)] ref int iStart, [MarshalAs(UnmanagedType.I4)] ref int iEnd);
        
        /// <summary>
        /// SetCellEditSelection (DispId 266) takes iStart and iEnd by value as I4. It is the
        /// counterpart of GetCellEditSelection, which takes the same two values by ref.
        /// </summary>
        [DispId(266)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetCellEditSelection([In()] [MarshalAs(UnmanagedType.I4)] int iStart, [In()] [MarshalAs(UnmanagedType.I4)] int iEnd);
        
        /// <summary>
        /// MakeCellVisible (DispId 222) takes both Index and ColNum, the two arguments that
        /// MakeRowVisible and MakeColumnVisible take separately.
        /// </summary>
        [DispId(222)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MakeCellVisible([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum);
        
        /// <summary>
        /// Num is an optional VARIANT. See get_ItemHeight for what happens when it is omitted.
        /// </summary>
        [SpecialName()]
        [DispId(223)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int get_ListSelection([In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object Num);
        
        /// <summary>
        /// OLEDrag (DispId 226) takes no arguments and returns nothing, so no drag data or effect
        /// passes through this signature.
        /// </summary>
        [DispId(226)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OLEDrag();
        
        /// <summary>
        /// get_ItemID and get_ItemIndex convert in opposite directions between a row index and an
        /// ID. Keep an ID when a row has to be found again after other rows are inserted, removed
        /// or moved, and convert it back right before use.
        /// </summary>
        [SpecialName()]
        [DispId(239)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int get_ItemID([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// get_ItemIndex (DispId 240) takes an ID, not an Index, even though both are ints. Passing
        /// an index here, or an ID where an Index is expected, compiles and goes wrong only at run
        /// time.
        /// </summary>
        [SpecialName()]
        [DispId(240)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int get_ItemIndex([In()] [MarshalAs(UnmanagedType.I4)] int ID);
        
        /// <summary>
        /// GetNextShown and GetPrevShown step to the neighbouring row in display order starting
        /// from Index, moving forward or backward respectively.
        /// </summary>
        [DispId(241)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int GetNextShown([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// GetPrevShown (DispId 242) has the same I4-in, I4-out shape as GetNextShown.
        /// </summary>
        [DispId(242)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int GetPrevShown([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Getter for DispId 248. It returns the column's minimum width as an R4, the same type
        /// that get_ColumnWidth returns.
        /// </summary>
        [SpecialName()]
        [DispId(248)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.R4)]
        float get_ColumnMinWidth([In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 248. The value goes as R4, so, as with set_ColumnWidth, a double must
        /// be cast and loses precision beyond about seven significant digits.
        /// </summary>
        [SpecialName()]
        [DispId(248)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ColumnMinWidth([In()] short ColNum, [In()] [MarshalAs(UnmanagedType.R4)] float p1);
        
        /// <summary>
        /// These accessors are the only property getters without FBindable. GroupIndex selects one
        /// selection group, and Start and End give that group's boundaries.
        /// </summary>
        [SpecialName()]
        [DispId(251)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int get_SelectionGroupStart([In()] [MarshalAs(UnmanagedType.I4)] int GroupIndex);
        
        /// <summary>
        /// get_SelectionGroupEnd (DispId 252) pairs with get_SelectionGroupStart. Both take the
        /// same GroupIndex and neither has a setter, so selection groups can only be read through
        /// this interface.
        /// </summary>
        [SpecialName()]
        [DispId(252)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.I4)]
        int get_SelectionGroupEnd([In()] [MarshalAs(UnmanagedType.I4)] int GroupIndex);
        
        /// <summary>
        /// SplitterResizeMode (DispId 254) is a method that takes no arguments and returns nothing,
        /// so it has no get or put form.
        /// </summary>
        [DispId(254)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SplitterResizeMode();
        
        /// <summary>
        /// MakeSplitterOptimal (DispId 262) takes no arguments. GetSplitterPosPix and
        /// GetSplitterPos read the splitter rectangle.
        /// </summary>
        [DispId(262)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MakeSplitterOptimal();
        
        /// <summary>
        /// The stored value is marshalled as IDispatch, so only COM-visible objects can be stored
        /// in it. A plain managed object that does not expose IDispatch will fail to marshal.
        /// </summary>
        [SpecialName()]
        [DispId(263)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object get_ItemDataObject([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Put half of DispId 263. Passing a managed object hands the control a COM callable
        /// wrapper, which keeps the object alive for as long as a reference to the wrapper is held.
        /// </summary>
        [SpecialName()]
        [DispId(263)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ItemDataObject([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] [MarshalAs(UnmanagedType.IDispatch)] object p1);
        
        /// <summary>
        /// ItemDataTag is a VARIANT rather than IDispatch, so numbers, strings and other
        /// variant-compatible values can be stored in it.
        /// </summary>
        [SpecialName()]
        [DispId(267)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object get_ItemDataTag([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Put half of DispId 267. The value is packed into a VARIANT by its runtime type: an int
        /// goes as VT_I4, a long as VT_I8, a string as VT_BSTR and a DateTime as VT_DATE. The same
        /// number stored as an int or as a long is therefore sent differently.
        /// </summary>
        [SpecialName()]
        [DispId(267)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ItemDataTag([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] [MarshalAs(UnmanagedType.Struct)] object p1);
        
        /// <summary>
        /// VirtualCount, VirtualItemChanged and VirtualPictures form a separate family of entry
        /// points. Items is a count of rows, not a row index.
        /// </summary>
        [DispId(276)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void VirtualCount([In()] [MarshalAs(UnmanagedType.I4)] int Items);
        
        /// <summary>
        /// VirtualItemChanged (DispId 277) takes a row Index, unlike VirtualCount, whose argument
        /// is a count.
        /// </summary>
        [DispId(277)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void VirtualItemChanged([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// All four pictures are passed in a single call, one per picture kind.
        /// </summary>
        [DispId(278)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void VirtualPictures([In()] [MarshalAs(UnmanagedType.Interface)] stdole.StdPicture ItemPic, [In()] [MarshalAs(UnmanagedType.Interface)] stdole.StdPicture CellPic, [In()] [MarshalAs(UnmanagedType.Interface)] stdole.StdPicture LabelPic, [In()] [MarshalAs(UnmanagedType.Interface)] stdole.StdPicture RowPic);
        
        /// <summary>
        /// Getter for DispId 285, the cell text alignment, keyed by Index and ColNum.
        /// </summary>
        [SpecialName()]
        [DispId(285)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        SftTreeAlignConstants get_CellTextAlign([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum);
        
        /// <summary>
        /// Put half of DispId 285. Like the other enum setters, p2 lacks [In] and uses the same
        /// default marshalling.
        /// </summary>
        [SpecialName()]
        [DispId(285)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_CellTextAlign([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, SftTreeAlignConstants p2);
        
        /// <summary>
        /// Getter for DispId 286, the row-level text alignment, keyed by Index alone and returned
        /// as SftTreeAlignConstants.
        /// </summary>
        [SpecialName()]
        [DispId(286)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        SftTreeAlignConstants get_RowTextAlign([In()] [MarshalAs(UnmanagedType.I4)] int Index);
        
        /// <summary>
        /// Put half of DispId 286, the row counterpart of set_CellTextAlign, with no ColNum.
        /// </summary>
        [SpecialName()]
        [DispId(286)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_RowTextAlign([In()] [MarshalAs(UnmanagedType.I4)] int Index, SftTreeAlignConstants p1);
        
        /// <summary>
        /// These ref parameters are in/out as elsewhere. Width and height are 16-bit pixel values.
        /// </summary>
        [DispId(288)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetCellColorSample([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [ComAliasName("stdole.OLE_COLOR")] ref uint Clr, [ComAliasName("stdole.OLE_COLOR")] ref uint FrameClr, [MarshalAs(UnmanagedType.I2)] ref short WidthPix, [MarshalAs(UnmanagedType.I2)] ref short HeightPix);
        
        /// <summary>
        /// SetCellColorSample (DispId 289) sends by value the same six values that
        /// GetCellColorSample writes back. WidthPix and HeightPix are shorts, so an int size must
        /// be cast; unchecked, (short)40000 becomes -25536.
        /// </summary>
        [DispId(289)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetCellColorSample([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [In()] [ComAliasName("stdole.OLE_COLOR")] uint Clr, [In()] [ComAliasName("stdole.OLE_COLOR")] uint FrameClr, [In()] [MarshalAs(UnmanagedType.I2)] short WidthPix, [In()] [MarshalAs(UnmanagedType.I2)] short HeightPix);
        
        /// <summary>
        /// ImgListObj comes back as an IDispatch object, and ImgIndex is a 16-bit position within
        /// it.
        /// </summary>
        [DispId(291)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetCellPictureImage([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [MarshalAs(UnmanagedType.IDispatch)] ref object ImgListObj, [MarshalAs(UnmanagedType.I2)] ref short ImgIndex);
        
        /// <summary>
        /// GetItemPictureImage (DispId 292) is the row form of GetCellPictureImage, with no ColNum
        /// and the same image-list object and short ImgIndex written back. ImgListObj must be a
        /// variable of type object, because ref arguments must match exactly.
        /// </summary>
        [DispId(292)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetItemPictureImage([In()] [MarshalAs(UnmanagedType.I4)] int Index, [MarshalAs(UnmanagedType.IDispatch)] ref object ImgListObj, [MarshalAs(UnmanagedType.I2)] ref short ImgIndex);
        
        /// <summary>
        /// SetCellPictureImage (DispId 293) passes the image-list object as IDispatch, so it must
        /// be a COM-visible object that exposes IDispatch, together with a 16-bit ImgIndex.
        /// </summary>
        [DispId(293)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetCellPictureImage([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] short ColNum, [In()] [MarshalAs(UnmanagedType.IDispatch)] object ImgListObj, [In()] [MarshalAs(UnmanagedType.I2)] short ImgIndex);
        
        /// <summary>
        /// SetItemPictureImage (DispId 294) is the per-row form of SetCellPictureImage, with no
        /// ColNum and the same IDispatch and short arguments.
        /// </summary>
        [DispId(294)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetItemPictureImage([In()] [MarshalAs(UnmanagedType.I4)] int Index, [In()] [MarshalAs(UnmanagedType.IDispatch)] object ImgListObj, [In()] [MarshalAs(UnmanagedType.I2)] short ImgIndex);
        
        /// <summary>
        /// Marked FHidden, so type browsers do not list it; it can still be called through its
        /// DispId.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(297)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetRuntimeLicense([In()] [MarshalAs(UnmanagedType.BStr)] string License, [In()] [MarshalAs(UnmanagedType.I4)] int Value);
        
        /// <summary>
        /// SetCustomCode (DispId 299) is marked FHidden like SetRuntimeLicense. It takes a single
        /// int and returns nothing.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(299)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetCustomCode([In()] [MarshalAs(UnmanagedType.I4)] int Code);
        
        /// <summary>
        /// DispId -552 is the standard OLE DISPID_ABOUTBOX.
        /// </summary>
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AboutBox();
    }
}
#pragma warning restore CS1591
