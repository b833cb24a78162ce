' Two numeric spinners and a radio button build short device commands, and a 6-by-8 grid of check
' boxes is tracked in form-level arrays, with routines that save those arrays to a text file and
' load settings from a file. Each command builder writes its bytes into two shared buffers,
' CrcBytes and WBuff, and only then calls send_setting, which reads them. A byte left unwritten
' keeps whatever the previous command put there. Each grid box stores a 0/1 flag in BLCs and a
' power-of-two weight in BLCVal, then calls setblc_rows. SaveBLCs and saveTECs append rows to the
' file named in SaveFileDialog1, and the Load button hands a chosen path to Load_Settings.
Imports System.Math
Imports System.IO
Imports System.IO.Ports
Imports VideoLab
Imports AudioLab
Imports testvideo
Imports PlotLab
Imports Microsoft.DirectX.Direct3D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ValueChanged is raised for every change of Value, including one made from code, so each
    ''' change resends the horizontal gain command at once.
    ''' </summary>
    Private Sub HGAIN_numeric_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGAIN_numeric.ValueChanged
        whgain()
    End Sub
    ''' <summary>
    ''' Builds the horizontal gain command and sends it. CrcBytes and WBuff carry the same bytes,
    ''' but WBuff is shifted one slot up: CrcBytes(1) matches WBuff(2), and so on.
    ''' </summary>
    Sub whgain()


        ' The first three command bytes are fixed here. Only the third byte, 1, differs from
        ' wvgain, which sends 2 in the same slot.
        CrcBytes(1) = 29
        CrcBytes(2) = 21
        CrcBytes(3) = 1

        ' Keep these three in step with CrcBytes(1) to CrcBytes(3). Both buffers are filled
        ' before send_setting, so neither may be left half-written.
        WBuff(2) = Chr(29)
        WBuff(3) = Chr(21)
        WBuff(4) = Chr(1)
        ' Each case sends the spinner value itself as the data byte, e.g. 7 gives Chr(7) and 7. A
        ' value that is not a whole number from 0 to 18 matches no case, so CrcBytes(4) and
        ' WBuff(5) keep what the previous command left there. The command is still sent.
        Select Case HGAIN_numeric.Value
            Case 0
                WBuff(5) = Chr(0)
                CrcBytes(4) = 0
            Case 1
                WBuff(5) = Chr(1)
                CrcBytes(4) = 1
            Case 2
                WBuff(5) = Chr(2)
                CrcBytes(4) = 2
            Case 3
                WBuff(5) = Chr(3)
                CrcBytes(4) = 3
            Case 4
                WBuff(5) = Chr(4)
                CrcBytes(4) = 4
            Case 5
                WBuff(5) = Chr(5)
                CrcBytes(4) = 5
            Case 6
                WBuff(5) = Chr(6)
                CrcBytes(4) = 6
            Case 7
                WBuff(5) = Chr(7)
                CrcBytes(4) = 7
            Case 8
                WBuff(5) = Chr(8)
                CrcBytes(4) = 8
            Case 9
                WBuff(5) = Chr(9)
                CrcBytes(4) = 9
            Case 10
                WBuff(5) = Chr(10)
                CrcBytes(4) = 10
            Case 11
                WBuff(5) = Chr(11)
                CrcBytes(4) = 11
            Case 12
                WBuff(5) = Chr(12)
                CrcBytes(4) = 12
            Case 13
                WBuff(5) = Chr(13)
                CrcBytes(4) = 13
            Case 14
                WBuff(5) = Chr(14)
                CrcBytes(4) = 14
            Case 15
                WBuff(5) = Chr(15)
                CrcBytes(4) = 15
            Case 16
                WBuff(5) = Chr(16)
                CrcBytes(4) = 16
            Case 17
                WBuff(5) = Chr(17)
                CrcBytes(4) = 17
            Case 18
                WBuff(5) = Chr(18)
                CrcBytes(4) = 18
        End Select
        ' send_setting must come after every buffer write above, because it works from the shared
        ' buffers as they stand at this moment.
        send_setting()
    End Sub

    ''' <summary>
    ''' Like the horizontal spinner, every change of VGAIN_numeric.Value sends a command
    ''' immediately, so stepping from 3 to 6 sends three commands (4, 5, 6).
    ''' </summary>
    Private Sub VGAIN_numeric_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VGAIN_numeric.ValueChanged
        wvgain()
    End Sub
    ''' <summary>
    ''' Builds the vertical gain command in the same layout as whgain: bytes 29, 21 and 2 in
    ''' CrcBytes(1..3) and WBuff(2..4), then the spinner value as the data byte.
    ''' </summary>
    Sub wvgain()


        CrcBytes(1) = 29
        CrcBytes(2) = 21
        ' A third byte of 2 rather than 1 is the only thing that tells this command apart from the
        ' horizontal one.
        CrcBytes(3) = 2

        ' WBuff is filled one slot above CrcBytes, so WBuff(2..4) must mirror CrcBytes(1..3)
        ' exactly.
        WBuff(2) = Chr(29)
        WBuff(3) = Chr(21)
        WBuff(4) = Chr(2)
        ' The data byte equals the spinner value: 12 gives Chr(12) in WBuff(5) and 12 in
        ' CrcBytes(4). A value such as 19 or 4.5 matches no case, so both slots keep the earlier
        ' command's byte and that stale byte is sent.
        Select Case VGAIN_numeric.Value
            Case 0
                WBuff(5) = Chr(0)
                CrcBytes(4) = 0
            Case 1
                WBuff(5) = Chr(1)
                CrcBytes(4) = 1
            Case 2
                WBuff(5) = Chr(2)
                CrcBytes(4) = 2
            Case 3
                WBuff(5) = Chr(3)
                CrcBytes(4) = 3
            Case 4
                WBuff(5) = Chr(4)
                CrcBytes(4) = 4
            Case 5
                WBuff(5) = Chr(5)
                CrcBytes(4) = 5
            Case 6
                WBuff(5) = Chr(6)
                CrcBytes(4) = 6
            Case 7
                WBuff(5) = Chr(7)
                CrcBytes(4) = 7
            Case 8
                WBuff(5) = Chr(8)
                CrcBytes(4) = 8
            Case 9
                WBuff(5) = Chr(9)
                CrcBytes(4) = 9
            Case 10
                WBuff(5) = Chr(10)
                CrcBytes(4) = 10
            Case 11
                WBuff(5) = Chr(11)
                CrcBytes(4) = 11
            Case 12
                WBuff(5) = Chr(12)
                CrcBytes(4) = 12
            Case 13
                WBuff(5) = Chr(13)
                CrcBytes(4) = 13
            Case 14
                WBuff(5) = Chr(14)
                CrcBytes(4) = 14
            Case 15
                WBuff(5) = Chr(15)
                CrcBytes(4) = 15
            Case 16
                WBuff(5) = Chr(16)
                CrcBytes(4) = 16
            Case 17
                WBuff(5) = Chr(17)
                CrcBytes(4) = 17
            Case 18
                WBuff(5) = Chr(18)
                CrcBytes(4) = 18
        End Select
        ' The command is sent whether or not a case matched above.
        send_setting()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking. wpriority_sense sends only on the
    ''' checking edge, so clearing this radio sends nothing from here.
    ''' </summary>
    Private Sub Sense_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sense_radio.CheckedChanged
        wpriority_sense()
    End Sub
    ''' <summary>
    ''' Only three bytes are written here. CrcBytes(4) and WBuff(5) are left as the last command
    ''' set them.
    ''' </summary>
    Sub wpriority_sense()
        ' Example: after whgain sent value 7, checking this radio sends 29, 6, 1 in the first
        ' three slots with CrcBytes(4) and WBuff(5) still holding 7.
        If Sense_radio.Checked Then
            WBuff(2) = Chr(29)
            CrcBytes(1) = 29
            CrcBytes(2) = 6
            CrcBytes(3) = 1
            WBuff(3) = Chr(6)
            WBuff(4) = Chr(1)
            send_setting()
        End If
    End Sub

    ''' <summary>
    ''' Appends one text line per BLCs row, six in all, to the file named in SaveFileDialog1. Each
    ''' line lists that row's eight 0/1 flags.
    ''' </summary>
    Sub SaveBLCs()
        ' line_out collects one row at a time and is emptied after each row is written, so rows
        ' never run together.
        Dim line_out = "", i, j


        For i = 0 To 5
            For j = 0 To 7 Step 1
                ' Str puts a leading space before a non-negative number, so a row with only its
                ' first box checked becomes " 1, 0, 0, 0, 0, 0, 0, 0," with a trailing comma.
                line_out = line_out & Str(BLCs(i, j)) & ","
            Next
            ' Each row is appended (third argument True), so nothing here empties the file first
            ' and an existing file grows. Row 0 reads "[BLC Value Line0]= 1, 0, ..." followed by a
            ' line break. A write error is not caught here.
            My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[BLC Value Line" & i & "]=" & line_out & vbCrLf, True)
            line_out = ""
        Next
    End Sub

    ''' <summary>
    ''' Same format as SaveBLCs but reads TECs and tags each line "[TEC Value Line" plus the row
    ''' index. It appends to the same SaveFileDialog1 file, so its lines land after whatever is
    ''' already there.
    ''' </summary>
    Sub saveTECs()
        Dim line_out = "", i, j


        For i = 0 To 5
            For j = 0 To 7 Step 1
                line_out = line_out & Str(TECs(i, j)) & ","
            Next
            My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, "[TEC Value Line" & i & "]=" & line_out & vbCrLf, True)
            line_out = ""
        Next
    End Sub

    ''' <summary>
    ''' Grid boxes are named BLC_ plus two digits. The first digit picks the second array index
    ''' (digit minus 1) and the second digit picks the first index, so BLC_11 maps to (0, 0) and
    ''' BLC_36 maps to (5, 2).
    ''' </summary>
    Private Sub BLC_11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_11.CheckedChanged
        If BLC_11.Checked Then
            ' BLCs holds only a 0/1 flag, which SaveBLCs writes out. BLCVal holds the column's
            ' weight, which is 1 for column index 0.
            BLCs(0, 0) = 1
            BLCVal(0, 0) = 1
        Else
            BLCs(0, 0) = 0
            BLCVal(0, 0) = 0
        End If
        ' setblc_rows runs on every change, checked or unchecked, after both arrays are updated.
        setblc_rows()
    End Sub
    Private Sub BLC_12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_12.CheckedChanged
        If BLC_12.Checked Then
            BLCs(1, 0) = 1
            BLCVal(1, 0) = 1
        Else
            BLCs(1, 0) = 0
            BLCVal(1, 0) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_13.CheckedChanged
        If BLC_13.Checked Then
            BLCs(2, 0) = 1
            BLCVal(2, 0) = 1
        Else
            BLCs(2, 0) = 0
            BLCVal(2, 0) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_14.CheckedChanged
        If BLC_14.Checked Then
            BLCs(3, 0) = 1
            BLCVal(3, 0) = 1
        Else
            BLCs(3, 0) = 0
            BLCVal(3, 0) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_15.CheckedChanged
        If BLC_15.Checked Then
            BLCs(4, 0) = 1
            BLCVal(4, 0) = 1
        Else
            BLCs(4, 0) = 0
            BLCVal(4, 0) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_16.CheckedChanged
        If BLC_16.Checked Then
            BLCs(5, 0) = 1
            BLCVal(5, 0) = 1
        Else
            BLCs(5, 0) = 0
            BLCVal(5, 0) = 0
        End If
        setblc_rows()
    End Sub

    ''' <summary>
    ''' Column index 1 carries weight 2. The weights double across the columns, so the eight entries
    ''' of one row never overlap as bits.
    ''' </summary>
    Private Sub BLC_21_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_21.CheckedChanged
        If BLC_21.Checked Then
            BLCs(0, 1) = 1
            BLCVal(0, 1) = 2
        Else
            BLCs(0, 1) = 0
            BLCVal(0, 1) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_22.CheckedChanged
        If BLC_22.Checked Then
            BLCs(1, 1) = 1
            BLCVal(1, 1) = 2
        Else
            BLCs(1, 1) = 0
            BLCVal(1, 1) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_23_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_23.CheckedChanged
        If BLC_23.Checked Then
            BLCs(2, 1) = 1
            BLCVal(2, 1) = 2
        Else
            BLCs(2, 1) = 0
            BLCVal(2, 1) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_24_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_24.CheckedChanged
        If BLC_24.Checked Then
            BLCs(3, 1) = 1
            BLCVal(3, 1) = 2
        Else
            BLCs(3, 1) = 0
            BLCVal(3, 1) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_25_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_25.CheckedChanged
        If BLC_25.Checked Then
            BLCs(4, 1) = 1
            BLCVal(4, 1) = 2
        Else
            BLCs(4, 1) = 0
            BLCVal(4, 1) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_26_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_26.CheckedChanged
        If BLC_26.Checked Then
            BLCs(5, 1) = 1
            BLCVal(5, 1) = 2
        Else
            BLCs(5, 1) = 0
            BLCVal(5, 1) = 0
        End If
        setblc_rows()
    End Sub

    ''' <summary>
    ''' Column index 2 carries weight 4. With BLC_11 and BLC_31 checked, row 0 of BLCVal holds 1 and
    ''' 4, which together make 5.
    ''' </summary>
    Private Sub BLC_31_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_31.CheckedChanged
        If BLC_31.Checked Then
            BLCs(0, 2) = 1
            BLCVal(0, 2) = 4
        Else
            BLCs(0, 2) = 0
            BLCVal(0, 2) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_32_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_32.CheckedChanged
        If BLC_32.Checked Then
            BLCs(1, 2) = 1
            BLCVal(1, 2) = 4
        Else
            BLCs(1, 2) = 0
            BLCVal(1, 2) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_33_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_33.CheckedChanged
        If BLC_33.Checked Then
            BLCs(2, 2) = 1
            BLCVal(2, 2) = 4
        Else
            BLCs(2, 2) = 0
            BLCVal(2, 2) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub MaskA_Start_num_MaskInputRejected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs)

    End Sub

    Private Sub BLC_34_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_34.CheckedChanged
        If BLC_34.Checked Then
            BLCs(3, 2) = 1
            BLCVal(3, 2) = 4
        Else
            BLCs(3, 2) = 0
            BLCVal(3, 2) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_35_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_35.CheckedChanged
        If BLC_35.Checked Then
            BLCs(4, 2) = 1
            BLCVal(4, 2) = 4
        Else
            BLCs(4, 2) = 0
            BLCVal(4, 2) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_36_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_36.CheckedChanged
        If BLC_36.Checked Then
            BLCs(5, 2) = 1
            BLCVal(5, 2) = 4
        Else
            BLCs(5, 2) = 0
            BLCVal(5, 2) = 0
        End If
        setblc_rows()
    End Sub

    ''' <summary>
    ''' Column index 3 carries weight 8.
    ''' </summary>
    Private Sub BLC_41_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_41.CheckedChanged
        If BLC_41.Checked Then
            BLCs(0, 3) = 1
            BLCVal(0, 3) = 8
        Else
            BLCs(0, 3) = 0
            BLCVal(0, 3) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_42_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_42.CheckedChanged
        If BLC_42.Checked Then
            BLCs(1, 3) = 1
            BLCVal(1, 3) = 8
        Else
            BLCs(1, 3) = 0
            BLCVal(1, 3) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_43_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_43.CheckedChanged
        If BLC_43.Checked Then
            BLCs(2, 3) = 1
            BLCVal(2, 3) = 8
        Else
            BLCs(2, 3) = 0
            BLCVal(2, 3) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_44_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_44.CheckedChanged
        If BLC_44.Checked Then
            BLCs(3, 3) = 1
            BLCVal(3, 3) = 8
        Else
            BLCs(3, 3) = 0
            BLCVal(3, 3) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_45_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_45.CheckedChanged
        If BLC_45.Checked Then
            BLCs(4, 3) = 1
            BLCVal(4, 3) = 8
        Else
            BLCs(4, 3) = 0
            BLCVal(4, 3) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_46_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_46.CheckedChanged
        If BLC_46.Checked Then
            BLCs(5, 3) = 1
            BLCVal(5, 3) = 8
        Else
            BLCs(5, 3) = 0
            BLCVal(5, 3) = 0
        End If
        setblc_rows()
    End Sub

    ''' <summary>
    ''' Column index 4 carries weight 16.
    ''' </summary>
    Private Sub BLC_51_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_51.CheckedChanged
        If BLC_51.Checked Then
            BLCs(0, 4) = 1
            BLCVal(0, 4) = 16
        Else
            BLCs(0, 4) = 0
            BLCVal(0, 4) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_52_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_52.CheckedChanged
        If BLC_52.Checked Then
            BLCs(1, 4) = 1
            BLCVal(1, 4) = 16
        Else
            BLCs(1, 4) = 0
            BLCVal(1, 4) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_53_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_53.CheckedChanged
        If BLC_53.Checked Then
            BLCs(2, 4) = 1
            BLCVal(2, 4) = 16
        Else
            BLCs(2, 4) = 0
            BLCVal(2, 4) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_54_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_54.CheckedChanged
        If BLC_54.Checked Then
            BLCs(3, 4) = 1
            BLCVal(3, 4) = 16
        Else
            BLCs(3, 4) = 0
            BLCVal(3, 4) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_55_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_55.CheckedChanged
        If BLC_55.Checked Then
            BLCs(4, 4) = 1
            BLCVal(4, 4) = 16
        Else
            BLCs(4, 4) = 0
            BLCVal(4, 4) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_56_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_56.CheckedChanged
        If BLC_56.Checked Then
            BLCs(5, 4) = 1
            BLCVal(5, 4) = 16
        Else
            BLCs(5, 4) = 0
            BLCVal(5, 4) = 0
        End If
        setblc_rows()
    End Sub

    ''' <summary>
    ''' Column index 5 carries weight 32.
    ''' </summary>
    Private Sub BLC_61_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_61.CheckedChanged
        If BLC_61.Checked Then
            BLCs(0, 5) = 1
            BLCVal(0, 5) = 32
        Else
            BLCs(0, 5) = 0
            BLCVal(0, 5) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_62_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_62.CheckedChanged
        If BLC_62.Checked Then
            BLCs(1, 5) = 1
            BLCVal(1, 5) = 32
        Else
            BLCs(1, 5) = 0
            BLCVal(1, 5) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_63_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_63.CheckedChanged
        If BLC_63.Checked Then
            BLCs(2, 5) = 1
            BLCVal(2, 5) = 32
        Else
            BLCs(2, 5) = 0
            BLCVal(2, 5) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_64_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_64.CheckedChanged
        If BLC_64.Checked Then
            BLCs(3, 5) = 1
            BLCVal(3, 5) = 32
        Else
            BLCs(3, 5) = 0
            BLCVal(3, 5) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_65_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_65.CheckedChanged
        If BLC_65.Checked Then
            BLCs(4, 5) = 1
            BLCVal(4, 5) = 32
        Else
            BLCs(4, 5) = 0
            BLCVal(4, 5) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_66_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_66.CheckedChanged
        If BLC_66.Checked Then
            BLCs(5, 5) = 1
            BLCVal(5, 5) = 32
        Else
            BLCs(5, 5) = 0
            BLCVal(5, 5) = 0
        End If
        setblc_rows()
    End Sub

    ''' <summary>
    ''' Column index 6 carries weight 64.
    ''' </summary>
    Private Sub BLC_71_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_71.CheckedChanged
        If BLC_71.Checked Then
            BLCs(0, 6) = 1
            BLCVal(0, 6) = 64
        Else
            BLCs(0, 6) = 0
            BLCVal(0, 6) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_72_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_72.CheckedChanged
        If BLC_72.Checked Then
            BLCs(1, 6) = 1
            BLCVal(1, 6) = 64
        Else
            BLCs(1, 6) = 0
            BLCVal(1, 6) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_73_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_73.CheckedChanged
        If BLC_73.Checked Then
            BLCs(2, 6) = 1
            BLCVal(2, 6) = 64
        Else
            BLCs(2, 6) = 0
            BLCVal(2, 6) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_74_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_74.CheckedChanged
        If BLC_74.Checked Then
            BLCs(3, 6) = 1
            BLCVal(3, 6) = 64
        Else
            BLCs(3, 6) = 0
            BLCVal(3, 6) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_75_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_75.CheckedChanged
        If BLC_75.Checked Then
            BLCs(4, 6) = 1
            BLCVal(4, 6) = 64
        Else
            BLCs(4, 6) = 0
            BLCVal(4, 6) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_76_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_76.CheckedChanged
        If BLC_76.Checked Then
            BLCs(5, 6) = 1
            BLCVal(5, 6) = 64
        Else
            BLCs(5, 6) = 0
            BLCVal(5, 6) = 0
        End If
        setblc_rows()
    End Sub

    ''' <summary>
    ''' Column index 7 carries the highest weight, 128. With all eight boxes of a row checked, that
    ''' row's BLCVal entries add up to 1+2+4+...+128 = 255, and unchecking a box resets its entry to
    ''' 0.
    ''' </summary>
    Private Sub BLC_81_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_81.CheckedChanged
        If BLC_81.Checked Then
            BLCs(0, 7) = 1
            BLCVal(0, 7) = 128
        Else
            BLCs(0, 7) = 0
            BLCVal(0, 7) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_82_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_82.CheckedChanged
        If BLC_82.Checked Then
            BLCs(1, 7) = 1
            BLCVal(1, 7) = 128
        Else
            BLCs(1, 7) = 0
            BLCVal(1, 7) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_83_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_83.CheckedChanged
        If BLC_83.Checked Then
            BLCs(2, 7) = 1
            BLCVal(2, 7) = 128
        Else
            BLCs(2, 7) = 0
            BLCVal(2, 7) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_84_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_84.CheckedChanged
        If BLC_84.Checked Then
            BLCs(3, 7) = 1
            BLCVal(3, 7) = 128
        Else
            BLCs(3, 7) = 0
            BLCVal(3, 7) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_85_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_85.CheckedChanged
        If BLC_85.Checked Then
            BLCs(4, 7) = 1
            BLCVal(4, 7) = 128
        Else
            BLCs(4, 7) = 0
            BLCVal(4, 7) = 0
        End If
        setblc_rows()
    End Sub
    Private Sub BLC_86_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLC_86.CheckedChanged
        If BLC_86.Checked Then
            BLCs(5, 7) = 1
            BLCVal(5, 7) = 128
        Else
            BLCs(5, 7) = 0
            BLCVal(5, 7) = 0
        End If
        setblc_rows()
    End Sub

    ''' <summary>
    ''' Lets the user pick a settings file and passes its full path to Load_Settings. Nothing
    ''' happens on Cancel.
    ''' </summary>
    Private Sub Load_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Load_button.Click
        ' FilterIndex is 1-based, so index 1 selects the first pair in this string, the *.mc
        ' entry, with the all-files entry as the alternative.
        OpenFileDialog1.Filter = "PelveDex files (*.mc)|*.mc|All files (*.*)|*.*"
        OpenFileDialog1.FilterIndex = 1
        ' RestoreDirectory puts the process's current directory back after the dialog closes.
        ' Because InitialDirectory is read from that same directory, each open starts in the same
        ' folder rather than where the last file was picked.
        OpenFileDialog1.RestoreDirectory = True
        ' Clearing FileName stops the dialog from pre-filling the previous choice.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.InitialDirectory = Directory.GetCurrentDirectory()
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' This check guards the call only against a Nothing path. It does not check that the
            ' file's contents are valid.
            If OpenFileDialog1.FileName IsNot Nothing Then
                Load_Settings(OpenFileDialog1.FileName)
            End If
        End If
    End Sub

End Class
