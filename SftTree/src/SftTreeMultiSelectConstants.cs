/*
 * Selection mode: single (0) or multiple (1).
 */
namespace SftTree
{
    public enum SftTreeMultiSelectConstants
    {
        selectSftTreeSingle = 0x0,
        selectSftTreeMulti = 0x1
    }
}
