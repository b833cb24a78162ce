// Stand-in for the VideoLab components the VB program runs (frames, filters, loggers), which are not
// to be had here. Frames travel between pins as VideoBuffer objects, on the capture device's thread.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Runtime.InteropServices;
using OpenWire.Proxy;
using Vcl;

namespace Ixvotix.VideoLab
{
    // One frame: 24-bit B,G,R pixels, rows top-down without padding. Never changed once sent.
    public class VideoBuffer
    {
        public VideoBuffer(int width, int height, double frameRate)
        {
            Width = width; Height = height; FrameRate = frameRate; Data = new byte[width * height * 3];
        }
        public int Width { get; private set; }
        public int Height { get; private set; }
        public double FrameRate { get; private set; }
        public byte[] Data { get; private set; }

        // A new Bitmap holding this frame.
        public Bitmap ToBitmap()
        {
            Bitmap bitmap = new Bitmap(Width, Height, PixelFormat.Format24bppRgb);
            BitmapData bits = bitmap.LockBits(new Rectangle(0, 0, Width, Height), ImageLockMode.WriteOnly, PixelFormat.Format24bppRgb);
            for (int y = 0; y < Height; y++)
                Marshal.Copy(Data, y * Width * 3, bits.Scan0 + y * bits.Stride, Width * 3);
            bitmap.UnlockBits(bits);
            return bitmap;
        }
    }

    internal static class FramePins
    {
        // Binds the pin assigned to a property to its owner, keeping the pin's link.
        public static SinkPin Bind(object owner, string name, SinkPin value, Action<VideoBuffer> handler)
        {
            SinkPin pin = new SinkPin(owner, name, value);
            pin.Received = data => { VideoBuffer frame = data as VideoBuffer; if (frame != null) handler(frame); };
            return pin;
        }
    }

    // A component as the designers create it: (IContainer) constructor and ISupportInitialize.
    public class VideoComponent : Component, ISupportInitialize
    {
        public VideoComponent(IContainer container) { if (container != null) container.Add(this); }
        public VclBinaryData InternalData { get; set; }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }

    // Takes frames on InputPin, processes them and sends the result on OutputPin.
    public class VideoFilter : VideoComponent
    {
        SinkPin inputPin;
        SourcePin outputPin;

        public VideoFilter(IContainer container) : base(container) { InputPin = null; OutputPin = null; }

        public SinkPin InputPin { get { return inputPin; } set { inputPin = FramePins.Bind(this, "InputPin", value, Process); } }
        public SourcePin OutputPin { get { return outputPin; } set { outputPin = new SourcePin(this, "OutputPin", value); } }
        public SinkPin EnablePin { get; set; }

        protected virtual void Process(VideoBuffer frame) { outputPin.Send(frame); }
    }

    public class ChangeRate : VideoFilter
    {
        public ChangeRate(IContainer container) : base(container) { }
        public double FrameRate { get; set; }
    }

    // VirtualDub filter plug-ins cannot run here: the filter keeps its settings and passes frames on.
    public class VirtualDub : VideoFilter
    {
        public VirtualDub(IContainer container) : base(container) { }
        public VirtualDubConfig Config { get; set; }
        public bool Enabled { get; set; }
        public string FilterFileName { get; set; }
        public string FilterName { get; set; }
        public OptionalRectRegion WorkArea { get; set; }
    }

    // While Enabled, applies its type's 3x3 kernel to each frame (the border rows and columns stay).
    public class FixedFilter : VideoFilter
    {
        static readonly int[][] kernels =
        {
            new[] { 1, 2, 1, 2, 4, 2, 1, 2, 1 },    // Gaussian
            new[] { 1, 1, 1, 1, 1, 1, 1, 1, 1 },    // LowPass
            new[] { 0, -1, 0, -1, 5, -1, 0, -1, 0 } // Sharpen
        };

        public FixedFilter(IContainer container) : base(container) { }
        public bool Enabled { get; set; }
        public FixedFilterType FilterType { get; set; }
        public OptionalRectRegion WorkArea { get; set; }

        protected override void Process(VideoBuffer frame)
        {
            base.Process(Enabled ? Convolve(frame, kernels[(int)FilterType]) : frame);
        }

        static VideoBuffer Convolve(VideoBuffer frame, int[] k)
        {
            int divisor = 0;
            foreach (int weight in k) divisor += weight;
            VideoBuffer result = new VideoBuffer(frame.Width, frame.Height, frame.FrameRate);
            byte[] src = frame.Data, dst = result.Data;
            Array.Copy(src, dst, src.Length);
            int stride = frame.Width * 3;
            for (int y = 1; y < frame.Height - 1; y++)
                for (int p = y * stride + 3, end = (y + 1) * stride - 3; p < end; p++)
                {
                    int sum = k[0] * src[p - stride - 3] + k[1] * src[p - stride] + k[2] * src[p - stride + 3]
                            + k[3] * src[p - 3] + k[4] * src[p] + k[5] * src[p + 3]
                            + k[6] * src[p + stride - 3] + k[7] * src[p + stride] + k[8] * src[p + stride + 3];
                    sum /= divisor;
                    dst[p] = (byte)(sum < 0 ? 0 : sum > 255 ? 255 : sum);
                }
            return result;
        }
    }

    public class VideoProcessDataEventArgs : EventArgs
    {
        public VideoProcessDataEventArgs(VideoBuffer inBuffer) { InBuffer = inBuffer; }
        public VideoBuffer InBuffer { get; private set; }
    }

    // Raises ProcessData for every frame, on the thread that carries it, and passes the frame on.
    public class GenericFilter : VideoFilter
    {
        public GenericFilter(IContainer container) : base(container) { }
        public event EventHandler<VideoProcessDataEventArgs> ProcessData;

