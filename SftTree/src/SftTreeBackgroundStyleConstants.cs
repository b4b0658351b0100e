/*
 * Two-value background style: none or horizontal scroll.
 */
namespace SftTree
{
    public enum SftTreeBackgroundStyleConstants
    {
        backSftTreeNone = 0x0,
        backSftTreeHScroll = 0x1
    }
}
