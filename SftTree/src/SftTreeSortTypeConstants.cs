/*
 * Sort types.
 */
namespace SftTree
{
    public enum SftTreeSortTypeConstants
    {
        /// <summary>
        /// From 0x0 to 0xF, ascending kinds take even values and their descending partners take the
        /// next odd value, so value^1 flips the direction. Event (6) and EventCell (7) break this
        /// pairing.
        /// </summary>
        sortSftTreeAscending = 0x0,
        sortSftTreeDescending = 0x1,
        sortSftTreeAscItemData = 0x2,
        sortSftTreeDscItemData = 0x3,
        sortSftTreeAscItemDataFloat = 0x4,
        sortSftTreeDscItemDataFloat = 0x5,
        sortSftTreeEvent = 0x6,
        sortSftTreeEventCell = 0x7,
        sortSftTreeAscCellItemData = 0x8,
        sortSftTreeDscCellItemData = 0x9,
        sortSftTreeAscItemDataString = 0xA,
        sortSftTreeDscItemDataString = 0xB,
        SftSortStringNoCaseAscending = 0xC,
        SftSortStringNoCaseDescending = 0xD,
        SftSortTextNoCaseAscending = 0xE,
        SftSortTextNoCaseDescending = 0xF,
        /// <summary>
        /// The last two values, 0x10 and 0x11, lie outside the ascending and descending pairs.
        /// </summary>
        sftNoSort = 0x10,
        sftHardSort = 0x11
    }
}
