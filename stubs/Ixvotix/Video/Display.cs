// Stand-in for the VideoLab/PlotLab display pieces the VB program uses (image display, histogram,
// scope), which are not to be had here. Frames arrive on the capture thread; the controls keep what
// they received and repaint on the UI thread.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using OpenWire.Proxy;
using Vcl;

namespace OpenWire.Proxy
{
    // An ordered list of pins; connects to another list item by item.
    public class PinList : Collection<Pin>
    {
        public OpenWire.PinConnections ConnectionData { get; set; }

        public void Connect(PinList other)
        {
            for (int i = 0; i < Math.Min(Count, other.Count); i++)
            {
                if (this[i] is SinkPin && other[i] is SourcePin) ((SinkPin)this[i]).Connect((SourcePin)other[i]);
                else if (this[i] is SourcePin && other[i] is SinkPin) ((SourcePin)this[i]).Connect((SinkPin)other[i]);
            }
        }

        // Binds a list assigned to a property to its owner: it takes over the owner's pins.
        public static PinList Bind(PinList value, PinList current)
        {
            if (value == null) return current;
            foreach (Pin pin in current) if (!value.Contains(pin)) value.Add(pin);
            return value;
        }
    }
}

namespace Ixvotix.VideoLab
{
    // Shows the last frame it received.
    public class DSImageDisplay : Control, ISupportInitialize
    {
        readonly object sync = new object();
        SinkPin inputPin;
        Bitmap shown;

        public DSImageDisplay(IContainer container)
        {
            if (container != null) container.Add(this);
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint, true);
            InputPin = null;
        }

        public AspectRatio AspectRatio { get; set; }
        public AudioLab.DSGraph Graph { get; set; }
        public SinkPin InputPin { get { return inputPin; } set { inputPin = FramePins.Bind(this, "InputPin", value, Display); } }
        public VclBinaryData InternalData { get; set; }
        public bool Proportional { get; set; }
        public bool Stretch { get; set; }
        public SourcePin UserControlOutputPin { get; set; }
        public void BeginInit() { }
        public void EndInit() { }

        void Display(VideoBuffer frame)
        {
            Bitmap bitmap = frame.ToBitmap();
            lock (sync)
            {
                if (shown != null) shown.Dispose();
                shown = bitmap;
            }
            UiRefresh.Invalidate(this);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            lock (sync)
                if (shown != null)
                    e.Graphics.DrawImage(shown, Stretch ? ClientRectangle : new Rectangle(0, 0, shown.Width, shown.Height));
        }
    }

    internal static class UiRefresh
    {
        // Asks for a repaint from any thread, without waiting for the UI thread.
        public static void Invalidate(Control control)
        {
            try { if (control.IsHandleCreated) control.BeginInvoke(new MethodInvoker(control.Invalidate)); }
            catch (InvalidOperationException) { }
        }
    }

    // Counts each frame's red, green and blue levels from LowerLevel to UpperLevel and sends the
    // three counts (double arrays) through OutputPins, in that order.
    public class Histogram : VideoComponent
    {
        SinkPin inputPin;
        PinList outputPins = new PinList();

        public Histogram(IContainer container) : base(container)
        {
            InputPin = null;
            foreach (string name in new[] { "Red", "Green", "Blue" }) outputPins.Add(new SourcePin(this, name));
            UpperLevel = 255;
        }

        public SinkPin InputPin { get { return inputPin; } set { inputPin = FramePins.Bind(this, "InputPin", value, Count); } }
        public PinList OutputPins { get { return outputPins; } set { outputPins = PinList.Bind(value, outputPins); } }
        public ushort LowerLevel { get; set; }
        public ushort UpperLevel { get; set; }

        void Count(VideoBuffer frame)
        {
            int low = LowerLevel, high = Math.Min((int)UpperLevel, 255);
            if (high < low) return;
            double[][] counts = { new double[high - low + 1], new double[high - low + 1], new double[high - low + 1] };
            byte[] d = frame.Data;
            for (int i = 0; i < d.Length; i += 3)
                for (int c = 0; c < 3; c++)
                {
                    int v = d[i + 2 - c];   // R, G, B from B,G,R bytes
                    if (v >= low && v <= high) counts[c][v - low]++;
                }
            for (int c = 0; c < 3; c++) ((SourcePin)outputPins[c]).Send(counts[c]);
        }
    }
}

