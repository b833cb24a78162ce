' Turns camera settings held in the form's controls into fixed 19-character serial frames and
' writes them to SerialPort1. Each setting writer puts a command byte and a sub-command in
' WBuff(2) and WBuff(3) and the value in WBuff(4) (zoom uses WBuff(5)). It copies the same numbers
' one slot lower into CrcBytes, then calls send_setting, which adds the start, address, end and
' checksum bytes, writes the frame and clears both arrays. Control event handlers call one writer
' per change, while SendToCamera calls a long run of writers to push the whole form in one pass.
' Because WBuff and CrcBytes are shared form state, each writer must finish with send_setting
' before the next one starts filling them.
Imports System.IO
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.IO.Directory
Imports crc
Imports System.Drawing.Drawing2D
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replays the current value of each listed control as its own frame, one send_setting call per
    ''' writer, and the call order here is the order the frames go out. The method keeps the thread
    ''' busy until every frame is written, so without Refresh the label change would not be painted
    ''' before the label is reset at the end.
    ''' </summary>
    Private Sub SendToCamera()

        LoadLBL.Text = "Sending"
        LoadLBL.BackColor = Color.Red
        LoadLBL.Refresh()

        WSenseUp()
        walc_combo()
        welc_radio()
        walc_radio()
        walc_numeric()
        wblcoff_radio()
        wblc_radio()
        wblc_peak_radio()
        setblc_rows()
        wagc_off_radio()
        wagc_on_radio()
        wagc_manual_radio()
        ' Unlike the AGC spin-box event handlers, this path builds the AGC frames without calling
        ' check_safety first.
        wagc_on_numeric()
        wagc_manual_numeric()
        wwb_atw()
        wwb_awc()
        wwb_manual()
        wwb_combo()
        wwb_r()
        wwb_b()
        wzoom_off()
        wzoom_on()
        wzoom_numeric()
        wcolor_bar()
        wgamma()
        whighlight()
        whgain()
        wvgain()
        wfreeze_combo()
        wpriority_sense()
        wpriority_agc()
        ' Both writers of each radio pair are called. Each one sends only if its own radio is
        ' checked, so only the checked side produces a frame.
        wpositive()
        wnegative()
        whrev_off()
        whrev_on()
        wvrev_off()
        wvrev_on()
        wtec_off()
        wtec_on()
        wtec_time()
        settec_rows()
        wtec_level()
        wtext_off()
        wtext_on()
        set_text()
        w_TopLeft()
        w_BottomLeft()
        w_TopRight()
        w_BottomRight()

        ' Runs after the last writer returns, including when frames were skipped because
        ' reading_config was set or carrier detect was not held.
        LoadLBL.Text = "Camera"
        LoadLBL.BackColor = Color.White
        LoadLBL.Refresh()

    End Sub

