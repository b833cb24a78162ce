<Collection("Form1")>
Public Class SettingsRoundTripTests
    <Fact>
    Public Sub Saved_peak_BLC_and_bottom_right_text_load_back()
        Dim f = Form1Fixture.Form
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".mc")
        f.BLC_Peak_radio.Checked = True
        f.loc2_br_radio.Checked = True
        f.SaveFileDialog1.FileName = file
        Dim ok As New Timer With {.Interval = 200}
        AddHandler ok.Tick, Sub()
                                For Each d In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.AcceptButton IsNot Nothing AndAlso x IsNot f).ToArray()
                                    ok.Stop()
                                    d.AcceptButton.PerformClick()
                                Next
                            End Sub
        ok.Start()
        f.Save_config()
        f.BLC_ON_radio.Checked = True
        f.loc2_tl_radio.Checked = True
        f.Load_Settings(file)
        IO.File.Delete(file)
        Assert.True(f.BLC_Peak_radio.Checked)
        Assert.True(f.loc2_br_radio.Checked)
    End Sub

    <Fact>
    Public Sub Saved_camera_revision_loads_back()
        Dim f = Form1Fixture.Form
        For Each rev In {f.CamRev2_radio, f.CamRev1_radio}
            rev.Checked = True
            f.save_ini()
            f.CamRev3_Radio.Checked = True
            f.Load_Config()
            Assert.True(rev.Checked)
        Next
        f.CamRev3_Radio.Checked = True
        f.save_ini()
    End Sub
End Class
