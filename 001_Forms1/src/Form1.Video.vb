Imports System.IO.Ports
Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'This file contains all of the Filterbar Levels (all VFW and AMCAP sliders on the Display Tab, may have a few missed Sliders)
    'This file also contains all of the neccessary functions for button and checkbox Handles on the UI


    'RESET the WhiteBalance Slider's
    Private Sub white_rst()
        Try
            ' A maximum of 10000 or a minimum of -10000 is treated as a control that should stay
            ' at its default, so the slider is locked and the checkbox forced on. Otherwise the
            ' slider starts unlocked.
            If Video_Dev.Adjustment.WhiteBalance.Max = 10000 Or Video_Dev.Adjustment.WhiteBalance.Min = -10000 Then
                whitebalancebar.Enabled = False
                whitebalancecheck.Enabled = False
                ' Setting Checked raises whitebalancecheck_CheckedChanged only if the value
                ' actually changes. That handler then writes the device default a second time.
                whitebalancecheck.Checked = True
            Else
                whitebalancecheck.Enabled = True
                whitebalancecheck.Checked = False
            End If
            ' Only Minimum is taken from the device here; Maximum keeps whatever the slider
            ' already had.
            whitebalancebar.Minimum = Video_Dev.Adjustment.WhiteBalance.Min
            ' A TrackBar throws if Value falls outside Minimum..Maximum. The Catch below then
            ' silently skips the text and device updates.
            whitebalancebar.Value = Video_Dev.Adjustment.WhiteBalance.DefaultValue
            whitebalancetext.Text = whitebalancebar.Value
            ' Setting Value in code does not raise Scroll, so the device is written explicitly.
            Video_Dev.Adjustment.WhiteBalance.Value = whitebalancebar.Value
        Catch ex As Exception
        End Try

    End Sub
    'END WBAL BLOCK


    'RESET all of the Display tab's sliders to the device's defaults
    Private Sub reset_all()
        Try
            ' As in white_rst, setting Value does not raise Scroll, so each device value is written
            ' explicitly. A default outside a slider's range skips the rest.
            Bright_bar.Value = Video_Dev.Adjustment.Brightness.DefaultValue
            brighttext.Text = Bright_bar.Value
            Video_Dev.Adjustment.Brightness.Value = Bright_bar.Value
            cont_bar.Value = Video_Dev.Adjustment.Contrast.DefaultValue
            conttext.Text = cont_bar.Value
            Video_Dev.Adjustment.Contrast.Value = cont_bar.Value
            gain2bar.Value = Video_Dev.Adjustment.Gain.DefaultValue
            gaintext.Text = gain2bar.Value
            Video_Dev.Adjustment.Gain.Value = gain2bar.Value
            gammabar.Value = Video_Dev.Adjustment.Gamma.DefaultValue
            gammatext.Text = gammabar.Value
            Video_Dev.Adjustment.Gamma.Value = gammabar.Value
            Huebar.Value = Video_Dev.Adjustment.Hue.DefaultValue
            huetext.Text = Huebar.Value
            Video_Dev.Adjustment.Hue.Value = Huebar.Value
            saturationbar.Value = Video_Dev.Adjustment.Saturation.DefaultValue
            saturationtext.Text = saturationbar.Value
            Video_Dev.Adjustment.Saturation.Value = saturationbar.Value
            sharpnessbar.Value = Video_Dev.Adjustment.Sharpness.DefaultValue
            sharpnesstext.Text = sharpnessbar.Value
            Video_Dev.Adjustment.Sharpness.Value = sharpnessbar.Value
        Catch ex As Exception
        End Try
        white_rst()

    End Sub
    'END RESET BLOCK


    'Defaults button

    Private Sub defaultsbutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles defaultsbutton.Click
        ' The same reset runs after a source or device change.
        reset_all()
    End Sub


    'Set Brightness to default
    Private Sub brightcheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles brightcheck.CheckedChanged
        If brightcheck.Checked = True Then
            Bright_bar.Enabled = False
            ' There is no Try here, so a device default outside the slider's range throws straight
            ' out of the handler. Assigning Value does not raise Scroll, so the write below is
            ' needed.
            Bright_bar.Value = Video_Dev.Adjustment.Brightness.DefaultValue
            brighttext.Text = Bright_bar.Value
            Video_Dev.Adjustment.Brightness.Value = Bright_bar.Value
        Else
            Bright_bar.Enabled = True
        End If
    End Sub


    'Set Contrast to default
    Private Sub contcheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles contcheck.CheckedChanged
        If contcheck.Checked = True Then
            cont_bar.Enabled = False
            cont_bar.Value = Video_Dev.Adjustment.Contrast.DefaultValue
            conttext.Text = cont_bar.Value
            Video_Dev.Adjustment.Contrast.Value = cont_bar.Value
        Else
            cont_bar.Enabled = True
        End If
    End Sub


    'Set Gain to default
    Private Sub gaincheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gaincheck.CheckedChanged
        If gaincheck.Checked = True Then
            gain2bar.Enabled = False
            gain2bar.Value = Video_Dev.Adjustment.Gain.DefaultValue
            gaintext.Text = gain2bar.Value
            Video_Dev.Adjustment.Gain.Value = gain2bar.Value
        Else
            gain2bar.Enabled = True
        End If
    End Sub


    'Set Gamma to default
    Private Sub gammacheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gammacheck.CheckedChanged
        If gammacheck.Checked = True Then
            gammabar.Enabled = False
            gammabar.Value = Video_Dev.Adjustment.Gamma.DefaultValue
            gammatext.Text = gammabar.Value
            Video_Dev.Adjustment.Gamma.Value = gammabar.Value
        Else
            gammabar.Enabled = True
        End If
    End Sub


    'Set hue to default
    Private Sub huecheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles huecheck.CheckedChanged
        If huecheck.Checked = True Then
            Huebar.Enabled = False
            Huebar.Value = Video_Dev.Adjustment.Hue.DefaultValue
            huetext.Text = Huebar.Value
            Video_Dev.Adjustment.Hue.Value = Huebar.Value
        Else
            Huebar.Enabled = True
        End If
    End Sub


    'Set satuaration to default
    Private Sub saturationcheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saturationcheck.CheckedChanged
        If saturationcheck.Checked = True Then
            saturationbar.Enabled = False
            saturationbar.Value = Video_Dev.Adjustment.Saturation.DefaultValue
            saturationtext.Text = saturationbar.Value
            Video_Dev.Adjustment.Saturation.Value = saturationbar.Value
        Else
            saturationbar.Enabled = True
        End If
    End Sub


    'Set sharpness to default
    Private Sub sharpnesscheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sharpnesscheck.CheckedChanged
        If sharpnesscheck.Checked = True Then
            sharpnessbar.Enabled = False
            sharpnessbar.Value = Video_Dev.Adjustment.Sharpness.DefaultValue
            sharpnesstext.Text = sharpnessbar.Value
            Video_Dev.Adjustment.Sharpness.Value = sharpnessbar.Value
        Else
            sharpnessbar.Enabled = True
        End If
    End Sub


    'Set whitebalance to default
    Private Sub whitebalancecheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles whitebalancecheck.CheckedChanged
        If whitebalancecheck.Checked = True Then
            whitebalancebar.Enabled = False
            whitebalancebar.Value = Video_Dev.Adjustment.WhiteBalance.DefaultValue
            whitebalancetext.Text = whitebalancebar.Value
            Video_Dev.Adjustment.WhiteBalance.Value = whitebalancebar.Value
        Else
            whitebalancebar.Enabled = True
        End If
    End Sub


    'This allows you to select the video source, setting input levels
    Private Sub sourcebutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sourcebutton.Click
        Try
            ' The device is restarted after the dialog so the new input is active before the
            ' sliders are reset and the interlace flag is read.
            Video_Dev.VideoSources.ShowDialog()
            Video_Dev.Stop()
            Video_Dev.Start()
            reset_all()
            Interlaced_Text.Text = "(Video Interlaced?: " & Video_Dev.Interlacing.Interlaced & ")"
        Catch ex As Exception
            MsgBox("The video device could not be restarted: " & ex.Message, , "Error")
        End Try

    End Sub


    'This allows you to change the video capture device
    Private Sub devicebutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles devicebutton.Click
        Try
            ' The new device's output is reconnected to xsharp before the restart so frames flow
            ' through the filter chain again.
            DirectCast(Video_Dev.VideoCaptureDevice, Ixvotix.AudioLab.DSDevice).ShowDeviceSelctDialog()
            Video_Dev.OutputPin.Connect(xsharp.InputPin)
            Video_Dev.Stop()
            Video_Dev.Start()
            reset_all()
            Interlaced_Text.Text = "(Video Interlaced?: " & Video_Dev.Interlacing.Interlaced & ")"
        Catch ex As Exception
            MsgBox("The video device could not be restarted: " & ex.Message, , "Error")
        End Try

    End Sub


    'This allows you to see what the computer is seeing in a small picture box

    Private Sub previewcheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles previewcheck.CheckedChanged
        If previewcheck.Checked Then
            ' The preview taps ChangeRate1, the same pin the loggers and still capture use.
            Forms1.Preview.DsImageDisplay1.InputPin.Connect(ChangeRate1.OutputPin)
            Forms1.Preview.Show()
        Else
            Forms1.Preview.Hide()
            ' The preview is hidden first, then unhooked, so it never stays visible without a
            ' source.
            Forms1.Preview.DsImageDisplay1.InputPin.Disconnect()

        End If
    End Sub


    'This block was inserted to capture images
    Private Sub GenericFilter1_ProcessData(ByVal Sender As Object, ByVal Args As Ixvotix.VideoLab.VideoProcessDataEventArgs) Handles GenericFilter1.ProcessData
        ' This runs for every frame while GenericFilter1 is connected, which only happens inside
        ' Cap. last_frame always holds the latest frame.
        last_frame = Args.InBuffer.ToBitmap
    End Sub
    'END CAPTURE BLOCK


    'This block is for all of the DSHOW AmCap sliders on the Display Tab
    Private Sub Bright_bar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bright_bar.Scroll
        Video_Dev.Adjustment.Brightness.Value = Bright_bar.Value
        brighttext.Text = Bright_bar.Value
    End Sub

    'Sets the shown values
    Private Sub cont_bar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cont_bar.Scroll
        Video_Dev.Adjustment.Contrast.Value = cont_bar.Value
        conttext.Text = cont_bar.Value
    End Sub

    'changes the values
    Private Sub gammabar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gammabar.Scroll
        Video_Dev.Adjustment.Gamma.Value = gammabar.Value
        gammatext.Text = gammabar.Value
    End Sub

    'changes the values
    Private Sub Huebar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Huebar.Scroll
        Video_Dev.Adjustment.Hue.Value = Huebar.Value
        huetext.Text = Huebar.Value
    End Sub

    'changes the values
    Private Sub saturationbar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saturationbar.Scroll
        Video_Dev.Adjustment.Saturation.Value = saturationbar.Value
        saturationtext.Text = saturationbar.Value
    End Sub

    'changes the values
    Private Sub sharpnessbar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sharpnessbar.Scroll
        Video_Dev.Adjustment.Sharpness.Value = sharpnessbar.Value
        sharpnesstext.Text = sharpnessbar.Value
    End Sub

    'changes the values
    Private Sub whitebalancebar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles whitebalancebar.Scroll
        Video_Dev.Adjustment.WhiteBalance.Value = whitebalancebar.Value
        whitebalancetext.Text = whitebalancebar.Value
    End Sub

    'changes the values
    Private Sub gain2bar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gain2bar.Scroll
        Video_Dev.Adjustment.Gain.Value = gain2bar.Value
        gaintext.Text = gain2bar.Value
    End Sub
    'End Amcap control block


    'When the NSN Check box is checked, The Capture and filepath options are unavailable so the user does not lose time settings frames.
    Private Sub NSN_Check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NSN_Check.CheckedChanged
        ' Unchecking preview first runs previewcheck_CheckedChanged, which hides and disconnects
        ' the preview before the checkbox is locked.
        If NSN_Check.Checked Then
            previewcheck.Checked = False
            previewcheck.Enabled = False
            Capture_GRP.Enabled = False

        Else
            previewcheck.Enabled = True
            Capture_GRP.Enabled = True
        End If


    End Sub


    'This block defines the filepath for a video saved
    Private Sub Path_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Path_Button.Click
        SaveFileDialog1.RestoreDirectory = True
        SaveFileDialog1.InitialDirectory = IO.Directory.GetCurrentDirectory()
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If Not SaveFileDialog1.FileName Is Nothing Then
                ' The chosen file name is used as a prefix. Right_Now appends a timestamp and
                ' extension to it.
                cap_path = SaveFileDialog1.FileName
                Pathtext.Text = cap_path
            End If
        End If
    End Sub


    'This block determines the current time from the compuyter
    Private Sub Right_Now()

        Dim now As DateTime = DateTime.Now
        formatted_Filename = cap_path & now.Year & "-" & now.Month & "-" & now.Day & "T" & now.Hour & "." & now.Minute & "." & now.Second & "." & now.Millisecond & ".avi"
        formatted_Filename2 = cap_path & now.Year & "-" & now.Month & "-" & now.Day & "T" & now.Hour & "." & now.Minute & "." & now.Second & "." & now.Millisecond & ".mpg"

    End Sub


    'This begins the video capture.  When this button is pressed, the current time is recorded and a file is created
    Private Sub Vid_Capture_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vid_Capture_Button.Click
        ' "none" is the label text meaning no video path has been chosen.
        If Pathtext.Text = "none" Then
            MsgBox("You have not set the filepath", , "Error")
        Else
            Right_Now()

            Try
                ' Both loggers get a file name, but only the one matching the radio button is
                ' connected.
                AviLogger1.FileName = formatted_Filename
                DsVideoLogger1.FileName = formatted_Filename2
                Capture_label.Visible = True
                If AVI_radio.Checked = True Then
                    AviLogger1.InputPin.Connect(ChangeRate1.OutputPin)
                Else
                    DsVideoLogger1.InputPin.Connect(ChangeRate1.OutputPin)

                End If
                ' The counter restarts at zero for each recording. Timer2_Tick counts each tick as
                ' one second.
                video_secs = 0
                Capture_label.Text = "CAPTURING 0:00"
                Timer2.Start()
            Catch ex As Exception
                Capture_label.Visible = False
                MsgBox("The video could not be recorded: " & ex.Message, , "Error")
            End Try

        End If
    End Sub


    'This stops the video capture and closes the file

    Private Sub Vid_Stop_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vid_Stop_Button.Click

        Capture_label.Visible = False
        ' Both pins are disconnected whichever was used, so frames stop arriving before the files
        ' are closed.
        DsVideoLogger1.InputPin.Disconnect()
        AviLogger1.InputPin.Disconnect()
        AviLogger1.Close()
        DsVideoLogger1.Close()
        Timer2.Stop()

    End Sub
    'END VIDEO CAPTURE BLOCK


    'This block allows you to enable filters

    'turns on or off a specific filter

    Private Sub sharp_check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sharp_check.CheckedChanged
    If sharp_check.Checked = True Then
        Sharpen.Enabled = True
    Else
        Sharpen.Enabled = False
    End If
    End Sub

    'turns on or off a specific filter

    Private Sub xsharp_Check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xsharp_Check.CheckedChanged
    If xsharp_Check.Checked = True Then
        xsharp.Enabled = True
    Else
        xsharp.Enabled = False
    End If
    End Sub

    'turns on or off a specific filter

    Private Sub Gaus_Check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gaus_Check.CheckedChanged
    If Gaus_Check.Checked = True Then
        Gaussian.Enabled = True
    Else
        Gaussian.Enabled = False
    End If
    End Sub

    'turns on or off a specific filter

    Private Sub Lowpass_check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lowpass_check.CheckedChanged
    If Lowpass_check.Checked = True Then
        Lowpass.Enabled = True
    Else
        Lowpass.Enabled = False
    End If
    End Sub

    'turns on or off a specific filter
    Private Sub DeInterlace_Check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeInterlace_Check.CheckedChanged
    If DeInterlace_Check.Checked = True Then
        deinterlace.Enabled = True
    Else
        deinterlace.Enabled = False
    End If
    End Sub

    'turns on or off a specific filter
    Private Sub SNR_Check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SNR_Check.CheckedChanged
    If SNR_Check.Checked = True Then
        snr.Enabled = True
    Else
        snr.Enabled = False
    End If
    End Sub

    'turns on or off a specific filter
    Private Sub Smooth_Check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Smooth_Check.CheckedChanged
    If Smooth_Check.Checked = True Then
        smooth.Enabled = True
    Else
        smooth.Enabled = False
    End If
    End Sub


    'This Check box arms the Safety capture dump process
    Private Sub Armed_Check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Armed_Check.CheckedChanged
        If Armed_Check.Checked = True Then
            Armed_Label.Visible = True
        Else
            Armed_Label.Visible = False
        End If
    End Sub


    'This block is for single frame frame capture, using filters to flip or rotate captured strill images


    'This begins the Single frame capture
    Private Sub FrameCap_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrameCap_button.Click
        ' "none" means no still-image path has been chosen.
        If Cap_label.Text = "none" Then
            MsgBox("You have not set the filepath", , "Error")
        Else
            ' This refreshes BitWidth and BitHeight so the saved image matches the selected video
            ' mode.
            Vmode_Size()
            Me.formatted_capname = photo_path & Now.Year & "-" & Now.Month & "-" & Now.Day & "T" & Now.Hour & "." & Now.Minute & "." & Now.Second & "." & Now.Millisecond
            Cap()

        End If
    End Sub


    'This Block determines if the capture is achieved and what format to save
    Private Sub Cap()
        ' Checked is Boolean, so comparing with 0 tests for False. The save runs only if at least
        ' one format is ticked.
        If BMP_Check.Checked = 0 And JPG_Check.Checked = 0 And TIFF_Check.Checked = 0 Then
            MsgBox("You must select at least one image format", , "Error")
        Else
            Dim bmap As Drawing.Bitmap = Nothing
            Try
                ' GenericFilter1 only receives frames while connected. The pause gives ProcessData
                ' time to store at least one frame in last_frame.
                ChangeRate1.OutputPin.Connect(GenericFilter1.InputPin)
                Sleep(500)
                ' The frame is copied and scaled to BitWidth x BitHeight. Each format below saves
                ' this same copy.
                bmap = New Drawing.Bitmap(last_frame, BitWidth, BitHeight)
                ' Any exception skips the remaining formats and is shown.
                If BMP_Check.Checked Then
                    bmap.Save(formatted_capname & ".bmp", Drawing.Imaging.ImageFormat.Bmp)
                End If
                If JPG_Check.Checked Then
                    bmap.Save(formatted_capname & ".jpg", Drawing.Imaging.ImageFormat.Jpeg)
                End If
                If TIFF_Check.Checked Then
                    bmap.Save(formatted_capname & ".tiff", Drawing.Imaging.ImageFormat.Tiff)
                End If
            Catch ex As Exception
                MsgBox("The image could not be saved: " & ex.Message, , "Error")
            Finally
                GenericFilter1.InputPin.Disconnect()
                If bmap IsNot Nothing Then bmap.Dispose()
            End Try



        End If
    End Sub

    'This block defines the filepath for a captured still image
    Private Sub Cap_Path_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cap_Path_Button.Click
        SaveFileDialog1.RestoreDirectory = True
        SaveFileDialog1.InitialDirectory = IO.Directory.GetCurrentDirectory()
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If Not SaveFileDialog1.FileName Is Nothing Then
                photo_path = SaveFileDialog1.FileName
                Cap_label.Text = photo_path
            End If
        End If
    End Sub


    'This updates the Label to show the length you have captured a video while capturing
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        video_secs += 1
        ' This zero-pads the seconds. For example, 125 ticks gives 125\60 = 2 and 125 Mod 60 = 5,
        ' so the label shows "CAPTURING 2:05".
        If (video_secs Mod 60) < 10 Then
            Capture_label.Text = "CAPTURING " & video_secs \ 60 & ":0" & video_secs Mod 60

        Else
            Capture_label.Text = "CAPTURING " & video_secs \ 60 & ":" & video_secs Mod 60
        End If

    End Sub
    'END FRAME AND VIDEO CAPTURE BLOCK


    'This block is for the Timer showing how long the safety has been disabled for.
    Private Sub Safety_Unlock()

        ' This is the single place that re-enables every control guarded by the safety countdown.
        Int_7.Enabled = True
        Int_14.Enabled = True
        Int_28.Enabled = True
        int_56.Enabled = True
        int_Preset_off.Enabled = True
        Integration_grp.Enabled = True
        int_combo.Enabled = True
        Integration_Unlock()
        Integration_Start.Enabled = True
        Gamma_Combo.Enabled = True
        APC_grp.Enabled = True
        WB_grp.Enabled = True
        Freeze_grp.Enabled = True
        Read_Button.Enabled = True
        Write_Button.Enabled = True
        DeepSky_button.Enabled = True
        Planetary_Button.Enabled = True
        Moon_Button.Enabled = True
        Solar_Button.Enabled = True
        UserDef_Button.Enabled = True
        Load_button.Enabled = True
        Save_button.Enabled = True
        Text_grp.Enabled = True
        Reset_button.Enabled = True
        Park_Button.Enabled = True
        SenseUp_lbl.Text = "Sense Up"

        ' Lime marks the countdown as finished. LED1_Click reacts only while the LED is yellow.
        LED1.BackColor = Color.Lime
        Timer3.Stop()
        ' The power-off message appears only when the unlock follows Park_Button_Click, and the
        ' flag is cleared so it shows once.
        If park = True Then
            park = False
            MsgBox("It is now safe to Power off your camera")
        End If

    End Sub

    'This initiates the countdown
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Unlocking happens on the tick after the count reaches zero. For example, 61 becomes 60
        ' and shows "1:00", and "0:00" stays up for one more tick.
        If sense_time = 0 Then
            Safety_Unlock()
        Else
            sense_time = sense_time - 1
            If (sense_time Mod 60) < 10 Then
                SenseUp_lbl.Text = sense_time \ 60 & ":0" & sense_time Mod 60

            Else
                SenseUp_lbl.Text = sense_time \ 60 & ":" & sense_time Mod 60

            End If
        End If
    End Sub


    'This block is the Timer LED.  This uses the Timer3 to countdown the page saying how long until it is safe to continue without starting off fresh.
    Private Sub LED1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LED1.Click
        ' Yellow means the countdown is running. vbDefaultButton2 makes Cancel the default, so
        ' pressing Enter does not end it.
        If LED1.BackColor = Color.Yellow Then
            If MsgBox("WARNING! Stopping the safety timer can cause your camera to crash.  Only perform this operation when it is safe to do so.", vbQuestion + vbOKCancel + vbDefaultButton2, "Warning") = vbOK Then
                Safety_Unlock()

            End If
        End If


    End Sub

    Private Sub Park_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Park_Button.Click
        ' The flag is set before Safety_Lock so the later Safety_Unlock knows this countdown came
        ' from parking.
        park = True
        TEC_ON_radio.Checked = True
        TEC_Level_Numeric.Value = 8
        Tec_Time_combo.SelectedIndex = 2
        TECPreset_Check.Checked = True
        ' A running integration count is stopped before the lock starts.
        If Integration_Stop.Enabled Then
            stop_Count()
        End If
        Safety_Lock()
    End Sub
    'END SAFETY TIMER


    'VIDEO SIZE

    'This sets the screen to change the video resolution between options

    Private Sub VMode_size_Combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VMode_size_Combo.SelectedIndexChanged
        ' The device is restarted so the new size takes effect.
        Vmode_Size()
        Video_Dev.Stop()
        Video_Dev.Start()

    End Sub


    'This Block sorts the 4 Options available on the screen and sets the image size.
    Private Sub Vmode_Size()
        ' An index outside 0..3, such as -1 with no selection, keeps the previous size.
        Select Case VMode_size_Combo.SelectedIndex
            Case 0
                BitWidth = 640
                BitHeight = 480
            Case 1
                BitWidth = 800
                BitHeight = 600
            Case 2
                BitWidth = 720
                BitHeight = 480
            Case 3
                BitWidth = 1024
                BitHeight = 768
        End Select
        Video_Dev.VideoSize.Width = BitWidth
        Video_Dev.VideoSize.Height = BitHeight
        ' The preview window is sized to the frame size, not to its own client area.
        Forms1.Preview.Width = BitWidth
        Forms1.Preview.Height = BitHeight
    End Sub


    'When the Safety check is disabled in settings and the checkox is checked here, it changes the setting permanently and disables the safety feature

    Private Sub DisableSafetyCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableSafetyCheck.CheckedChanged
        PermSafetyCheck()
    End Sub


    'Sorry, the application does not test hardware, so it can not tell you if you are a dangerous operator.  But it is going to act like it 'knows'
    Private Sub PermSafetyCheck()
        ' Only checking the box asks for confirmation; unchecking it does nothing here.
        If DisableSafetyCheck.Checked Then
            ' vbDefaultButton2 makes Cancel the default button.
            If MsgBox("WARNING! This will permanently disable the Safety Lock.  This can result in locking up your camera.  This operation should only be performed by advanced users.", vbQuestion + vbOKCancel + vbDefaultButton2, "Warning") = vbOK Then
                ' The box is already checked, so this assignment raises no event.
                DisableSafetyCheck.Checked = True
            Else
                ' Unchecking raises CheckedChanged again, but the check above then does nothing,
                ' so there is no loop.
                DisableSafetyCheck.Checked = False
            End If
        End If

    End Sub

End Class
