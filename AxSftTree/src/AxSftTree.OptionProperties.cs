/*
 * Exposes a set of tree options of a hosted ActiveX component as ordinary .NET properties of the
 * AxSftTree control. Every accessor takes one path: it checks the ocx field and, if that field is
 * null, throws AxHost.InvalidActiveXStateException naming the property and whether a get or a set
 * was attempted; otherwise it reads or writes the member of the same name on ocx. Color and
 * picture values are converted between .NET and OLE forms by AxHost helpers on the way in and out.
 * Booleans, numbers and SftTree enum values pass through unchanged. The wrapper keeps no copy of
 * any value, so each property can only be used while ocx holds the component, and each read asks
 * the component again.
 */
namespace AxSftTree {
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using stdole;
    
    
    public partial class AxSftTree : AxSftTreeIndexed {
        
        /// <summary>
        /// ForeColorOdd maps a .NET Color onto a member that the component declares as an unsigned
        /// OLE color, which is what ComAliasName records. DispId 176 is the dispatch number the
        /// member carries on the COM side. Hidden serialization means the form designer writes no
        /// code for this property, so any value wanted at run time has to be assigned in code after
        /// the component is attached.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(176)]
        [ComAliasName("System.UInt32")]
        public virtual Color ForeColorOdd {
            get {
                // Checking ocx first turns a call made while no component is attached into an
                // InvalidActiveXStateException carrying the property name and PropertyGet. Without
                // it, the line below would fail with a NullReferenceException.
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ForeColorOdd", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // GetColorFromOleColor decodes the 0x00BBGGRR layout. For example, 0x000000FF
                // comes back as red (R 255, G 0, B 0). A value with the high bit set, such as
                // 0x80000005, comes back as a system color instead of a fixed RGB value.
                return AxHost.GetColorFromOleColor(this.ocx.ForeColorOdd);
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ForeColorOdd", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // GetOleColorFromColor packs the color back into OLE byte order, so Color.Red is
                // stored as 0x000000FF. The alpha channel has no place in that layout and is not
                // passed on.
                this.ocx.ForeColorOdd = AxHost.GetOleColorFromColor(value);
            }
        }
        
        /// <summary>
        /// BackColorOdd uses the same two conversions as ForeColorOdd. A color read back after a
        /// write has made the round trip through OLE form, so only its red, green and blue bytes,
        /// or its system-color index, are kept. The result need not compare equal to the Color
        /// instance that was assigned.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(177)]
        [ComAliasName("System.UInt32")]
        public virtual Color BackColorOdd {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BackColorOdd", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(this.ocx.BackColorOdd);
            }
            set {
                // The setter performs the same ocx check as the getter, but reports PropertySet,
                // so the exception says which direction of access failed.
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BackColorOdd", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BackColorOdd = AxHost.GetOleColorFromColor(value);
            }
        }
        
