/*
 * Item height style: fixed (0) or variable (1).
 */
namespace SftTree
{
    public enum SftTreeItemStyleConstants
    {
        itemSftTreeFixed = 0x0,
        itemSftTreeVariable = 0x1
    }
}
