/*
 * Vertical alignment in its own numbering, 0–2. It does not match the vertical values in
 * SftTreeAlignConstants (VCenter there is 0x10), so values cannot be cast between the two enums.
 */
namespace SftTree
{
    public enum SftTreeVAlignConstants
    {
        valignSftTreeVCenter = 0x0,
        valignSftTreeTop = 0x1,
        valignSftTreeBottom = 0x2
    }
}
