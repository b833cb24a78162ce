' Maps the camera-setting controls on Form1 to numbered commands. Each event handler first changes
' which related controls are enabled or visible, then calls a public builder. The builder writes a
' command code into WBuff(2) and CrcBytes(1), writes value bytes into the next positions of each,
' and then calls send_setting. The two arrays are shared state that every builder overwrites, and
' both must be complete before that call. Builders tied to radio buttons act only when their
' button is checked, so a switch between options sends one command from that group. Sens-up index
' 12 leads to Safety_Lock, which disables most of the form and starts Timer3 unless
' DisableSafetyCheck is ticked.
Imports System.IO.Ports
Imports VideoLab.Video
Imports VideoLab.Audio
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Form Close - When the form closes we end and close the serial port"
    ''' <summary>
    ''' Handles Closed, so this runs after the form has closed. stop_Count is called before
    ''' SerialPort1.Close, so the port is the last thing released.
    ''' </summary>
    Private Sub Form1_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        'END AND CLOSE SERIAL PORT
        stop_Count()
        SerialPort1.Close()
    End Sub
#End Region

#Region "Lock/Unlock Sensitivity Boosting during integration"
    ''' <summary>
    ''' Disables the same 13 controls that Integration_Unlock re-enables, so a control added to one
    ''' list but not the other stays stuck in one state. Safety_Lock also calls this, then disables
    ''' further controls of its own.
    ''' </summary>
    Private Sub Integration_Lock()
        SensUp_combo.Enabled = False
        ColorBar_check.Enabled = False
        ALC_ELC_grp.Enabled = False
        BLC_grp.Enabled = False
        AGC_grp.Enabled = False
        Zoom_grp.Enabled = False
        GroupBox5.Enabled = False
        Highlight_numeric.Enabled = False
        Priority_grp.Enabled = False
        HREV_grp.Enabled = False
        VREV_grp.Enabled = False
        Pos_Neg_grp.Enabled = False
        TEC_grp.Enabled = False
    End Sub
    ''' <summary>
    ''' Restores only the 13 controls that Integration_Lock turned off. Controls that Safety_Lock
    ''' disables directly, such as Integration_Start, Read_Button and Write_Button, stay off.
    ''' </summary>
    Private Sub Integration_Unlock()
        SensUp_combo.Enabled = True
        ColorBar_check.Enabled = True
        ALC_ELC_grp.Enabled = True
        BLC_grp.Enabled = True
        AGC_grp.Enabled = True
        Zoom_grp.Enabled = True
        GroupBox5.Enabled = True
        Highlight_numeric.Enabled = True
        Priority_grp.Enabled = True
        HREV_grp.Enabled = True
        VREV_grp.Enabled = True
        Pos_Neg_grp.Enabled = True
        TEC_grp.Enabled = True
    End Sub
#End Region

#Region "Email address when clicked the mail program will open.  Web site when clicked the web site will open."
    ''' <summary>
    ''' Process.Start hands the mailto URI to the shell, which opens the default mail program.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("mailto:support@camera-vendor.example")
    End Sub
    ''' <summary>
    ''' Process.Start hands the URL to the shell, which opens it in the default browser.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("http://camera-vendor.example")
    End Sub
#End Region

#Region "ALC/ELC"
    ''' <summary>
    ''' CheckedChanged fires both for the button being checked and for the one being cleared. The
    ''' Checked test in walc_radio keeps the cleared side from sending anything.
    ''' </summary>
    Private Sub ALC_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ALC_radio.CheckedChanged
        walc_radio()
    End Sub
    ''' <summary>
    ''' ALC mode enables ALC_combo for the level and sends command 18 with value 0. welc_radio sends
    ''' the same command with value 1.
    ''' </summary>
    Public Sub walc_radio()
        If ALC_radio.Checked = True Then
            ALC_combo.Enabled = True
            ' WBuff holds the command code at 2 and its values at 3 and 4. CrcBytes holds the
            ' same numbers at 1, 2 and 3, one index lower. Both are filled before send_setting.
            ' Only two positions are set here, so the third keeps whatever the previous command
            ' left in it.
            WBuff(2) = Chr(18)
            CrcBytes(1) = 18
            CrcBytes(2) = 0
            WBuff(3) = Chr(0)
            send_setting()
        End If
    End Sub

    Private Sub ELC_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ELC_radio.CheckedChanged
        welc_radio()
    End Sub
    ''' <summary>
    ''' This is the reverse of walc_radio: it disables ALC_combo and sends command 18 with value 1.
    ''' </summary>
    Public Sub welc_radio()
        If ELC_radio.Checked = True Then
            ALC_combo.Enabled = False
            WBuff(2) = Chr(18)
            CrcBytes(1) = 18
            CrcBytes(2) = 1
            WBuff(3) = Chr(1)
            send_setting()
        End If
    End Sub

    Private Sub ALC_combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ALC_combo.SelectedIndexChanged
        walc_combo()
    End Sub
    Public Sub walc_combo()
        ' Command 21 carries the ALC level as the combo index itself. Index 5 gives WBuff(3) =
        ' Chr(5) and CrcBytes(2) = 5.
        WBuff(2) = Chr(21)
        CrcBytes(1) = 21
        ' If the index is outside 0 to 15, including -1 when nothing is selected, no case runs.
        ' Command 21 then goes out with the value bytes left by the previous command.
        Select Case ALC_combo.SelectedIndex
            Case 0
                WBuff(3) = Chr(0)
                CrcBytes(2) = 0
            Case 1
                WBuff(3) = Chr(1)
                CrcBytes(2) = 1
            Case 2
                WBuff(3) = Chr(2)
                CrcBytes(2) = 2
            Case 3
                WBuff(3) = Chr(3)
                CrcBytes(2) = 3
            Case 4
                WBuff(3) = Chr(4)
                CrcBytes(2) = 4
            Case 5
                WBuff(3) = Chr(5)
                CrcBytes(2) = 5
            Case 6
                WBuff(3) = Chr(6)
                CrcBytes(2) = 6
            Case 7
                WBuff(3) = Chr(7)
                CrcBytes(2) = 7
            Case 8
                WBuff(3) = Chr(8)
                CrcBytes(2) = 8
            Case 9
                WBuff(3) = Chr(9)
                CrcBytes(2) = 9
            Case 10
                WBuff(3) = Chr(10)
                CrcBytes(2) = 10
            Case 11
                WBuff(3) = Chr(11)
                CrcBytes(2) = 11
            Case 12
                WBuff(3) = Chr(12)
                CrcBytes(2) = 12
            Case 13
                WBuff(3) = Chr(13)
                CrcBytes(2) = 13
            Case 14
                WBuff(3) = Chr(14)
                CrcBytes(2) = 14
            Case 15
                WBuff(3) = Chr(15)
                CrcBytes(2) = 15
        End Select
        send_setting()

    End Sub

    Private Sub ALC_Numeric_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ALC_Numeric.ValueChanged
        walc_numeric()
    End Sub
    ''' <summary>
    ''' Command 23 carries the numeric value as its one value byte, so 3 gives Chr(3) and
    ''' CrcBytes(2) = 3. Value is Decimal, and only the whole numbers 0 to 8 match a case. Any other
    ''' value sends code 23 with the previous command's value bytes.
    ''' </summary>
    Public Sub walc_numeric()
        CrcBytes(1) = 23
        WBuff(2) = Chr(23)
        Select Case ALC_Numeric.Value
            Case 0
                WBuff(3) = Chr(0)
                CrcBytes(2) = 0
            Case 1
                WBuff(3) = Chr(1)
                CrcBytes(2) = 1
            Case 2
                WBuff(3) = Chr(2)
                CrcBytes(2) = 2
            Case 3
                WBuff(3) = Chr(3)
                CrcBytes(2) = 3
            Case 4
                WBuff(3) = Chr(4)
                CrcBytes(2) = 4
            Case 5
                WBuff(3) = Chr(5)
                CrcBytes(2) = 5
            Case 6
                WBuff(3) = Chr(6)
                CrcBytes(2) = 6
            Case 7
                WBuff(3) = Chr(7)
                CrcBytes(2) = 7
            Case 8
                WBuff(3) = Chr(8)
                CrcBytes(2) = 8
        End Select

        send_setting()
    End Sub
#End Region

#Region "BLC"
    ''' <summary>
    ''' Peak mode leaves only BLC_Peak_numeric usable and disables the 48 grid controls, named by
    ''' row 1 to 8 and column 1 to 6. These Enabled changes run on every CheckedChanged, whether the
    ''' button was checked or cleared; only the command below is guarded.
    ''' </summary>
    Private Sub BLC_Peak_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_Peak_radio.CheckedChanged
        BLC_Peak_numeric.Enabled = True
        BLC_11.Enabled = False
        BLC_12.Enabled = False
        BLC_13.Enabled = False
        BLC_14.Enabled = False
        BLC_15.Enabled = False
        BLC_16.Enabled = False
        BLC_21.Enabled = False
        BLC_22.Enabled = False
        BLC_23.Enabled = False
        BLC_24.Enabled = False
        BLC_25.Enabled = False
        BLC_26.Enabled = False
        BLC_31.Enabled = False
        BLC_32.Enabled = False
        BLC_33.Enabled = False
        BLC_34.Enabled = False
        BLC_35.Enabled = False
        BLC_36.Enabled = False
        BLC_41.Enabled = False
        BLC_42.Enabled = False
        BLC_43.Enabled = False
        BLC_44.Enabled = False
        BLC_45.Enabled = False
        BLC_46.Enabled = False
        BLC_51.Enabled = False
        BLC_52.Enabled = False
        BLC_53.Enabled = False
        BLC_54.Enabled = False
        BLC_55.Enabled = False
        BLC_56.Enabled = False
        BLC_61.Enabled = False
        BLC_62.Enabled = False
        BLC_63.Enabled = False
        BLC_64.Enabled = False
        BLC_65.Enabled = False
        BLC_66.Enabled = False
        BLC_71.Enabled = False
        BLC_72.Enabled = False
        BLC_73.Enabled = False
        BLC_74.Enabled = False
        BLC_75.Enabled = False
        BLC_76.Enabled = False
        BLC_81.Enabled = False
        BLC_82.Enabled = False
        BLC_83.Enabled = False
        BLC_84.Enabled = False
        BLC_85.Enabled = False
        BLC_86.Enabled = False
        wblc_peak_radio()
    End Sub
    ''' <summary>
    ''' Command 24 selects the BLC mode through its second value byte: 0 is off (wblcoff_radio), 1
    ''' is on (wblc_radio) and 2 is peak. The first value byte is 0 for all three. All three
    ''' positions are set, so nothing from an earlier command carries over.
    ''' </summary>
    Public Sub wblc_peak_radio()
        If BLC_Peak_radio.Checked = True Then
            WBuff(2) = Chr(24)
            WBuff(3) = Chr(0)
            WBuff(4) = Chr(2)
            CrcBytes(1) = 24
            CrcBytes(2) = 0
            CrcBytes(3) = 2
            send_setting()
        End If
    End Sub

    ''' <summary>
    ''' ON mode reverses Peak: the 48 grid controls are enabled and the peak numeric is disabled
    ''' before wblc_radio sends mode 1.
    ''' </summary>
    Private Sub BLC_ON_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_ON_radio.CheckedChanged
        BLC_Peak_numeric.Enabled = False
        BLC_11.Enabled = True
        BLC_12.Enabled = True
        BLC_13.Enabled = True
        BLC_14.Enabled = True
        BLC_15.Enabled = True
        BLC_16.Enabled = True
        BLC_21.Enabled = True
        BLC_22.Enabled = True
        BLC_23.Enabled = True
        BLC_24.Enabled = True
        BLC_25.Enabled = True
        BLC_26.Enabled = True
        BLC_31.Enabled = True
        BLC_32.Enabled = True
        BLC_33.Enabled = True
        BLC_34.Enabled = True
        BLC_35.Enabled = True
        BLC_36.Enabled = True
        BLC_41.Enabled = True
        BLC_42.Enabled = True
        BLC_43.Enabled = True
        BLC_44.Enabled = True
        BLC_45.Enabled = True
        BLC_46.Enabled = True
        BLC_51.Enabled = True
        BLC_52.Enabled = True
        BLC_53.Enabled = True
        BLC_54.Enabled = True
        BLC_55.Enabled = True
        BLC_56.Enabled = True
        BLC_61.Enabled = True
        BLC_62.Enabled = True
        BLC_63.Enabled = True
        BLC_64.Enabled = True
        BLC_65.Enabled = True
        BLC_66.Enabled = True
        BLC_71.Enabled = True
        BLC_72.Enabled = True
        BLC_73.Enabled = True
        BLC_74.Enabled = True
        BLC_75.Enabled = True
        BLC_76.Enabled = True
        BLC_81.Enabled = True
        BLC_82.Enabled = True
        BLC_83.Enabled = True
        BLC_84.Enabled = True
        BLC_85.Enabled = True
        BLC_86.Enabled = True
        wblc_radio()
    End Sub
    ''' <summary>
    ''' Same layout as wblc_peak_radio, with mode 1 in WBuff(4) and CrcBytes(3).
    ''' </summary>
    Public Sub wblc_radio()
        If BLC_ON_radio.Checked = True Then
            WBuff(2) = Chr(24)
            CrcBytes(1) = 24
            CrcBytes(2) = 0
            CrcBytes(3) = 1
            WBuff(3) = Chr(0)
            WBuff(4) = Chr(1)
            send_setting()
        End If
    End Sub
