/*
 * Exposes the ActiveX tree control's per-item, per-cell, per-column and row-header members as
 * ordinary .NET methods by forwarding each call to the object held in ocx. Every method is public
 * virtual and first checks that ocx is set. When ocx is null it throws
 * InvalidActiveXStateException, carrying the method's own name and MethodInvoke, so none of these
 * may be called while the underlying control is absent. Indexed COM properties appear as get_/set_
 * method pairs because C# cannot declare named indexed properties. Color and picture getters
 * convert the native result into Color or Image, while the matching setters still take raw uint
 * and StdPicture values.
 */
namespace AxSftTree
{
    using System.Security.Permissions;
    using System.Drawing;
    using System.Windows.Forms;

    public partial class AxSftTree : AxSftTreeIndexed
    {
        /// <summary>
        /// Reads the integer held for one cell, addressed by row index and column colNum. colNum is
        /// a short, so callers holding an int column number must cast it, and values outside
        /// -32768..32767 cannot be passed at all.
        /// </summary>
        public virtual int get_CellItemData(int index, short colNum)
        {
            // This null test is the only check these wrappers make. index and colNum are not
            // range-checked here, so bad values reach the control as given, and anything the
            // control throws propagates unchanged because no call in this file catches exceptions.
            if ((this.ocx == null))
            {
                // The string argument is the method's own name and must be kept in step if the
                // method is renamed. The invoke kind is MethodInvoke for every wrapper in this
                // file, including the get_/set_ accessors.
                throw new InvalidActiveXStateException("get_CellItemData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_CellItemData(index, colNum);
        }

        /// <summary>
        /// Integer-coordinate counterpart of HitTest further down, which takes float positions.
        /// Both return the control's int result untouched, so pick the one whose argument type
        /// matches the coordinates the caller already holds.
        /// </summary>
        public virtual int get_HitTestPix(int xPosPix, int yPosPix)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_HitTestPix", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_HitTestPix(xPosPix, yPosPix);
        }

        /// <summary>
        /// Stores a string against the item at index. The wrapper keeps no copy, so reading it back
        /// through get_ItemDataString asks the control again.
        /// </summary>
        public virtual void set_ItemDataString(int index, string param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_ItemDataString", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ItemDataString(index, param0);
        }

        public virtual string get_ItemDataString(int index)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_ItemDataString", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ItemDataString(index);
        }

        /// <summary>
        /// Plain int pass-through for row index. Each *PictureH member in this file (row, label,
        /// item, cell, column) follows the same shape: a setter that forwards the int and a getter
        /// that reads it back from the control rather than from any wrapper field.
        /// </summary>
        public virtual void set_RowPictureH(int index, int param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_RowPictureH", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_RowPictureH(index, param0);
        }

        public virtual int get_RowPictureH(int index)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_RowPictureH", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_RowPictureH(index);
        }

        /// <summary>
        /// Same int pass-through shape as set_RowPictureH, addressed by item index only.
        /// </summary>
        public virtual void set_LabelPictureH(int index, int param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_LabelPictureH", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_LabelPictureH(index, param0);
        }

