/*
 * Row header appearance codes 0–6, numbered in sequence. The Cnt0 and Cnt1 variants come in
 * button-then-text pairs after the plain pair.
 */
namespace SftTree
{
    public enum SftTreeRowHeaderAppearanceConstants
    {
        rowheaderSftTreeNone = 0x0,
        rowheaderSftTreeButton = 0x1,
        rowheaderSftTreeText = 0x2,
        rowheaderSftTreeButtonCnt0 = 0x3,
        rowheaderSftTreeTextCnt0 = 0x4,
        rowheaderSftTreeButtonCnt1 = 0x5,
        rowheaderSftTreeTextCnt1 = 0x6
    }
}
