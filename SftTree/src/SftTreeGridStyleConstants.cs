/*
 * Grid line styles. These are not flags throughout: Both (3) equals Vert|Horz, but the dotted
 * values 4–6 are sequential.
 */
namespace SftTree
{
    public enum SftTreeGridStyleConstants
    {
        gridSftTreeNone = 0x0,
        gridSftTreeVert = 0x1,
        gridSftTreeHorz = 0x2,
        gridSftTreeBoth = 0x3,
        gridSftTreeVertDot = 0x4,
        gridSftTreeHorzDot = 0x5,
        gridSftTreeBothDot = 0x6
    }
}
