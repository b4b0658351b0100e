/*
 * Cell edit style: normal (0) or auto-size (1).
 */
namespace SftTree
{
    public enum SftTreeCellEditStyleConstants
    {
        cellSftTreeNormal = 0x0,
        cellSftTreeAutoSize = 0x1
    }
}
