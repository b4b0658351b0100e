namespace AxSftTree {
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    // The control's indexed properties (CellText(index, colNum) and the like), which the add-in calls
    // by name. C# gives a class one indexer name only, so each sits in a class of its own between
    // AxHost and AxSftTree; each forwards to the wrapper's get_/set_ method.
    public abstract class AxSftTreeIndexedCellText : AxHost {
        protected AxSftTreeIndexedCellText(string clsid) : base(clsid) { }
        [IndexerName("CellText")]
        public string this[int index, short colNum] { get { return ((AxSftTree)this).get_CellText(index, colNum); } set { ((AxSftTree)this).set_CellText(index, colNum, value); } }
    }
    public abstract class AxSftTreeIndexedItemData : AxSftTreeIndexedCellText {
        protected AxSftTreeIndexedItemData(string clsid) : base(clsid) { }
        [IndexerName("ItemData")]
        public new int this[int index] { get { return ((AxSftTree)this).get_ItemData(index); } set { ((AxSftTree)this).set_ItemData(index, value); } }
    }
    public abstract class AxSftTreeIndexedCellPicture : AxSftTreeIndexedItemData {
        protected AxSftTreeIndexedCellPicture(string clsid) : base(clsid) { }
        [IndexerName("CellPicture")]
        public new object this[int index, short colNum] { get { return ((AxSftTree)this).get_CellPicture(index, colNum); } set { ((AxSftTree)this).set_CellPicture(index, colNum, (stdole.StdPicture)value); } }
    }
    public abstract class AxSftTreeIndexedCellItemData : AxSftTreeIndexedCellPicture {
        protected AxSftTreeIndexedCellItemData(string clsid) : base(clsid) { }
        [IndexerName("CellItemData")]
        public new int this[int index, short colNum] { get { return ((AxSftTree)this).get_CellItemData(index, colNum); } set { ((AxSftTree)this).set_CellItemData(index, colNum, value); } }
    }
    public abstract class AxSftTreeIndexedDependentCount : AxSftTreeIndexedCellItemData {
        protected AxSftTreeIndexedDependentCount(string clsid) : base(clsid) { }
        [IndexerName("DependentCount")]
        public new int this[int index, short dependentType] { get { return ((AxSftTree)this).get_DependentCount(index, dependentType); } }
    }
    public abstract class AxSftTreeIndexedItemLevel : AxSftTreeIndexedDependentCount {
        protected AxSftTreeIndexedItemLevel(string clsid) : base(clsid) { }
        [IndexerName("ItemLevel")]
        public new short this[int index] { get { return ((AxSftTree)this).get_ItemLevel(index); } set { ((AxSftTree)this).set_ItemLevel(index, value); } }
    }
    public abstract class AxSftTreeIndexedCellBackColor : AxSftTreeIndexedItemLevel {
        protected AxSftTreeIndexedCellBackColor(string clsid) : base(clsid) { }
        [IndexerName("CellBackColor")]
        public new object this[int index, short colNum] { get { return ((AxSftTree)this).get_CellBackColor(index, colNum); } set { ((AxSftTree)this).set_CellBackColor(index, colNum, System.Convert.ToUInt32(value)); } }
    }
    public abstract class AxSftTreeIndexedSelected : AxSftTreeIndexedCellBackColor {
        protected AxSftTreeIndexedSelected(string clsid) : base(clsid) { }
        [IndexerName("Selected")]
        public new bool this[int index] { get { return ((AxSftTree)this).get_Selected(index); } set { ((AxSftTree)this).set_Selected(index, value); } }
    }
    public abstract class AxSftTreeIndexedCellForeColor : AxSftTreeIndexedSelected {
        protected AxSftTreeIndexedCellForeColor(string clsid) : base(clsid) { }
        [IndexerName("CellForeColor")]
        public new object this[int index, short colNum] { get { return ((AxSftTree)this).get_CellForeColor(index, colNum); } set { ((AxSftTree)this).set_CellForeColor(index, colNum, System.Convert.ToUInt32(value)); } }
    }
    public abstract class AxSftTreeIndexedCellFont : AxSftTreeIndexedCellForeColor {
        protected AxSftTreeIndexedCellFont(string clsid) : base(clsid) { }
        [IndexerName("CellFont")]
        public new object this[int index, short colNum] { get { return ((AxSftTree)this).get_CellFont(index, colNum); } set { ((AxSftTree)this).set_CellFont(index, colNum, (stdole.StdFont)value); } }
    }
    public abstract class AxSftTreeIndexedItemDataString : AxSftTreeIndexedCellFont {
        protected AxSftTreeIndexedItemDataString(string clsid) : base(clsid) { }
        [IndexerName("ItemDataString")]
        public new string this[int index] { get { return ((AxSftTree)this).get_ItemDataString(index); } set { ((AxSftTree)this).set_ItemDataString(index, value); } }
    }
    public abstract class AxSftTreeIndexedLabelPicture : AxSftTreeIndexedItemDataString {
        protected AxSftTreeIndexedLabelPicture(string clsid) : base(clsid) { }
        [IndexerName("LabelPicture")]
        public new object this[int index] { get { return ((AxSftTree)this).get_LabelPicture(index); } set { ((AxSftTree)this).set_LabelPicture(index, (stdole.StdPicture)value); } }
    }
    public abstract class AxSftTreeIndexedItemPicture : AxSftTreeIndexedLabelPicture {
        protected AxSftTreeIndexedItemPicture(string clsid) : base(clsid) { }
        [IndexerName("ItemPicture")]
        public new object this[int index] { get { return ((AxSftTree)this).get_ItemPicture(index); } set { ((AxSftTree)this).set_ItemPicture(index, (stdole.StdPicture)value); } }
    }
    public abstract class AxSftTreeIndexedCellPictureH : AxSftTreeIndexedItemPicture {
        protected AxSftTreeIndexedCellPictureH(string clsid) : base(clsid) { }
        [IndexerName("CellPictureH")]
        public new int this[int index, short colNum] { get { return ((AxSftTree)this).get_CellPictureH(index, colNum); } set { ((AxSftTree)this).set_CellPictureH(index, colNum, value); } }
    }
    public abstract class AxSftTreeIndexedItemDataTag : AxSftTreeIndexedCellPictureH {
        protected AxSftTreeIndexedItemDataTag(string clsid) : base(clsid) { }
        [IndexerName("ItemDataTag")]
        public new object this[int index] { get { return ((AxSftTree)this).get_ItemDataTag(index); } set { ((AxSftTree)this).set_ItemDataTag(index, value); } }
    }
    public abstract class AxSftTreeIndexedFirstDependent : AxSftTreeIndexedItemDataTag {
        protected AxSftTreeIndexedFirstDependent(string clsid) : base(clsid) { }
        [IndexerName("FirstDependent")]
        public new int this[int index] { get { return ((AxSftTree)this).get_FirstDependent(index); } }
    }
    public abstract class AxSftTreeIndexedColumnStyle : AxSftTreeIndexedFirstDependent {
        protected AxSftTreeIndexedColumnStyle(string clsid) : base(clsid) { }
        [IndexerName("ColumnStyle")]
        public new SftTree.SftTreeColumnStyleConstants this[short colNum] { get { return ((AxSftTree)this).get_ColumnStyle(colNum); } set { ((AxSftTree)this).set_ColumnStyle(colNum, value); } }
    }
    public abstract class AxSftTreeIndexedCellItemDataString : AxSftTreeIndexedColumnStyle {
        protected AxSftTreeIndexedCellItemDataString(string clsid) : base(clsid) { }
        [IndexerName("CellItemDataString")]
        public new string this[int index, short colNum] { get { return ((AxSftTree)this).get_CellItemDataString(index, colNum); } set { ((AxSftTree)this).set_CellItemDataString(index, colNum, value); } }
    }
    public abstract class AxSftTreeIndexedNextSibling : AxSftTreeIndexedCellItemDataString {
        protected AxSftTreeIndexedNextSibling(string clsid) : base(clsid) { }
        [IndexerName("NextSibling")]
        public new int this[int index] { get { return ((AxSftTree)this).get_NextSibling(index); } }
    }
    public abstract class AxSftTreeIndexedColumnWidth : AxSftTreeIndexedNextSibling {
        protected AxSftTreeIndexedColumnWidth(string clsid) : base(clsid) { }
        [IndexerName("ColumnWidth")]
        public new float this[short colNum] { get { return ((AxSftTree)this).get_ColumnWidth(colNum); } set { ((AxSftTree)this).set_ColumnWidth(colNum, value); } }
    }
    public abstract class AxSftTreeIndexedColumnText : AxSftTreeIndexedColumnWidth {
        protected AxSftTreeIndexedColumnText(string clsid) : base(clsid) { }
        [IndexerName("ColumnText")]
        public new string this[short colNum] { get { return ((AxSftTree)this).get_ColumnText(colNum); } set { ((AxSftTree)this).set_ColumnText(colNum, value); } }
    }
    public abstract class AxSftTreeIndexedColumnMinWidth : AxSftTreeIndexedColumnText {
        protected AxSftTreeIndexedColumnMinWidth(string clsid) : base(clsid) { }
        [IndexerName("ColumnMinWidth")]
        public new float this[short colNum] { get { return ((AxSftTree)this).get_ColumnMinWidth(colNum); } set { ((AxSftTree)this).set_ColumnMinWidth(colNum, value); } }
    }
    public abstract class AxSftTreeIndexedLastDependent : AxSftTreeIndexedColumnMinWidth {
        protected AxSftTreeIndexedLastDependent(string clsid) : base(clsid) { }
        [IndexerName("LastDependent")]
        public new int this[int index] { get { return ((AxSftTree)this).get_LastDependent(index); } }
    }
    public abstract class AxSftTreeIndexedItemExpand : AxSftTreeIndexedLastDependent {
        protected AxSftTreeIndexedItemExpand(string clsid) : base(clsid) { }
        [IndexerName("ItemExpand")]
        public new bool this[int index] { get { return ((AxSftTree)this).get_ItemExpand(index); } set { ((AxSftTree)this).set_ItemExpand(index, value); } }
    }
    public abstract class AxSftTreeIndexedColumnPictureH : AxSftTreeIndexedItemExpand {
        protected AxSftTreeIndexedColumnPictureH(string clsid) : base(clsid) { }
        [IndexerName("ColumnPictureH")]
        public new int this[short colNum] { get { return ((AxSftTree)this).get_ColumnPictureH(colNum); } set { ((AxSftTree)this).set_ColumnPictureH(colNum, value); } }
    }
    public abstract class AxSftTreeIndexedColumnPicture : AxSftTreeIndexedColumnPictureH {
        protected AxSftTreeIndexedColumnPicture(string clsid) : base(clsid) { }
        [IndexerName("ColumnPicture")]
        public new object this[short colNum] { get { return ((AxSftTree)this).get_ColumnPicture(colNum); } set { ((AxSftTree)this).set_ColumnPicture(colNum, (stdole.StdPicture)value); } }
    }
    public abstract class AxSftTreeIndexed : AxSftTreeIndexedColumnPicture {
        protected AxSftTreeIndexed(string clsid) : base(clsid) { }
        [IndexerName("ColumnButtonRemainUp")]
        public new bool this[short colNum] { get { return ((AxSftTree)this).get_ColumnButtonRemainUp(colNum); } set { ((AxSftTree)this).set_ColumnButtonRemainUp(colNum, value); } }
    }

    public partial class AxSftTree {
        public virtual int ListCount {
            get {
                if ((this.ocx == null)) throw new AxHost.InvalidActiveXStateException("ListCount", AxHost.ActiveXInvokeKind.PropertyGet);
                return this.ocx.ListCount;
            }
        }

        public virtual int ListIndex {
            get {
                if ((this.ocx == null)) throw new AxHost.InvalidActiveXStateException("ListIndex", AxHost.ActiveXInvokeKind.PropertyGet);
                return this.ocx.ListIndex;
            }
            set {
                if ((this.ocx == null)) throw new AxHost.InvalidActiveXStateException("ListIndex", AxHost.ActiveXInvokeKind.PropertySet);
                this.ocx.ListIndex = value;
            }
        }

        public virtual short Columns {
            get {
                if ((this.ocx == null)) throw new AxHost.InvalidActiveXStateException("Columns", AxHost.ActiveXInvokeKind.PropertyGet);
                return this.ocx.Columns;
            }
            set {
                if ((this.ocx == null)) throw new AxHost.InvalidActiveXStateException("Columns", AxHost.ActiveXInvokeKind.PropertySet);
                this.ocx.Columns = value;
            }
        }
    }
}
