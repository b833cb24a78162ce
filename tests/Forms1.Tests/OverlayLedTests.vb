Imports System.Reflection

<Collection("Form1")>
Public Class OverlayLedTests
    <Fact>
    Public Sub Set_text_sends_the_dictionary_codes_of_the_text()
        Dim f = Form1Fixture.Form
        f.Text2_in.Text = "A1O"
        Dim before = Form1Fixture.CameraLines().Length
        f.set_text()
        Dim sent = ""
        For i = 1 To 40
            sent = String.Join("|", Form1Fixture.CameraLines().Skip(before))
            If sent <> "" Then Exit For
            Threading.Thread.Sleep(50)
        Next
        Assert.StartsWith("02 21 10 01 11 01 1F 10 10 10 10 10 10 10 10 10 03 ", sent)
        f.Text2_in.Text = ""
        f.read_settings()
        ' The padding reads back as spaces.
        Assert.Equal("A1O" & Space(9), f.Text2_in.Text)
    End Sub

    <Fact>
    Public Sub Clicking_the_yellow_LED_and_confirming_ends_the_safety_lock()
        Dim f = Form1Fixture.Form
        f.SensUp_combo.SelectedIndex = 0
        f.SensUp_combo.SelectedIndex = 12
        Assert.Equal(Color.Yellow, f.LED1.BackColor)
        Dim p = f.LED1.Location + New Size(f.LED1.Size.Width \ 2, f.LED1.Size.Height \ 2)
        Form1Fixture.AnsweringBoxes(Sub() GetType(Control).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.ShapeContainer6, {New MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0)}))
        Assert.Equal(Color.Lime, f.LED1.BackColor)
    End Sub

    <Fact>
    Public Sub Short_sense_up_on_revision_1_starts_no_safety_lock()
        Dim f = Form1Fixture.Form
        Dim revision = {f.CamRev1_radio, f.CamRev2_radio, f.CamRev3_Radio}.First(Function(r) r.Checked)
        f.SensUp_combo.SelectedIndex = 0
        f.CamRev1_radio.Checked = True
        f.SenseUp_lbl.Text = ""
        f.SensUp_combo.SelectedIndex = 3
        Dim label = f.SenseUp_lbl.Text
        f.SensUp_combo.SelectedIndex = 0
        revision.Checked = True
        Assert.False(f.DisableSafetyCheck.Checked)
        Assert.Equal("", label)
    End Sub
End Class
