// Stand-in for the component library (VideoLab, AudioLab, PlotLab) that the VB program uses: the
// property objects its designers only assign. Plain properties; the library is not to be had here.
using System.Drawing;
using System.Windows.Forms;
using OpenWire.Proxy;
using Vcl;

namespace Ixvotix.VideoLab
{
    public class CaptureFrameRate { public bool Current { get; set; } public double Rate { get; set; } }
    public class ClosedCaptions { }
    public class DSAdjustment
    {
        public DSBooleanAdjustmentProperty BacklightCompensation { get; set; }
        public DSIntegerAdjustmentProperty Brightness { get; set; }
        public DSBooleanAdjustmentProperty ColorEnable { get; set; }
        public DSIntegerAdjustmentProperty Contrast { get; set; }
        public bool Enabled { get; set; }
        public DSIntegerAdjustmentProperty Gain { get; set; }
        public DSIntegerAdjustmentProperty Gamma { get; set; }
        public DSIntegerAdjustmentProperty Hue { get; set; }
        public DSIntegerAdjustmentProperty Saturation { get; set; }
        public DSIntegerAdjustmentProperty Sharpness { get; set; }
        public DSIntegerAdjustmentProperty WhiteBalance { get; set; }
    }
    public enum DSAdjustmentMode { Fixed }
    public class DSAudioPreview { }
    public class DSBooleanAdjustmentProperty { public bool Value { get; set; } }
    public class DSCaptureGraph { public SourcePin GraphPin { get; set; } }
    public enum DSTVFormat { NtscM }
    public class DSTVTuner
    {
        public int Channel { get; set; }
        public int CountryCode { get; set; }
        public DSTVFormat Format { get; set; }
        public int InputIndex { get; set; }
        public int TuningSpace { get; set; }
    }
    public class DSVideoCompression { }
    public class DSVideoPreview
    {
        public VclBinaryData InternalData { get; set; }
        public Control PreviewDock { get; set; }
        public bool Visible { get; set; }
    }
    public class DSVLAudioCaptureDevice { public string DeviceName { get; set; } public VclBinaryData InternalData { get; set; } }
    public enum FixedFilterType { Gaussian, LowPass, Sharpen }
    public class OptionalRectRegion
    {
        public ushort Height { get; set; }
        public ushort Left { get; set; }
        public ushort Top { get; set; }
        public ushort Width { get; set; }
    }
    public class OptionalVideoSize
    {
        public bool Current { get; set; }
        public uint Height { get; set; }
        public uint Width { get; set; }
    }
    public class VideoCompression { }
    public class VirtualDubConfig { public VclBinaryData InternalData { get; set; } }
}

namespace Ixvotix.AudioLab
{
    public class AudioCompression { }
    public class AudioFormatBasic
    {
        public uint Bits { get; set; }
        public Speakers ChannelMask { get; set; }
        public uint Channels { get; set; }
        public uint SampleRate { get; set; }
    }
    public class DSAudioCompression { }
    public class DSGraph { public SourcePin GraphPin { get; set; } }
}

namespace Ixvotix.PlotLab
{
    using Ixvotix.SignalLab;

