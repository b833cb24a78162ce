<Collection("Form1")>
Public Class StartupTests
    <Fact>
    Public Sub Form1_Load_runs_when_the_program_starts()
        Dim f = Form1Fixture.Form
        Assert.True(IO.File.Exists("config.ini"))
        Assert.Equal("", f.rxChar(12))
        Assert.Equal("Camera", f.LoadLBL.Text)
        Assert.True(f.Type_BW_radio.Checked)
        Assert.Equal(9, f.COMPort_combo.Items.Count)
        Assert.Equal(5, f.Video_Tab.TabCount)
    End Sub
End Class
