/*
 * Button style codes: none, 1 or all, numbered 0–2.
 */
namespace SftTree
{
    public enum SftTreeButtonStyleConstants
    {
        buttonsSftTreeNone = 0x0,
        buttonsSftTree1 = 0x1,
        buttonsSftTreeAll = 0x2
    }
}
