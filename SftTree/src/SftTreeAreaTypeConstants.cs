/*
 * Area codes in which later names reuse earlier numbers.
 */
namespace SftTree
{
    public enum SftTreeAreaTypeConstants
    {
        constSftTreeLabel = 0x0,
        constSftTreePlusMinus = 0x1,
        constSftTreeTree = 0x2,
        constSftTreeButton = 0x3,
        constSftTreeItem = 0x4,
        constSftTreeText = 0x5,
        constSftTreeColumn = 0x6,
        constSftTreeRowColumn = 0x7,
        constSftTreeRow = 0x8,
        constSftTreeCellText = 0x9,
        constSftTreeCellGraphic = 0xA,
        constSftTreeColumnRes = 0xB,
        /// <summary>
        /// This and the members below duplicate earlier values (for example sftSimpleCell equals
        /// constSftTreeText at 5). A switch cannot list two of them as separate cases, and ToString
        /// may return either name.
        /// </summary>
        SftTreeAreaHeader = 0x6,
        sftSimpleCell = 0x5,
        sftCustomCellMain = 0x2,
        sftCustomCellSub = 0x6,
        sftCustomCellSubFolder = 0x0,
        sftCustomCellVariousSingleChoice = 0xA
    }
}