    public class AxisFormat { public int Precision { get; set; } }
    public class AxisToolBar
    {
        public Color BorderColor { get; set; }
        public Color ButtonColor { get; set; }
        public AxisToolBarButtons Buttons { get; set; }
        public Color DisabledColor { get; set; }
        public Color GlyphColor { get; set; }
        public Color MouseDownBorderColor { get; set; }
        public Color MouseDownButtonColor { get; set; }
        public Color MouseOverBorderColor { get; set; }
        public Color MouseOverButtonColor { get; set; }
    }
    public class AxisToolBarButtons
    {
        public DisplayToolBarButton ZoomIn { get; set; }
        public DisplayToolBarButton ZoomOff { get; set; }
        public DisplayToolBarButton ZoomOneDir { get; set; }
        public DisplayToolBarButton ZoomOut { get; set; }
    }
    public class BasicAxisValue { public VclBinaryData InternalData { get; set; } public double Value { get; set; } }
    public class BasicScopeAxisValue
    {
        public double DataValue { get; set; }
        public VclBinaryData InternalData { get; set; }
        public DisplayValueRange Range { get; set; }
        public double Value { get; set; }
    }
    public class ChannelItemHighlighting { public Color Color { get; set; } }
    public class ChannelMouseHitPoint { public Color Color { get; set; } public OptionalLabel PointLabel { get; set; } }
    public class DisplayAxisCursorSettings { }
    public class DisplayAxisZoom { public DisplayValueRange Range { get; set; } }
    public class DisplayGridDirectionalLinesSettings { public DisplayGridLineSettings Lines { get; set; } public DisplayGridLineSettings ZeroLine { get; set; } }
    public class DisplayGridLineSettings { public VclPen Pen { get; set; } }
    public class DisplayHighlighting
    {
        public ChannelItemHighlighting ChannelLinks { get; set; }
        public ChannelItemHighlighting Channels { get; set; }
        public DisplayItemHighlighting CursorLinks { get; set; }
        public DisplayItemHighlighting Cursors { get; set; }
        public DisplayItemHighlighting Ellipses { get; set; }
        public DisplayItemHighlighting Markers { get; set; }
        public ChannelMouseHitPoint MouseHitPoint { get; set; }
        public DisplayItemHighlighting Zones { get; set; }
    }
    public class DisplayItemHighlighting { public Color Color { get; set; } }
    public class DisplayLabel { public VclFont Font { get; set; } public string Text { get; set; } }
    public class DisplayOptionalValue { public bool Enabled { get; set; } public double Value { get; set; } }
    public class DisplayTitle
    {
        public DisplayViewBackground Background { get; set; }
        public VclFont Font { get; set; }
        public string Text { get; set; }
        public DisplayViewSize ViewSize { get; set; }
    }
    public class DisplayTitleLabel { public VclFont Font { get; set; } public string Text { get; set; } }
    public class DisplayToolBar
    {
        public Color BorderColor { get; set; }
        public Color ButtonColor { get; set; }
        public DisplayToolBarButtons Buttons { get; set; }
        public Color DisabledColor { get; set; }
        public Color GlyphColor { get; set; }
        public Color MouseDownBorderColor { get; set; }
        public Color MouseDownButtonColor { get; set; }
        public Color MouseOverBorderColor { get; set; }
        public Color MouseOverButtonColor { get; set; }
        public ToolBarPosition Position { get; set; }
    }
    public class DisplayToolBarButton { public bool Visible { get; set; } }
    public class DisplayToolBarButtons
    {
        public DisplayToolBarButton Copy { get; set; }
        public DisplayToolBarButton Hold { get; set; }
        public DisplayToolBarButton Print { get; set; }
        public DisplayToolBarButton Save { get; set; }
        public DisplayToolBarButton Setup { get; set; }
        public DisplayToolBarButton XYZoomOn { get; set; }
        public DisplayToolBarButton ZoomIn { get; set; }
        public DisplayToolBarButton ZoomMode { get; set; }
        public DisplayToolBarButton ZoomNext { get; set; }
        public DisplayToolBarButton ZoomOff { get; set; }
        public DisplayToolBarButton ZoomOut { get; set; }
        public DisplayToolBarButton ZoomPrevious { get; set; }
    }
    public class DisplayTrails { public Color Color { get; set; } public VclFont Font { get; set; } }
    public class DisplayValueRange { public DisplayOptionalValue High { get; set; } public DisplayOptionalValue Low { get; set; } }
    public class DisplayViewBackground { public Color Color { get; set; } }
    public class DisplayViewSize { public uint Size { get; set; } }
    public class DisplayZoom { public Color SelectionColor { get; set; } }
    public class LegendGroup { public DisplayLabel Caption { get; set; } public bool Visible { get; set; } }
    public class LegendViewButtonSettings
    {
        public Color BorderColor { get; set; }
        public Color ButtonColor { get; set; }
        public Color DisabledColor { get; set; }
        public Color GlyphColor { get; set; }
        public Color MouseDownBorderColor { get; set; }
        public Color MouseDownColor { get; set; }
        public Color MouseOverBorderColor { get; set; }
        public Color MouseOverColor { get; set; }
    }
    public class MajorTicks { public TicksStart StartFrom { get; set; } public double Step { get; set; } }
    public class MaxScopeAxisValue
    {
        public double DataValue { get; set; }
        public VclBinaryData InternalData { get; set; }
        public DisplayValueRange Range { get; set; }
        public BasicAxisValue Tick { get; set; }
        public double Value { get; set; }
    }
    public class MinorTicks { public int Count { get; set; } }
    public class ScopeAutoScaling
    {
        public uint MaxHistory { get; set; }
        public ScopeAutoScalingSpace SpaceAbove { get; set; }
        public ScopeAutoScalingSpace SpaceBelow { get; set; }
    }
    public class ScopeAutoScalingSpace { public uint Space { get; set; } public uint Threshold { get; set; } }
    public class ScopeAxisValue
    {
        public double DataValue { get; set; }
        public VclBinaryData InternalData { get; set; }
        public DisplayValueRange Range { get; set; }
        public BasicAxisValue Tick { get; set; }
        public double Value { get; set; }
    }
    public enum ScopeChannelMode { Points }
    public class ScopeDataView
    {
        public DisplayViewBackground Background { get; set; }
        public DisplayGridLineSettings Border { get; set; }
        public VclBinaryData InternalData { get; set; }
    }
    public class ScopeLegendView
    {
        public ViewAlign Align { get; set; }
        public DisplayViewBackground Background { get; set; }
        public LegendViewButtonSettings Buttons { get; set; }
        public LegendGroup ChannelLinks { get; set; }
        public LegendGroup Channels { get; set; }
        public LegendGroup CursorLinks { get; set; }
        public LegendGroup Cursors { get; set; }
        public LegendGroup Ellipses { get; set; }
        public VclFont Font { get; set; }
        public VclBinaryData InternalData { get; set; }
        public LegendGroup MarkerGroups { get; set; }
        public DisplayViewSize ViewSize { get; set; }
        public LegendGroup Zones { get; set; }
    }
    public class ScopeMaxSample { public uint Value { get; set; } }
    public class ScopeXAxis
    {
        public ViewAlign Align { get; set; }
        public DisplayTitleLabel AxisLabel { get; set; }
        public DisplayViewBackground Background { get; set; }
        public ViewButtonSettings Button { get; set; }
        public Color Color { get; set; }
        public DisplayAxisCursorSettings CursorSettings { get; set; }
        public DisplayGridDirectionalLinesSettings DataView { get; set; }
        public VclFont Font { get; set; }
        public AxisFormat Format { get; set; }
        public VclBinaryData InternalData { get; set; }
        public MajorTicks MajorTicks { get; set; }
        public MaxScopeAxisValue Max { get; set; }
        public ScopeMaxSample MaxSample { get; set; }
        public ScopeAxisValue Min { get; set; }
        public MinorTicks MinorTicks { get; set; }
        public AxisToolBar ToolBar { get; set; }
        public Color TrackColor { get; set; }
        public ScopeXAxisUnitScale UnitScale { get; set; }
        public DisplayViewSize ViewSize { get; set; }
        public DisplayAxisZoom Zooming { get; set; }
    }
    public class ScopeXAxisUnitScale { public int Exponent { get; set; } }
    public class ScopeYAxis
    {
        public ViewAlign Align { get; set; }
        public ScopeAutoScaling AutoScaling { get; set; }
        public DisplayTitleLabel AxisLabel { get; set; }
        public DisplayViewBackground Background { get; set; }
        public ViewButtonSettings Button { get; set; }
        public Color Color { get; set; }
        public DisplayAxisCursorSettings CursorSettings { get; set; }
        public DisplayGridDirectionalLinesSettings DataView { get; set; }
        public VclFont Font { get; set; }
        public AxisFormat Format { get; set; }
        public VclBinaryData InternalData { get; set; }
        public MajorTicks MajorTicks { get; set; }
        public BasicScopeAxisValue Max { get; set; }
        public BasicScopeAxisValue Min { get; set; }
        public MinorTicks MinorTicks { get; set; }
        public AxisToolBar ToolBar { get; set; }
        public Color TrackColor { get; set; }
        public DisplayViewSize ViewSize { get; set; }
        public DisplayAxisZoom Zooming { get; set; }
    }
    public class TicksStart { public double StartFrom { get; set; } }
    public class ToolBarPosition { }
    public enum ViewAlign { Left, Right, Bottom }
    public class ViewButtonSettings
    {
        public bool Enabled { get; set; }
        public Color MouseDownBorderColor { get; set; }
        public Color MouseDownColor { get; set; }
        public Color MouseOverBorderColor { get; set; }
        public Color MouseOverColor { get; set; }
    }
}
