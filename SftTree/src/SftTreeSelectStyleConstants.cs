/*
 * Selection styles 0–3, from the whole item down to the current cell.
 */
namespace SftTree
{
    public enum SftTreeSelectStyleConstants
    {
        selectSftTreeAll = 0x0,
        selectSftTreeText = 0x1,
        selectSftTreeCell1 = 0x2,
        selectSftTreeCellCurrent = 0x3
    }
}
