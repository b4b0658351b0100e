/*
 * Selection areas. Each Row variant is its base value plus 3: Cells 1 becomes CellsRow 4, Cell1 2
 * becomes 5, and CellText1 3 becomes 6.
 */
namespace SftTree
{
    public enum SftTreeSelectionAreaConstants
    {
        selSftTreeAll = 0x0,
        selSftTreeCells = 0x1,
        selSftTreeCell1 = 0x2,
        selSftTreeCellText1 = 0x3,
        selSftTreeCellsRow = 0x4,
        selSftTreeCell1Row = 0x5,
        selSftTreeCellText1Row = 0x6
    }
}
