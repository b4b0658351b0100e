/*
 * Modifier key masks, one bit each, so Shift|Ctrl gives 3.
 */
namespace SftTree
{
    public enum SftTreeKeyConstants
    {
        constSftTreeShiftMask = 0x1,
        constSftTreeCtrlMask = 0x2,
        constSftTreeAltMask = 0x4
    }
}
