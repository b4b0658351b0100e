/*
 * Exposes the colors and view settings of a hosted ActiveX tree control as .NET properties, each
 * one forwarding to the same `ocx` reference. Colors cross the boundary through
 * AxHost.GetColorFromOleColor on reads and AxHost.GetOleColorFromColor on writes, while enums,
 * ints, floats and bools pass through unchanged. Nearly every accessor needs a non-null `ocx` and
 * otherwise throws AxHost.InvalidActiveXStateException, naming the property and whether a get or a
 * set failed. BackColor and ForeColor are the exceptions: they keep a copy in the base control, so
 * they work before the ActiveX object exists, and they read from the control only once
 * PropsValid() returns true.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using System.Windows.Forms.Design;

namespace AxSftTree
{
    public partial class AxSftTree : AxSftTreeIndexed
    {
        /// <summary>
        /// These three attributes recur on every color property below. DispId ties the property to
        /// the control's dispatch member, and ComAliasName records that the COM side holds the
        /// color as a System.UInt32. Hidden keeps the Windows Forms designer from writing the value
        /// into generated code, so at run time the value lives only in the ActiveX control.
        /// </summary>
        [ComAliasName("System.UInt32")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(30)]
        public virtual System.Drawing.Color ColHeaderHilightColor
        {
            // Each read goes to the control. Nothing is cached in this wrapper, so every read
            // reflects the control's current value.
            get
            {
                // A null `ocx` means no ActiveX object is attached to this wrapper. The getter
                // fails here instead of returning a default color.
                if ((ocx == null)) {
                    // The exception carries the property name and PropertyGet, so a caller can
                    // tell which member was accessed and in which direction.
                    throw new AxHost.InvalidActiveXStateException("ColHeaderHilightColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The control reports an OLE color, laid out as 0x00BBGGRR for a plain RGB value.
                // GetColorFromOleColor turns it back into a Color, so 0x000000FF comes back with
                // red 255, green 0 and blue 0.
                return AxHost.GetColorFromOleColor(ocx.ColHeaderHilightColor);
            }
            // A write also fails fast, with PropertySet, when `ocx` is null. The value is not
            // stored anywhere for later use.
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ColHeaderHilightColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // For a plain RGB color the conversion packs the channels in reverse order and
                // drops alpha. For example, Color.FromArgb(128, 0x12, 0x34, 0x56) becomes
                // 0x00563412, and the alpha of 128 is lost.
                ocx.ColHeaderHilightColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Same get/set shape as ColHeaderHilightColor, with its own DispId. The attributes appear
        /// in a different order here, which has no effect because attribute order carries no
        /// meaning.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(31)]
        [ComAliasName("System.UInt32")]
        public virtual System.Drawing.Color ColHeaderShadowColor
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ColHeaderShadowColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The value is converted again on every read, so each call builds a new Color from
                // the control's current OLE value.
                return AxHost.GetColorFromOleColor(ocx.ColHeaderShadowColor);
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ColHeaderShadowColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ColHeaderShadowColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Forwards the vertical grid color. Any Color, Color.Empty included, is converted and sent
        /// without any check in this wrapper.
        /// </summary>
        [DispId(32)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasName("System.UInt32")]
        public virtual System.Drawing.Color GridVerticalColor
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("GridVerticalColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(ocx.GridVerticalColor);
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("GridVerticalColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.GridVerticalColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Independent of GridVerticalColor: setting one does not touch the other here, so both
        /// must be set to give every grid line the same color.
        /// </summary>
        [DispId(33)]
        [ComAliasName("System.UInt32")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Color GridHorizontalColor
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("GridHorizontalColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(ocx.GridHorizontalColor);
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("GridHorizontalColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.GridHorizontalColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Paired with SelectBackColor below. Each goes to its own control member, and unlike
        /// ForeColor and BackColor, neither falls back to a base-class value when `ocx` is missing.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasName("System.UInt32")]
        [DispId(34)]
        public virtual System.Drawing.Color SelectForeColor
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SelectForeColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(ocx.SelectForeColor);
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SelectForeColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SelectForeColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Background counterpart of SelectForeColor, with the same null check and OLE conversion
        /// in each direction.
        /// </summary>
        [DispId(35)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasName("System.UInt32")]
        public virtual System.Drawing.Color SelectBackColor
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SelectBackColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(ocx.SelectBackColor);
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SelectBackColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SelectBackColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Overrides the inherited BackColor and does not raise its own
        /// InvalidActiveXStateException when `ocx` is missing. Browsable(true) keeps it visible in
        /// the property grid, even though Hidden stops the designer from serializing it.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasName("System.UInt32")]
        [Browsable(true)]
        [DispId(-501)]
        public override System.Drawing.Color BackColor
        {
            get
            {
                // The control is consulted only when it exists and PropsValid() returns true. In
                // every other case the value last assigned to the base class is returned.
                if ((ocx != null && PropsValid())) {
                    return AxHost.GetColorFromOleColor(ocx.BackColor);
                }
                // Fallback path. It returns whatever base.BackColor holds, which the setter below
                // updates on every assignment.
                return base.BackColor;
            }
            set
            {
                // The base value is written first, whatever the state of `ocx`. An assignment made
                // before the ActiveX object exists is therefore kept, and the getter returns it
                // until PropsValid() holds.
                base.BackColor = value;
                // When `ocx` is null, forwarding is skipped instead of raising an error. If the
                // forward itself throws, base.BackColor has already taken the new value.
                if ((ocx != null)) {
                    ocx.BackColor = AxHost.GetOleColorFromColor(value);
                }
            }
        }

        /// <summary>
        /// Mirrors BackColor for the foreground color, with its own DispId. The same
        /// base-then-control order on writes and the same PropsValid() gate on reads apply.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-513)]
        [ComAliasName("System.UInt32")]
        [Browsable(true)]
        public override System.Drawing.Color ForeColor
        {
            get
            {
                // Both conditions must hold. A non-null `ocx` whose PropsValid() is false still
                // yields base.ForeColor, so the two values can differ until PropsValid() becomes
                // true.
                if ((ocx != null && PropsValid())) {
                    return AxHost.GetColorFromOleColor(ocx.ForeColor);
                }
                return base.ForeColor;
            }
            set
            {
                // Kept in the base class even while the control is absent. This is the value the
                // getter's fallback reads.
                base.ForeColor = value;
                if ((ocx != null)) {
                    ocx.ForeColor = AxHost.GetOleColorFromColor(value);
                }
            }
        }

        /// <summary>
        /// The unprefixed highlight color. The ColHeader, RowHeader and RowColHeader highlight
        /// colors are separate members that are set independently.
        /// </summary>
        [ComAliasName("System.UInt32")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(36)]
        public virtual System.Drawing.Color HilightColor
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("HilightColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(ocx.HilightColor);
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("HilightColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.HilightColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Counterpart of HilightColor, with the same null check and conversion. Changing it here
        /// leaves the header-specific shadow colors untouched.
        /// </summary>
        [ComAliasName("System.UInt32")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(37)]
        public virtual System.Drawing.Color ShadowColor
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ShadowColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(ocx.ShadowColor);
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ShadowColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ShadowColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Non-color properties like this one carry no ComAliasName and need no conversion. The
        /// enum value is handed over exactly as given.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(38)]
        public virtual SftTree.SftTreeDragTypeConstants DragType
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DragType", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returns the control's enum value directly. The wrapper does not map or check it.
                return ocx.DragType;
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DragType", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // No Enum.IsDefined check is made, so a value cast from an arbitrary integer
                // reaches the control unfiltered.
                ocx.DragType = value;
            }
        }

        /// <summary>
        /// Plain int pass-through. This wrapper applies no range check, so zero or negative values
        /// go to the control unchanged and any rejection comes from the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(39)]
        public virtual int ItemsShown
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ItemsShown", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ItemsShown;
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ItemsShown", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The int is sent as is; the getter then returns whatever the control reports,
                // which need not match what was written.
                ocx.ItemsShown = value;
            }
        }

        /// <summary>
        /// A separate member from ItemsShown, with its own DispId. Reading or writing one does not
        /// read or write the other in this wrapper.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(40)]
        public virtual int ItemsShownComplete
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ItemsShownComplete", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ItemsShownComplete;
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ItemsShownComplete", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ItemsShownComplete = value;
            }
        }

        /// <summary>
        /// Enum pass-through for the scrollbar setting, with the same null check as the color
        /// members and no conversion.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(41)]
        public virtual SftTree.SftTreeScrollbarsConstants Scrollbars
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Scrollbars", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Scrollbars;
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Scrollbars", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Scrollbars = value;
            }
        }

        /// <summary>
        /// Float pass-through with no unit conversion in this wrapper. The number read is exactly
        /// what the control returns, and NaN or infinity would be sent unchanged.
        /// </summary>
        [DispId(42)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual float HorizontalExtent
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("HorizontalExtent", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.HorizontalExtent;
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("HorizontalExtent", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Forwarded immediately. Nothing here recalculates HorizontalOffset when the
                // extent changes.
                ocx.HorizontalExtent = value;
            }
        }

        /// <summary>
        /// Also a raw float. This wrapper does no clamping against HorizontalExtent, so keeping the
        /// offset within the extent is left to the control.
        /// </summary>
        [DispId(43)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual float HorizontalOffset
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("HorizontalOffset", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.HorizontalOffset;
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("HorizontalOffset", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.HorizontalOffset = value;
            }
        }

        /// <summary>
        /// Enum pass-through for the selection style. Unlike the Select colors above, it needs no
        /// OLE color translation.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(44)]
        public virtual SftTree.SftTreeSelectStyleConstants SelectStyle
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SelectStyle", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SelectStyle;
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SelectStyle", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SelectStyle = value;
            }
        }

        /// <summary>
        /// Enum pass-through for the no-focus style, handled the same way as SelectStyle.
        /// </summary>
        [DispId(45)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual SftTree.SftTreeNoFocusStyleConstants NoFocusStyle
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("NoFocusStyle", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.NoFocusStyle;
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("NoFocusStyle", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.NoFocusStyle = value;
            }
        }

        /// <summary>
        /// Start of the RowHeader color group (back, fore, highlight and shadow here, grayed
        /// further down). Each member follows the null-check-then-convert pattern of
        /// ColHeaderHilightColor.
        /// </summary>
        [DispId(46)]
        [ComAliasName("System.UInt32")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Color RowHeaderBackColor
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowHeaderBackColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(ocx.RowHeaderBackColor);
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowHeaderBackColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowHeaderBackColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Foreground member of the RowHeader group. It does not fall back to ForeColor when `ocx`
        /// is null; it throws instead.
        /// </summary>
        [DispId(47)]
        [ComAliasName("System.UInt32")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Color RowHeaderForeColor
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowHeaderForeColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(ocx.RowHeaderForeColor);
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowHeaderForeColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowHeaderForeColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// RowHeader highlight color, separate from both HilightColor and ColHeaderHilightColor.
        /// </summary>
        [DispId(48)]
        [ComAliasName("System.UInt32")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Color RowHeaderHilightColor
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowHeaderHilightColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(ocx.RowHeaderHilightColor);
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowHeaderHilightColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowHeaderHilightColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// RowHeader shadow color, converted in the same way as the other shadow colors.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(49)]
        [ComAliasName("System.UInt32")]
        public virtual System.Drawing.Color RowHeaderShadowColor
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowHeaderShadowColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(ocx.RowHeaderShadowColor);
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowHeaderShadowColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowHeaderShadowColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// The RowColHeader colors form a third set, separate from the RowHeader and ColHeader
        /// sets. Setting a RowHeader color does not change any of these.
        /// </summary>
        [DispId(50)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasName("System.UInt32")]
        public virtual System.Drawing.Color RowColHeaderForeColor
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowColHeaderForeColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(ocx.RowColHeaderForeColor);
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowColHeaderForeColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowColHeaderForeColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Background member of the RowColHeader set, with DispId 51.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasName("System.UInt32")]
        [DispId(51)]
        public virtual System.Drawing.Color RowColHeaderBackColor
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowColHeaderBackColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(ocx.RowColHeaderBackColor);
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowColHeaderBackColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowColHeaderBackColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// RowColHeader highlight color, with the same conversion as the other highlight colors.
        /// </summary>
        [DispId(52)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasName("System.UInt32")]
        public virtual System.Drawing.Color RowColHeaderHilightColor
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowColHeaderHilightColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(ocx.RowColHeaderHilightColor);
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowColHeaderHilightColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowColHeaderHilightColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// RowColHeader shadow color, the last of the four-member RowColHeader group before the
        /// grayed colors.
        /// </summary>
        [DispId(53)]
        [ComAliasName("System.UInt32")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Color RowColHeaderShadowColor
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowColHeaderShadowColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(ocx.RowColHeaderShadowColor);
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowColHeaderShadowColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowColHeaderShadowColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// The unprefixed grayed color. The three header-specific grayed colors that follow are
        /// distinct members, with DispIds 55 to 57.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasName("System.UInt32")]
        [DispId(54)]
        public virtual System.Drawing.Color GrayedColor
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("GrayedColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(ocx.GrayedColor);
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("GrayedColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.GrayedColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Grayed color for column headers, independent of GrayedColor.
        /// </summary>
        [DispId(55)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasName("System.UInt32")]
        public virtual System.Drawing.Color ColHeaderGrayedColor
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ColHeaderGrayedColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(ocx.ColHeaderGrayedColor);
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ColHeaderGrayedColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ColHeaderGrayedColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Grayed color for row headers.
        /// </summary>
        [ComAliasName("System.UInt32")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(56)]
        public virtual System.Drawing.Color RowHeaderGrayedColor
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowHeaderGrayedColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(ocx.RowHeaderGrayedColor);
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowHeaderGrayedColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowHeaderGrayedColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Grayed color for the RowColHeader set, which completes the per-header color members in
        /// this file.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasName("System.UInt32")]
        [DispId(57)]
        public virtual System.Drawing.Color RowColHeaderGrayedColor
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowColHeaderGrayedColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(ocx.RowColHeaderGrayedColor);
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowColHeaderGrayedColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowColHeaderGrayedColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Bool pass-through. Because it can be both read and written, a caller can query or set
        /// the state directly; this wrapper raises no event when it changes.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(58)]
        public virtual bool RowColButtonDown
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowColButtonDown", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.RowColButtonDown;
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowColButtonDown", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowColButtonDown = value;
            }
        }

        /// <summary>
        /// Bool pass-through that is forwarded unchanged. It has no link in this wrapper to
        /// RowColHeaderGrayedColor or to any other member.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(59)]
        public virtual bool RowColHeaderEnabled
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowColHeaderEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.RowColHeaderEnabled;
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowColHeaderEnabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowColHeaderEnabled = value;
            }
        }

        /// <summary>
        /// Bool pass-through with the same null check as the rest of the file.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(60)]
        public virtual bool RowColButtonRemainUp
        {
            get
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowColButtonRemainUp", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.RowColButtonRemainUp;
            }
            set
            {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RowColButtonRemainUp", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Forwarded immediately, like every setter in this file. There is no batching or
                // deferred update across these properties, so each assignment reaches the control
                // at once.
                ocx.RowColButtonRemainUp = value;
            }
        }
    }
}
