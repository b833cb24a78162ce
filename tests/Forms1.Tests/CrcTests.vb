<Collection("Form1")>
Public Class CrcTests
    <Fact>
    Public Sub CRC_as_calc_crc_sets_it_is_CRC16_ARC()
        Dim crc_object As New CRC(CRC.CRCalgorithm.CRCProgrammable)
        crc_object.InitCustom(1, 16, UInt32.Parse(CStr(&H8005)), True, True, UInt32.Parse(CStr(0)), UInt32.Parse(CStr(0)))
        Dim check = Text.Encoding.ASCII.GetBytes("123456789")
        Assert.Equal(&HBB3DUI, crc_object.GetStreamCrc(New IO.BinaryReader(New IO.MemoryStream(check))))
        Dim colourBarOn As Byte() = {&H21, &H1D, &H17, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 3}
        Assert.Equal(&HD650UI, crc_object.GetStreamCrc(New IO.BinaryReader(New IO.MemoryStream(colourBarOn))))
    End Sub

    <Fact>
    Public Sub Colour_bar_frame_ends_with_its_CRC()
        Dim f = Form1Fixture.Form
        f.ColorBar_check.Checked = False
        Dim before = Form1Fixture.CameraLines().Length
        f.ColorBar_check.Checked = True
        Dim sent = ""
        For i = 1 To 40
            sent = String.Join("|", Form1Fixture.CameraLines().Skip(before))
            If sent <> "" Then Exit For
            Threading.Thread.Sleep(50)
        Next
        Assert.Equal("02 21 1D 17 01 00 00 00 00 00 00 00 00 00 00 00 03 D6 50 CRC ok", sent)
    End Sub
End Class
