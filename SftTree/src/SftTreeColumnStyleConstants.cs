/*
 * Column style bit flags.
 */
namespace SftTree
{
    public enum SftTreeColumnStyleConstants
    {
        /// <summary>
        /// Left, Center and Right share the low two bits as a value rather than as flags. Because
        /// Left is 0, an &amp; test cannot detect it. Center|Multiline|Locked gives 0x105.
        /// </summary>
        colstyleSftTreeLeft = 0x0,
        colstyleSftTreeCenter = 0x1,
        colstyleSftTreeRight = 0x2,
        colstyleSftTreeMultiline = 0x4,
        colstyleSftTreeWrap = 0x10,
        colstyleSftTreeToolTip = 0x8,
        colstyleSftTreeLocked = 0x100,
        colstyleSftTreeKeepPos = 0x200,
        colstyleSftTreeMerge = 0x400,
        colstyleSftTreeMergeInto = 0x800,
        colstyleSftTreeTop = 0x1000,
        colstyleSftTreeVCenter = 0x2000,
        colstyleSftTreeBottom = 0x4000,
        /// <summary>
        /// The two highest flags sit above the positioning bits, so OR-ing them in leaves the lower
        /// settings unchanged.
        /// </summary>
        SftTreeColStyleHidden = 0x8000,
        sftColumnCustomCellMain = 0x10000
    }
}
