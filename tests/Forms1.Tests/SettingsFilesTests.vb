Imports System.Reflection

<Collection("Form1")>
Public Class SettingsFilesTests
    <Fact>
    Public Sub Planetary_button_loads_its_preset()
        Dim f = Form1Fixture.Form
        GetType(Global.Forms1.Form1).GetMethod("Planetary_Button_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty})
        Assert.Equal(0, f.SensUp_combo.SelectedIndex)
        Assert.Equal(4, f.ALC_combo.SelectedIndex)
        Assert.True(f.AGC_Manual_radio.Checked)
        Assert.Equal(1D, f.AGC_Manual_numeric.Value)
        Assert.Equal(0, f.VMode_size_Combo.SelectedIndex)
        Assert.Equal("Camera", f.LoadLBL.Text)
    End Sub
End Class
