Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Camera Rev 3 and CCD mode"
    Private Sub CamRev3_Radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CamRev3_Radio.CheckedChanged
        ' Revision 3 integrates with the timer instead of the Hyper Mode combo of revision 2.
        int_grp.Visible = False
        Integration_tab.Visible = True
        Integration_grp.Visible = True
        countdown_qty.Visible = True
        countdown_secs.Visible = True
        Integration_Start.Visible = True
        Integration_Stop.Visible = True
        CCD_Check.Visible = True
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

    Private Sub CCD_Check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CCD_Check.CheckedChanged
        If CCD_Check.Checked = True Then wccd_mode(1) Else wccd_mode(0)
    End Sub
    ''' <summary>
    ''' Command 28 with 0, then 1 for CCD mode (integration) on or 0 to leave it.
    ''' </summary>
    Public Sub wccd_mode(ByVal mode As Integer)
        WBuff(2) = Chr(28)
        WBuff(3) = Chr(0)
        WBuff(4) = Chr(mode)
        CrcBytes(1) = 28
        CrcBytes(2) = 0
        CrcBytes(3) = mode
        send_setting()
    End Sub
#End Region

#Region "Integration timer"
    Private Sub Int_7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Int_7.CheckedChanged
        If Int_7.Checked = True Then Integration_secs.Value = 7
    End Sub

    Private Sub Int_14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Int_14.CheckedChanged
        If Int_14.Checked = True Then Integration_secs.Value = 14
    End Sub

    Private Sub Int_28_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Int_28.CheckedChanged
        If Int_28.Checked = True Then Integration_secs.Value = 28
    End Sub

    Private Sub int_56_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles int_56.CheckedChanged
        If int_56.Checked = True Then Integration_secs.Value = 56
    End Sub

    Private Sub Integration_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Integration_Start.Click
        orig_secs = Integration_secs.Value
        orig_qty = Integration_qty.Value
        integ_sec = orig_secs
        integ_qty = orig_qty
        show_count()
        Cap_Text2.Visible = True
        Integration_Lock()
        Integration_Start.Enabled = False
        Integration_Stop.Enabled = True
        wccd_mode(1)
        Timer1.Start()
    End Sub

    Private Sub Integration_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Integration_Stop.Click
        stop_Count()
    End Sub

    ''' <summary>
    ''' One tick a second. At zero one integration is done: its frame is saved when Armed, and the
    ''' next one starts until the quantity is used up. A quantity of 999 loops until stopped.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        integ_sec = integ_sec - 1
        show_count()
        If integ_sec <= 0 Then
            If Armed_Check.Checked = True Then
                Cap_text.Visible = True
                Cap_text.Refresh()
                FrameCap_button_Click(sender, e)
                Cap_text.Visible = False
            End If
            If integ_qty <> 999 Then integ_qty = integ_qty - 1
            If integ_qty > 0 Then
                integ_sec = orig_secs
                show_count()
            Else
                stop_Count()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ends the integration cycle and sets the camera back. Called by Stop, Park and on close.
    ''' </summary>
    Public Sub stop_Count()
        Timer1.Stop()
        wccd_mode(0)
        Integration_Unlock()
        Integration_Start.Enabled = True
        Integration_Stop.Enabled = False
        Cap_Text2.Visible = False
        Cap_text.Visible = False
        integ_sec = orig_secs
        integ_qty = orig_qty
        show_count()
    End Sub

    ' Shows the seconds left as m:ss, zero-padded as Timer3_Tick does, and the integrations left.
    Private Sub show_count()
        If (integ_sec Mod 60) < 10 Then
            countdown_secs.Text = integ_sec \ 60 & ":0" & integ_sec Mod 60
        Else
            countdown_secs.Text = integ_sec \ 60 & ":" & integ_sec Mod 60
        End If
        countdown_qty.Text = integ_qty
    End Sub
#End Region

#Region "AWC set and night vision"
    Private Sub AWC_Set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AWC_Set.Click
        ' Sent twice so that one click is enough.
        wwb_awc()
        wwb_awc()
    End Sub

    Private Sub NightVision_CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NightVision_CheckBox.CheckedChanged
        If NightVision_CheckBox.Checked = True Then
            NightVisionB_Check.Checked = False
            night_colors(Color.DarkRed, Color.Salmon)
        ElseIf NightVisionB_Check.Checked = False Then
            day_colors()
        End If
    End Sub

    Private Sub NightVisionB_Check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NightVisionB_Check.CheckedChanged
        If NightVisionB_Check.Checked = True Then
            NightVision_CheckBox.Checked = False
            night_colors(Color.DarkBlue, Color.LightSteelBlue)
        ElseIf NightVision_CheckBox.Checked = False Then
            day_colors()
        End If
    End Sub

    ' The designer's back colours of the window and of its tab pages, kept when night vision first
    ' darkens them.
    Private designer_colors As New Dictionary(Of Control, Color)

    Private Sub night_colors(ByVal back As Color, ByVal fore As Color)
        For Each c In Video_Tab.TabPages.Cast(Of Control).Concat(Integration_tab.TabPages.Cast(Of Control)).Concat({Me})
            If Not designer_colors.ContainsKey(c) Then designer_colors(c) = c.BackColor
            c.BackColor = back
        Next
        Me.ForeColor = fore
    End Sub

    ' Gives the window and each tab page the colours the designer gave them.
    Private Sub day_colors()
        For Each c In designer_colors.Keys
            c.BackColor = designer_colors(c)
        Next
        Me.ForeColor = SystemColors.ControlText
    End Sub
#End Region

End Class