namespace Ixvotix.PlotLab
{
    using Ixvotix.SignalLab;

    public class ScopePoints
    {
        public DisplayBrush Brush { get; set; }
        public VclBinaryData InternalData { get; set; }
        public VclPen Pen { get; set; }
        public uint Size { get; set; }
    }

    // A channel keeps the last data (a double array) its input pin received.
    public class ScopeChannel
    {
        public ScopeChannel()
        {
            InputPin = new SinkPin(this, "InputPin");
            InputPin.Received = data =>
            {
                double[] values = data as double[];
                if (values == null) return;
                Data = values;
                if (Owner != null) Ixvotix.VideoLab.UiRefresh.Invalidate(Owner);
            };
        }

        public ScopeChannelMode ChannelMode { get; set; }
        public Color Color { get; set; }
        public VclBinaryData InternalData { get; set; }
        public string Name { get; set; }
        public ScopePoints Points { get; set; }
        public int Tag { get; set; }
        public int XAxisIndex { get; set; }
        public int YAxisIndex { get; set; }
        public SinkPin InputPin { get; private set; }
        public double[] Data { get; private set; }
        internal Scope Owner { get; set; }
    }

    public class ScopeChannels : Collection<ScopeChannel>
    {
        readonly Scope owner;
        internal ScopeChannels(Scope owner) { this.owner = owner; }

        public void AddRange(ScopeChannel[] channels) { foreach (ScopeChannel channel in channels) Add(channel); }

        protected override void InsertItem(int index, ScopeChannel item)
        {
            base.InsertItem(index, item);
            item.Owner = owner;
            owner.InputPins.Add(item.InputPin);
        }
    }

    // Plots each channel's data as points: x is the sample index, y is scaled to the largest value.
    public class Scope : Control, ISupportInitialize
    {
        PinList inputPins = new PinList();

        public Scope(IContainer container)
        {
            if (container != null) container.Add(this);
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint | ControlStyles.ResizeRedraw, true);
            Channels = new ScopeChannels(this);
        }

        public ScopeChannels Channels { get; private set; }
        public PinList InputPins { get { return inputPins; } set { inputPins = PinList.Bind(value, inputPins); } }
        public ScopeDataView DataView { get; set; }
        public DisplayHighlighting Highlighting { get; set; }
        public VclBinaryData InternalData { get; set; }
        public ScopeLegendView Legend { get; set; }
        public uint RefreshInterval { get; set; }
        public uint SizeLimit { get; set; }
        public DisplayTitle Title { get; set; }
        public DisplayToolBar ToolBar { get; set; }
        public DisplayTrails Trails { get; set; }
        public ScopeXAxis XAxis { get; set; }
        public PinList XInputPins { get; set; }
        public ScopeYAxis YAxis { get; set; }
        public DisplayZoom Zooming { get; set; }
        public void BeginInit() { }
        public void EndInit() { }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            Rectangle area = Rectangle.Inflate(ClientRectangle, -10, -10);
            double top = 1;
            foreach (ScopeChannel channel in Channels)
                if (channel.Data != null) foreach (double v in channel.Data) top = Math.Max(top, v);
            foreach (ScopeChannel channel in Channels)
            {
                double[] data = channel.Data;
                if (data == null || data.Length == 0) continue;
                int size = channel.Points != null && channel.Points.Size > 0 ? (int)channel.Points.Size : 3;
                using (Brush brush = new SolidBrush(channel.Color))
                    for (int i = 0; i < data.Length; i++)
                    {
                        float x = area.Left + (float)area.Width * i / Math.Max(1, data.Length - 1);
                        float y = area.Bottom - (float)(area.Height * data[i] / top);
                        e.Graphics.FillRectangle(brush, x - size / 2f, y - size / 2f, size, size);
                    }
            }
        }
    }
}
