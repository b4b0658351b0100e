// Stand-in for the OLE picture and font objects (stdole.StdPicture/IPictureDisp, stdole.StdFont) that AxHost's conversions make on Windows: like those, they hold their own copy of the System.Drawing object, so the caller may dispose it.
using System;
using stdole;

namespace SftTreeControl
{
    public class OlePicture : StdPicture, IPictureDisp
    {
        public OlePicture(System.Drawing.Image image) { Image = (System.Drawing.Image)image.Clone(); }
        public System.Drawing.Image Image { get; }
        public int Width => (int)(Image.Width * 2540 / Image.HorizontalResolution);
        public int Height => (int)(Image.Height * 2540 / Image.VerticalResolution);
        public int Handle => throw new NotSupportedException();
        public int hPal { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public short Type => throw new NotSupportedException();
        public void Render(int hdc, int x, int y, int cx, int cy, int xSrc, int ySrc, int cxSrc, int cySrc, IntPtr prcWBounds) => throw new NotSupportedException();
    }

    public class OleFont : StdFont, IFontDisp
    {
        public OleFont(System.Drawing.Font font) { Font = (System.Drawing.Font)font.Clone(); }
        public System.Drawing.Font Font { get; }
        public string Name { get => Font.Name; set => throw new NotSupportedException(); }
        public decimal Size { get => (decimal)Font.SizeInPoints; set => throw new NotSupportedException(); }
        public bool Bold { get => Font.Bold; set => throw new NotSupportedException(); }
        public bool Italic { get => Font.Italic; set => throw new NotSupportedException(); }
        public bool Underline { get => Font.Underline; set => throw new NotSupportedException(); }
        public bool Strikethrough { get => Font.Strikeout; set => throw new NotSupportedException(); }
        public short Weight { get => (short)(Font.Bold ? 700 : 400); set => throw new NotSupportedException(); }
        public short Charset { get => Font.GdiCharSet; set => throw new NotSupportedException(); }
        public event FontEvents_FontChangedEventHandler FontChanged { add { } remove { } }
    }
}
