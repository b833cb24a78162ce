Imports System.Reflection

<Collection("Form1")>
Public Class IntegrationTests
    Private Shared Sub Handle(f As Global.Forms1.Form1, handler As String)
        GetType(Global.Forms1.Form1).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub Start_runs_the_set_quantity_of_integrations_then_stops()
        Dim f = Form1Fixture.Form
        Dim d = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())
        IO.Directory.CreateDirectory(d)
        f.Video_Tab.SelectedTab = f.TabPage7
        VideoTests.ChoosePath(f, f.Cap_Path_Button, IO.Path.Combine(d, "shot"))
        f.BMP_Check.Checked = True
        f.Armed_Check.Checked = True
        f.Video_Tab.SelectedTab = f.TabPage1
        f.Integration_secs.Value = 3
        f.Integration_qty.Value = 2
        Handle(f, "Integration_Start_Click")
        Assert.True(f.Timer1.Enabled)
        Assert.False(f.SensUp_combo.Enabled)
        Assert.Equal("0:03", f.countdown_secs.Text)
        For i = 1 To 3
            Handle(f, "Timer1_Tick")
        Next
        Assert.Equal("0:03", f.countdown_secs.Text)
        Assert.Equal("1", f.countdown_qty.Text)
        Assert.True(f.Timer1.Enabled)
        Assert.False(f.Cap_text.Visible)
        Assert.Single(IO.Directory.GetFiles(d, "*.bmp"))
        For i = 1 To 3
            Handle(f, "Timer1_Tick")
        Next
        Assert.False(f.Timer1.Enabled)
        Assert.True(f.SensUp_combo.Enabled)
        Assert.True(f.Integration_Start.Enabled)
        Assert.False(f.Integration_Stop.Enabled)
        Assert.Equal("2", f.countdown_qty.Text)
        Assert.Equal(2, IO.Directory.GetFiles(d, "*.bmp").Length)
        f.Armed_Check.Checked = False
    End Sub

    <Fact>
    Public Sub CCD_mode_is_sent_to_the_camera()
        Dim f = Form1Fixture.Form
        Dim before = Form1Fixture.CameraLines().Length
        f.CCD_Check.Checked = True
        f.CCD_Check.Checked = False
        Dim sent = ""
        For i = 1 To 40
            sent = String.Join("|", Form1Fixture.CameraLines().Skip(before))
            If sent.Contains("02 21 1C 00 00") Then Exit For
            Threading.Thread.Sleep(50)
        Next
        Assert.Matches("02 21 1C 00 01 .* CRC ok\|.*02 21 1C 00 00", sent)
    End Sub
End Class
