Imports System.IO
Imports System.Threading
Imports Ixvotix.VideoLab
Imports OpenWire.Proxy

<Collection("Form1")>
Public Class VideoTests
    Private Shared Function Dir() As String
        Dim d = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(d)
        Return d
    End Function

    ' Clicks a path button, answering its save dialog with the given name.
    Friend Shared Sub ChoosePath(f As Global.Forms1.Form1, button As Button, name As String)
        f.SaveFileDialog1.FileName = name
        Dim ok As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler ok.Tick, Sub()
                                For Each d In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.AcceptButton IsNot Nothing AndAlso x IsNot f).ToArray()
                                    ok.Stop()
                                    d.AcceptButton.PerformClick()
                                Next
                            End Sub
        ok.Start()
        button.PerformClick()
    End Sub

    Private Shared Function Shot(c As Control) As String
        Using b As New Bitmap(c.Width, c.Height)
            c.DrawToBitmap(b, New Rectangle(0, 0, c.Width, c.Height))
            Return String.Join(",", Enumerable.Range(0, 20).Select(Function(i) b.GetPixel(i * c.Width \ 20, c.Height \ 3).ToArgb()))
        End Using
    End Function

    <Fact>
    Public Sub Preview_shows_moving_frames()
        Dim f = Form1Fixture.Form
        Dim display = Global.Forms1.My.MyProject.Forms.Preview.DsImageDisplay1
        f.previewcheck.Checked = True
        Thread.Sleep(300)
        Dim a = Shot(display)
        Thread.Sleep(300)
        Dim b = Shot(display)
        f.previewcheck.Checked = False
        Assert.NotEqual(a, b)
        Assert.True(a.Split(","c).Distinct().Count() > 1)
    End Sub

    ' The frame going into Sharpen and the one ChangeRate1 sends for it (the second frame seen).
    Private Shared Function AroundSharpen(f As Global.Forms1.Form1) As VideoBuffer()
        Dim output As VideoBuffer = Nothing, n = 0
        Dim pair As New TaskCompletionSource(Of VideoBuffer())
        Dim outPin As New SinkPin With {.Received = Sub(d) output = d}
        Dim inPin As New SinkPin With {.Received = Sub(d)
                                                       n += 1
                                                       If n = 2 Then pair.TrySetResult({CType(d, VideoBuffer), output})
                                                   End Sub}
        outPin.Connect(f.ChangeRate1.OutputPin)
        inPin.Connect(f.Lowpass.OutputPin)
        Assert.True(pair.Task.Wait(3000))
        inPin.Disconnect()
        outPin.Disconnect()
        Return pair.Task.Result
    End Function

    <Fact>
    Public Sub Sharpen_checkbox_changes_the_frames()
        Dim f = Form1Fixture.Form
        f.sharp_check.Checked = False
        Dim off = AroundSharpen(f)
        f.sharp_check.Checked = True
        Dim sharpened = AroundSharpen(f)
        f.sharp_check.Checked = False
        Assert.Same(off(0), off(1))
        Assert.NotEqual(sharpened(0).Data, sharpened(1).Data)
    End Sub

    <Fact>
    Public Sub Defaults_button_puts_the_sliders_back()
        Dim f = Form1Fixture.Form
        f.Video_Tab.SelectedTab = f.TabPage7
        f.Bright_bar.Value = 200
        f.Video_Dev.Adjustment.Brightness.Value = 200
        f.gammabar.Value = 7
        f.defaultsbutton.PerformClick()
        Assert.Equal(0, f.Bright_bar.Value)
        Assert.Equal(0, f.Video_Dev.Adjustment.Brightness.Value)
        Assert.Equal(100, f.gammabar.Value)
        Assert.Equal("100", f.gammatext.Text)
    End Sub

    <Fact>
    Public Sub Frame_capture_saves_three_images_of_the_chosen_size()
        Dim f = Form1Fixture.Form
        Dim d = Dir()
        f.Video_Tab.SelectedTab = f.TabPage7
        f.VMode_size_Combo.SelectedIndex = 1
        ChoosePath(f, f.Cap_Path_Button, Path.Combine(d, "shot"))
        f.BMP_Check.Checked = True
        f.JPG_Check.Checked = True
        f.TIFF_Check.Checked = True
        f.FrameCap_button.PerformClick()
        Dim files = Directory.GetFiles(d).OrderBy(Function(x) x).ToArray()
        Assert.Equal({".bmp", ".jpg", ".tiff"}, files.Select(Function(x) Path.GetExtension(x)))
        For Each file In files
            Using image = Drawing.Image.FromFile(file)
                Assert.Equal(New Drawing.Size(800, 600), image.Size)
            End Using
        Next
        ' A save that fails is shown, and the frame grabber is let go.
        Directory.Delete(d, True)
        Assert.Equal("Error", Form1Fixture.AnsweringBoxes(Sub() f.FrameCap_button.PerformClick()))
        Assert.Null(f.GenericFilter1.InputPin.Source)
    End Sub

    <Fact>
    Public Sub Capture_writes_an_AVI_that_grows_until_Stop()
        Dim f = Form1Fixture.Form
        Dim d = Dir()
        f.Video_Tab.SelectedTab = f.TabPage7
        ChoosePath(f, f.Path_Button, Path.Combine(d, "video"))
        f.AVI_radio.Checked = True
        f.Vid_Capture_Button.PerformClick()
        Thread.Sleep(400)
        Dim file = Directory.GetFiles(d, "*.avi").Single()
        Dim first = New FileInfo(file).Length
        Thread.Sleep(400)
        Dim second = New FileInfo(file).Length
        f.Vid_Stop_Button.PerformClick()
        Dim closed = IO.File.ReadAllBytes(file)
        ' A frame that was already on its way to the logger when Stop was clicked.
        f.AviLogger1.InputPin.Receive(New VideoBuffer(640, 480, 30))
        Thread.Sleep(300)
        Assert.True(second > first)
        Assert.Equal(closed, IO.File.ReadAllBytes(file))
        Assert.Equal("RIFF", Text.Encoding.ASCII.GetString(closed, 0, 4))
        Assert.Equal(closed.Length - 8, BitConverter.ToInt32(closed, 4))
        ' Headers, then a chunk and an index entry for each frame the header counts.
        Dim frames = BitConverter.ToInt32(closed, 48), frameSize = BitConverter.ToInt32(closed, 60)
        Assert.Equal(232 + frames * (frameSize + 24), closed.Length)
    End Sub

    <Fact>
    Public Sub Chosen_video_size_reaches_the_capture_and_the_preview()
        Dim f = Form1Fixture.Form
        Using unchosen As New Global.Forms1.Form1()
            Assert.Equal(New Drawing.Size(640, 480), New Drawing.Size(unchosen.Video_Dev.VideoSize.Width, unchosen.Video_Dev.VideoSize.Height))
        End Using
        f.Video_Tab.SelectedTab = f.TabPage7
        f.VMode_size_Combo.SelectedIndex = 3
        Dim frame As New TaskCompletionSource(Of VideoBuffer)
        Dim pin As New SinkPin With {.Received = Sub(d) frame.TrySetResult(CType(d, VideoBuffer))}
        pin.Connect(f.ChangeRate1.OutputPin)
        Assert.True(frame.Task.Wait(3000))
        pin.Disconnect()
        Dim preview = Global.Forms1.My.MyProject.Forms.Preview.Size
        f.VMode_size_Combo.SelectedIndex = 0
        Assert.Equal(New Drawing.Size(1024, 768), New Drawing.Size(frame.Task.Result.Width, frame.Task.Result.Height))
        Assert.Equal(New Drawing.Size(1024, 768), preview)
    End Sub

    <Fact>
    Public Sub Histogram_sends_three_curves_to_the_scope()
        Dim f = Form1Fixture.Form
        Dim scope = Global.Forms1.My.MyProject.Forms.Preview2.Scope1
        f.Histogram_Check.Checked = True
        Thread.Sleep(300)
        f.Histogram_Check.Checked = False
        Dim pixels = f.Video_Dev.VideoSize.Width * f.Video_Dev.VideoSize.Height
        Assert.Equal(3, scope.Channels.Count)
        For Each channel In scope.Channels
            Assert.Equal(256, channel.Data.Length)
            Assert.Equal(CDbl(pixels), channel.Data.Sum())
        Next
    End Sub
End Class
