// Stand-in for property types of the component library that both the VB program and the
// C# library part use; the library itself is not to be had here.
using System.Drawing;

namespace Vcl
{
    public interface IVclContainer
    {
        bool Get_Has_Storage();
    }

    public enum PenMode { Copy }
    public enum PenStyle { Solid }
    public enum BrushStyle { Solid }
    public enum FontCharset { Default }
    public enum FontPitch { Default }

    public struct FontStyles
    {
        public FontStyles(int value) { Value = value; }
        public int Value { get; }
    }

    public class VclFont
    {
        public VclFont(Color color, string name, FontCharset charset, FontPitch pitch, bool antiAliased, int size, FontStyles styles)
        {
            Color = color; Name = name; Charset = charset; Pitch = pitch; AntiAliased = antiAliased; Size = size; Styles = styles;
        }
        public Color Color { get; }
        public string Name { get; }
        public FontCharset Charset { get; }
        public FontPitch Pitch { get; }
        public bool AntiAliased { get; }
        public int Size { get; }
        public FontStyles Styles { get; }
    }

    public class VclPen
    {
        public VclPen() { }
        public VclPen(Color color, PenMode mode, PenStyle style, int width)
        {
            Color = color; Mode = mode; Style = style; Width = width;
        }
        public VclPen(IVclContainer owner, string name) { }
        public VclPen(IVclContainer owner, string name, VclPen other)
        {
            if (other != null) { Color = other.Color; Mode = other.Mode; Style = other.Style; Width = other.Width; }
        }
        public Color Color { get; set; }
        public PenMode Mode { get; set; }
        public PenStyle Style { get; set; }
        public int Width { get; set; }
        public void VCL_DestroyIntStorge() { }
    }

    // Binary data the designers keep in resources (not here).
    public class VclBinaryData
    {
        public object Owner { get; private set; }
        public void SetOwner(object owner) { Owner = owner; }
    }
}

namespace Ixvotix.SignalLab
{
    using Vcl;

    public class DisplayBrush
    {
        public DisplayBrush() { }
        public DisplayBrush(IVclContainer owner, string name) { }
        public DisplayBrush(IVclContainer owner, string name, DisplayBrush other)
        {
            if (other != null) { Color = other.Color; Style = other.Style; }
        }
        public Color Color { get; set; }
        public BrushStyle Style { get; set; }
        public void VCL_DestroyIntStorge() { }
    }

    public class OptionalLabel
    {
        public OptionalLabel() { }
        public OptionalLabel(IVclContainer owner, string name) { }
        public OptionalLabel(IVclContainer owner, string name, OptionalLabel other)
        {
            if (other != null) { Font = other.Font; Text = other.Text; }
        }
        public VclFont Font { get; set; }
        public string Text { get; set; }
        public void VCL_DestroyIntStorge() { }
    }
}

namespace Ixvotix.VideoLab
{
    using Vcl;

    public class AspectRatio : System.IDisposable
    {
        public AspectRatio() { }
        public AspectRatio(IVclContainer owner, string name) { }
        public AspectRatio(IVclContainer owner, string name, AspectRatio other)
        {
            if (other != null) { Width = other.Width; Height = other.Height; }
        }
        public uint Width { get; set; }
        public uint Height { get; set; }
        public void VCL_DestroyIntStorge() { }
        public void Dispose() { }
    }
}
