/*
 * Drag method codes 0–3, with OLE dragging last.
 */
namespace SftTree
{
    public enum SftTreeDragMethodConstants
    {
        dragSftTreeNone = 0x0,
        dragSftTreeManual = 0x1,
        dragSftTreeAuto = 0x2,
        dragSftTreeOLE = 0x3
    }
}
