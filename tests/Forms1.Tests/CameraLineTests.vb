Imports System.Reflection

<Collection("Form1")>
Public Class CameraLineTests
    Private Shared Function Arrived(line As String, after As Integer) As Boolean
        For i = 1 To 40
            If Form1Fixture.CameraLines().Skip(after).Contains(line) Then Return True
            Threading.Thread.Sleep(50)
        Next
        Return False
    End Function

    <Fact>
    Public Sub ColourBarSendsItsFrameOnTheLine()
        Dim f = Form1Fixture.Form
        f.ColorBar_check.Checked = False
        Dim after = Form1Fixture.CameraLines().Length
        f.ColorBar_check.Checked = True
        Assert.True(Arrived("02 21 1D 17 01 00 00 00 00 00 00 00 00 00 00 00 03 D6 50 CRC ok", after))
    End Sub

    <Fact>
    Public Sub ReadFillsTheFormFromTheCameraReplies()
        Dim f = Form1Fixture.Form
        f.ColorBar_check.Checked = False
        f.ColorBar_check.Checked = True
        ' The form forgets the colour bar without telling the camera, as while set_form runs.
        Dim readingConfig = GetType(Global.Forms1.Form1).GetField("reading_config", BindingFlags.NonPublic Or BindingFlags.Instance)
        readingConfig.SetValue(f, 1)
        f.ColorBar_check.Checked = False
        readingConfig.SetValue(f, 0)
        f.Read_Button.PerformClick()
        Assert.Equal("1", f.rxColorBar)
        Assert.True(f.ColorBar_check.Checked)
    End Sub
End Class
