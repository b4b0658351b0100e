/*
 * Exposes a group of the tree control's header, picture, drop-highlight and display settings as
 * .NET properties by forwarding each get and set to the ActiveX object held in ocx. Every accessor
 * first checks that ocx is non-null and, if it is null, throws InvalidActiveXStateException tagged
 * with the property name and whether a get or a set was attempted; otherwise it reads or writes
 * the matching ocx member. Pictures, fonts and colors are converted between .NET and OLE types
 * with AxHost helpers, while enums, numbers, strings, bools and object values pass through
 * unchanged. Nothing is stored here: ocx is the only state these members touch, so each read asks
 * the control again. Every property is hidden from designer code serialization, and the int
 * members whose names end in H are also hidden from the Properties browser.
 */
namespace AxSftTree
{
    public partial class AxSftTree : AxSftTreeIndexed
    {
        /// <summary>
        /// Hidden serialization keeps the designer from writing this picture into generated form
        /// code, so it has to be assigned at run time. The stdole.StdPicture alias records that the
        /// COM side holds an OLE picture, while .NET callers see a System.Drawing.Image; the
        /// conversion happens inside each accessor.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.StdPicture")]
        [System.Runtime.InteropServices.DispIdAttribute(61)]
        public virtual System.Drawing.Image RowColPicture
        {
            get
            {
                // The same null guard opens every accessor in this file. Without it, touching ocx
                // before the ActiveX object exists would surface as a bare NullReferenceException,
                // with no indication of which property or which direction of access failed.
                if (ocx == null)
                {
                    // PropertyGet tells the caller that a read failed, as distinct from the
                    // PropertySet used in the matching setter below.
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowColPicture", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // GetPictureFromIPicture turns the control's OLE picture into an Image. Nothing is
                // cached on the wrapper, so every read converts whatever the control currently
                // holds.
                return System.Windows.Forms.AxHost.GetPictureFromIPicture(ocx.RowColPicture);
            }
            set
            {
                // The setter repeats the null check rather than sharing a helper, so each throw
                // carries its own property name and access kind.
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowColPicture", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The helper returns a plain object, so the cast to stdole.StdPicture is needed to
                // match the type of the control's property before the assignment can compile.
                ocx.RowColPicture = (stdole.StdPicture)System.Windows.Forms.AxHost.GetIPictureFromPicture(value);
            }
        }
        /// <summary>
        /// The alignment value travels as the interop enum on both sides, so no conversion is made
        /// and no range check is applied here; any value the enum can hold reaches the control as
        /// given.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(62)]
        public virtual SftTree.SftTreeAlignConstants RowColPictureAlign
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowColPictureAlign", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The getter returns the control's current value directly, so a value set through
                // the control by other means shows up here too.
                return ocx.RowColPictureAlign;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowColPictureAlign", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowColPictureAlign = value;
            }
        }
        /// <summary>
        /// The text is a plain string on both sides of the interop boundary; no trimming,
        /// defaulting or length check happens in this wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(63)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string RowColText
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowColText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Each read goes back to the control, so two reads with a change in between can
                // return different strings.
                return ocx.RowColText;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowColText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowColText = value;
            }
        }
        /// <summary>
        /// Typed with the same SftTreeAlignConstants enum as RowColPictureAlign and
        /// RowHeaderTextStyle, so all three accept the same set of constants even though this one
        /// is named as a text style.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(64)]
        public virtual SftTree.SftTreeAlignConstants RowColTextStyle
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowColTextStyle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Passed back unchanged; the enum value is whatever the control reports.
                return ocx.RowColTextStyle;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowColTextStyle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowColTextStyle = value;
            }
        }
        /// <summary>
        /// The UInt32 alias records that the COM side stores this as a 32-bit OLE color. Reads go
        /// through GetColorFromOleColor and writes through GetOleColorFromColor, so callers only
        /// ever handle System.Drawing.Color values.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
        public virtual System.Drawing.Color DropHighlightColor
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DropHighlightColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // OLE colors pack the channels as 0x00BBGGRR, so a stored 0x000000FF comes back as
                // a Color with R=255, G=0, B=0.
                return System.Windows.Forms.AxHost.GetColorFromOleColor(ocx.DropHighlightColor);
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DropHighlightColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The write runs the same mapping in reverse: a Color with R=255, G=0, B=0 is sent
                // to the control as 0x000000FF.
                ocx.DropHighlightColor = System.Windows.Forms.AxHost.GetOleColorFromColor(value);
            }
        }
        /// <summary>
        /// A plain int forwarded unchanged in both directions; any validation of its range is left
        /// to the control, since this wrapper performs none.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(66)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int DropHighlight
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DropHighlight", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.DropHighlight;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DropHighlight", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.DropHighlight = value;
            }
        }
        /// <summary>
        /// Uses its own SftTreeDropHighlightStyleConstants enum, which is separate from the
        /// alignment and appearance enums in this file, so its values cannot be mixed with theirs
        /// without a cast.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(67)]
        public virtual SftTree.SftTreeDropHighlightStyleConstants DropHighlightStyle
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DropHighlightStyle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Read straight from the control with no mapping between enum types.
                return ocx.DropHighlightStyle;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DropHighlightStyle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.DropHighlightStyle = value;
            }
        }
        /// <summary>
        /// The flag is forwarded as is, and the wrapper keeps no copy, so every read asks the
        /// control for its current setting rather than echoing the last value written here.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(68)]
        public virtual bool BulkUpdate
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BulkUpdate", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.BulkUpdate;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BulkUpdate", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The assignment takes effect on the control immediately; nothing in this setter
                // delays or batches it.
                ocx.BulkUpdate = value;
            }
        }
        /// <summary>
        /// Shares SftTreeHeaderAppearanceConstants with ColHeaderAppearance, so the same constant
        /// can be assigned to both.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(69)]
        public virtual SftTree.SftTreeHeaderAppearanceConstants RowColHeaderAppearance
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowColHeaderAppearance", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned unchanged from the control.
                return ocx.RowColHeaderAppearance;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowColHeaderAppearance", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowColHeaderAppearance = value;
            }
        }
        /// <summary>
        /// Same enum and same pass-through pattern as RowColHeaderAppearance, but it reads and
        /// writes a separate member on the control, so changing one does not change the other in
        /// this wrapper.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(70)]
        public virtual SftTree.SftTreeHeaderAppearanceConstants ColHeaderAppearance
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ColHeaderAppearance", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ColHeaderAppearance;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ColHeaderAppearance", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ColHeaderAppearance = value;
            }
        }
        /// <summary>
        /// Unlike the two header appearance properties above, this one uses
        /// SftTreeRowHeaderAppearanceConstants, a different enum type, so values from
        /// SftTreeHeaderAppearanceConstants cannot be assigned here without an explicit cast.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(71)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual SftTree.SftTreeRowHeaderAppearanceConstants RowHeaderAppearance
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowHeaderAppearance", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned as the row-header enum without mapping.
                return ocx.RowHeaderAppearance;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowHeaderAppearance", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowHeaderAppearance = value;
            }
        }
        /// <summary>
        /// A bool forwarded unchanged; the interop layer handles the COM boolean representation, so
        /// callers only see true or false.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(72)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool LeftButtonOnly
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LeftButtonOnly", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Each read reflects the control's current setting, not a value cached by the
                // wrapper.
                return ocx.LeftButtonOnly;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LeftButtonOnly", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.LeftButtonOnly = value;
            }
        }
        /// <summary>
        /// Same bool pass-through as LeftButtonOnly; the wrapper adds no side effects when it is
        /// toggled.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(73)]
        public virtual bool RowHeaderEnabled
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowHeaderEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Read straight from the control on every call.
                return ocx.RowHeaderEnabled;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowHeaderEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowHeaderEnabled = value;
            }
        }
        /// <summary>
        /// Another bool forwarded as is; the wrapper does not link it to RowHeaderEnabled, so the
        /// two can be set independently from here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(74)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool RowHeaderButtonRemainUp
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowHeaderButtonRemainUp", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned unchanged from the control.
                return ocx.RowHeaderButtonRemainUp;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowHeaderButtonRemainUp", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowHeaderButtonRemainUp = value;
            }
        }
        /// <summary>
        /// The third member typed with SftTreeAlignConstants, so the same constants used for
        /// RowColPictureAlign and RowColTextStyle apply here.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(75)]
        public virtual SftTree.SftTreeAlignConstants RowHeaderTextStyle
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowHeaderTextStyle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Passed back without conversion.
                return ocx.RowHeaderTextStyle;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowHeaderTextStyle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowHeaderTextStyle = value;
            }
        }
        /// <summary>
        /// The stdole.StdFont alias records that the COM side holds an OLE font, while .NET callers
        /// see a System.Drawing.Font; the conversion is done in each accessor.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.StdFont")]
        [System.Runtime.InteropServices.DispIdAttribute(76)]
        public virtual System.Drawing.Font RowHeaderFont
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowHeaderFont", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // GetFontFromIFont builds a System.Drawing.Font from the control's OLE font. It is
                // not cached, so each read converts again.
                return System.Windows.Forms.AxHost.GetFontFromIFont(ocx.RowHeaderFont);
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowHeaderFont", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // As with the picture setter, the helper returns a plain object, so the cast to
                // stdole.StdFont is needed to match the control's property type.
                ocx.RowHeaderFont = (stdole.StdFont)System.Windows.Forms.AxHost.GetIFontFromFont(value);
            }
        }
        /// <summary>
        /// A float forwarded without any unit conversion, so the number is in whatever unit the
        /// control itself uses for widths.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(77)]
        public virtual float RowHeaderWidth
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowHeaderWidth", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned as the control reports it, with no rounding or scaling.
                return ocx.RowHeaderWidth;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowHeaderWidth", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowHeaderWidth = value;
            }
        }
        /// <summary>
        /// Same color handling as DropHighlightColor: the control stores an OLE color, and the
        /// accessors convert to and from System.Drawing.Color.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
        [System.Runtime.InteropServices.DispIdAttribute(78)]
        public virtual System.Drawing.Color RowHeaderSelectForeColor
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowHeaderSelectForeColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // A stored 0x0000FF00 comes back as R=0, G=255, B=0, following the 0x00BBGGRR
                // packing of OLE colors.
                return System.Windows.Forms.AxHost.GetColorFromOleColor(ocx.RowHeaderSelectForeColor);
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowHeaderSelectForeColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Converted back to the packed OLE form before it reaches the control.
                ocx.RowHeaderSelectForeColor = System.Windows.Forms.AxHost.GetOleColorFromColor(value);
            }
        }
        /// <summary>
        /// Paired with RowHeaderSelectForeColor and converted the same way; the two are independent
        /// members on the control.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(79)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Color RowHeaderSelectBackColor
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowHeaderSelectBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Read and converted on each call, so it always reflects the control's current
                // value.
                return System.Windows.Forms.AxHost.GetColorFromOleColor(ocx.RowHeaderSelectBackColor);
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowHeaderSelectBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // A Color with R=0, G=0, B=255 is sent as 0x00FF0000 under the same packing.
                ocx.RowHeaderSelectBackColor = System.Windows.Forms.AxHost.GetOleColorFromColor(value);
            }
        }
        /// <summary>
        /// A third OLE color member, converted exactly like the two selection colors above.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(80)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Color TreeLineGrayedColor
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TreeLineGrayedColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Conversion from the packed OLE color to System.Drawing.Color happens on every
                // read.
                return System.Windows.Forms.AxHost.GetColorFromOleColor(ocx.TreeLineGrayedColor);
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TreeLineGrayedColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Written back in packed OLE form; no validation of the color happens here.
                ocx.TreeLineGrayedColor = System.Windows.Forms.AxHost.GetOleColorFromColor(value);
            }
        }
        /// <summary>
        /// A float forwarded unchanged, like RowHeaderWidth, so its unit is whatever the control
        /// uses.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(81)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual float OverheadWidth
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OverheadWidth", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // No rounding or scaling is applied to the returned value.
                return ocx.OverheadWidth;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OverheadWidth", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.OverheadWidth = value;
            }
        }
        /// <summary>
        /// Exposed as a raw short rather than an enum, so callers pass the numeric code the control
        /// expects and nothing here restricts the range. Its dispatch ID is negative, unlike the
        /// positive run used by the other properties in this file.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-504)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual short BorderStyle
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BorderStyle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned as the control's numeric code.
                return ocx.BorderStyle;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BorderStyle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.BorderStyle = value;
            }
        }
        /// <summary>
        /// An object property, so on the COM side it travels as a VARIANT; any value the interop
        /// layer can marshal, such as a boxed number or a string, is forwarded without checks in
        /// this wrapper.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(82)]
        public virtual object NullValue
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("NullValue", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Whatever value the control holds comes back boxed as object; the caller has to
                // test its type before use.
                return ocx.NullValue;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("NullValue", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.NullValue = value;
            }
        }
        /// <summary>
        /// A raw int, aliased to System.Int32, hidden from both the Properties browser and designer
        /// serialization, so it is only reachable from code. It passes through unchanged with no
        /// conversion to a .NET type.
        /// </summary>
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.Int32")]
        [System.Runtime.InteropServices.DispIdAttribute(83)]
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int ItemPictureExpandableH
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ItemPictureExpandableH", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned exactly as the control reports it.
                return ocx.ItemPictureExpandableH;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ItemPictureExpandableH", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ItemPictureExpandableH = value;
            }
        }
        /// <summary>
        /// Same raw int pattern as ItemPictureExpandableH: browsable false, not serialized,
        /// forwarded unchanged.
        /// </summary>
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.Int32")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.Runtime.InteropServices.DispIdAttribute(84)]
        public virtual int ItemPictureExpandedH
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ItemPictureExpandedH", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // No conversion on read.
                return ocx.ItemPictureExpandedH;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ItemPictureExpandedH", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ItemPictureExpandedH = value;
            }
        }
        /// <summary>
        /// The third int in the ItemPicture group, handled exactly like the two before it.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(85)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.Int32")]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual int ItemPictureLeafH
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ItemPictureLeafH", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned unchanged from the control.
                return ocx.ItemPictureLeafH;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ItemPictureLeafH", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ItemPictureLeafH = value;
            }
        }
        /// <summary>
        /// Another int member hidden from the browser and forwarded unchanged; unlike
        /// RowColPicture, nothing here converts it to an Image.
        /// </summary>
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.Int32")]
        [System.Runtime.InteropServices.DispIdAttribute(86)]
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int ButtonPictureH
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ButtonPictureH", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Read straight from the control.
                return ocx.ButtonPictureH;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ButtonPictureH", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ButtonPictureH = value;
            }
        }
        /// <summary>
        /// A raw int with the same attributes as the other members ending in H, forwarded unchanged
        /// in both directions.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(87)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.Int32")]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual int MouseIconH
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MouseIconH", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned as the control reports it.
                return ocx.MouseIconH;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MouseIconH", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.MouseIconH = value;
            }
        }
        /// <summary>
        /// The first of three PlusMinusPicture int members, each hidden from the browser and passed
        /// through without conversion.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.Int32")]
        [System.Runtime.InteropServices.DispIdAttribute(88)]
        public virtual int PlusMinusPictureExpandableH
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlusMinusPictureExpandableH", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // No mapping is applied to the returned int.
                return ocx.PlusMinusPictureExpandableH;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlusMinusPictureExpandableH", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.PlusMinusPictureExpandableH = value;
            }
        }
        /// <summary>
        /// Same raw int pattern as PlusMinusPictureExpandableH, reading and writing its own member
        /// on the control.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(89)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.Int32")]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual int PlusMinusPictureExpandedH
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlusMinusPictureExpandedH", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned unchanged.
                return ocx.PlusMinusPictureExpandedH;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlusMinusPictureExpandedH", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.PlusMinusPictureExpandedH = value;
            }
        }
        /// <summary>
        /// The third PlusMinusPicture int, handled like the other two.
        /// </summary>
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.Int32")]
        [System.Runtime.InteropServices.DispIdAttribute(90)]
        public virtual int PlusMinusPictureLeafH
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlusMinusPictureLeafH", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Read directly from the control.
                return ocx.PlusMinusPictureLeafH;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlusMinusPictureLeafH", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.PlusMinusPictureLeafH = value;
            }
        }
        /// <summary>
        /// Exposed as a raw int, while RowColPicture above reads and writes through converted Image
        /// values; this accessor performs no conversion.
        /// </summary>
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.Int32")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.Runtime.InteropServices.DispIdAttribute(91)]
        public virtual int RowColPictureH
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowColPictureH", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned unchanged from the control.
                return ocx.RowColPictureH;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowColPictureH", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowColPictureH = value;
            }
        }
        /// <summary>
        /// Converted between System.Drawing.Font and the OLE font the control holds, like
        /// RowHeaderFont.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(92)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.StdFont")]
        public virtual System.Drawing.Font ItemEditFont
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ItemEditFont", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Unlike RowHeaderFont, the helper is called without the AxHost qualifier, so the
                // name resolves to a member visible from this class's own scope or its base
                // classes.
                return GetFontFromIFont(ocx.ItemEditFont);
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ItemEditFont", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The cast to stdole.StdFont matches the control's property type, as in the
                // RowHeaderFont setter.
                ocx.ItemEditFont = (stdole.StdFont)GetIFontFromFont(value);
            }
        }
        /// <summary>
        /// A bool forwarded unchanged; its dispatch ID sits well past the 61 to 92 run used by most
        /// members in this file.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(173)]
        public virtual bool DefaultItemBitmaps
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DefaultItemBitmaps", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Each read returns the control's current setting.
                return ocx.DefaultItemBitmaps;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DefaultItemBitmaps", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.DefaultItemBitmaps = value;
            }
        }
        /// <summary>
        /// An enum pass-through using SftTreeItemStyleConstants, with no conversion or range check
        /// in the wrapper.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(175)]
        public virtual SftTree.SftTreeItemStyleConstants ItemStyle
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ItemStyle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned as the control reports it.
                return ocx.ItemStyle;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ItemStyle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The value reaches the control unchanged; any rejection of it comes from the
                // control, not from this setter.
                ocx.ItemStyle = value;
            }
        }
    }
}
