/*
 * Scrollbar codes. Both (3) equals Horz|Vert, but the Dis values 4–6 are sequential and must not
 * be OR-ed together: HorzDis|VertDis gives 5, which is VertDis.
 */
namespace SftTree
{
    public enum SftTreeScrollbarsConstants
    {
        scrollSftTreeNone = 0x0,
        scrollSftTreeHorz = 0x1,
        scrollSftTreeVert = 0x2,
        scrollSftTreeBoth = 0x3,
        scrollSftTreeHorzDis = 0x4,
        scrollSftTreeVertDis = 0x5,
        scrollSftTreeBothDis = 0x6
    }
}
