// Stand-in for the VideoLab/AudioLab capture device pieces the VB program uses (the library and a
// DirectShow camera are not to be had here): a device with one source that generates a test pattern.
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Threading;
using OpenWire.Proxy;
using Vcl;

namespace Ixvotix.AudioLab
{
    public class DSDevice
    {
        // There is one device: the selection stays as it is.
        public bool ShowDeviceSelctDialog() { return true; }
    }

    public class DSSwitches
    {
        public VclBinaryData InternalData { get; set; }
        public bool LinkRelated { get; set; }
        public bool UseCurrent { get; set; }
        // There is one source: the selection stays as it is.
        public bool ShowDialog() { return true; }
    }

    public struct Speakers
    {
        public Speakers(int value) { Value = value; }
        public int Value { get; }
    }
}

namespace Ixvotix.VideoLab
{
    using Ixvotix.AudioLab;

    public class DSVideoCaptureDevice : DSDevice
    {
        public string DeviceName { get; set; }
        public VclBinaryData InternalData { get; set; }
    }

    // A picture control of the device: range 0..255, its default being the value it starts with.
    public class DSIntegerAdjustmentProperty
    {
        public DSAdjustmentMode Mode { get; set; }
        public int Value { get; set; }
        public int Min { get { return 0; } }
        public int Max { get { return 255; } }
        public int DefaultValue { get; internal set; }
    }

    public class DSInterlacing
    {
        public bool Interlaced { get; internal set; }
    }

    // From EndInit until Stop, and again after Start, sends generated frames of VideoSize at
    // FrameRate through OutputPin on a worker thread: shaded colour bars that scroll, over a textured
    // gradient whose blue level changes from frame to frame. Brightness and Contrast act on them.
    public class DSCapture : VideoComponent
    {
        SourcePin outputPin;
        volatile Thread worker;

        public DSCapture(IContainer container) : base(container)
        {
            OutputPin = null;
            Interlacing = new DSInterlacing();
        }

        public DSAdjustment Adjustment { get; set; }
        public DSVLAudioCaptureDevice AudioCaptureDevice { get; set; }
        public AudioFormatBasic AudioFormat { get; set; }
        public SourcePin AudioOutputPin { get; set; }
        public DSAudioPreview AudioPreview { get; set; }
        public DSSwitches AudioSources { get; set; }
        public SourcePin CaptionOutputPin { get; set; }
        public ClosedCaptions ClosedCaptions { get; set; }
        public StatePin EnablePin { get; set; }
        public CaptureFrameRate FrameRate { get; set; }
        public DSCaptureGraph Graph { get; set; }
        public SourcePin OutputPin { get { return outputPin; } set { outputPin = new SourcePin(this, "OutputPin", value); } }
        public DSTVTuner TVTuner { get; set; }
        public DSVideoCaptureDevice VideoCaptureDevice { get; set; }
        public DSVideoPreview VideoPreview { get; set; }
        public OptionalVideoSize VideoSize { get; set; }
        public DSSwitches VideoSources { get; set; }
        public DSInterlacing Interlacing { get; private set; }

        public override void EndInit()
        {
            DSAdjustment a = Adjustment;
            if (a != null)
                foreach (DSIntegerAdjustmentProperty p in new[] { a.Brightness, a.Contrast, a.Gain, a.Gamma, a.Hue, a.Saturation, a.Sharpness, a.WhiteBalance })
                    if (p != null) p.DefaultValue = p.Value;
            Start();
        }

        public void Start()
        {
            lock (this)
            {
                if (worker != null) return;
                worker = new Thread(Run) { IsBackground = true, Name = "DSCapture" };
                worker.Start();
            }
        }

        public void Stop()
        {
            Thread running;
            lock (this) { running = worker; worker = null; }
            if (running != null && running != Thread.CurrentThread) running.Join(2000);
        }

        protected override void Dispose(bool disposing) { if (disposing) Stop(); base.Dispose(disposing); }

        void Run()
        {
            Stopwatch clock = Stopwatch.StartNew();
            for (long n = 0; worker == Thread.CurrentThread; n++)
            {
                long started = clock.ElapsedMilliseconds;
                double rate = FrameRate != null && FrameRate.Rate > 0 ? FrameRate.Rate : 30;
                try { outputPin.Send(Generate(n, rate)); }
                catch (Exception e) { Trace.WriteLine(e); }
                long wait = (long)(1000 / rate) - (clock.ElapsedMilliseconds - started);
                if (wait > 0) Thread.Sleep((int)wait);
            }
        }

        VideoBuffer Generate(long n, double rate)
        {
            int width = VideoSize != null && VideoSize.Width > 0 ? (int)VideoSize.Width : 640;
            int height = VideoSize != null && VideoSize.Height > 0 ? (int)VideoSize.Height : 480;
            byte[] level = new byte[256];
            int brightness = Adjust(Adjustment == null ? null : Adjustment.Brightness);
            DSIntegerAdjustmentProperty contrast = Adjustment == null ? null : Adjustment.Contrast;
            double gain = contrast == null || contrast.DefaultValue <= 0 ? 1 : (double)contrast.Value / contrast.DefaultValue;
            for (int v = 0; v < 256; v++)
            {
                int c = (int)((v - 128) * gain) + 128 + brightness;
                level[v] = (byte)(c < 0 ? 0 : c > 255 ? 255 : c);
            }

            VideoBuffer frame = new VideoBuffer(width, height, rate);
            byte[] d = frame.Data;
            int barsHeight = height * 2 / 3, shift = (int)(n * 4 % width);
            for (int y = 0, i = 0; y < height; y++)
                for (int x = 0; x < width; x++, i += 3)
                {
                    int b, g, r;
                    if (y < barsHeight)
                    {
                        int bar = 7 - (x + shift) % width * 8 / width;  // white, yellow, cyan, green, magenta, red, blue, black
                        int on = 191 - y * 95 / barsHeight, off = on - 96;
                        b = (bar & 1) != 0 ? on : off; r = (bar & 2) != 0 ? on : off; g = (bar & 4) != 0 ? on : off;
                    }
                    else
                    {
                        int texture = (x / 4 + y / 4) % 2 * 48, row = (y - barsHeight) * 100 / (height - barsHeight);
                        r = x * 207 / width + texture; g = row * 2 + texture; b = row + (int)(n * 3 % 108) + texture;
                    }
                    d[i] = level[b]; d[i + 1] = level[g]; d[i + 2] = level[r];
                }
            return frame;
        }

        static int Adjust(DSIntegerAdjustmentProperty p) { return p == null ? 0 : p.Value - p.DefaultValue; }
    }
}
