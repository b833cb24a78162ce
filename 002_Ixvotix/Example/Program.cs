// Example: an Axis camera, a resize and a draw with a text and a shape layer; prints what each gives back.
using System;
using System.Drawing;
using Ixvotix.VideoLab;

static class Program
{
    static void Main()
    {
        var capture = new AxisCapture();
        capture.URL = "http://camera.local/";
        capture.Login.UserName = "viewer";
        capture.Login.Password = "secret";
        capture.FrameRate = 12.5;
        capture.Open();
        capture.Start();

        var resize = new Resize();
        resize.Width = 320;
        resize.Height = 240;
        resize.OutputRegion.Mode = ResizeMode.Keep;
        resize.OutputRegion.Width = 160;
        resize.OutputRegion.Height = 120;

        var text = new DrawTextLayer();
        text.Text = "Camera 1";
        text.X = 10;
        text.Y = 20;
        var shape = new DrawShapeLayer();
        shape.ShapeType = DrawShapeType.Rectangle;
        shape.Width = 100;
        shape.Height = 50;
        var draw = new Draw();
        draw.BackgroundColor = Color.FromArgb(128, 0, 0, 255);
        draw.Layers.Add(text);
        draw.Layers.Add(shape);
        capture.OutputPin.Connect(draw.ClockPin);
        draw.Start();

        Console.WriteLine("AxisCapture: URL={0} UserName={1} Password={2} FrameRate={3} Enabled={4}",
            capture.URL, capture.Login.UserName, capture.Login.Password, capture.FrameRate, capture.Enabled);
        Console.WriteLine("Resize: Width={0} Height={1} OutputRegion={2} {3}x{4}",
            resize.Width, resize.Height, resize.OutputRegion.Mode, resize.OutputRegion.Width, resize.OutputRegion.Height);
        Console.WriteLine("Draw: BackgroundColor={0} Layers={1}", draw.BackgroundColor, draw.Layers.Count);
        Console.WriteLine("  DrawTextLayer: Text={0} X={1} Y={2}", text.Text, text.X, text.Y);
        Console.WriteLine("  DrawShapeLayer: ShapeType={0} Width={1} Height={2}", shape.ShapeType, shape.Width, shape.Height);
        Console.WriteLine("Pin: AxisCapture.OutputPin -> Draw.ClockPin connected={0}", draw.ClockPin.Source == capture.OutputPin);

        draw.Stop();
        capture.Stop();
        capture.Close();
        draw.Dispose();
        resize.Dispose();
        capture.Dispose();
    }
}
