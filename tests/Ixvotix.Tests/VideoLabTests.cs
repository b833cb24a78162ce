using System.ComponentModel;
using System.Linq;
using Ixvotix.VideoLab;
using Xunit;

public class VideoLabTests
{
    [Fact]
    public void ValuesAreKeptAcrossOpenVcl()
    {
        using (var container = new Container())
        {
            var capture = new AxisCapture(container);
            capture.BeginInit();
            capture.URL = "http://camera.local/";
            capture.FrameRate = 12.5;
            capture.Login.UserName = "viewer";
            Assert.Equal(0, capture.Get_Own_Handle());
            Assert.Equal("http://camera.local/", capture.URL);
            capture.EndInit();

            Assert.False(capture.Get_Has_Storage() || capture.Login.Get_Has_Storage());
            Assert.Equal(12.5, capture.FrameRate);
            Assert.Equal("viewer", capture.Login.UserName);
            Assert.True(capture.Enabled);
            capture.URL = "http://other.local/";
            Assert.Equal("http://other.local/", Vcl.Native.Access.VCL_GetStringProperty(capture.Get_Own_Handle(), "URL"));
        }
    }

    [Fact]
    public void DrawMarkersKeepTheirItems()
    {
        var layer = new DrawMarkersLayer((IComponent)null);
        layer.BeginInit();
        DrawMarker first = layer.Markers.Add();
        first.X = 3;
        layer.Markers.Insert(0, new DrawMarker { X = 7, Y = 8 });
        layer.Markers.Add(2);
        layer.Markers.Remove(3);
        layer.CoordinateMode = Ixvotix.SignalLab.CoordinateMode.Normalized;
        layer.EndInit();

        Assert.Equal(Ixvotix.SignalLab.CoordinateMode.Normalized, layer.CoordinateMode);

        Assert.Equal(1, layer.Markers.IndexOf(first));
        Assert.Equal(new[] { 7, 3, 0 }, Enumerable.Range(0, 3).Select(i => layer.Markers[i].X));
        Assert.Equal(8, layer.Markers[0].Y);
        var copy = new DrawMarkersLayer();
        copy.Markers = layer.Markers;
        Assert.Equal(new[] { 7, 3, 0 }, Enumerable.Range(0, copy.Markers.Count).Select(i => copy.Markers[i].X));
    }
}
