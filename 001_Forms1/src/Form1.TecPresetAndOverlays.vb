' Builds camera setting commands on this form and sends them one after another. Each routine
' writes a command into the shared character buffer WBuff and a parallel numeric copy in CrcBytes,
' then calls send_setting, so one handler often sends several commands in a row. settec_rows packs
' six row sums of TECVal into one command. The crosshair and frame handlers send fixed series of
' &H1D commands and untick each other, and set_text sends a text command followed by a position
' command. Because both buffers are shared and only partly rewritten, the bytes a command carries
' depend on which commands ran before it. read_settings reads seven lines from the camera and then
' calls set_form, while LoadLBL shows red while sending, yellow while reading and white when idle.
Imports Microsoft.VisualBasic.Compatibility
Imports System.IO.Ports
Imports System.Xml.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports VideoLab
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row sums built by settec_rows from TECVal rows 0 to 5. They are declared As Object, so the
    ''' additions and the later Chr and CrcBytes assignments are late-bound, and their type follows
    ''' whatever TECVal returns.
    ''' </summary>
    Dim tecrow1 As Object
    Dim tecrow2 As Object
    Dim tecrow3 As Object
    Dim tecrow4 As Object
    Dim tecrow5 As Object
    Dim tecrow6 As Object
    ''' <summary>
    ''' Lookup used by set_text through late-bound Exists and item calls; a character found in it
    ''' maps to the code written into WBuff and CrcBytes.
    ''' </summary>
    Dim char_codes As Object

    ''' <summary>
    ''' Collapses a six-by-eight grid of TECVal values into six numbers, one per row, by adding the
    ''' eight columns of that row. For example, if row 0 holds 1, 0, 4, 0, 0, 0, 0, 128, tecrow1 is
    ''' 133, so WBuff(3) becomes Chr(133) and CrcBytes(2) becomes 133.
    ''' </summary>
    Sub settec_rows()
        tecrow1 = TECVal(0, 0) + TECVal(0, 1) + TECVal(0, 2) + TECVal(0, 3) + TECVal(0, 4) + TECVal(0, 5) + TECVal(0, 6) + TECVal(0, 7)
        tecrow2 = TECVal(1, 0) + TECVal(1, 1) + TECVal(1, 2) + TECVal(1, 3) + TECVal(1, 4) + TECVal(1, 5) + TECVal(1, 6) + TECVal(1, 7)
        tecrow3 = TECVal(2, 0) + TECVal(2, 1) + TECVal(2, 2) + TECVal(2, 3) + TECVal(2, 4) + TECVal(2, 5) + TECVal(2, 6) + TECVal(2, 7)
        tecrow4 = TECVal(3, 0) + TECVal(3, 1) + TECVal(3, 2) + TECVal(3, 3) + TECVal(3, 4) + TECVal(3, 5) + TECVal(3, 6) + TECVal(3, 7)
        tecrow5 = TECVal(4, 0) + TECVal(4, 1) + TECVal(4, 2) + TECVal(4, 3) + TECVal(4, 4) + TECVal(4, 5) + TECVal(4, 6) + TECVal(4, 7)
        tecrow6 = TECVal(5, 0) + TECVal(5, 1) + TECVal(5, 2) + TECVal(5, 3) + TECVal(5, 4) + TECVal(5, 5) + TECVal(5, 6) + TECVal(5, 7)

        ' WBuff and CrcBytes are filled in step, with WBuff one index ahead: WBuff(2) pairs with
        ' CrcBytes(1). The command byte 72 equals Asc("H"). Positions not written here keep
        ' whatever the previous command left.
        WBuff(2) = "H"c
        ' Chr is applied to the sums, so a sum outside the range Chr accepts raises an
        ' ArgumentException here, before send_setting is reached.
        WBuff(3) = Chr(tecrow1)
        WBuff(4) = Chr(tecrow2)
        WBuff(5) = Chr(tecrow3)
        WBuff(6) = Chr(tecrow4)
        WBuff(7) = Chr(tecrow5)
        WBuff(8) = Chr(tecrow6)

        CrcBytes(1) = 72
        CrcBytes(2) = tecrow1
        CrcBytes(3) = tecrow2
        CrcBytes(4) = tecrow3
        CrcBytes(5) = tecrow4
        CrcBytes(6) = tecrow5
        CrcBytes(7) = tecrow6

        ' Only one command goes out, after both buffers hold all seven of its positions.
        send_setting()
    End Sub


    ''' <summary>
    ''' Ticks or unticks all 48 TEC check boxes, Tec_11 through TEC_86, six for each leading digit 1
    ''' to 8, to match the preset box. Each assignment that changes a box raises that box's own
    ''' CheckedChanged, so any work tied to those events runs inside this handler, box by box in the
    ''' listed order.
    ''' </summary>
    Private Sub TECPreset_Check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TECPreset_Check.CheckedChanged
        If TECPreset_Check.Checked = True Then
            LoadLBL.Text = "Sending"
            LoadLBL.BackColor = Color.Red
            ' Refresh repaints the label at once. The handler keeps the UI thread busy, so without
            ' it "Sending" would not appear until the handler returns.
            LoadLBL.Refresh()

            Tec_11.Checked = True
            Tec_12.Checked = True
            TEC_13.Checked = True
            TEC_14.Checked = True
            TEC_15.Checked = True
            TEC_16.Checked = True
            TEC_21.Checked = True
            TEC_22.Checked = True
            TEC_23.Checked = True
            TEC_24.Checked = True
            TEC_25.Checked = True
            TEC_26.Checked = True
            TEC_31.Checked = True
            TEC_32.Checked = True
            TEC_33.Checked = True
            TEC_34.Checked = True
            TEC_35.Checked = True
            TEC_36.Checked = True
            TEC_41.Checked = True
            TEC_42.Checked = True
            TEC_43.Checked = True
            TEC_44.Checked = True
            TEC_45.Checked = True
            TEC_46.Checked = True
            TEC_51.Checked = True
            TEC_52.Checked = True
            TEC_53.Checked = True
            TEC_54.Checked = True
            TEC_55.Checked = True
            TEC_56.Checked = True
            TEC_61.Checked = True
            TEC_62.Checked = True
            TEC_63.Checked = True
            TEC_64.Checked = True
            TEC_65.Checked = True
            TEC_66.Checked = True
            TEC_71.Checked = True
            TEC_72.Checked = True
            TEC_73.Checked = True
            TEC_74.Checked = True
            TEC_75.Checked = True
            TEC_76.Checked = True
            TEC_81.Checked = True
            TEC_82.Checked = True
            TEC_83.Checked = True
            TEC_84.Checked = True
            TEC_85.Checked = True
            TEC_86.Checked = True

        Else

            ' Unticking does not switch the label to "Sending"; it only resets it to idle below.
            Tec_11.Checked = False
            Tec_12.Checked = False
            TEC_13.Checked = False
            TEC_14.Checked = False
            TEC_15.Checked = False
            TEC_16.Checked = False
            TEC_21.Checked = False
            TEC_22.Checked = False
            TEC_23.Checked = False
            TEC_24.Checked = False
            TEC_25.Checked = False
            TEC_26.Checked = False
            TEC_31.Checked = False
            TEC_32.Checked = False
            TEC_33.Checked = False
            TEC_34.Checked = False
            TEC_35.Checked = False
            TEC_36.Checked = False
            TEC_41.Checked = False
            TEC_42.Checked = False
            TEC_43.Checked = False
            TEC_44.Checked = False
            TEC_45.Checked = False
            TEC_46.Checked = False
            TEC_51.Checked = False
            TEC_52.Checked = False
            TEC_53.Checked = False
            TEC_54.Checked = False
            TEC_55.Checked = False
            TEC_56.Checked = False
            TEC_61.Checked = False
            TEC_62.Checked = False
            TEC_63.Checked = False
            TEC_64.Checked = False
            TEC_65.Checked = False
            TEC_66.Checked = False
            TEC_71.Checked = False
            TEC_72.Checked = False
            TEC_73.Checked = False
            TEC_74.Checked = False
            TEC_75.Checked = False
            TEC_76.Checked = False
            TEC_81.Checked = False
            TEC_82.Checked = False
            TEC_83.Checked = False
            TEC_84.Checked = False
            TEC_85.Checked = False
            TEC_86.Checked = False

        End If
        LoadLBL.Text = "Camera"
        ' White is the idle colour of the status label.
        LoadLBL.BackColor = Color.White
        LoadLBL.Refresh()
    End Sub

    ''' <summary>
    ''' When ticked, sends &amp;H1D with indexes 0 to 3 and 0, then two six-byte commands with
    ''' &amp;H10 and &amp;H11, then indexes 0 and 1 with 1.
    ''' </summary>
    Private Sub crosshair_check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles crosshair_check.CheckedChanged
        If crosshair_check.Checked = True Then
            ' If Frame_check was ticked, this assignment runs Frame_check_CheckedChanged's
            ' unticked branch at once, so its four &H1D commands go out before the ones below.
            ' That branch does not touch this box, so the two handlers do not loop.
            Frame_check.Checked = False
            Frame_check.Refresh()
            LoadLBL.Text = "Sending"
            LoadLBL.BackColor = Color.Red
            LoadLBL.Refresh()

            ' Each short command rewrites only the first three positions. The six-byte commands
            ' further down overwrite WBuff(5..7) and CrcBytes(4..6), and those values stay there
            ' for any later short command.
            WBuff(2) = Chr(&H1D)
            WBuff(3) = Chr(0)
            WBuff(4) = Chr(0)
            CrcBytes(1) = &H1D
            CrcBytes(2) = 0
            CrcBytes(3) = 0
            send_setting()
            WBuff(2) = Chr(&H1D)
            WBuff(3) = Chr(&H1)
            WBuff(4) = Chr(0)
            CrcBytes(1) = &H1D
            CrcBytes(2) = &H1
            CrcBytes(3) = 0
            send_setting()
            WBuff(2) = Chr(&H1D)
            WBuff(3) = Chr(&H2)
            WBuff(4) = Chr(0)
            CrcBytes(1) = &H1D
            CrcBytes(2) = &H2
            CrcBytes(3) = 0
            send_setting()
            WBuff(2) = Chr(&H1D)
            WBuff(3) = Chr(&H3)
            WBuff(4) = Chr(0)
            CrcBytes(1) = &H1D
            CrcBytes(2) = &H3
            CrcBytes(3) = 0
            send_setting()

            WBuff(2) = Chr(&H1D)
            WBuff(3) = Chr(&H10)
            WBuff(4) = Chr(&H6B)
            WBuff(5) = Chr(&H1)
            WBuff(6) = Chr(&H6E)
            WBuff(7) = Chr(&H80)
            CrcBytes(1) = &H1D
            CrcBytes(2) = &H10
            CrcBytes(3) = &H6B
            CrcBytes(4) = &H1
            CrcBytes(5) = &H6E
            CrcBytes(6) = &H80
            send_setting()
            WBuff(2) = Chr(&H1D)
            WBuff(3) = Chr(&H11)
            WBuff(4) = Chr(&HE)
            WBuff(5) = Chr(&H3C)
            WBuff(6) = Chr(&HC4)
            WBuff(7) = Chr(&H3F)
            CrcBytes(1) = &H1D
            CrcBytes(2) = &H11
            CrcBytes(3) = &HE
            CrcBytes(4) = &H3C
            CrcBytes(5) = &HC4
            CrcBytes(6) = &H3F
            send_setting()
            ' These two short commands still carry &H3C, &HC4, &H3F in WBuff(5..7) and
            ' CrcBytes(4..6) from the six-byte command just above.
            WBuff(2) = Chr(&H1D)
            WBuff(3) = Chr(0)
            WBuff(4) = Chr(1)
            CrcBytes(1) = &H1D
            CrcBytes(2) = 0
            CrcBytes(3) = 1
            send_setting()
            WBuff(2) = Chr(&H1D)
            WBuff(3) = Chr(1)
            WBuff(4) = Chr(1)
            CrcBytes(1) = &H1D
            CrcBytes(2) = 1
            CrcBytes(3) = 1
            send_setting()
            LoadLBL.Text = "Camera"
            LoadLBL.BackColor = Color.White
            LoadLBL.Refresh()
        Else

            ' Unticking sends only indexes 0 and 1 with 0, and it neither shows "Sending" nor
            ' resets the label.
            WBuff(2) = Chr(&H1D)
            WBuff(3) = Chr(0)
            WBuff(4) = Chr(0)
            CrcBytes(1) = &H1D
            CrcBytes(2) = 0
            CrcBytes(3) = 0
            send_setting()
            WBuff(2) = Chr(&H1D)
            WBuff(3) = Chr(&H1)
            WBuff(4) = Chr(0)
            CrcBytes(1) = &H1D
            CrcBytes(2) = &H1
            CrcBytes(3) = 0
            send_setting()

        End If

    End Sub

    ''' <summary>
    ''' Counterpart of the crosshair handler. When ticked, it sends &amp;H1D with indexes 0 to 3 and
    ''' 1, then four six-byte commands with &amp;H10 to &amp;H13. When unticked, it sends indexes 0
    ''' to 3 with 0, and only the ticked branch updates LoadLBL.
    ''' </summary>
    Private Sub Frame_check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Frame_check.CheckedChanged
        If Frame_check.Checked = True Then
            ' If crosshair_check was ticked, this runs its unticked branch first, so &H1D commands
            ' with indexes 0 and 1 and 0 go out before the commands below.
            crosshair_check.Checked = False
            crosshair_check.Refresh()
            LoadLBL.Text = "Sending"
            LoadLBL.BackColor = Color.Red
            LoadLBL.Refresh()

            WBuff(2) = Chr(&H1D)
            WBuff(3) = Chr(0)
            WBuff(4) = Chr(1)
            CrcBytes(1) = &H1D
            CrcBytes(2) = 0
            CrcBytes(3) = 1
            send_setting()
            WBuff(2) = Chr(&H1D)
            WBuff(3) = Chr(1)
            WBuff(4) = Chr(1)
            CrcBytes(1) = &H1D
            CrcBytes(2) = 1
            CrcBytes(3) = 1
            send_setting()
            WBuff(2) = Chr(&H1D)
            WBuff(3) = Chr(2)
            WBuff(4) = Chr(1)
            CrcBytes(1) = &H1D
            CrcBytes(2) = 2
            CrcBytes(3) = 1
            send_setting()
            WBuff(2) = Chr(&H1D)
            WBuff(3) = Chr(3)
            WBuff(4) = Chr(1)
            CrcBytes(1) = &H1D
            CrcBytes(2) = 3
            CrcBytes(3) = 1
            send_setting()

            WBuff(2) = Chr(&H1D)
            WBuff(3) = Chr(&H10)
            WBuff(4) = Chr(&HE)
            WBuff(5) = Chr(&H37)
            WBuff(6) = Chr(&HC4)
            WBuff(7) = Chr(&H3A)
            CrcBytes(1) = &H1D
            CrcBytes(2) = &H10
            CrcBytes(3) = &HE
            CrcBytes(4) = &H37
            CrcBytes(5) = &HC4
            CrcBytes(6) = &H3A
            send_setting()
            WBuff(2) = Chr(&H1D)
            WBuff(3) = Chr(&H11)
            WBuff(4) = Chr(&HE)
            WBuff(5) = Chr(&H41)
            WBuff(6) = Chr(&HC4)
            WBuff(7) = Chr(&H44)
            CrcBytes(1) = &H1D
            CrcBytes(2) = &H11
            CrcBytes(3) = &HE
            CrcBytes(4) = &H41
            CrcBytes(5) = &HC4
            CrcBytes(6) = &H44
            send_setting()
            WBuff(2) = Chr(&H1D)
            WBuff(3) = Chr(&H12)
            WBuff(4) = Chr(&H65)
            WBuff(5) = Chr(&H1)
            WBuff(6) = Chr(&H68)
            WBuff(7) = Chr(&H80)
            CrcBytes(1) = &H1D
            CrcBytes(2) = &H12
            CrcBytes(3) = &H65
            CrcBytes(4) = &H1
            CrcBytes(5) = &H68
            CrcBytes(6) = &H80
            send_setting()
            WBuff(2) = Chr(&H1D)
            WBuff(3) = Chr(&H13)
            WBuff(4) = Chr(&H71)
            WBuff(5) = Chr(&H1)
            WBuff(6) = Chr(&H74)
            WBuff(7) = Chr(&H80)
            CrcBytes(1) = &H1D
            CrcBytes(2) = &H13
            CrcBytes(3) = &H71
            CrcBytes(4) = &H1
            CrcBytes(5) = &H74
            CrcBytes(6) = &H80
            ' The last six-byte command leaves &H1, &H74, &H80 in WBuff(5..7) and CrcBytes(4..6)
            ' for whatever short command is sent next.
            send_setting()

            LoadLBL.Text = "Camera"
            LoadLBL.BackColor = Color.White
            LoadLBL.Refresh()
        Else

            ' Unlike the crosshair untick, this covers indexes 2 and 3 as well. WBuff(5..7) keep
            ' the bytes of the last six-byte command sent.
            WBuff(2) = Chr(&H1D)
            WBuff(3) = Chr(0)
            WBuff(4) = Chr(0)
            CrcBytes(1) = &H1D
            CrcBytes(2) = 0
            CrcBytes(3) = 0
            send_setting()
            WBuff(2) = Chr(&H1D)
            WBuff(3) = Chr(&H1)
            WBuff(4) = Chr(0)
            CrcBytes(1) = &H1D
            CrcBytes(2) = &H1
            CrcBytes(3) = 0
            send_setting()
            WBuff(2) = Chr(&H1D)
            WBuff(3) = Chr(&H2)
            WBuff(4) = Chr(0)
            CrcBytes(1) = &H1D
            CrcBytes(2) = &H2
            CrcBytes(3) = 0
            send_setting()
            WBuff(2) = Chr(&H1D)
            WBuff(3) = Chr(&H3)
            WBuff(4) = Chr(0)
            CrcBytes(1) = &H1D
            CrcBytes(2) = &H3
            CrcBytes(3) = 0
            send_setting()

        End If

    End Sub

    Private Sub text_set_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles text_set_button.Click
        set_text()
    End Sub

    ''' <summary>
    ''' Sends the text as one command, &amp;H10 and &amp;H1 followed by twelve character positions.
    ''' It then sends a second &amp;H10, &amp;H3 command whose third byte, 0 to 3, comes from
    ''' whichever of the four loc2 radios is ticked.
    ''' </summary>
    Sub set_text()
        Dim stringLength As Integer
        Dim i As Integer
        Dim X As Object
        Dim letter_counter As Integer = 4
        ' Pads twelve positions, WBuff(4..15) and CrcBytes(3..14), with &H10. Characters not
        ' found in char_codes leave the padding at their position instead of shifting later characters.
        ' Empty text sends all padding.
        Do
            WBuff(letter_counter) = Chr(&H10)
            CrcBytes(letter_counter - 1) = &H10
            letter_counter = letter_counter + 1
        Loop Until (letter_counter > 15)

        i = 1

        stringLength = Len(Text2_in.Text)
        ' Mid is 1-based, so character i goes to WBuff(i + 3) and CrcBytes(i + 2). Only twelve
        ' positions are padded, so a text longer than twelve characters writes past them.
        For i = i To stringLength

            ' For example, with text "AB" and both letters in char_codes, "A" lands in WBuff(4)
            ' and CrcBytes(3), "B" in WBuff(5) and CrcBytes(4), and WBuff(6..15) keep &H10.
            X = Mid(Text2_in.Text, i, 1)

            If char_codes.Exists(X) Then


                WBuff(i + 3) = Chr(char_codes.item(X))

                CrcBytes(i + 2) = char_codes.item(X)
            End If


        Next

        ' The header goes in after the characters. The loop only writes from WBuff(4) and
        ' CrcBytes(3) onward, so the two never overlap.
        WBuff(2) = Chr(&H10)
        WBuff(3) = Chr(&H1)
        CrcBytes(1) = &H10
        CrcBytes(2) = &H1
        send_setting()


        ' The position command reuses the buffers and rewrites only positions 2 to 4, so
        ' WBuff(5..15) and CrcBytes(4..14) still hold the text bytes. If no radio is ticked,
        ' nothing is rewritten and the send below repeats the text command.
        If loc2_tl_radio.Checked = True Then
            WBuff(2) = Chr(&H10)
            WBuff(3) = Chr(3)
            WBuff(4) = Chr(0)
            CrcBytes(1) = &H10
            CrcBytes(2) = &H3
            CrcBytes(3) = 0
        ElseIf loc2_bl_radio.Checked = True Then
            WBuff(2) = Chr(&H10)
            WBuff(3) = Chr(3)
            WBuff(4) = Chr(1)
            CrcBytes(1) = &H10
            CrcBytes(2) = &H3
            CrcBytes(3) = 1
        ElseIf loc2_tr_radio.Checked = True Then
            WBuff(2) = Chr(&H10)
            WBuff(3) = Chr(3)
            WBuff(4) = Chr(2)
            CrcBytes(1) = &H10
            CrcBytes(2) = &H3
            CrcBytes(3) = 2
        ElseIf loc2_br_radio.Checked = True Then
            WBuff(2) = Chr(&H10)
            WBuff(3) = Chr(3)
            WBuff(4) = Chr(3)
            CrcBytes(1) = &H10
            CrcBytes(2) = &H3
            CrcBytes(3) = 3
        End If
        send_setting()
    End Sub


    ''' <summary>
    ''' Reads the settings in seven steps, ReadLine1 to ReadLine7, with Sleep(500) after each.
    ''' set_form is called only after all seven reads have returned. The sequence runs on the
    ''' calling thread and blocks it for the reads plus seven pauses.
    ''' </summary>
    Sub read_settings()
        Try

            ' CDHolding throws InvalidOperationException when the port is closed, which lands in
            ' the Catch below. If the port is open but the carrier-detect line is low, the method
            ' returns without reading and without any message.
            If SerialPort1.CDHolding = True Then
                LoadLBL.Text = "Reading"
                LoadLBL.BackColor = Color.Yellow
                LoadLBL.Refresh()

                ReadLine1()
                Sleep(500)
                ReadLine2()
                Sleep(500)
                ReadLine3()
                Sleep(500)
                ReadLine4()
                Sleep(500)
                ReadLine5()
                Sleep(500)
                ReadLine6()
                Sleep(500)
                ReadLine7()
                Sleep(500)

                LoadLBL.Text = "Camera"
                LoadLBL.BackColor = Color.White
                LoadLBL.Refresh()
                set_form()
            End If
        Catch ex As Exception
            MsgBox("Cannot communicate with camera", MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

End Class
