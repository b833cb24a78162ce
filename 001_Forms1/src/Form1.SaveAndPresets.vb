' Saves the camera's settings and the program's own configuration as plain-text "[Key]=value"
' lines, loads preset setting files, and sends setting commands to the camera over a serial port.
' Save_config writes a ".mc" file chosen in a save dialog, reading every value straight from the
' form's controls, and save_ini writes "config.ini" in the same way. Each preset button passes a
' fixed file name to Load_Settings and then calls SendToCamera. The toggle handlers enable or
' disable their dependent controls, then fill the shared WBuff and CrcBytes buffers with a
' three-byte command before calling send_setting, so those buffers must be complete before each
' send.
Imports VideoLabBasic
Imports VideoLab
Imports VideoLabVCL
Imports PlotLabBasicVCL
Imports PlotLabBasic
Imports System.Drawing
Imports System.IO.Ports
Imports System
Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the settings file one line per WriteAllText call, in a fixed order, with each value
    ''' read from a control at that moment. The first write creates or truncates the file and every
    ''' later write appends, so a loader can rely on line order as well as key names.
    ''' </summary>
    Sub Save_config()
        ' The filter string alternates description and pattern, so index 1 (the list is 1-based)
        ' selects "*.mc" when the dialog opens.
        SaveFileDialog1.Filter = _
             "PelveDex files (*.mc)|*.mc|" & _
             "All files (*.*)|*.*"
        SaveFileDialog1.FilterIndex = 1
        ' RestoreDirectory puts the process's current directory back after the dialog closes, and
        ' save_ini and the preset buttons resolve their relative file names against that
        ' directory.
        SaveFileDialog1.RestoreDirectory = True

        SaveFileDialog1.InitialDirectory = System.IO.Directory.GetCurrentDirectory()


        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            If SaveFileDialog1.FileName IsNot Nothing Then
                ' Append is False only here, so an existing file of the same name is replaced
                ' rather than extended.
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "-- Settings --" & vbCrLf & vbCrLf, False)
                ' Combo boxes are saved as SelectedIndex, not as text, and the index is -1 when
                ' nothing is selected. Reordering a combo's items therefore changes what older
                ' saved files mean.
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[SenseUp]=" & SensUp_combo.SelectedIndex & vbCrLf, True)

                ' ELC is written whenever ALC is not checked, so the file always holds one of the
                ' two words.
                If ALC_radio.Checked Then
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Shutter]=ALC" & vbCrLf, True)
                Else
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Shutter]=ELC" & vbCrLf, True)
                End If
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Shutter Speed]=" & ALC_combo.SelectedIndex & vbCrLf, True)
                ' A NumericUpDown value is a Decimal, and & turns it into text in the current
                ' culture's format, so a fractional value can be written with a comma in some
                ' locales.
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[ALC/ELC Value]=" & ALC_Numeric.Value & vbCrLf, True)

                ' The three BLC radios are tested in order, and PEAK is written when neither OFF
                ' nor ON is checked.
                If BLC_OFF_radio.Checked Then
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[BLC]=OFF" & vbCrLf, True)
                ElseIf BLC_ON_radio.Checked Then
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[BLC]=ON" & vbCrLf, True)
                Else
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[BLC]=PEAK" & vbCrLf, True)
                End If
                ' SaveBLCs runs between the BLC mode line and the peak value line, so anything it
                ' does happens before the "[Peak Value]" line is appended.
                SaveBLCs()
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Peak Value]=" & BLC_Peak_numeric.Value & vbCrLf, True)

                ' Manual is the fallback when neither OFF nor ON is checked, in the same way as
                ' BLC.
                If AGC_OFF_radio.Checked Then
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[AGC]=OFF" & vbCrLf, True)
                ElseIf AGC_ON_radio.Checked Then
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[AGC]=ON" & vbCrLf, True)
                Else
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[AGC]=Manual" & vbCrLf, True)
                End If
                ' Both AGC levels are written whatever the AGC mode, so every file has the same
                ' set of keys.
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[AGC Max Level]=" & AGC_ON_numeric.Value & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[AGC Fixed Level]=" & AGC_Manual_numeric.Value & vbCrLf, True)
                ' ATW and AWC are checked in turn, and Manual covers every other state.
                If WB_ATW_radio.Checked Then
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[White Balance]=ATW" & vbCrLf, True)
                ElseIf WB_AWC_radio.Checked Then
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[White Balance]=AWC" & vbCrLf, True)
                Else
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[White Balance]=Manual" & vbCrLf, True)
                End If
                ' The manual preset index and the red and blue gains are always saved, even when
                ' white balance is automatic.
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[WB Manual Setting]=" & WB_combo.SelectedIndex & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[WB Red]=" & WB_R_numeric.Value & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[WB Blue]=" & WB_Blue_numeric.Value & vbCrLf, True)


                ' Zoom is written as ON whenever the OFF radio is not checked.
                If Zoom_off_radio.Checked Then
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Zoom]=OFF" & vbCrLf, True)
                Else
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Zoom]=ON" & vbCrLf, True)
                End If
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Zoom Value]=" & zoom_numeric.Value & vbCrLf, True)
                ' This line and the next both use the key "[Text]". The first holds ON or OFF and
                ' the second holds the overlay string, so a reader must tell them apart by
                ' position.
                If text2_off_radio.Checked Then
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Text]=OFF" & vbCrLf, True)
                Else
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Text]=ON" & vbCrLf, True)
                End If
                ' Text2_in.Text is written as it is. A line break typed into it would split this
                ' entry across several lines.
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Text]=" & Text2_in.Text & vbCrLf, True)


                ' TL, BL and TR are tested in order, and BR is written when none of them is
                ' checked.
                If loc2_tl_radio.Checked Then
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Text Location]=TL" & vbCrLf, True)
                ElseIf loc2_bl_radio.Checked Then
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Text Location]=BL" & vbCrLf, True)
                ElseIf loc2_tr_radio.Checked Then
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Text Location]=TR" & vbCrLf, True)
                Else
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Text Location]=BR" & vbCrLf, True)
                End If


                ' Horizontal and vertical APC gains are stored as two separate keys.
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[APC H. Gain Value]=" & HGAIN_numeric.Value & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[APC V. Gain Value]=" & VGAIN_numeric.Value & vbCrLf, True)


                ' Sense is written only when Sense_radio is checked, and AGC in every other case.
                If Sense_radio.Checked Then
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Priority]=Sense" & vbCrLf, True)
                Else
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Priority]=AGC" & vbCrLf, True)
                End If

                ' Gamma is stored as a combo index and highlight as a numeric value.
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Gamma]=" & Gamma_Combo.SelectedIndex & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Highlight Value]=" & Highlight_numeric.Value & vbCrLf, True)

                ' H-REV and V-REV each write ON whenever their OFF radio is not checked.
                If HREV_OFF_radio.Checked Then
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[H-REV]=OFF" & vbCrLf, True)
                Else
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[H-REV]=ON" & vbCrLf, True)
                End If

                If VREV_OFF_radio.Checked Then
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[V-REV]=OFF" & vbCrLf, True)
                Else
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[V-REV]=ON" & vbCrLf, True)
                End If

                ' Polarity is POS only when Pos_radio is checked, and otherwise NEG.
                If Pos_radio.Checked Then
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Polarity]=POS" & vbCrLf, True)
                Else
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Polarity]=NEG" & vbCrLf, True)
                End If

                ' Each mask block writes its ON/OFF flag and then four geometry values, even for a
                ' disabled mask. Masks A to D therefore always add five lines each, in the same
                ' order.
                If MaskA_check.Checked Then
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask A]=ON" & vbCrLf, True)
                Else
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask A]=OFF" & vbCrLf, True)
                End If
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask A StartX]=" & MaskA_StartX_Numeric.Value & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask A StartY]=" & MaskA_StartY_Numeric.Value & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask A SizeX]=" & MaskA_SizeX_Numeric.Value & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask A SizeY]=" & MaskA_SizeY_Numeric.Value & vbCrLf, True)

                If MaskB_Check.Checked Then
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask B]=ON" & vbCrLf, True)
                Else
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask B]=OFF" & vbCrLf, True)
                End If
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask B StartX]=" & MaskB_StartX_Numeric.Value & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask B StartY]=" & MaskB_StartY_Numeric.Value & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask B SizeX]=" & MaskB_SizeX_Numeric.Value & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask B SizeY]=" & MaskB_SizeY_Numeric.Value & vbCrLf, True)

                If MaskC_Check.Checked Then
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask C]=ON" & vbCrLf, True)
                Else
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask C]=OFF" & vbCrLf, True)
                End If
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask C StartX]=" & MaskC_StartX_Numeric.Value & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask C StartY]=" & MaskC_StartY_Numeric.Value & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask C SizeX]=" & MaskC_SizeX_Numeric.Value & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask C SizeY]=" & MaskC_SizeY_Numeric.Value & vbCrLf, True)

                If MaskD_Check.Checked Then
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask D]=ON" & vbCrLf, True)
                Else
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask D]=OFF" & vbCrLf, True)
                End If
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask D StartX]=" & MaskD_StartX_Numeric.Value & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask D StartY]=" & MaskD_StartY_Numeric.Value & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask D SizeX]=" & MaskD_SizeX_Numeric.Value & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Mask D SizeY]=" & MaskD_SizeY_Numeric.Value & vbCrLf, True)

                ' The freeze flag and the freeze mode index are always written as a pair.
                If Freeze_on_radio.Checked Then
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Freeze]=ON" & vbCrLf, True)
                Else
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Freeze]=OFF" & vbCrLf, True)
                End If
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Freeze Mode]=" & freeze_combo.SelectedIndex & vbCrLf, True)

                ' TEC ON is written only when TEC_ON_radio is checked, and OFF otherwise.
                If TEC_ON_radio.Checked Then
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[TEC]=ON" & vbCrLf, True)
                Else
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[TEC]=OFF" & vbCrLf, True)
                End If
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Integration]=" & int_combo.SelectedIndex & vbCrLf, True)

                ' saveTECs runs after the "[Integration]" line and before "[Dew]", so anything it
                ' does happens at that point in the sequence.
                saveTECs()
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Dew]=" & Tec_Time_combo.SelectedIndex & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[TEC Level]=" & TEC_Level_Numeric.Value & vbCrLf, True)
                ' The video size combo index is saved among the TEC keys, before the final TEC
                ' preset flag.
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[Video Size]=" & VMode_size_Combo.SelectedIndex & vbCrLf, True)

                ' The TEC preset flag is the last line of the file.
                If TECPreset_Check.Checked Then
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[TEC Preset]=ON" & vbCrLf, True)
                Else
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[TEC Preset]=OFF" & vbCrLf, True)
                End If

            End If
        End If
    End Sub


    ''' <summary>
    ''' "config.ini" is a relative path, so it resolves against the process's current directory when
    ''' this runs. Append False on the header line wipes the previous contents first.
    ''' </summary>
    Sub save_ini()
        My.Computer.FileSystem.WriteAllText("config.ini", "-- Config --" & vbCrLf & vbCrLf, False)
        ' The camera type is BW when Type_BW_radio is checked, and Color in every other state.
        If Type_BW_radio.Checked Then
            My.Computer.FileSystem.WriteAllText("config.ini", "[Camera Type]=BW" & vbCrLf, True)
        Else
            My.Computer.FileSystem.WriteAllText("config.ini", "[Camera Type]=Color" & vbCrLf, True)
        End If


        ' Revision 3 is written when neither the revision 1 nor the revision 2 radio is checked.
        If CamRev1_radio.Checked Then
            My.Computer.FileSystem.WriteAllText("config.ini", "[Camera Revision]=1" & vbCrLf, True)
        ElseIf CamRev2_radio.Checked Then
            My.Computer.FileSystem.WriteAllText("config.ini", "[Camera Revision]=2" & vbCrLf, True)
        Else
            My.Computer.FileSystem.WriteAllText("config.ini", "[Camera Revision]=3" & vbCrLf, True)
        End If


        ' The port is saved as a combo index. COMPort_combo_SelectedIndexChanged maps index 0 to
        ' COM1 up to index 8 to COM9.
        My.Computer.FileSystem.WriteAllText("config.ini", "[COM]=" & COMPort_combo.SelectedIndex & vbCrLf, True)

        If ToolTip_Check.Checked Then
            My.Computer.FileSystem.WriteAllText("config.ini", "[ToolTip]=ON" & vbCrLf, True)
        Else
            My.Computer.FileSystem.WriteAllText("config.ini", "[ToolTip]=OFF" & vbCrLf, True)
        End If

        ' RED is tested first, so if both night vision boxes are checked the saved value is RED.
        If NightVision_CheckBox.Checked Then
            My.Computer.FileSystem.WriteAllText("config.ini", "[NightVision]=RED" & vbCrLf, True)
        ElseIf NightVisionB_Check.Checked Then
            My.Computer.FileSystem.WriteAllText("config.ini", "[NightVision]=BLUE" & vbCrLf, True)
        Else
            My.Computer.FileSystem.WriteAllText("config.ini", "[NightVision]=OFF" & vbCrLf, True)
        End If

        ' "none" is the text for a path that has not been set, and it is written out as "none"
        ' either way.
        If Pathtext.Text <> "none" Then
            My.Computer.FileSystem.WriteAllText("config.ini", "[VideoPath]=" & Pathtext.Text & vbCrLf, True)
        Else
            My.Computer.FileSystem.WriteAllText("config.ini", "[VideoPath]=none" & vbCrLf, True)
        End If

        If Cap_label.Text <> "none" Then
            My.Computer.FileSystem.WriteAllText("config.ini", "[PhotoPath]=" & Cap_label.Text & vbCrLf, True)
        Else
            My.Computer.FileSystem.WriteAllText("config.ini", "[PhotoPath]=none" & vbCrLf, True)
        End If

        ' The values are "YES" and "No" with different letter case, so a reader that compares
        ' case-sensitively must match these exact spellings.
        If DisableSafetyCheck.Checked Then
            My.Computer.FileSystem.WriteAllText("config.ini", "[DisableSafety]=YES" & vbCrLf, True)
        Else
            My.Computer.FileSystem.WriteAllText("config.ini", "[DisableSafety]=No" & vbCrLf, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps the selected index to a port name. When reading_config is 0 the port is closed first,
    ''' because SerialPort throws if PortName is changed while the port is open. While
    ''' reading_config is not 0 the port is not closed here, so it must already be closed. An index
    ''' outside 0..8, such as -1, leaves PortName as it was, and the port is not reopened here.
    ''' </summary>
    Private Sub COMPort_combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COMPort_combo.SelectedIndexChanged
        If reading_config = 0 Then
            SerialPort1.Close()
        End If
        Select Case COMPort_combo.SelectedIndex
            Case 0
                SerialPort1.PortName = "COM1"
            Case 1
                SerialPort1.PortName = "COM2"
            Case 2
                SerialPort1.PortName = "COM3"
            Case 3
                SerialPort1.PortName = "COM4"
            Case 4
                SerialPort1.PortName = "COM5"
            Case 5
                SerialPort1.PortName = "COM6"
            Case 6
                SerialPort1.PortName = "COM7"
            Case 7
                SerialPort1.PortName = "COM8"
            Case 8
                SerialPort1.PortName = "COM9"
        End Select
    End Sub

    ''' <summary>
    ''' Saves config.ini first, then opens the port only if it is closed. An open failure is shown
    ''' in a message box and does not stop the sends that follow.
    ''' </summary>
    Private Sub Config_Save_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Config_Save_button.Click

        save_ini()
        Try
            If SerialPort1.IsOpen = False Then
                SerialPort1.Open()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, , "Error")
        End Try
        ' WTotalBuff is set to the single character with code 5 before send_setting runs, so that
        ' is the value send_setting sees.
        WTotalBuff = Chr(5)
        send_setting()
        ' After the send, WTotalBuff is rebuilt by joining the 19 characters WBuff(0) to WBuff(18)
        ' in index order.
        WTotalBuff = WBuff(0) & WBuff(1) & WBuff(2) & WBuff(3) & WBuff(4) & WBuff(5) & WBuff(6) & WBuff(7) & WBuff(8) & WBuff(9) & WBuff(10) & WBuff(11) & WBuff(12) & WBuff(13) & WBuff(14) & WBuff(15) & WBuff(16) & WBuff(17) & WBuff(18)
    End Sub

    ''' <summary>
    ''' The open dialog is never shown. Only its FileName is set, and that bare name is passed to
    ''' Load_Settings, so it resolves against the current directory. SendToCamera then pushes the
    ''' loaded values.
    ''' </summary>
    Private Sub DeepSky_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeepSky_button.Click
        OpenFileDialog1.InitialDirectory = System.IO.Directory.GetCurrentDirectory()
        OpenFileDialog1.FileName = "deepsky.mc"
        Load_Settings(OpenFileDialog1.FileName)
        SendToCamera()

    End Sub

    ''' <summary>
    ''' Same pattern as the deep-sky preset, using "planetary.mc".
    ''' </summary>
    Private Sub Planetary_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Planetary_Button.Click
        OpenFileDialog1.InitialDirectory = System.IO.Directory.GetCurrentDirectory()
        OpenFileDialog1.FileName = "planetary.mc"
        Load_Settings(OpenFileDialog1.FileName)
        SendToCamera()
    End Sub

    ''' <summary>
    ''' Same pattern, loading "moon.mc" from the current directory and sending it.
    ''' </summary>
    Private Sub Moon_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Moon_Button.Click
        OpenFileDialog1.InitialDirectory = System.IO.Directory.GetCurrentDirectory()
        OpenFileDialog1.FileName = "moon.mc"
        Load_Settings(OpenFileDialog1.FileName)
        SendToCamera()
    End Sub

    ''' <summary>
    ''' Same pattern, loading "solar.mc" from the current directory and sending it.
    ''' </summary>
    Private Sub Solar_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Solar_Button.Click
        OpenFileDialog1.InitialDirectory = System.IO.Directory.GetCurrentDirectory()
        OpenFileDialog1.FileName = "solar.mc"
        Load_Settings(OpenFileDialog1.FileName)
        SendToCamera()
    End Sub

    ''' <summary>
    ''' Same pattern with "userdef.mc", which is the file to edit to change what this button loads.
    ''' </summary>
    Private Sub UserDef_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserDef_Button.Click
        OpenFileDialog1.InitialDirectory = System.IO.Directory.GetCurrentDirectory()
        OpenFileDialog1.FileName = "userdef.mc"
        Load_Settings(OpenFileDialog1.FileName)
        SendToCamera()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when this radio becomes checked and when it becomes unchecked. The
    ''' controls are disabled on every call, but wtext_off sends a command only when this radio is
    ''' the checked one.
    ''' </summary>
    Private Sub text2_off_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles text2_off_radio.CheckedChanged
        Text2_in.Enabled = False
        text_set_button.Enabled = False
        loc2_bl_radio.Enabled = False
        loc2_br_radio.Enabled = False
        loc2_tl_radio.Enabled = False
        loc2_tr_radio.Enabled = False
        loc2_label.Enabled = False
        wtext_off()

    End Sub
    ''' <summary>
    ''' Sends the text command with a value of 0: WBuff(2) is command &amp;H10, WBuff(3) is 0 and
    ''' WBuff(4) is 0. It does nothing unless the OFF radio is checked, so the event for the radio
    ''' being cleared sends nothing.
    ''' </summary>
    Sub wtext_off()
        If text2_off_radio.Checked = True Then
            ' The command is held twice: WBuff(2..4) as characters and CrcBytes(1..3) as bytes.
            ' Both must be set to matching values before send_setting runs.
            WBuff(2) = Chr(&H10)
            WBuff(3) = Chr(&H0)
            WBuff(4) = Chr(&H0)
            CrcBytes(1) = &H10
            CrcBytes(2) = &H0
            CrcBytes(3) = &H0

            send_setting()
        End If
    End Sub


    ''' <summary>
    ''' Re-enables the text entry, the set button and the location radios, then hands off to
    ''' wtext_on, which sends only if this radio is checked.
    ''' </summary>
    Private Sub Text2_on_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text2_on_radio.CheckedChanged
        Text2_in.Enabled = True
        text_set_button.Enabled = True
        loc2_bl_radio.Enabled = True
        loc2_br_radio.Enabled = True
        loc2_tl_radio.Enabled = True
        loc2_tr_radio.Enabled = True
        loc2_label.Enabled = True
        wtext_on()
    End Sub
    ''' <summary>
    ''' Sends the same &amp;H10 command as wtext_off, but with last byte 1 instead of 0. That last
    ''' byte is the only difference between text on and text off.
    ''' </summary>
    Sub wtext_on()
        If Text2_on_radio.Checked = True Then
            WBuff(2) = Chr(&H10)
            WBuff(3) = Chr(&H0)
            WBuff(4) = Chr(&H1)
            CrcBytes(1) = &H10
            CrcBytes(2) = &H0
            CrcBytes(3) = &H1
            send_setting()
        End If
    End Sub


    ''' <summary>
    ''' Mirrors this checkbox into element (1, 4) of both arrays: flag 1 and value 16 when checked,
    ''' and both 0 when cleared. settec_rows then runs on the updated arrays.
    ''' </summary>
    Private Sub TEC_52_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_52.CheckedChanged
        If TEC_52.Checked = True Then
            TECs(1, 4) = 1
            TECVal(1, 4) = 16
        Else
            TECs(1, 4) = 0
            TECVal(1, 4) = 0
        End If
        settec_rows()
    End Sub

    ''' <summary>
    ''' Enables the 48 TEC grid checkboxes (rows 1 to 8, columns 1 to 6) and the level, time and
    ''' preset controls. wtec_on decides whether a command is actually sent.
    ''' </summary>
    Private Sub TEC_ON_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_ON_radio.CheckedChanged
        Tec_11.Enabled = True
        Tec_12.Enabled = True
        TEC_13.Enabled = True
        TEC_14.Enabled = True
        TEC_15.Enabled = True
        TEC_16.Enabled = True
        TEC_21.Enabled = True
        TEC_22.Enabled = True
        TEC_23.Enabled = True
        TEC_24.Enabled = True
        TEC_25.Enabled = True
        TEC_26.Enabled = True
        TEC_31.Enabled = True
        TEC_32.Enabled = True
        TEC_33.Enabled = True
        TEC_34.Enabled = True
        TEC_35.Enabled = True
        TEC_36.Enabled = True
        TEC_41.Enabled = True
        TEC_42.Enabled = True
        TEC_43.Enabled = True
        TEC_44.Enabled = True
        TEC_45.Enabled = True
        TEC_46.Enabled = True
        TEC_51.Enabled = True
        TEC_52.Enabled = True
        TEC_53.Enabled = True
        TEC_54.Enabled = True
        TEC_55.Enabled = True
        TEC_56.Enabled = True
        TEC_61.Enabled = True
        TEC_62.Enabled = True
        TEC_63.Enabled = True
        TEC_64.Enabled = True
        TEC_65.Enabled = True
        TEC_66.Enabled = True
        TEC_71.Enabled = True
        TEC_72.Enabled = True
        TEC_73.Enabled = True
        TEC_74.Enabled = True
        TEC_75.Enabled = True
        TEC_76.Enabled = True
        TEC_81.Enabled = True
        TEC_82.Enabled = True
        TEC_83.Enabled = True
        TEC_84.Enabled = True
        TEC_85.Enabled = True
        TEC_86.Enabled = True
        TEC_Level_Numeric.Enabled = True
        Tec_Time_combo.Enabled = True
        TECPreset_Check.Enabled = True
        wtec_on()
    End Sub
    ''' <summary>
    ''' Sends command "G" with value 1, and only when TEC_ON_radio is the checked radio. For the
    ''' event where the radio is cleared, the buffers and the port are left untouched.
    ''' </summary>
    Sub wtec_on()
        ' CrcBytes(2..3) and WBuff(3..4) are set to matching values, 0 and 1, before send_setting
        ' runs.
        If TEC_ON_radio.Checked = True Then
            ' "G"c is character code &H47, so WBuff(2) and CrcBytes(1) carry the same command
            ' byte.
            WBuff(2) = "G"c
            CrcBytes(1) = &H47
            CrcBytes(2) = &H0
            CrcBytes(3) = &H1
            WBuff(3) = Chr(&H0)
            WBuff(4) = Chr(&H1)
            send_setting()
        End If
    End Sub


    ''' <summary>
    ''' Switching Active turns pop-up display on or off for every control linked to ToolTip1, and
    ''' the tooltip texts themselves are kept.
    ''' </summary>
    Private Sub ToolTip_Check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolTip_Check.CheckedChanged
        If ToolTip_Check.Checked = True Then
            ToolTip1.Active = True
        Else
            ToolTip1.Active = False
        End If
    End Sub


    ''' <summary>
    ''' Passes straight to read_settings; nothing on the form is reset beforehand.
    ''' </summary>
    Private Sub Read_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Read_Button.Click

        read_settings()

    End Sub

    ''' <summary>
    ''' Sends the form's current values with SendToCamera, without loading any file first, unlike
    ''' the preset buttons.
    ''' </summary>
    Private Sub Write_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Write_Button.Click
        SendToCamera()
    End Sub

End Class