#Region "                              Picture"


    ''' <summary>
    ''' Fires on both check and uncheck, so every toggle sends a frame.
    ''' </summary>
    Private Sub ColorBar_check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorBar_check.CheckedChanged
        wcolor_bar()

    End Sub
    ''' <summary>
    ''' Command 29, sub-command 23. The value is 1 when the box is checked and 0 otherwise.
    ''' </summary>
    Public Sub wcolor_bar()
        If ColorBar_check.Checked = True Then
            WBuff(4) = Chr(1)
            CrcBytes(3) = 1
        Else
            WBuff(4) = Chr(0)
            CrcBytes(3) = 0
        End If
        WBuff(2) = Chr(29)
        WBuff(3) = Chr(23)
        CrcBytes(1) = 29
        CrcBytes(2) = 23
        send_setting()
    End Sub
    ''' <summary>
    ''' Frames and sends whatever the caller left in WBuff and CrcBytes, then clears both.
    ''' CrcBytes(k) always mirrors WBuff(k + 1), and only CrcBytes feeds the checksum, so a writer
    ''' that sets one array and not the other sends a frame whose checksum does not match its
    ''' content. Example with colour bars on: WBuff = 2, 33, 29, 23, 1, twelve zeros, 3, CRC high,
    ''' CRC low; CrcBytes = 33, 29, 23, 1, zeros, 3.
    ''' </summary>
    Public Sub send_setting()

        Dim i As Integer

        ' While reading_config is nonzero, nothing is sent. The clearing loops are inside this If,
        ' so the bytes the caller left in WBuff and CrcBytes stay there until a later writer
        ' overwrites them.
        If reading_config = 0 Then
            Try

                ' A frame is written only while the carrier-detect line is held. Otherwise it is
                ' dropped without notice, but the buffers are still cleared below.
                If SerialPort1.CDHolding Then

                    WBuff(0) = Chr(2)
                    ' A Byte compared with Nothing is tested against 0. A caller may therefore
                    ' preset its own address in CrcBytes(0) and WBuff(1); when either is zero it
                    ' becomes 33.
                    If CrcBytes(0) = Nothing Then
                        CrcBytes(0) = 33
                    End If
                    If WBuff(1) = Chr(0) Then
                        WBuff(1) = Chr(33)
                    End If
                    ' The end byte must be in both arrays before calc_crc runs, because the
                    ' checksum covers CrcBytes(15).
                    WBuff(16) = Chr(3)
                    CrcBytes(15) = 3
                    calc_crc()
                    ' Joins the 19 single-character strings in slot order, with the CRC high byte
                    ' before the low byte. WriteLine then appends the port's NewLine string after
                    ' them.
                    WTotalBuff = WBuff(0) & WBuff(1) & WBuff(2) & WBuff(3) & WBuff(4) & WBuff(5) & WBuff(6) & WBuff(7) & WBuff(8) & WBuff(9) & WBuff(10) & WBuff(11) & WBuff(12) & WBuff(13) & WBuff(14) & WBuff(15) & WBuff(16) & WBuff(17) & WBuff(18)
                    SerialPort1.WriteLine(WTotalBuff)
                    ' Any reply bytes waiting in the receive buffer are thrown away rather than
                    ' read.
                    SerialPort1.DiscardInBuffer()
                    SerialPort1.DiscardOutBuffer()

                    Sleep(500)

                End If
            Catch ex As Exception

            End Try
            ' Reached after a send, a skipped send or a swallowed port exception alike. Every
            ' writer therefore starts from zero in the slots it does not set itself.
            For i = 0 To 18
                WBuff(i) = Chr(0)
            Next
            For i = 0 To 15
                CrcBytes(i) = 0
            Next
        End If

    End Sub

    ''' <summary>
    ''' Command 34, with the spin-box value 0 to 8 placed in the sub-command slot WBuff(3). WBuff(4)
    ''' is not set and keeps the zero from the last clear. A value outside 0 to 8 matches no Case,
    ''' and the frame still goes out with zero in WBuff(3).
    ''' </summary>
    Private Sub BLC_Peak_numeric_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_Peak_numeric.ValueChanged
        WBuff(2) = Chr(34)
        CrcBytes(1) = 34
        Select Case Me.BLC_Peak_numeric.Value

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
    ''' <summary>
    ''' check_safety runs before the AGC frame is built. The frame is sent whatever it does, since
    ''' no result is tested here.
    ''' </summary>
    Private Sub AGC_ON_numeric_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AGC_ON_numeric.ValueChanged
        check_safety()
        wagc_on_numeric()
    End Sub
    ''' <summary>
    ''' Command 26, sub-command 1, and the gain value 0 to 8 in WBuff(4). Example: value 5 gives
    ''' WBuff(2..4) = 26, 1, 5 and CrcBytes(1..3) = 26, 1, 5.
    ''' </summary>
    Public Sub wagc_on_numeric()
        WBuff(2) = Chr(26)
        WBuff(3) = Chr(1)
        CrcBytes(1) = 26
        CrcBytes(2) = 1
        Select Case Me.AGC_ON_numeric.Value

            Case 0
                WBuff(4) = Chr(0)
                CrcBytes(3) = 0
            Case 1
                WBuff(4) = Chr(1)
                CrcBytes(3) = 1
            Case 2
                WBuff(4) = Chr(2)
                CrcBytes(3) = 2
            Case 3
                WBuff(4) = Chr(3)
                CrcBytes(3) = 3
            Case 4
                WBuff(4) = Chr(4)
                CrcBytes(3) = 4
            Case 5
                WBuff(4) = Chr(5)
                CrcBytes(3) = 5
            Case 6
                WBuff(4) = Chr(6)
                CrcBytes(3) = 6
            Case 7
                WBuff(4) = Chr(7)
                CrcBytes(3) = 7
            Case 8
                WBuff(4) = Chr(8)
                CrcBytes(3) = 8
        End Select
        send_setting()

    End Sub

    Private Sub AGC_Manual_numeric_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AGC_Manual_numeric.ValueChanged
        check_safety()
        wagc_manual_numeric()
    End Sub
    ''' <summary>
    ''' Same layout as wagc_on_numeric but with sub-command 2. The two AGC values differ on the wire
    ''' only in WBuff(3).
    ''' </summary>
    Public Sub wagc_manual_numeric()
        WBuff(2) = Chr(26)
        WBuff(3) = Chr(2)
        CrcBytes(1) = 26
        CrcBytes(2) = 2
        Select Case Me.AGC_Manual_numeric.Value

            Case 0
                WBuff(4) = Chr(0)
                CrcBytes(3) = 0
            Case 1
                WBuff(4) = Chr(1)
                CrcBytes(3) = 1
            Case 2
                WBuff(4) = Chr(2)
                CrcBytes(3) = 2
            Case 3
                WBuff(4) = Chr(3)
                CrcBytes(3) = 3
            Case 4
                WBuff(4) = Chr(4)
                CrcBytes(3) = 4
            Case 5
                WBuff(4) = Chr(5)
                CrcBytes(3) = 5
            Case 6
                WBuff(4) = Chr(6)
                CrcBytes(3) = 6
            Case 7
                WBuff(4) = Chr(7)
                CrcBytes(3) = 7
            Case 8
                WBuff(4) = Chr(8)
                CrcBytes(3) = 8
        End Select
        send_setting()

    End Sub

    Private Sub WB_R_numeric_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WB_R_numeric.ValueChanged
        wwb_r()

    End Sub
    ''' <summary>
    ''' Command 27, sub-command 2, value 0 to 8. wwb_b uses the same command with sub-command 3 for
    ''' the blue value.
    ''' </summary>
    Public Sub wwb_r()
        WBuff(2) = Chr(27)
        WBuff(3) = Chr(2)
        CrcBytes(1) = 27
        CrcBytes(2) = 2
        Select Case Me.WB_R_numeric.Value

            Case 0
                WBuff(4) = Chr(0)
                CrcBytes(3) = 0
            Case 1
                WBuff(4) = Chr(1)
                CrcBytes(3) = 1
            Case 2
                WBuff(4) = Chr(2)
                CrcBytes(3) = 2
            Case 3
                WBuff(4) = Chr(3)
                CrcBytes(3) = 3
            Case 4
                WBuff(4) = Chr(4)
                CrcBytes(3) = 4
            Case 5
                WBuff(4) = Chr(5)
                CrcBytes(3) = 5
            Case 6
                WBuff(4) = Chr(6)
                CrcBytes(3) = 6
            Case 7
                WBuff(4) = Chr(7)
                CrcBytes(3) = 7
            Case 8
                WBuff(4) = Chr(8)
                CrcBytes(3) = 8
        End Select
        send_setting()

    End Sub

    Private Sub WB_Blue_numeric_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WB_Blue_numeric.ValueChanged
        wwb_b()

    End Sub
    ''' <summary>
    ''' A value outside 0 to 8 matches no Case, so WBuff(4) keeps the zero from the last clear and a
    ''' zero value is sent.
    ''' </summary>
    Public Sub wwb_b()
        WBuff(2) = Chr(27)
        WBuff(3) = Chr(3)
        CrcBytes(1) = 27
        CrcBytes(2) = 3
        Select Case Me.WB_Blue_numeric.Value

            Case 0
                WBuff(4) = Chr(0)
                CrcBytes(3) = 0
            Case 1
                WBuff(4) = Chr(1)
                CrcBytes(3) = 1
            Case 2
                WBuff(4) = Chr(2)
                CrcBytes(3) = 2
            Case 3
                WBuff(4) = Chr(3)
                CrcBytes(3) = 3
            Case 4
                WBuff(4) = Chr(4)
                CrcBytes(3) = 4
            Case 5
                WBuff(4) = Chr(5)
                CrcBytes(3) = 5
            Case 6
                WBuff(4) = Chr(6)
                CrcBytes(3) = 6
            Case 7
                WBuff(4) = Chr(7)
                CrcBytes(3) = 7
            Case 8
                WBuff(4) = Chr(8)
                CrcBytes(3) = 8
        End Select
        send_setting()

    End Sub

    Private Sub int_combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles int_combo.SelectedIndexChanged
        wint_combo()
    End Sub
    ''' <summary>
    ''' Command 28, sub-command 0. Every listed index sends value 0, and so does no selection or any
    ''' other index, because WBuff(4) keeps the cleared zero.
    ''' </summary>
    Public Sub wint_combo()
        WBuff(2) = Chr(28)
        WBuff(3) = Chr(0)
        CrcBytes(1) = 28
        CrcBytes(2) = 0
        Select Case Me.int_combo.SelectedIndex
            Case 0
                WBuff(4) = Chr(0) 'mode
                CrcBytes(3) = 0
            Case 1
                WBuff(4) = Chr(0) 'mode
                CrcBytes(3) = 0
            Case 2
                WBuff(4) = Chr(0) 'mode
                CrcBytes(3) = 0
        End Select
        send_setting()

    End Sub

    ''' <summary>
    ''' A radio pair raises CheckedChanged on both buttons when the choice flips. The Checked test
    ''' in wpositive and wnegative lets only the newly checked button send.
    ''' </summary>
    Private Sub Pos_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pos_radio.CheckedChanged
        wpositive()

    End Sub
    ''' <summary>
    ''' Command 29, sub-command 4, value 0. wnegative sends the same command with value 1.
    ''' </summary>
    Public Sub wpositive()
        If Pos_radio.Checked Then
            WBuff(2) = Chr(29)
            CrcBytes(1) = 29
            CrcBytes(2) = 4
            CrcBytes(3) = 0
            WBuff(3) = Chr(4)
            WBuff(4) = Chr(0)
            send_setting()
        End If

    End Sub
    Private Sub Neg_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Neg_radio.CheckedChanged
        wnegative()
    End Sub

    Public Sub wnegative()
        If Neg_radio.Checked Then
            WBuff(2) = Chr(29)
            CrcBytes(1) = 29
            CrcBytes(2) = 4
            CrcBytes(3) = 1
            WBuff(3) = Chr(4)
            WBuff(4) = Chr(1)
            send_setting()
        End If
    End Sub

#End Region
    ''' <summary>
    ''' Computes a 16-bit checksum over all 16 bytes of CrcBytes and stores it high byte first in
    ''' WBuff(17) and WBuff(18).
    ''' </summary>
    Public Sub calc_crc()

        'Now Init custom algorithm
        Dim crc_object As New CRC(CRC.CRCalgorithm.CRCProgrammable)

        ' Sets up the programmable CRC object with these fixed parameters. Changing any of them
        ' changes every checksum the device receives.
        crc_object.InitCustom(1, 16, &H8005UI, True, True, 0UI, 0UI)

        ' The stream covers the whole CrcBytes array, so all 16 slots are read, including the
        ' zeros in value positions a writer did not use.
        Dim ms As New System.IO.MemoryStream(CrcBytes) 'Creates data stream
        Dim br As New System.IO.BinaryReader(ms) 'Reads stream data
        Dim crc_value As UInt32 = crc_object.GetStreamCrc(br) 'Returns CRC value from stream (BinaryReader)

        Dim lowCRC As Integer
        Dim hiCRC As Integer

        ' Splits the result into two bytes. Example: crc_value = 4660 (&H1234) gives hiCRC = 4660
        ' \ 256 = 18 (&H12) and lowCRC = 4660 - 4608 = 52 (&H34).
        hiCRC = CInt(crc_value) \ 256
        lowCRC = CInt(crc_value) - (hiCRC * 256)
        WBuff(17) = Chr(hiCRC)
        WBuff(18) = Chr(lowCRC)

    End Sub
    Private Sub Gamma_Combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gamma_Combo.SelectedIndexChanged
        wgamma()
    End Sub
    ''' <summary>
    ''' Command 29, sub-command 20. Index 0 or 1 is sent as the value; no selection (index -1)
    ''' matches no Case and sends the cleared zero.
    ''' </summary>
    Public Sub wgamma()
        WBuff(2) = Chr(29)
        WBuff(3) = Chr(20)
        CrcBytes(1) = 29
        CrcBytes(2) = 20
        Select Case Me.Gamma_Combo.SelectedIndex
            Case 0
                WBuff(4) = Chr(0) 'mode
                CrcBytes(3) = 0
            Case 1
                WBuff(4) = Chr(1) 'mode
                CrcBytes(3) = 1
        End Select
        send_setting()

    End Sub
    Private Sub zoom_numeric_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zoom_numeric.ValueChanged
        wzoom_numeric()

    End Sub
    ''' <summary>
    ''' Command 31, sub-command 1. Unlike the other writers, this one puts the value in WBuff(5) and
    ''' CrcBytes(4), and WBuff(4) stays zero.
    ''' </summary>
    Public Sub wzoom_numeric()
        WBuff(2) = Chr(31)
        WBuff(3) = Chr(1)
        CrcBytes(1) = 31
        CrcBytes(2) = 1


        ' Each spin step is multiplied by 16. Example: value 3 sends 48 and value 8 sends 128.
        Select Case Me.zoom_numeric.Value

            Case 0
                WBuff(5) = Chr(0)
                CrcBytes(4) = 0
            Case 1
                WBuff(5) = Chr(16)
                CrcBytes(4) = 16
            Case 2
                WBuff(5) = Chr(32)
                CrcBytes(4) = 32
            Case 3
                WBuff(5) = Chr(48)
                CrcBytes(4) = 48
            Case 4
                WBuff(5) = Chr(64)
                CrcBytes(4) = 64
            Case 5
                WBuff(5) = Chr(80)
                CrcBytes(4) = 80
            Case 6
                WBuff(5) = Chr(96)
                CrcBytes(4) = 96
            Case 7
                WBuff(5) = Chr(112)
                CrcBytes(4) = 112
            Case 8
                WBuff(5) = Chr(128)
                CrcBytes(4) = 128
        End Select
        send_setting()

    End Sub
    Private Sub Highlight_numeric_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Highlight_numeric.ValueChanged
        whighlight()

    End Sub
    ''' <summary>
    ''' Command 29, sub-command 22, and the spin value 0 to 18 sent unchanged. Example: 12 gives
    ''' CrcBytes(1..3) = 29, 22, 12.
    ''' </summary>
    Public Sub whighlight()
        CrcBytes(1) = 29
        CrcBytes(2) = 22
        WBuff(2) = Chr(29)
        WBuff(3) = Chr(22)
        Select Case Me.Highlight_numeric.Value

            Case 0
                WBuff(4) = Chr(0)
                CrcBytes(3) = 0
            Case 1
                WBuff(4) = Chr(1)
                CrcBytes(3) = 1
            Case 2
                WBuff(4) = Chr(2)
                CrcBytes(3) = 2
            Case 3
                WBuff(4) = Chr(3)
                CrcBytes(3) = 3
            Case 4
                WBuff(4) = Chr(4)
                CrcBytes(3) = 4
            Case 5
                WBuff(4) = Chr(5)
                CrcBytes(3) = 5
            Case 6
                WBuff(4) = Chr(6)
                CrcBytes(3) = 6
            Case 7
                WBuff(4) = Chr(7)
                CrcBytes(3) = 7
            Case 8
                WBuff(4) = Chr(8)
                CrcBytes(3) = 8
            Case 9
                WBuff(4) = Chr(9)
                CrcBytes(3) = 9
            Case 10
                WBuff(4) = Chr(10)
                CrcBytes(3) = 10
            Case 11
                WBuff(4) = Chr(11)
                CrcBytes(3) = 11
            Case 12
                WBuff(4) = Chr(12)
                CrcBytes(3) = 12
            Case 13
                WBuff(4) = Chr(13)
                CrcBytes(3) = 13
            Case 14
                WBuff(4) = Chr(14)
                CrcBytes(3) = 14
            Case 15
                WBuff(4) = Chr(15)
                CrcBytes(3) = 15
            Case 16
                WBuff(4) = Chr(16)
                CrcBytes(3) = 16
            Case 17
                WBuff(4) = Chr(17)
                CrcBytes(3) = 17
            Case 18
                WBuff(4) = Chr(18)
                CrcBytes(3) = 18
        End Select
        send_setting()

    End Sub
   
    Private Sub Freeze_Off_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Freeze_Off_radio.CheckedChanged
        wfreeze_off()
    End Sub
    ''' <summary>
    ''' Command 29, sub-command 8, value 0. wfreeze_on sends value 1, and each is guarded by its own
    ''' radio's Checked state.
    ''' </summary>
    Public Sub wfreeze_off()
        If Me.Freeze_Off_radio.Checked Then
            WBuff(2) = Chr(29)
            WBuff(3) = Chr(8)
            WBuff(4) = Chr(0)
            CrcBytes(1) = 29
            CrcBytes(2) = 8
            CrcBytes(3) = 0
            send_setting()

        End If

    End Sub
    Private Sub Freeze_on_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Freeze_on_radio.CheckedChanged
        wfreeze_on()
    End Sub
    Public Sub wfreeze_on()
        If Me.Freeze_on_radio.Checked Then
            WBuff(2) = Chr(29)
            WBuff(3) = Chr(8)
            WBuff(4) = Chr(1)
            CrcBytes(1) = 29
            CrcBytes(2) = 8
            CrcBytes(3) = 1
            send_setting()
        End If

    End Sub
    Private Sub freeze_combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles freeze_combo.SelectedIndexChanged
        wfreeze_combo()
    End Sub
    ''' <summary>
    ''' Command 29, sub-command 9. It shares the command byte with freeze on/off but uses a
    ''' different sub-command, so it is sent as its own frame.
    ''' </summary>
    Public Sub wfreeze_combo()
        WBuff(2) = Chr(29)
        WBuff(3) = Chr(9)
        CrcBytes(1) = 29
        CrcBytes(2) = 9

        Select Case Me.freeze_combo.SelectedIndex
            Case 0
                WBuff(4) = Chr(0) 'mode
                CrcBytes(3) = 0
            Case 1
                WBuff(4) = Chr(1) 'mode
                CrcBytes(3) = 1

        End Select
        send_setting()

    End Sub

   
    Private Sub Tec_Time_combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tec_Time_combo.SelectedIndexChanged
        wtec_time()

    End Sub

    ''' <summary>
    ''' Command 71, sub-command 3, with combo index 0 to 2 sent as the value. wtec_level uses
    ''' sub-command 2 with spin values 0 to 8.
    ''' </summary>
    Public Sub wtec_time()
        WBuff(2) = Chr(71)
        WBuff(3) = Chr(3)
        CrcBytes(1) = 71
        CrcBytes(2) = 3
        Select Case Me.Tec_Time_combo.SelectedIndex
            Case 0
                WBuff(4) = Chr(0) 'mode
                CrcBytes(3) = 0
            Case 1
                WBuff(4) = Chr(1) 'mode
                CrcBytes(3) = 1
            Case 2
                WBuff(4) = Chr(2) 'mode
                CrcBytes(3) = 2
        End Select
        send_setting()

    End Sub

    Private Sub TEC_Level_Numeric_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_Level_Numeric.ValueChanged
        wtec_level()

    End Sub
    ''' <summary>
    ''' A spin value outside 0 to 8 matches no Case, so WBuff(4) keeps the cleared zero and a zero
    ''' value is sent.
    ''' </summary>
    Public Sub wtec_level()
        WBuff(2) = Chr(71)
        WBuff(3) = Chr(2)
        CrcBytes(1) = 71
        CrcBytes(2) = 2
        Select Case Me.TEC_Level_Numeric.Value
            Case 0
                WBuff(4) = Chr(0)
                CrcBytes(3) = 0
            Case 1
                WBuff(4) = Chr(1)
                CrcBytes(3) = 1
            Case 2
                WBuff(4) = Chr(2)
                CrcBytes(3) = 2
            Case 3
                WBuff(4) = Chr(3)
                CrcBytes(3) = 3
            Case 4
                WBuff(4) = Chr(4)
                CrcBytes(3) = 4
            Case 5
                WBuff(4) = Chr(5)
                CrcBytes(3) = 5
            Case 6
                WBuff(4) = Chr(6)
                CrcBytes(3) = 6
            Case 7
                WBuff(4) = Chr(7)
                CrcBytes(3) = 7
            Case 8
                WBuff(4) = Chr(8)
                CrcBytes(3) = 8
        End Select
        send_setting()
    End Sub

    Private Sub HREV_ON_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HREV_ON_radio.CheckedChanged
        whrev_on()

    End Sub
    ''' <summary>
    ''' Command 29, sub-command 5. whrev_on sends 1 and whrev_off sends 0, each only while its own
    ''' radio is checked.
    ''' </summary>
    Public Sub whrev_on()
        If HREV_ON_radio.Checked Then
            WBuff(2) = Chr(29)
            CrcBytes(1) = 29
            CrcBytes(2) = 5
            CrcBytes(3) = 1
            WBuff(3) = Chr(5)
            WBuff(4) = Chr(1)
            send_setting()
        End If

    End Sub
    Private Sub HREV_OFF_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HREV_OFF_radio.CheckedChanged
        whrev_off()

    End Sub

    Public Sub whrev_off()
        If HREV_OFF_radio.Checked Then
            WBuff(2) = Chr(29)
            CrcBytes(1) = 29
            CrcBytes(2) = 5
            CrcBytes(3) = 0
            WBuff(3) = Chr(5)
            WBuff(4) = Chr(0)
            send_setting()
        End If
    End Sub

    Private Sub VREV_ON_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VREV_ON_radio.CheckedChanged
        wvrev_on()

    End Sub
    ''' <summary>
    ''' The vertical pair uses command 29, sub-command 7, with the same 1 and 0 values and the same
    ''' Checked guard.
    ''' </summary>
    Public Sub wvrev_on()
        If VREV_ON_radio.Checked Then
            WBuff(2) = Chr(29)
            CrcBytes(1) = 29
            CrcBytes(2) = 7
            CrcBytes(3) = 1
            WBuff(3) = Chr(7)
            WBuff(4) = Chr(1)
            send_setting()
        End If
    End Sub
    Private Sub VREV_OFF_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VREV_OFF_radio.CheckedChanged
        wvrev_off()

    End Sub
    Public Sub wvrev_off()
        If VREV_OFF_radio.Checked Then
            WBuff(2) = Chr(29)
            CrcBytes(1) = 29
            CrcBytes(2) = 7
            CrcBytes(3) = 0
            WBuff(3) = Chr(7)
            WBuff(4) = Chr(0)
            send_setting()
        End If
    End Sub

    ''' <summary>
    ''' Sends on every toggle: command 29, sub-command 0, value 1 when checked and 0 otherwise. The
    ''' MaskB handler below uses sub-command 1. Neither handler appears in SendToCamera's sequence.
    ''' </summary>
    Private Sub MaskA_check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaskA_check.CheckedChanged
        If MaskA_check.Checked Then
            WBuff(4) = Chr(1)
            CrcBytes(3) = 1
        Else
            WBuff(4) = Chr(0)
            CrcBytes(3) = 0
        End If
        WBuff(2) = Chr(29)
        WBuff(3) = Chr(0)
        CrcBytes(1) = 29
        CrcBytes(2) = 0
        send_setting()

    End Sub

    ''' <summary>
    ''' Sends on every toggle: command 29, sub-command 1, value 1 when checked and 0 otherwise.
    ''' </summary>
    Private Sub MaskB_Check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaskB_Check.CheckedChanged
        If MaskB_Check.Checked Then
            WBuff(4) = Chr(1)
            CrcBytes(3) = 1
        Else
            WBuff(4) = Chr(0)
            CrcBytes(3) = 0
        End If
        WBuff(2) = Chr(29)
        WBuff(3) = Chr(1)
        CrcBytes(1) = 29
        CrcBytes(2) = 1
        send_setting()
    End Sub

End Class