#End Region

#Region "AGC"
    ''' <summary>
    ''' check_safety runs before the AGC command is built, so any lock it triggers is already in
    ''' place when the command is sent.
    ''' </summary>
    Private Sub AGC_OFF_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AGC_OFF_radio.CheckedChanged
        check_safety()
        wagc_off_radio()
    End Sub
    ''' <summary>
    ''' Calls Safety_Lock only while LED1 is lime and sens-up is at index 12. Safety_Lock turns LED1
    ''' yellow unless DisableSafetyCheck is ticked, so an immediate second call finds the colour
    ''' changed and does nothing. With the box ticked, LED1 stays lime, every call reaches
    ''' Safety_Lock, and Safety_Lock returns at once.
    ''' </summary>
    Private Sub check_safety()
        If LED1.BackColor = Color.Lime And SensUp_combo.SelectedIndex = 12 Then Safety_Lock()
    End Sub
    ''' <summary>
    ''' AGC mode uses command 26 with a first value byte of 0 in every case; the second byte is 0
    ''' for off, 1 for on and 2 for manual. Off disables both the ON numeric and the manual numeric.
    ''' </summary>
    Public Sub wagc_off_radio()
        If AGC_OFF_radio.Checked = True Then
            AGC_ON_numeric.Enabled = False
            AGC_Manual_numeric.Enabled = False
            WBuff(2) = Chr(26)
            WBuff(3) = Chr(0)
            WBuff(4) = Chr(0)


            CrcBytes(1) = 26
            CrcBytes(2) = 0
            CrcBytes(3) = 0

            send_setting()
        End If
    End Sub

    Private Sub AGC_ON_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AGC_ON_radio.CheckedChanged
        check_safety()
        wagc_on_radio()
    End Sub

    ''' <summary>
    ''' On mode enables only AGC_ON_numeric and sends 1 in the second value byte.
    ''' </summary>
    Public Sub wagc_on_radio()

        If AGC_ON_radio.Checked = True Then
            AGC_ON_numeric.Enabled = True
            AGC_Manual_numeric.Enabled = False
            WBuff(2) = Chr(26)
            WBuff(3) = Chr(0)
            WBuff(4) = Chr(1)

            CrcBytes(1) = 26
            CrcBytes(2) = 0
            CrcBytes(3) = 1

            send_setting()
        End If

    End Sub


    Private Sub AGC_Manual_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AGC_Manual_radio.CheckedChanged
        check_safety()
        wagc_manual_radio()
    End Sub
    ''' <summary>
    ''' check_safety is called here as well as in the handler, so a direct call to this public
    ''' method is also checked. Reached through the handler, the second call does nothing once a
    ''' lock has turned LED1 yellow.
    ''' </summary>
    Public Sub wagc_manual_radio()
        check_safety()
        If AGC_Manual_radio.Checked = True Then
            AGC_ON_numeric.Enabled = False
            AGC_Manual_numeric.Enabled = True
            WBuff(2) = Chr(26)
            WBuff(3) = Chr(0)
            WBuff(4) = Chr(2)

            CrcBytes(1) = 26
            CrcBytes(2) = 0
            CrcBytes(3) = 2

            send_setting()
        End If
    End Sub

