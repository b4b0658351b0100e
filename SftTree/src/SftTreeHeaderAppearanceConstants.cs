/*
 * Header appearance codes 0–2: none, button or text.
 */
namespace SftTree
{
    public enum SftTreeHeaderAppearanceConstants
    {
        headerSftTreeNone = 0x0,
        headerSftTreeButton = 0x1,
        headerSftTreeText = 0x2
    }
}
