/*
 * Alignment codes passed to set_CellPictureAlign and set_CellTextAlign.
 */
namespace SftTree
{
    public enum SftTreeAlignConstants
    {
        /// <summary>
        /// Horizontal values take the low bits (0–2) and vertical values take 0x10–0x40. Because
        /// the bit ranges do not overlap, Right|Top gives 0x22 and keeps both parts.
        /// </summary>
        alignSftTreeLeft = 0x0,
        alignSftTreeCenter = 0x1,
        alignSftTreeRight = 0x2,
        alignSftTreeVCenter = 0x10,
        alignSftTreeTop = 0x20,
        alignSftTreeBottom = 0x40
    }
}
