/*
 * OLE drop mode: none (0) or manual (1).
 */
namespace SftTree
{
    public enum SftTreeOLEDropModeConstants
    {
        OLEDropSftTreeNone = 0x0,
        OLEDropSftTreeManual = 0x1
    }
}
