/*
 * Scrollbar drawing styles 0–2: standard, flat or flat 3D.
 */
namespace SftTree
{
    public enum SftTreeScrollbarStyleConstants
    {
        scrollstyleSftTreeStandard = 0x0,
        scrollstyleSftTreeFlat = 0x1,
        scrollstyleSftTreeFlat3D = 0x2
    }
}
