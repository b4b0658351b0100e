/*
 * Drop highlight styles 0–2: caret, on top or between.
 */
namespace SftTree
{
    public enum SftTreeDropHighlightStyleConstants
    {
        dropSftTreeCaret = 0x0,
        dropSftTreeOnTop = 0x1,
        dropSftTreeBetween = 0x2
    }
}
