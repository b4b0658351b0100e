/*
 * Styles 0–2 for when the control lacks focus.
 */
namespace SftTree
{
    public enum SftTreeNoFocusStyleConstants
    {
        noFocusSftTreeKeepSel = 0x0,
        noFocusSftTreeFrame = 0x1,
        noFocusSftTreeNothing = 0x2
    }
}
