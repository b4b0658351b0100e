/*
 * Character search modes 0–2. The "none" option is last, at 2, not 0.
 */
namespace SftTree
{
    public enum SftTreeCharSearchModeConstants
    {
        searchSftTreeOneChar = 0x0,
        searchSftTreeAllChars = 0x1,
        searchSftTreeNone = 0x2
    }
}