        public virtual int get_LabelPictureH(int index)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_LabelPictureH", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_LabelPictureH(index);
        }

        /// <summary>
        /// Same int pass-through shape as the row and label variants, again keyed by index alone.
        /// </summary>
        public virtual void set_ItemPictureH(int index, int param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_ItemPictureH", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ItemPictureH(index, param0);
        }

        public virtual int get_ItemPictureH(int index)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_ItemPictureH", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ItemPictureH(index);
        }

        /// <summary>
        /// Cell-level members address one cell by row index plus short colNum and keep the argument
        /// order index, colNum, value. Column-level members drop the index, and row-level members
        /// drop colNum.
        /// </summary>
        public virtual void set_CellPictureH(int index, short colNum, int param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_CellPictureH", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_CellPictureH(index, colNum, param0);
        }

        public virtual int get_CellPictureH(int index, short colNum)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_CellPictureH", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_CellPictureH(index, colNum);
        }

        /// <summary>
        /// Column-level variant: only colNum identifies the target, so every row in that column is
        /// addressed by the same call.
        /// </summary>
        public virtual void set_ColumnPictureH(short colNum, int param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_ColumnPictureH", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ColumnPictureH(colNum, param0);
        }

        public virtual int get_ColumnPictureH(short colNum)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_ColumnPictureH", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ColumnPictureH(colNum);
        }

        /// <summary>
        /// Takes no arguments and acts on the control as a whole. It is one of four Clear*Pictures
        /// calls in this file (item, row header, cell, label), each forwarded on its own with no
        /// wrapper-side state to reset.
        /// </summary>
        public virtual void ClearItemPictures()
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("ClearItemPictures", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ClearItemPictures();
        }

        /// <summary>
        /// Forwards num and returns the control's int result unchanged.
        /// </summary>
        public virtual int get_ListSelection1(int num)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_ListSelection1", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ListSelection1(num);
        }

        /// <summary>
        /// The validate flag is passed through untouched, and the bool result comes straight from
        /// the control. The wrapper records nothing about whether StartEdit, StartCombo or
        /// StartComboEdit opened an edit, so calling this with none open is left entirely to the
        /// control.
        /// </summary>
        public virtual bool EndEdit(bool validate)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("EndEdit", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.EndEdit(validate);
        }

        /// <summary>
        /// strings and delim are forwarded as two separate strings. The wrapper neither splits nor
        /// checks them, so the list format and which delimiter separates entries are entirely the
        /// control's rules.
        /// </summary>
        public virtual void StartComboEdit(int index, short colNum, string strings, string delim)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("StartComboEdit", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.StartComboEdit(index, colNum, strings, delim);
        }

        /// <summary>
        /// preserve and depth go through as given. Collapse below takes only index and preserve, so
        /// there is no depth choice when collapsing.
        /// </summary>
        public virtual void Expand(int index, bool preserve, bool depth)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("Expand", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Expand(index, preserve, depth);
        }

        public virtual void Collapse(int index, bool preserve)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("Collapse", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Collapse(index, preserve);
        }

        /// <summary>
        /// count is not validated here, so zero, negative or overlong counts reach the control as
        /// given. The int returned is the control's own result, passed back without interpretation.
        /// </summary>
        public virtual int MoveItems(int fromIndex, int count, int toIndex)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("MoveItems", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.MoveItems(fromIndex, count, toIndex);
        }

        /// <summary>
        /// Single-item form of MoveItems, with no count argument. It has the same signature and
        /// return type as CopyItem below; the two differ only in which control method they reach.
        /// </summary>
        public virtual int MoveItem(int fromIndex, int toIndex)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("MoveItem", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.MoveItem(fromIndex, toIndex);
        }

        /// <summary>
        /// Returns the control's int result unchanged, just as MoveItem does.
        /// </summary>
        public virtual int CopyItem(int fromIndex, int toIndex)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("CopyItem", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CopyItem(fromIndex, toIndex);
        }

        /// <summary>
        /// Returns nothing. Use CalcOptimalRowHeaderWidth below when the value itself is needed.
        /// </summary>
        public virtual void MakeRowHeaderOptimal()
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("MakeRowHeaderOptimal", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.MakeRowHeaderOptimal();
        }

        /// <summary>
        /// Unlike MakeRowHeaderOptimal, this yields the control's float result, letting a caller
        /// read the width value directly.
        /// </summary>
        public virtual float CalcOptimalRowHeaderWidth()
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("CalcOptimalRowHeaderWidth", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CalcOptimalRowHeaderWidth();
        }

        /// <summary>
        /// Writes text for one cell. Passing the same index with a different colNum reaches a
        /// different cell, so colNum must be correct even for single-column use.
        /// </summary>
        public virtual void set_CellText(int index, short colNum, string param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_CellText", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_CellText(index, colNum, param0);
        }

        public virtual string get_CellText(int index, short colNum)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_CellText", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_CellText(index, colNum);
        }

        /// <summary>
        /// Row-level text setter that takes only index. The get_RowText below reads the value back
        /// from the control.
        /// </summary>
        public virtual void set_RowText(int index, string param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_RowText", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_RowText(index, param0);
        }

        public virtual string get_RowText(int index)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_RowText", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_RowText(index);
        }

        /// <summary>
        /// Alignment is exchanged as the interop enum SftTree.SftTreeAlignConstants in both
        /// directions. Unlike the picture and color members, no conversion happens, so a value read
        /// by the getter can be passed straight back to this setter.
        /// </summary>
        public virtual void set_RowPictureAlign(int index, SftTree.SftTreeAlignConstants param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_RowPictureAlign", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_RowPictureAlign(index, param0);
        }

        public virtual SftTree.SftTreeAlignConstants get_RowPictureAlign(int index)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_RowPictureAlign", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_RowPictureAlign(index);
        }

        /// <summary>
        /// Takes a stdole.StdPicture, but get_RowPicture returns System.Drawing.Image. A value read
        /// there therefore cannot be handed straight back here; the caller must turn an Image into
        /// a StdPicture first.
        /// </summary>
        public virtual void set_RowPicture(int index, stdole.StdPicture param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_RowPicture", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_RowPicture(index, param0);
        }

        public virtual System.Drawing.Image get_RowPicture(int index)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_RowPicture", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // GetPictureFromIPicture converts the control's COM picture into a
            // System.Drawing.Image before it is returned.
            return GetPictureFromIPicture(this.ocx.get_RowPicture(index));
        }

        /// <summary>
        /// The color arrives as a raw uint in OLE form, laid out as 0x00BBGGRR, so 255 is pure red.
        /// A System.Drawing.Color must be converted first, for example with ColorTranslator.ToOle
        /// and a cast to uint.
        /// </summary>
        public virtual void set_RowSelectForeColor(int index, uint param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_RowSelectForeColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_RowSelectForeColor(index, param0);
        }

        public virtual System.Drawing.Color get_RowSelectForeColor(int index)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_RowSelectForeColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // GetColorFromOleColor turns the uint from the control into a Color, so each color
            // pair uses different types in and out. For example, storing 255 through the setter
            // and reading it back here yields red.
            return GetColorFromOleColor(this.ocx.get_RowSelectForeColor(index));
        }

        /// <summary>
        /// Same uint-in, Color-out pattern as set_RowSelectForeColor, for the row's select
        /// background.
        /// </summary>
        public virtual void set_RowSelectBackColor(int index, uint param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_RowSelectBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_RowSelectBackColor(index, param0);
        }

        public virtual System.Drawing.Color get_RowSelectBackColor(int index)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_RowSelectBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return GetColorFromOleColor(this.ocx.get_RowSelectBackColor(index));
        }

        /// <summary>
        /// Row background color, again taken as an OLE uint and returned as a Color by
        /// get_RowBackColor.
        /// </summary>
        public virtual void set_RowBackColor(int index, uint param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_RowBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_RowBackColor(index, param0);
        }

        public virtual System.Drawing.Color get_RowBackColor(int index)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_RowBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return GetColorFromOleColor(this.ocx.get_RowBackColor(index));
        }

        /// <summary>
        /// Row foreground color, following the same uint and Color asymmetry as the other row color
        /// pairs.
        /// </summary>
        public virtual void set_RowForeColor(int index, uint param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_RowForeColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_RowForeColor(index, param0);
        }

        public virtual System.Drawing.Color get_RowForeColor(int index)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_RowForeColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return GetColorFromOleColor(this.ocx.get_RowForeColor(index));
        }

        /// <summary>
        /// Clears row-header pictures for the whole control with no arguments, separately from the
        /// item, cell and label clears.
        /// </summary>
        public virtual void ClearRowHeaderPictures()
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("ClearRowHeaderPictures", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ClearRowHeaderPictures();
        }

        /// <summary>
        /// Control-wide clear for cell pictures; no index or colNum narrows it.
        /// </summary>
        public virtual void ClearCellPictures()
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("ClearCellPictures", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ClearCellPictures();
        }

        /// <summary>
        /// Takes only colNum. Compare MakeRowVisible below, which takes only a row index.
        /// </summary>
        public virtual void MakeColumnVisible(short colNum)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("MakeColumnVisible", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.MakeColumnVisible(colNum);
        }

        /// <summary>
        /// Row counterpart of MakeColumnVisible; index is forwarded unchecked.
        /// </summary>
        public virtual void MakeRowVisible(int index)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("MakeRowVisible", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.MakeRowVisible(index);
        }

        /// <summary>
        /// Same parameters as StartComboEdit, with strings and delim again forwarded unparsed. The
        /// two differ only in which control method they call.
        /// </summary>
        public virtual void StartCombo(int index, short colNum, string strings, string delim)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("StartCombo", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.StartCombo(index, colNum, strings, delim);
        }

        /// <summary>
        /// Opens an edit on one cell with no list arguments. EndEdit is the only call in this file
        /// that closes one.
        /// </summary>
        public virtual void StartEdit(int index, short colNum)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("StartEdit", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.StartEdit(index, colNum);
        }

        /// <summary>
        /// Float coordinates, unlike get_HitTestPix, which takes ints. The int result is the
        /// control's own answer, returned without interpretation.
        /// </summary>
        public virtual int HitTest(float xPos, float yPos)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("HitTest", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.HitTest(xPos, yPos);
        }

        /// <summary>
        /// Column-level alignment, exchanged as the interop enum with no conversion, like the row
        /// and cell alignment members.
        /// </summary>
        public virtual void set_ColumnPictureAlign(short colNum, SftTree.SftTreeAlignConstants param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_ColumnPictureAlign", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ColumnPictureAlign(colNum, param0);
        }

        public virtual SftTree.SftTreeAlignConstants get_ColumnPictureAlign(short colNum)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_ColumnPictureAlign", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ColumnPictureAlign(colNum);
        }

        /// <summary>
        /// Takes a StdPicture, while get_ColumnPicture returns an Image, so read values cannot be
        /// written back as they are.
        /// </summary>
        public virtual void set_ColumnPicture(short colNum, stdole.StdPicture param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_ColumnPicture", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ColumnPicture(colNum, param0);
        }

        public virtual System.Drawing.Image get_ColumnPicture(short colNum)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_ColumnPicture", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return GetPictureFromIPicture(this.ocx.get_ColumnPicture(colNum));
        }

        /// <summary>
        /// bool flag per column, forwarded as given. get_ColumnButtonRemainUp reads it back from
        /// the control.
        /// </summary>
        public virtual void set_ColumnButtonRemainUp(short colNum, bool param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_ColumnButtonRemainUp", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ColumnButtonRemainUp(colNum, param0);
        }

        public virtual bool get_ColumnButtonRemainUp(short colNum)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_ColumnButtonRemainUp", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ColumnButtonRemainUp(colNum);
        }

        /// <summary>
        /// Per-column bool with a getter below. The wrapper does not cache it, so each read is a
        /// call into the control.
        /// </summary>
        public virtual void set_ColHeaderEnabled(short colNum, bool param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_ColHeaderEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ColHeaderEnabled(colNum, param0);
        }

        public virtual bool get_ColHeaderEnabled(short colNum)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_ColHeaderEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ColHeaderEnabled(colNum);
        }

        /// <summary>
        /// Cell-level alignment uses index and colNum plus the enum value, in the same argument
        /// order as the other cell setters.
        /// </summary>
        public virtual void set_CellPictureAlign(int index, short colNum, SftTree.SftTreeAlignConstants param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_CellPictureAlign", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_CellPictureAlign(index, colNum, param0);
        }

        public virtual SftTree.SftTreeAlignConstants get_CellPictureAlign(int index, short colNum)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_CellPictureAlign", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_CellPictureAlign(index, colNum);
        }

        /// <summary>
        /// Cell picture setter, with the same StdPicture-in and Image-out asymmetry as the row and
        /// column pictures.
        /// </summary>
        public virtual void set_CellPicture(int index, short colNum, stdole.StdPicture param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_CellPicture", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_CellPicture(index, colNum, param0);
        }

        public virtual System.Drawing.Image get_CellPicture(int index, short colNum)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_CellPicture", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Converted through GetPictureFromIPicture, like every picture getter in this file.
            return GetPictureFromIPicture(this.ocx.get_CellPicture(index, colNum));
        }

        /// <summary>
        /// Returns nothing. CalcOptimalColumnWidth below returns the float value for the same
        /// colNum.
        /// </summary>
        public virtual void MakeColumnOptimal(short colNum)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("MakeColumnOptimal", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.MakeColumnOptimal(colNum);
        }

        /// <summary>
        /// Column counterpart of CalcOptimalRowHeaderWidth; the float comes straight from the
        /// control.
        /// </summary>
        public virtual float CalcOptimalColumnWidth(short colNum)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("CalcOptimalColumnWidth", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CalcOptimalColumnWidth(colNum);
        }

        /// <summary>
        /// Only index is passed. Which items count as its dependents is decided by the control, not
        /// here.
        /// </summary>
        public virtual void DeleteDependents(int index)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("DeleteDependents", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.DeleteDependents(index);
        }

        /// <summary>
        /// Same signature as FindString below; they differ only in which control search they reach.
        /// index, colNum and searchString all pass through unchecked.
        /// </summary>
        public virtual int FindStringExact(int index, short colNum, string searchString)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("FindStringExact", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.FindStringExact(index, colNum, searchString);
        }

        /// <summary>
        /// Returns the control's int result as is. The wrapper gives no special meaning to any
        /// returned value.
        /// </summary>
        public virtual int FindString(int index, short colNum, string searchString)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("FindString", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.FindString(index, colNum, searchString);
        }

        /// <summary>
        /// Searches by the integer stored with set_ItemData, starting from the given index. The int
        /// result is passed back unchanged.
        /// </summary>
        public virtual int FindItemData(int index, int itemData)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("FindItemData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.FindItemData(index, itemData);
        }

        /// <summary>
        /// indexStart and indexEnd are forwarded without reordering or range checks, and status is
        /// the bool passed as given.
        /// </summary>
        public virtual void SelectRange(int indexStart, int indexEnd, bool status)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("SelectRange", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SelectRange(indexStart, indexEnd, status);
        }

        /// <summary>
        /// Control-wide clear of label pictures; like the other Clear*Pictures calls, it takes no
        /// arguments.
        /// </summary>
        public virtual void ClearLabelPictures()
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("ClearLabelPictures", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ClearLabelPictures();
        }

        /// <summary>
        /// Label picture setter, with the StdPicture-in and Image-out asymmetry of the other
        /// picture members.
        /// </summary>
        public virtual void set_LabelPicture(int index, stdole.StdPicture param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_LabelPicture", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_LabelPicture(index, param0);
        }

        public virtual System.Drawing.Image get_LabelPicture(int index)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_LabelPicture", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return GetPictureFromIPicture(this.ocx.get_LabelPicture(index));
        }

        /// <summary>
        /// Per-item bool, forwarded as given. get_ItemShown below reads it back from the control.
        /// </summary>
        public virtual void set_ItemShown(int index, bool param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_ItemShown", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ItemShown(index, param0);
        }

        public virtual bool get_ItemShown(int index)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_ItemShown", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ItemShown(index);
        }

        /// <summary>
        /// No arguments and no result; the recalculation happens entirely inside the control.
        /// </summary>
        public virtual void RecalcHorizontalExtent()
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("RecalcHorizontalExtent", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.RecalcHorizontalExtent();
        }

        /// <summary>
        /// Public name is CtlRefresh, and its exception reports CtlRefresh too, but the call goes
        /// to ocx.Refresh. Reach the ActiveX object's Refresh through this name.
        /// </summary>
        public virtual void CtlRefresh()
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("CtlRefresh", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Refresh();
        }

        /// <summary>
        /// A void method taking a float height that it forwards untouched. Nothing is returned to
        /// the caller.
        /// </summary>
        public virtual void IntegralHeight(float height)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("IntegralHeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.IntegralHeight(height);
        }

        /// <summary>
        /// Float-typed per-item value, forwarded as given. get_ItemDataFloat reads it back from the
        /// control.
        /// </summary>
        public virtual void set_ItemDataFloat(int index, float param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_ItemDataFloat", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ItemDataFloat(index, param0);
        }

        public virtual float get_ItemDataFloat(int index)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_ItemDataFloat", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ItemDataFloat(index);
        }

        /// <summary>
        /// Integer per-item value; FindItemData searches by this value.
        /// </summary>
        public virtual void set_ItemData(int index, int param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_ItemData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ItemData(index, param0);
        }

        public virtual int get_ItemData(int index)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_ItemData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ItemData(index);
        }

        /// <summary>
        /// Per-item selection flag. SelectRange above sets the flag over a span of indexes in one
        /// call.
        /// </summary>
        public virtual void set_Selected(int index, bool param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_Selected", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_Selected(index, param0);
        }

        public virtual bool get_Selected(int index)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_Selected", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_Selected(index);
        }

        /// <summary>
        /// Forwards the bool for index to the control as given.
        /// </summary>
        public virtual void set_ItemExpandAll(int index, bool param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_ItemExpandAll", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ItemExpandAll(index, param0);
        }

        /// <summary>
        /// Width is a float here, matching the float returned by CalcOptimalColumnWidth, and is
        /// forwarded for colNum unchanged.
        /// </summary>
        public virtual void set_ColumnWidth(short colNum, float param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_ColumnWidth", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ColumnWidth(colNum, param0);
        }

        public virtual float get_ColumnWidth(short colNum)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_ColumnWidth", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ColumnWidth(colNum);
        }

        /// <summary>
        /// Takes only a bool, whereas the Expand method above also takes preserve and depth flags.
        /// Both end in the control.
        /// </summary>
        public virtual void set_ItemExpand(int index, bool param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_ItemExpand", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ItemExpand(index, param0);
        }

        public virtual bool get_ItemExpand(int index)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_ItemExpand", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ItemExpand(index);
        }

        /// <summary>
        /// Cell select background is taken as an OLE uint, 0x00BBGGRR, and read back as a Color by
        /// the getter below.
        /// </summary>
        public virtual void set_CellSelectBackColor(int index, short colNum, uint param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_CellSelectBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_CellSelectBackColor(index, colNum, param0);
        }

        public virtual System.Drawing.Color get_CellSelectBackColor(int index, short colNum)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_CellSelectBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return GetColorFromOleColor(this.ocx.get_CellSelectBackColor(index, colNum));
        }

        /// <summary>
        /// Cell select foreground follows the same uint-in, Color-out pattern, keyed by index and
        /// colNum.
        /// </summary>
        public virtual void set_CellSelectForeColor(int index, short colNum, uint param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_CellSelectForeColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_CellSelectForeColor(index, colNum, param0);
        }

        public virtual System.Drawing.Color get_CellSelectForeColor(int index, short colNum)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_CellSelectForeColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return GetColorFromOleColor(this.ocx.get_CellSelectForeColor(index, colNum));
        }

        /// <summary>
        /// Cell background setter, with the raw uint passed through unconverted.
        /// </summary>
        public virtual void set_CellBackColor(int index, short colNum, uint param0)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("set_CellBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_CellBackColor(index, colNum, param0);
        }

        public virtual System.Drawing.Color get_CellBackColor(int index, short colNum)
        {
            if ((this.ocx == null))
            {
                throw new InvalidActiveXStateException("get_CellBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // As with every color getter here, the uint from the control is converted through
            // GetColorFromOleColor before the Color is returned.
            return GetColorFromOleColor(this.ocx.get_CellBackColor(index, colNum));
        }
    }
}
