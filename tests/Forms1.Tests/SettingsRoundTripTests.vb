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
        Assert.True(f.BLC_Peak_radio.Checked)
        Assert.True(f.loc2_br_radio.Checked)
        ' The same file with LF line ends and none after its last entry.
        IO.File.WriteAllText(file, IO.File.ReadAllText(file).Replace(vbCrLf, vbLf).TrimEnd())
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

    <Fact>
    Public Sub Config_Save_keeps_the_system_config_that_start_loads()
        Dim f = Form1Fixture.Form
        Dim startConfig = IO.File.ReadAllText("config.ini")
        f.Video_Tab.SelectedTab = f.TabPage3
        f.TYPE_COLOR_radio.Checked = True
        f.ToolTip_Check.Checked = False
        f.NightVisionB_Check.Checked = True
        f.Pathtext.Text = "/tmp/video"
        f.Config_Save_button.PerformClick()
        Dim saved = IO.File.ReadAllText("config.ini")
        Dim loaded As New List(Of Object())
        ' As saved, then with LF line ends and none after the last entry.
        For Each contents In {saved, saved.Replace(vbCrLf, vbLf).TrimEnd()}
            IO.File.WriteAllText("config.ini", contents)
            f.Type_BW_radio.Checked = True
            f.ToolTip_Check.Checked = True
            f.NightVisionB_Check.Checked = False
            f.Pathtext.Text = "none"
            f.Load_Config()
            loaded.Add(New Object() {f.TYPE_COLOR_radio.Checked, f.ToolTip_Check.Checked, f.NightVisionB_Check.Checked, f.Pathtext.Text})
        Next
        IO.File.WriteAllText("config.ini", startConfig)
        f.Load_Config()
        Assert.All(loaded, Sub(l) Assert.Equal(New Object() {True, False, True, "/tmp/video"}, l))
    End Sub

    <Fact>
    Public Sub Night_vision_boxes_clear_each_other_and_clearing_both_restores_the_colours()
        Dim f = Form1Fixture.Form
        Dim shaded = f.Video_Tab.TabPages.Cast(Of Control).Concat(f.Integration_tab.TabPages.Cast(Of Control)).Concat({f}).ToArray()
        Dim startColours = shaded.Select(Function(c) c.BackColor).ToArray()
        f.NightVision_CheckBox.Checked = True
        f.NightVisionB_Check.Checked = True
        Assert.False(f.NightVision_CheckBox.Checked)
        Assert.All(shaded, Sub(c) Assert.Equal(Color.DarkBlue, c.BackColor))
        f.NightVisionB_Check.Checked = False
        Assert.Equal(startColours, shaded.Select(Function(c) c.BackColor))
        Assert.Equal(SystemColors.ControlText, f.ForeColor)
    End Sub
End Class