#End Region

#Region "White Balance"
    ''' <summary>
    ''' Black-and-white type disables every white balance control. No command is sent, and this runs
    ''' whether the button was checked or cleared.
    ''' </summary>
    Private Sub Type_BW_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Type_BW_radio.CheckedChanged
        WB_ATW_radio.Enabled = False
        WB_AWC_radio.Enabled = False
        WB_Manual_radio.Enabled = False
        WB_combo.Enabled = False
        WB_Blue_numeric.Enabled = False
        WB_R_numeric.Enabled = False

    End Sub
    ''' <summary>
    ''' Re-enables the three mode radios and then cascades: WB_combo is enabled only in manual mode,
    ''' and the red and blue numerics only when the combo is also at index 2. No command is sent
    ''' here.
    ''' </summary>
    Private Sub TYPE_COLOR_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TYPE_COLOR_radio.CheckedChanged
        WB_ATW_radio.Enabled = True
        WB_AWC_radio.Enabled = True
        WB_Manual_radio.Enabled = True
        If WB_Manual_radio.Checked = True Then
            WB_combo.Enabled = True
            If WB_combo.SelectedIndex = 2 Then
                WB_R_numeric.Enabled = True
                WB_Blue_numeric.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rev 1 selects int_combo index 1 and hides the integration and TEC controls, including the 48
    ''' TEC grid controls Tec_11 through TEC_86.
    ''' </summary>
    Private Sub CamRev1_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CamRev1_radio.CheckedChanged
        int_combo.SelectedIndex = 1

        Integration_grp.Visible = False
        Integration_tab.Visible = False
        countdown_qty.Visible = False
        countdown_secs.Visible = False
        Integration_Start.Visible = False
        Integration_Stop.Visible = False
        ' CCD_Check is cleared before it is hidden, so no hidden box stays ticked.
        CCD_Check.Checked = False
        CCD_Check.Visible = False
        int_grp.Visible = False
        int_combo.Visible = False
        TEC_grp.Visible = False
        TEC_OFF_radio.Visible = False
        TEC_ON_radio.Visible = False
        TEC_Level_Lbl.Visible = False
        TEC_Level_Numeric.Visible = False
        Time_Lbl.Visible = False
        Tec_Time_combo.Visible = False

        Tec_11.Visible = False
        Tec_12.Visible = False
        TEC_13.Visible = False
        TEC_14.Visible = False
        TEC_15.Visible = False
        TEC_16.Visible = False
        TEC_21.Visible = False
        TEC_22.Visible = False
        TEC_23.Visible = False
        TEC_24.Visible = False
        TEC_25.Visible = False
        TEC_26.Visible = False
        TEC_31.Visible = False
        TEC_32.Visible = False
        TEC_33.Visible = False
        TEC_34.Visible = False
        TEC_35.Visible = False
        TEC_36.Visible = False
        TEC_41.Visible = False
        TEC_42.Visible = False
        TEC_43.Visible = False
        TEC_44.Visible = False
        TEC_45.Visible = False
        TEC_46.Visible = False
        TEC_51.Visible = False
        TEC_52.Visible = False
        TEC_53.Visible = False
        TEC_54.Visible = False
        TEC_55.Visible = False
        TEC_56.Visible = False
        TEC_61.Visible = False
        TEC_62.Visible = False
        TEC_63.Visible = False
        TEC_64.Visible = False
        TEC_65.Visible = False
        TEC_66.Visible = False
        TEC_71.Visible = False
        TEC_72.Visible = False
        TEC_73.Visible = False
        TEC_74.Visible = False
        TEC_75.Visible = False
        TEC_76.Visible = False
        TEC_81.Visible = False
        TEC_82.Visible = False
        TEC_83.Visible = False
        TEC_84.Visible = False
        TEC_85.Visible = False
        TEC_86.Visible = False

    End Sub

    ''' <summary>
    ''' Enables the red and blue numerics when the preset combo is at index 2, then wwb_manual sends
    ''' the mode.
    ''' </summary>
    Private Sub WB_Manual_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WB_Manual_radio.CheckedChanged
        If WB_combo.SelectedIndex = 2 Then
            WB_R_numeric.Enabled = True
            WB_Blue_numeric.Enabled = True
        End If
        wwb_manual()
    End Sub
    ''' <summary>
    ''' Command 27 with a first value of 0 sets the white balance mode in the second value: 0 is
    ''' ATW, 1 is AWC and 2 is manual. Manual enables WB_combo and disables AWC_Set.
    ''' </summary>
    Public Sub wwb_manual()
        If WB_Manual_radio.Checked = True Then
            AWC_Set.Enabled = False
            WB_combo.Enabled = True
            WBuff(2) = Chr(27)
            WBuff(3) = Chr(0)
            WBuff(4) = Chr(2)

            CrcBytes(1) = 27
            CrcBytes(2) = 0
            CrcBytes(3) = 2


            send_setting()
        End If
    End Sub

    Private Sub WB_ATW_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WB_ATW_radio.CheckedChanged
        wwb_atw()
    End Sub
    ''' <summary>
    ''' ATW disables AWC_Set, the preset combo and the red and blue numerics, then sends mode 0.
    ''' </summary>
    Public Sub wwb_atw()
        If WB_ATW_radio.Checked = True Then
            AWC_Set.Enabled = False
            WB_combo.Enabled = False
            WB_Blue_numeric.Enabled = False
            WB_R_numeric.Enabled = False
            WBuff(2) = Chr(27)
            WBuff(3) = Chr(0)
            WBuff(4) = Chr(0)

            CrcBytes(1) = 27
            CrcBytes(2) = 0
            CrcBytes(3) = 0

            send_setting()
        End If
    End Sub

    Private Sub WB_AWC_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WB_AWC_radio.CheckedChanged
        wwb_awc()
    End Sub
    ''' <summary>
    ''' AWC is the only mode that enables AWC_Set; it sends mode 1.
    ''' </summary>
    Public Sub wwb_awc()
        If WB_AWC_radio.Checked = True Then
            AWC_Set.Enabled = True
            WB_combo.Enabled = False
            WB_Blue_numeric.Enabled = False
            WB_R_numeric.Enabled = False
            WBuff(2) = Chr(27)
            WBuff(3) = Chr(0)
            WBuff(4) = Chr(1)

            CrcBytes(1) = 27
            CrcBytes(2) = 0
            CrcBytes(3) = 1
            send_setting()
        End If
    End Sub

    ''' <summary>
    ''' The red and blue numerics are enabled only when the combo is at index 2 and the colour type
    ''' is selected; every other case disables them.
    ''' </summary>
    Private Sub WB_combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WB_combo.SelectedIndexChanged
        If WB_combo.SelectedIndex = 2 And TYPE_COLOR_radio.Checked = True Then
            WB_R_numeric.Enabled = True
            WB_Blue_numeric.Enabled = True
        Else
            WB_Blue_numeric.Enabled = False
            WB_R_numeric.Enabled = False
        End If
        wwb_combo()
    End Sub
    ''' <summary>
    ''' Command 27 here has a first value byte of 1 instead of 0, so the second byte is the combo
    ''' preset index rather than a mode. Index 2 gives WBuff(4) = Chr(2) and CrcBytes(3) = 2. Index
    ''' -1 or anything above 2 leaves the second byte from the previous command. There is no radio
    ''' guard, so this sends on every index change.
    ''' </summary>
    Public Sub wwb_combo()
        WBuff(2) = Chr(27)
        WBuff(3) = Chr(1)

        CrcBytes(1) = 27
        CrcBytes(2) = 1

        Select Case WB_combo.SelectedIndex
            Case 0
                WBuff(4) = Chr(0)
                CrcBytes(3) = 0
            Case 1
                WBuff(4) = Chr(1)
                CrcBytes(3) = 1
            Case 2
                WBuff(4) = Chr(2)
                CrcBytes(3) = 2

        End Select
        send_setting()
    End Sub
#End Region

#Region "Sense, Zoom, Camera Rev, Highlight Reduction"
    Private Sub SensUp_combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensUp_combo.SelectedIndexChanged
        WSenseUp()
    End Sub
    ''' <summary>
    ''' Does nothing while DisableSafetyCheck is ticked. Otherwise LED1 turns yellow and the
    ''' countdown is set to 180 seconds, shown as 3:00 (180 / 60 = 3 minutes). Integration_Lock runs
    ''' and 18 further controls are disabled. Timer3 starts only after all of this is in place.
    ''' </summary>
    Private Sub Safety_Lock()
        If DisableSafetyCheck.Checked = False Then
            LED1.BackColor = Color.Yellow
            sense_time = 180 ' time remaining in seconds
            SenseUp_lbl.Text = "3:00"
            Integration_Lock()
            Integration_Start.Enabled = False
            Gamma_Combo.Enabled = False
            APC_grp.Enabled = False
            WB_grp.Enabled = False
            Freeze_grp.Enabled = False
            Integration_grp.Enabled = False
            Read_Button.Enabled = False
            Write_Button.Enabled = False
            DeepSky_button.Enabled = False
            Planetary_Button.Enabled = False
            Moon_Button.Enabled = False
            Solar_Button.Enabled = False
            UserDef_Button.Enabled = False
            Load_button.Enabled = False
            Save_button.Enabled = False
            Text_grp.Enabled = False
            Reset_button.Enabled = False
            Park_Button.Enabled = False

            Timer3.Start()
        End If
    End Sub
    ''' <summary>
    ''' Runs the revision-specific step first, then always sends command 17 with the sens-up index.
    ''' Below index 12 on Rev 2, int_combo is forced to 0 and disabled. Below 12 on Rev 3, the
    ''' integration setup is reset and command 28 is sent before command 17, so two commands go out.
    ''' At index 12 on any revision, Safety_Lock runs first. Below 12 on Rev 1, only command 17 is
    ''' sent.
    ''' </summary>
    Public Sub WSenseUp()
        If SensUp_combo.SelectedIndex <> 12 And CamRev2_radio.Checked = True Then
            int_combo.Enabled = False
            int_combo.SelectedIndex = 0
        ElseIf SensUp_combo.SelectedIndex <> 12 And CamRev3_Radio.Checked = True Then
            ' Stops a running Timer1 and selects int_Preset_off before the preset radios are
            ' disabled below.
            If Timer1.Enabled = True Then
                Timer1.Stop()
                int_Preset_off.Checked = True
            End If
            Int_7.Enabled = False
            Int_14.Enabled = False
            Int_28.Enabled = False
            int_56.Enabled = False
            int_Preset_off.Enabled = False
            ' Resets the quantity to 0 and the seconds to 3, and copies both into integ_qty and
            ' integ_sec. The countdown labels then show 0 and 0:00, with Start enabled and Stop
            ' disabled.
            Integration_qty.Value = 0
            Integration_secs.Value = 3
            integ_qty = Integration_qty.Value
            integ_sec = Integration_secs.Value


            countdown_qty.Text = integ_qty
            countdown_secs.Text = "0:00"

            Integration_Start.Enabled = True
            Integration_Stop.Enabled = False


            ' Command 28 sets all three positions to 0, so command 17, which follows, goes out
            ' with WBuff(4) = Chr(0) and CrcBytes(3) = 0.
            WBuff(2) = Chr(28)
            WBuff(3) = Chr(0)
            CrcBytes(1) = 28
            CrcBytes(2) = 0
            WBuff(4) = Chr(0)
            CrcBytes(3) = 0
            send_setting()


        ElseIf SensUp_combo.SelectedIndex = 12 Then
            ' Reached when the boost is at index 12 on any revision.
            Safety_Lock()
        End If


        ' Index 5 gives WBuff(2) = Chr(17), WBuff(3) = Chr(5), CrcBytes(1) = 17 and CrcBytes(2) =
        ' 5. WBuff(4) and CrcBytes(3) keep the previous command's bytes.
        CrcBytes(1) = 17
        WBuff(2) = Chr(17)
        ' WBuff takes the index directly. CrcBytes(2) is set only for indexes 0 to 12 and
        ' otherwise keeps its earlier value.
        WBuff(3) = Chr(SensUp_combo.SelectedIndex)
        Select Case SensUp_combo.SelectedIndex
            Case 0
                CrcBytes(2) = 0
            Case 1
                CrcBytes(2) = 1
            Case 2
                CrcBytes(2) = 2
            Case 3
                CrcBytes(2) = 3
            Case 4
                CrcBytes(2) = 4
            Case 5
                CrcBytes(2) = 5
            Case 6
                CrcBytes(2) = 6
            Case 7
                CrcBytes(2) = 7
            Case 8
                CrcBytes(2) = 8
            Case 9
                CrcBytes(2) = 9
            Case 10
                CrcBytes(2) = 10
            Case 11
                CrcBytes(2) = 11
            Case 12
                CrcBytes(2) = 12

        End Select
        send_setting()
    End Sub

    ''' <summary>
    ''' Zoom on enables zoom_numeric. Command 31 carries 1 for on and 0 for off in its second value
    ''' byte, with 0 in the first.
    ''' </summary>
    Private Sub Zoom_on_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zoom_on_radio.CheckedChanged
        zoom_numeric.Enabled = True
        wzoom_on()
    End Sub
    Public Sub wzoom_on()
        If Zoom_on_radio.Checked = True Then
            WBuff(2) = Chr(31)
            WBuff(3) = Chr(0)
            WBuff(4) = Chr(1)

            CrcBytes(1) = 31
            CrcBytes(2) = 0
            CrcBytes(3) = 1

            send_setting()
        End If
    End Sub

    ''' <summary>
    ''' This reverses Zoom_on: it disables zoom_numeric before wzoom_off sends 0.
    ''' </summary>
    Private Sub Zoom_off_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zoom_off_radio.CheckedChanged
        zoom_numeric.Enabled = False
        wzoom_off()
    End Sub
    Public Sub wzoom_off()
        If Zoom_off_radio.Checked = True Then
            WBuff(2) = Chr(31)
            WBuff(3) = Chr(0)
            WBuff(4) = Chr(0)

            CrcBytes(1) = 31
            CrcBytes(2) = 0
            CrcBytes(3) = 0

            send_setting()
        End If
    End Sub

    ''' <summary>
    ''' Rev 2 shows int_combo and all TEC controls and hides the integration tab, the buttons and
    ''' the countdown. int_combo is set to 0 and disabled below sens-up index 12, the same rule
    ''' WSenseUp applies.
    ''' </summary>
    Private Sub CamRev2_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CamRev2_radio.CheckedChanged
        int_combo.SelectedIndex = 0
        If SensUp_combo.SelectedIndex <> 12 Then
            int_combo.Enabled = False
        End If
        int_combo.Visible = True

        Integration_tab.Visible = False
        Integration_Start.Visible = False
        Integration_Stop.Visible = False
        countdown_qty.Visible = False
        countdown_secs.Visible = False

        CCD_Check.Checked = False
        CCD_Check.Visible = False
        Integration_grp.Visible = False
        int_grp.Visible = True
        TEC_grp.Visible = True
        TEC_OFF_radio.Visible = True
        TEC_ON_radio.Visible = True
        TEC_Level_Lbl.Visible = True
        TEC_Level_Numeric.Visible = True
        Time_Lbl.Visible = True
        Tec_Time_combo.Visible = True

        Tec_11.Visible = True
        Tec_12.Visible = True
        TEC_13.Visible = True
        TEC_14.Visible = True
        TEC_15.Visible = True
        TEC_16.Visible = True
        TEC_21.Visible = True
        TEC_22.Visible = True
        TEC_23.Visible = True
        TEC_24.Visible = True
        TEC_25.Visible = True
        TEC_26.Visible = True
        TEC_31.Visible = True
        TEC_32.Visible = True
        TEC_33.Visible = True
        TEC_34.Visible = True
        TEC_35.Visible = True
        TEC_36.Visible = True
        TEC_41.Visible = True
        TEC_42.Visible = True
        TEC_43.Visible = True
        TEC_44.Visible = True
        TEC_45.Visible = True
        TEC_46.Visible = True
        TEC_51.Visible = True
        TEC_52.Visible = True
        TEC_53.Visible = True
        TEC_54.Visible = True
        TEC_55.Visible = True
        TEC_56.Visible = True
        TEC_61.Visible = True
        TEC_62.Visible = True
        TEC_63.Visible = True
        TEC_64.Visible = True
        TEC_65.Visible = True
        TEC_66.Visible = True
        TEC_71.Visible = True
        TEC_72.Visible = True
        TEC_73.Visible = True
        TEC_74.Visible = True
        TEC_75.Visible = True
        TEC_76.Visible = True
        TEC_81.Visible = True
        TEC_82.Visible = True
        TEC_83.Visible = True
        TEC_84.Visible = True
        TEC_85.Visible = True
        TEC_86.Visible = True

    End Sub

    ''' <summary>
    ''' Off disables the peak numeric and all 48 BLC grid controls, then sends mode 0 of command 24.
    ''' </summary>
    Private Sub BLC_OFF_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_OFF_radio.CheckedChanged
        BLC_Peak_numeric.Enabled = False
        BLC_11.Enabled = False
        BLC_12.Enabled = False
        BLC_13.Enabled = False
        BLC_14.Enabled = False
        BLC_15.Enabled = False
        BLC_16.Enabled = False
        BLC_21.Enabled = False
        BLC_22.Enabled = False
        BLC_23.Enabled = False
        BLC_24.Enabled = False
        BLC_25.Enabled = False
        BLC_26.Enabled = False
        BLC_31.Enabled = False
        BLC_32.Enabled = False
        BLC_33.Enabled = False
        BLC_34.Enabled = False
        BLC_35.Enabled = False
        BLC_36.Enabled = False
        BLC_41.Enabled = False
        BLC_42.Enabled = False
        BLC_43.Enabled = False
        BLC_44.Enabled = False
        BLC_45.Enabled = False
        BLC_46.Enabled = False
        BLC_51.Enabled = False
        BLC_52.Enabled = False
        BLC_53.Enabled = False
        BLC_54.Enabled = False
        BLC_55.Enabled = False
        BLC_56.Enabled = False
        BLC_61.Enabled = False
        BLC_62.Enabled = False
        BLC_63.Enabled = False
        BLC_64.Enabled = False
        BLC_65.Enabled = False
        BLC_66.Enabled = False
        BLC_71.Enabled = False
        BLC_72.Enabled = False
        BLC_73.Enabled = False
        BLC_74.Enabled = False
        BLC_75.Enabled = False
        BLC_76.Enabled = False
        BLC_81.Enabled = False
        BLC_82.Enabled = False
        BLC_83.Enabled = False
        BLC_84.Enabled = False
        BLC_85.Enabled = False
        BLC_86.Enabled = False
        wblcoff_radio()
    End Sub
    Public Sub wblcoff_radio()
        If BLC_OFF_radio.Checked = True Then
            WBuff(2) = Chr(24)

            CrcBytes(1) = 24
            CrcBytes(2) = 0
            CrcBytes(3) = 0

            WBuff(3) = Chr(0)
            WBuff(4) = Chr(0)
            send_setting()
        End If
    End Sub


    ''' <summary>
    ''' Disables the 48 TEC grid controls and the level, time and preset controls, then wtec_off
    ''' sends command 71 with both value bytes 0.
    ''' </summary>
    Private Sub TEC_OFF_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_OFF_radio.CheckedChanged
        Tec_11.Enabled = False
        Tec_12.Enabled = False
        TEC_13.Enabled = False
        TEC_14.Enabled = False
        TEC_15.Enabled = False
        TEC_16.Enabled = False
        TEC_21.Enabled = False
        TEC_22.Enabled = False
        TEC_23.Enabled = False
        TEC_24.Enabled = False
        TEC_25.Enabled = False
        TEC_26.Enabled = False
        TEC_31.Enabled = False
        TEC_32.Enabled = False
        TEC_33.Enabled = False
        TEC_34.Enabled = False
        TEC_35.Enabled = False
        TEC_36.Enabled = False
        TEC_41.Enabled = False
        TEC_42.Enabled = False
        TEC_43.Enabled = False
        TEC_44.Enabled = False
        TEC_45.Enabled = False
        TEC_46.Enabled = False
        TEC_51.Enabled = False
        TEC_52.Enabled = False
        TEC_53.Enabled = False
        TEC_54.Enabled = False
        TEC_55.Enabled = False
        TEC_56.Enabled = False
        TEC_61.Enabled = False
        TEC_62.Enabled = False
        TEC_63.Enabled = False
        TEC_64.Enabled = False
        TEC_65.Enabled = False
        TEC_66.Enabled = False
        TEC_71.Enabled = False
        TEC_72.Enabled = False
        TEC_73.Enabled = False
        TEC_74.Enabled = False
        TEC_75.Enabled = False
        TEC_76.Enabled = False
        TEC_81.Enabled = False
        TEC_82.Enabled = False
        TEC_83.Enabled = False
        TEC_84.Enabled = False
        TEC_85.Enabled = False
        TEC_86.Enabled = False
        TEC_Level_Numeric.Enabled = False
        Tec_Time_combo.Enabled = False
        TECPreset_Check.Enabled = False

        wtec_off()
    End Sub

    Public Sub wtec_off()
        If TEC_OFF_radio.Checked = True Then
            WBuff(2) = Chr(71)

            CrcBytes(1) = 71
            CrcBytes(2) = 0
            CrcBytes(3) = 0

            WBuff(3) = Chr(0)
            WBuff(4) = Chr(0)
            send_setting()
        End If
    End Sub

    Private Sub Moon_Pic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Moon_Pic.Click
    End Sub
    ''' <summary>
    ''' MessageBoxDefaultButton.Button2 makes No the default, so pressing Enter does not reset.
    ''' Command 32 sets only two of the three positions, so WBuff(4) and CrcBytes(3) carry whatever
    ''' the previous command left.
    ''' </summary>
    Private Sub Reset_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reset_button.Click

        If MessageBox.Show("Are you sure you wish to reset the camera configurations.  Doing so will reset all camera settings to factory default.", "WARNING", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            WBuff(2) = Chr(32)
            WBuff(3) = Chr(0)
            CrcBytes(1) = 32
            CrcBytes(2) = 0
            send_setting()
        End If
    End Sub

#End Region

#Region "Priority"
    Private Sub AGC_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AGC_radio.CheckedChanged
        wpriority_agc()
    End Sub
    ''' <summary>
    ''' The only priority option handled here: command 29 with a first value byte of 6 and a second
    ''' of 0, guarded by the radio's checked state.
    ''' </summary>
    Public Sub wpriority_agc()
        If AGC_radio.Checked = True Then
            WBuff(2) = Chr(29)

            CrcBytes(1) = 29
            CrcBytes(2) = 6
            CrcBytes(3) = 0

            WBuff(3) = Chr(6)
            WBuff(4) = Chr(0)
            send_setting()
        End If
    End Sub

#End Region

#Region "Save"
    ''' <summary>
    ''' All saving is delegated to Save_config; this handler only forwards the click.
    ''' </summary>
    Private Sub Save_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_button.Click
        Save_config()
    End Sub

#End Region

End Class
