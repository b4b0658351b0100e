/*
 * Tree line styles 0–3: none, shown, dotted or a second dotted variant.
 */
namespace SftTree
{
    public enum SftTreeTreeLineStyleConstants
    {
        treeSftTreeNone = 0x0,
        treeSftTreeShown = 0x1,
        treeSftTreeDotted = 0x2,
        treeSftTreeDotted0 = 0x3
    }
}