        protected override void Process(VideoBuffer frame)
        {
            EventHandler<VideoProcessDataEventArgs> handler = ProcessData;
            if (handler != null) handler(this, new VideoProcessDataEventArgs(frame));
            base.Process(frame);
        }
    }

    // Writes the frames it receives to FileName as an uncompressed AVI, finished by Close. Close also
    // disconnects InputPin: a frame still on its way from the source's copy of its sinks, or one
    // arriving after the pin was disconnected, is dropped until the pin is connected again.
    public class VideoLogger : VideoComponent
    {
        readonly object sync = new object();
        SinkPin inputPin;
        AviFileWriter writer;

        public VideoLogger(IContainer container) : base(container) { InputPin = null; }

        public SinkPin InputPin { get { return inputPin; } set { inputPin = FramePins.Bind(this, "InputPin", value, Write); } }
        public SinkPin AudioInputPin { get; set; }
        public SinkPin EnablePin { get; set; }
        public SinkPin FileNamePin { get; set; }
        public string FileName { get; set; }

        void Write(VideoBuffer frame)
        {
            lock (sync)
            {
                if (inputPin.Source == null) return;
                if (writer == null && !string.IsNullOrEmpty(FileName)) writer = new AviFileWriter(FileName, frame);
                if (writer != null) writer.Write(frame);
            }
        }

        public void Close()
        {
            lock (sync)
            {
                inputPin.Disconnect();
                if (writer != null) writer.Close();
                writer = null;
            }
        }

        protected override void Dispose(bool disposing) { if (disposing) Close(); base.Dispose(disposing); }
    }

    public class AVILogger : VideoLogger
    {
        public AVILogger(IContainer container) : base(container) { }
        public AudioLab.AudioCompression AudioCompression { get; set; }
        public VideoCompression Compression { get; set; }
    }

    // The MPEG logger: there is no encoder here, so it writes the same uncompressed AVI stream.
    public class DSVideoLogger : VideoLogger
    {
        public DSVideoLogger(IContainer container) : base(container) { }
        public AudioLab.DSAudioCompression AudioCompression { get; set; }
        public AudioLab.DSGraph Graph { get; set; }
        public SinkPin TextInputPin { get; set; }
        public DSVideoCompression VideoCompression { get; set; }
    }

    // RIFF 'AVI ' with one BI_RGB 24-bit bottom-up video stream, frames as '00db' chunks and an idx1
    // index. The headers are written again with the frame count on Close. Frames of another size
    // than the first are left out.
    internal sealed class AviFileWriter
    {
        const int MoviList = 212;   // 'RIFF' header (12) + the 'hdrl' list (200)
        readonly BinaryWriter file;
        readonly int width, height, frameSize;
        readonly double rate;
        readonly List<uint> offsets = new List<uint>();

        public AviFileWriter(string path, VideoBuffer first)
        {
            width = first.Width; height = first.Height;
            rate = first.FrameRate > 0 ? first.FrameRate : 30;
            frameSize = ((width * 3 + 3) & ~3) * height;
            file = new BinaryWriter(new FileStream(path, FileMode.Create, FileAccess.Write, FileShare.Read));
            WriteHeaders(0);
        }

        void Four(string code) { file.Write(System.Text.Encoding.ASCII.GetBytes(code)); }

        void WriteHeaders(long moviEnd)
        {
            file.Seek(0, SeekOrigin.Begin);
            uint frames = (uint)offsets.Count;
            Four("RIFF"); file.Write((uint)Math.Max(0, file.BaseStream.Length - 8)); Four("AVI ");
            Four("LIST"); file.Write(192u); Four("hdrl");
            Four("avih"); file.Write(56u);
            file.Write((uint)(1000000 / rate)); file.Write((uint)(frameSize * rate)); file.Write(0u);
            file.Write(0x10u); file.Write(frames); file.Write(0u); file.Write(1u); file.Write((uint)frameSize);
            file.Write((uint)width); file.Write((uint)height); file.Write(new byte[16]);
            Four("LIST"); file.Write(116u); Four("strl");
            Four("strh"); file.Write(56u); Four("vids"); Four("DIB ");
            file.Write(0u); file.Write((ushort)0); file.Write((ushort)0); file.Write(0u);
            file.Write(1000u); file.Write((uint)(rate * 1000)); file.Write(0u); file.Write(frames);
            file.Write((uint)frameSize); file.Write(uint.MaxValue); file.Write(0u);
            file.Write((short)0); file.Write((short)0); file.Write((short)width); file.Write((short)height);
            Four("strf"); file.Write(40u);
            file.Write(40u); file.Write(width); file.Write(height); file.Write((ushort)1); file.Write((ushort)24);
            file.Write(0u); file.Write((uint)frameSize); file.Write(new byte[16]);
            Four("LIST"); file.Write((uint)Math.Max(4, moviEnd - MoviList - 8)); Four("movi");
            file.Seek(0, SeekOrigin.End);
        }

        public void Write(VideoBuffer frame)
        {
            if (frame.Width != width || frame.Height != height) return;
            offsets.Add((uint)(file.BaseStream.Position - MoviList - 8));
            Four("00db"); file.Write((uint)frameSize);
            byte[] padding = new byte[frameSize / height - width * 3];
            for (int y = height - 1; y >= 0; y--)
            {
                file.Write(frame.Data, y * width * 3, width * 3);
                file.Write(padding);
            }
        }

        public void Close()
        {
            long moviEnd = file.BaseStream.Position;
            Four("idx1"); file.Write((uint)(offsets.Count * 16));
            foreach (uint offset in offsets)
            {
                Four("00db"); file.Write(0x10u); file.Write(offset); file.Write((uint)frameSize);
            }
            WriteHeaders(moviEnd);
            file.Close();
        }
    }
}
