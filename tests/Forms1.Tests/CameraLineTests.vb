Imports System.Reflection

<Collection("Form1")>
Public Class CameraLineTests
    Private Shared Function Arrived(line As String, after As Integer) As Boolean
        For i = 1 To 40
            If Form1Fixture.CameraLines().Skip(after).Any(Function(l) l.StartsWith(line)) Then Return True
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
    Public Sub WriteSendsEverySettingToTheCamera()
        Dim f = Form1Fixture.Form
        ' Set without telling the camera, as while set_form runs. A Sense Up below 128X starts no
        ' safety lock.
        Dim readingConfig = GetType(Global.Forms1.Form1).GetField("reading_config", BindingFlags.NonPublic Or BindingFlags.Instance)
        readingConfig.SetValue(f, 1)
        f.SensUp_combo.SelectedIndex = 0
        f.ALC_Numeric.Value = 3
        f.Gamma_Combo.SelectedIndex = 1
        f.TEC_Level_Numeric.Value = 4
        readingConfig.SetValue(f, 0)
        Dim after = Form1Fixture.CameraLines().Length
        f.Write_Button.PerformClick()
        Assert.True(Arrived("02 21 10 03 ", after))
        Dim sent = Form1Fixture.CameraLines().Skip(after).ToArray()
        For Each frame In {"02 21 17 03 ", "02 21 1D 14 01 ", "02 21 47 02 04 "}
            Assert.Contains(sent, Function(line) line.StartsWith(frame))
        Next
        Assert.Superset(New HashSet(Of String)({"10", "11", "12", "15", "17", "18", "19", "1A", "1B", "1D", "1F", "47", "48"}),
                        New HashSet(Of String)(sent.Select(Function(line) line.Substring(6, 2))))
    End Sub

    <Fact>
    Public Sub AWCSetSendsTheAWCCommandTwice()
        Dim f = Form1Fixture.Form
        f.Video_Tab.SelectedTab = f.TabPage1
        f.WB_AWC_radio.Checked = True
        Dim after = Form1Fixture.CameraLines().Length
        f.AWC_Set.PerformClick()
        Threading.Thread.Sleep(300)
        f.WB_Manual_radio.Checked = True
        Assert.Equal(2, Form1Fixture.CameraLines().Skip(after).Count(Function(line) line.StartsWith("02 21 1B 00 01 ")))
    End Sub

    <Fact>
    Public Sub MasksCAndDSendTheirOwnState()
        Dim f = Form1Fixture.Form
        f.MaskC_Check.Checked = False
        f.MaskD_Check.Checked = False
        f.MaskA_check.Checked = False
        Dim after = Form1Fixture.CameraLines().Length
        f.MaskC_Check.Checked = True
        f.MaskD_Check.Checked = True
        Assert.True(Arrived("02 21 1D 02 01 ", after))
        Assert.True(Arrived("02 21 1D 03 01 ", after))
    End Sub

    <Fact>
    Public Sub AReplyArrivingInPiecesIsReadWhole()
        Dim f = Form1Fixture.Form
        GetType(Global.Forms1.Form1).GetField("set_num", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, 1)
        f.rxChar(3) = ""
        Dim reply As Byte() = {2, &H31, &H45, 0, &H11, 1, &H1F, &H10, &H10, &H10, &H10, &H10, &H10, &H10, &H10, &H10, 3, 0, 0}
        Using camera As New IO.FileStream("CAM1", IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite)
            camera.Write(reply, 0, 10)
            camera.Flush()
            Threading.Thread.Sleep(300)
            camera.Write(reply, 10, 9)
        End Using
        For i = 1 To 40
            If f.rxChar(3) = "1F" Then Exit For
            Threading.Thread.Sleep(50)
        Next
        Assert.Equal({"11", "1", "1F"}, {f.rxChar(1), f.rxChar(2), f.rxChar(3)})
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