        /// <summary>
        /// FlybyHighlight is a plain boolean forwarded as is. Apart from the ocx check, the wrapper
        /// adds nothing, so whatever changing it does is done by the component alone.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(178)]
        public virtual bool FlybyHighlight {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FlybyHighlight", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // No conversion is needed because the component's member is typed bool on the
                // interop side, and the value is returned exactly as the component reports it.
                return this.ocx.FlybyHighlight;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FlybyHighlight", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FlybyHighlight = value;
            }
        }
        
        /// <summary>
        /// Like the other boolean options here, ToolTipAlways is read from the component on every
        /// get. A value cached by a caller can therefore drift from what the component currently
        /// holds.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(179)]
        public virtual bool ToolTipAlways {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ToolTipAlways", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ToolTipAlways;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ToolTipAlways", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ToolTipAlways = value;
            }
        }
        
        /// <summary>
        /// Each set on OpenEnded is sent to the component at once. Nothing is batched, so setting
        /// several options in a row makes one COM call each.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(184)]
        public virtual bool OpenEnded {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("OpenEnded", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.OpenEnded;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("OpenEnded", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.OpenEnded = value;
            }
        }
        
        /// <summary>
        /// ReorderColumns is declared virtual like every property in this class. A derived control
        /// can override it, but an override that skips the base accessor also skips the ocx check
        /// and the forwarding.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(185)]
        public virtual bool ReorderColumns {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ReorderColumns", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ReorderColumns;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ReorderColumns", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ReorderColumns = value;
            }
        }
        
        /// <summary>
        /// MultilineHeader forwards a boolean without any check on the current column setup; the
        /// wrapper itself does not relate it to any other property.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(186)]
        public virtual bool MultilineHeader {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("MultilineHeader", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MultilineHeader;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("MultilineHeader", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MultilineHeader = value;
            }
        }
        
        /// <summary>
        /// NoSelection is stored only in the component. Reading it back right after a set returns
        /// whatever the component reports, not a value remembered by this wrapper.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(188)]
        public virtual bool NoSelection {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("NoSelection", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.NoSelection;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("NoSelection", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.NoSelection = value;
            }
        }
        
        /// <summary>
        /// InheritBgColor is a boolean, separate from the Color properties in this class. Setting
        /// it does not touch BackColorOdd or any other color member through this wrapper.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(189)]
        public virtual bool InheritBgColor {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("InheritBgColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.InheritBgColor;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("InheritBgColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.InheritBgColor = value;
            }
        }
        
        /// <summary>
        /// ItemHeight1 is a float passed through with no unit conversion, so the caller reads and
        /// supplies the value in whatever unit the component uses. Its DispId of 9 is far below its
        /// neighbours'; each property simply carries the id the component assigns to it, and
        /// late-bound calls are routed by that id.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(9)]
        public virtual float ItemHeight1 {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ItemHeight1", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ItemHeight1;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ItemHeight1", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ItemHeight1 = value;
            }
        }
        
        /// <summary>
        /// Column indexes such as FirstDisplayColumn are 16-bit here. A caller holding an int index
        /// must cast it, and no value above 32767 can be expressed. The wrapper does no range check
        /// before handing the value over.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(195)]
        public virtual short FirstDisplayColumn {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FirstDisplayColumn", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FirstDisplayColumn;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FirstDisplayColumn", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FirstDisplayColumn = value;
            }
        }
        
        /// <summary>
        /// LastDisplayColumn is set independently of FirstDisplayColumn. Nothing in this wrapper
        /// keeps the two in order, so a conflicting pair reaches the component as given.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(196)]
        public virtual short LastDisplayColumn {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("LastDisplayColumn", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.LastDisplayColumn;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("LastDisplayColumn", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LastDisplayColumn = value;
            }
        }
        
        /// <summary>
        /// CalcLimit is a full 32-bit int, unlike the short column properties, and any int,
        /// including zero or a negative number, is forwarded unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(199)]
        public virtual int CalcLimit {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CalcLimit", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CalcLimit;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CalcLimit", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CalcLimit = value;
            }
        }
        
        /// <summary>
        /// CalcVisibleOnly is a separate boolean; the wrapper does not link it to CalcLimit, and
        /// each is sent in its own call.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(200)]
        public virtual bool CalcVisibleOnly {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CalcVisibleOnly", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CalcVisibleOnly;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CalcVisibleOnly", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CalcVisibleOnly = value;
            }
        }
        
        /// <summary>
        /// CopyItemDataString is read and written straight through, with no state kept in the
        /// wrapper between calls.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(203)]
        public virtual bool CopyItemDataString {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CopyItemDataString", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CopyItemDataString;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CopyItemDataString", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CopyItemDataString = value;
            }
        }
        
        /// <summary>
        /// DragMethod is typed with the SftTree enum. C# lets any integer be cast to that type, and
        /// such a value goes to the component without a check here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(205)]
        public virtual SftTree.SftTreeDragMethodConstants DragMethod {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DragMethod", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DragMethod;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DragMethod", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DragMethod = value;
            }
        }
        
        /// <summary>
        /// CellEventHandling forwards a boolean unchanged, and the wrapper wires up no .NET event
        /// handlers of its own when the value changes.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(207)]
        public virtual bool CellEventHandling {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CellEventHandling", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CellEventHandling;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CellEventHandling", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CellEventHandling = value;
            }
        }
        
        /// <summary>
        /// LeftItemClickOnly follows the same ocx check and pass-through as the other boolean
        /// options, and it has no side effects in this wrapper.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(220)]
        public virtual bool LeftItemClickOnly {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("LeftItemClickOnly", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.LeftItemClickOnly;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("LeftItemClickOnly", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LeftItemClickOnly = value;
            }
        }
        
        /// <summary>
        /// CellEditStyle takes and returns the SftTree enum directly, so the interop layer needs no
        /// mapping; an undefined numeric value is forwarded just like a defined one.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(221)]
        public virtual SftTree.SftTreeCellEditStyleConstants CellEditStyle {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CellEditStyle", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CellEditStyle;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CellEditStyle", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CellEditStyle = value;
            }
        }
        
        /// <summary>
        /// ObjPtr is handed across as a raw 32-bit number. The wrapper gives it no pointer or
        /// handle meaning of its own and does no marshaling beyond passing the int.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(224)]
        public virtual int ObjPtr {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ObjPtr", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ObjPtr;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ObjPtr", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ObjPtr = value;
            }
        }
        
        /// <summary>
        /// OLEDropMode is a component-side enum that is forwarded unchanged. It is separate from
        /// the AllowDrop property that Windows Forms controls carry, and this wrapper does not
        /// synchronise the two.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(225)]
        public virtual SftTree.SftTreeOLEDropModeConstants OLEDropMode {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("OLEDropMode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.OLEDropMode;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("OLEDropMode", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.OLEDropMode = value;
            }
        }
        
        /// <summary>
        /// ComAliasName records that the COM member is a StdPicture. The .NET side works with
        /// System.Drawing.Image instead, so both accessors convert, unlike the plain pass-through
        /// properties around them.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(227)]
        [ComAliasName("stdole.StdPicture")]
        public virtual Image BackgroundPicture {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BackgroundPicture", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The component hands back a COM picture, and AxHost.GetPictureFromIPicture turns
                // it into a System.Drawing image. Two reads can yield two separate Image objects,
                // so do not compare them by reference.
                return AxHost.GetPictureFromIPicture(this.ocx.BackgroundPicture);
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BackgroundPicture", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // GetIPictureFromPicture wraps the Image as an OLE picture, and the explicit cast
                // narrows it to the StdPicture type the component's member is declared with. If
                // the object is not of that class, the cast raises InvalidCastException before the
                // component is touched.
                this.ocx.BackgroundPicture = ((stdole.StdPicture)(AxHost.GetIPictureFromPicture(value)));
            }
        }
        
        /// <summary>
        /// BackgroundPictureH is the only property in this class with Browsable(false), so it is
        /// hidden from the property grid as well as from designer code and can be reached only from
        /// code. ComAliasName records its COM type as a 32-bit signed integer.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(228)]
        [ComAliasName("System.Int32")]
        public virtual int BackgroundPictureH {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BackgroundPictureH", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BackgroundPictureH;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BackgroundPictureH", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The int goes to the component as a bare number. This wrapper does not tie it to
                // the Image held through BackgroundPicture.
                this.ocx.BackgroundPictureH = value;
            }
        }
        
        /// <summary>
        /// BackgroundX is a float forwarded with no unit conversion, and neither it nor BackgroundY
        /// is clamped to the control's size here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(229)]
        public virtual float BackgroundX {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BackgroundX", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BackgroundX;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BackgroundX", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BackgroundX = value;
            }
        }
        
        /// <summary>
        /// BackgroundY is set independently of BackgroundX, so moving the background in both
        /// directions takes two separate COM calls.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(230)]
        public virtual float BackgroundY {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BackgroundY", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BackgroundY;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BackgroundY", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BackgroundY = value;
            }
        }
        
        /// <summary>
        /// BackgroundStyle is an SftTree enum passed straight through. The wrapper does not adjust
        /// BackgroundX or BackgroundY when it changes.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(231)]
        public virtual SftTree.SftTreeBackgroundStyleConstants BackgroundStyle {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BackgroundStyle", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BackgroundStyle;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BackgroundStyle", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BackgroundStyle = value;
            }
        }
        
        /// <summary>
        /// CharSearchMode is forwarded as an enum. It pairs with CharSearchColumn only inside the
        /// component; this wrapper sets each on its own.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(236)]
        public virtual SftTree.SftTreeCharSearchModeConstants CharSearchMode {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CharSearchMode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CharSearchMode;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CharSearchMode", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CharSearchMode = value;
            }
        }
        
        /// <summary>
        /// CharSearchColumn is a 16-bit column index like the other column properties, and it is
        /// not checked against the column count before it is sent.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(237)]
        public virtual short CharSearchColumn {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CharSearchColumn", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CharSearchColumn;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CharSearchColumn", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CharSearchColumn = value;
            }
        }
        
        /// <summary>
        /// CrossColumnResize is a boolean forwarded unchanged; ResizeColumn below is a separate
        /// setting with its own call.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(238)]
        public virtual bool CrossColumnResize {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CrossColumnResize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CrossColumnResize;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CrossColumnResize", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CrossColumnResize = value;
            }
        }
        
        /// <summary>
        /// ResizeColumn takes a short index with no bounds check here; any value from -32768 to
        /// 32767 reaches the component.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(243)]
        public virtual short ResizeColumn {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ResizeColumn", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ResizeColumn;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ResizeColumn", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ResizeColumn = value;
            }
        }
        
        /// <summary>
        /// ScrollTips forwards a boolean, and the ToolTip color properties below do not depend on
        /// it in this wrapper.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(244)]
        public virtual bool ScrollTips {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ScrollTips", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ScrollTips;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ScrollTips", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ScrollTips = value;
            }
        }
        
        /// <summary>
        /// ShowFocusRectangle is the component's own setting. It does not go through Windows Forms
        /// focus cues such as ShowFocusCues.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(245)]
        public virtual bool ShowFocusRectangle {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ShowFocusRectangle", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ShowFocusRectangle;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ShowFocusRectangle", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ShowFocusRectangle = value;
            }
        }
        
        /// <summary>
        /// ToolTipForeColor converts in both directions as ForeColorOdd does. For example,
        /// assigning Color.Blue stores 0x00FF0000, because blue occupies the high byte of the OLE
        /// layout.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(246)]
        [ComAliasName("System.UInt32")]
        public virtual Color ToolTipForeColor {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ToolTipForeColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(this.ocx.ToolTipForeColor);
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ToolTipForeColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ToolTipForeColor = AxHost.GetOleColorFromColor(value);
            }
        }
        
        /// <summary>
        /// ToolTipBackColor repeats those conversions, so a system color assigned here stays a
        /// system-color index rather than being frozen to its current RGB value.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(247)]
        [ComAliasName("System.UInt32")]
        public virtual Color ToolTipBackColor {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ToolTipBackColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(this.ocx.ToolTipBackColor);
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ToolTipBackColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ToolTipBackColor = AxHost.GetOleColorFromColor(value);
            }
        }
        
        /// <summary>
        /// ItemPictureAlign is typed bool on the interop side despite its name, so only two states
        /// can be expressed through this property.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(249)]
        public virtual bool ItemPictureAlign {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ItemPictureAlign", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ItemPictureAlign;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ItemPictureAlign", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ItemPictureAlign = value;
            }
        }
        
        /// <summary>
        /// SelectionGroups is a full int forwarded unchanged, and zero or negative values are not
        /// rejected by the wrapper.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(250)]
        public virtual int SelectionGroups {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SelectionGroups", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SelectionGroups;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SelectionGroups", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SelectionGroups = value;
            }
        }
        
        /// <summary>
        /// SplitterBar is a boolean that the wrapper sets on its own; it is not coordinated with
        /// SplitColumn, so the two can be set in either order.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(253)]
        public virtual bool SplitterBar {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SplitterBar", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SplitterBar;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SplitterBar", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SplitterBar = value;
            }
        }
        
        /// <summary>
        /// SplitColumn is a short index forwarded without a range check, completing the set of
        /// 16-bit column properties in this class.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(255)]
        public virtual short SplitColumn {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SplitColumn", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SplitColumn;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SplitColumn", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SplitColumn = value;
            }
        }
    }
}
