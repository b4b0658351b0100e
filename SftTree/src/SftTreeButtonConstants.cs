/*
 * Mouse button codes, one bit each, so Left|Right gives 3.
 */
namespace SftTree
{
    public enum SftTreeButtonConstants
    {
        constSftTreeLeftButton = 0x1,
        constSftTreeRightButton = 0x2,
        constSftTreeMiddleButton = 0x4
    }
}
