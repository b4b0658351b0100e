/*
 * Drag type codes 0–7. Every name containing Bmp has bit 0x1, Pix has 0x2 and Imm has 0x4, so
 * BmpPixImm is 7.
 */
namespace SftTree
{
    public enum SftTreeDragTypeConstants
    {
        dragSftTreeNext = 0x0,
        dragSftTreeBmpNext = 0x1,
        dragSftTreePix = 0x2,
        dragSftTreeBmpPix = 0x3,
        dragSftTreeNextImm = 0x4,
        dragSftTreeBmpNextImm = 0x5,
        dragSftTreePixImm = 0x6,
        dragSftTreeBmpPixImm = 0x7
    }
}
