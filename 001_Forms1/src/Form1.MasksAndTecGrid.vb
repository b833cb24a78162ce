' Turns clicks on two mask check boxes, four corner radio buttons and a grid of TEC check boxes
' into small command frames. Each mask or corner handler writes a command byte, a sub-code and one
' value into the shared WBuff character buffer and the CrcBytes byte buffer, then calls
' send_setting. send_setting takes no arguments, so a command reaches it only through those shared
' buffers. The grid handlers instead record each box in TECs as a 0/1 flag and in TECVal as a bit
' weight, then call settec_rows. setblc_rows packs the parallel BLCVal table into six row bytes
' and sends them under command 0x19, so every frame built here overwrites what the previous one
' left in the buffers.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' blcrow1 to blcrow6 hold the six row sums that setblc_rows computes from BLCVal rows 0 to 5.
    ''' Being Object, each keeps whatever numeric type the sum of BLCVal entries yields, and the Chr
    ''' and CType calls convert it when the frame is built. Within this file only setblc_rows writes
    ''' or reads them, and each call overwrites all six before any is used.
    ''' </summary>
    Private blcrow1 As Object
    Private blcrow2 As Object
    Private blcrow3 As Object
    Private blcrow4 As Object
    Private blcrow5 As Object
    Private blcrow6 As Object

    ''' <summary>
    ''' CheckedChanged fires both when the box is checked and when it is cleared, so a frame goes
    ''' out either way: 0x1D, mask 2, then 1 when checked or 0 when cleared. Setting Checked from
    ''' code also raises the event, so a programmatic change sends the command too.
    ''' </summary>
    Private Sub MaskC_Check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaskC_Check.CheckedChanged

        If MaskC_Check.Checked Then
            WBuff(4) = Chr(1)
            CrcBytes(3) = 1
        Else
            WBuff(4) = Chr(0)
            CrcBytes(3) = 0


        End If
        ' The command and mask bytes are the same in both branches, so they are written once after
        ' the If. send_setting must come last, because it sees the command only through these
        ' shared buffers and all three positions have to be set first.
        WBuff(2) = Chr(&H1D)
        WBuff(3) = Chr(&H2)  'Set Mask C again
        CrcBytes(1) = &H1D
        CrcBytes(2) = &H2
        Call send_setting()
    End Sub

    Private Sub MaskD_Check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaskD_Check.CheckedChanged

        ' Same three-byte frame as Mask C except for the mask number; for example, clearing this
        ' box sends 0x1D, 0x03, 0x00.
        If MaskD_Check.Checked Then
            WBuff(4) = Chr(1)
            CrcBytes(3) = 1
        Else
            WBuff(4) = Chr(0)
            CrcBytes(3) = 0


        End If
        WBuff(2) = Chr(&H1D)
        ' Mask number 3 here, against 2 in the handler above. The on/off encoding and command code
        ' are the same.
        WBuff(3) = Chr(&H3)  'Set Mask D again
        CrcBytes(1) = &H1D
        CrcBytes(2) = &H3
        Call send_setting()
    End Sub

    ''' <summary>
    ''' Windows Forms raises CheckedChanged on the radio button losing the check as well as on the
    ''' one gaining it. The Checked test inside w_TopLeft makes only the newly selected corner send.
    ''' Moving from top-left to bottom-right raises two events, but only w_BottomRight sends 0x10,
    ''' 0x03, 0x03.
    ''' </summary>
    Private Sub loc2_tl_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loc2_tl_radio.CheckedChanged
        Call w_TopLeft()
    End Sub
    ''' <summary>
    ''' Public, so other code can resend the current corner setting; it has no effect unless
    ''' loc2_tl_radio is checked at the time of the call.
    ''' </summary>
    Public Sub w_TopLeft()
        If loc2_tl_radio.Checked Then

            ' Corner frame: command 0x10, sub-code 3, then the corner code, which is 0 for
            ' top-left, 1 for bottom-left, 2 for top-right and 3 for bottom-right.
            WBuff(2) = Chr(&H10)
            WBuff(3) = Chr(&H3)
            WBuff(4) = Chr(0)
            CrcBytes(1) = &H10
            CrcBytes(2) = &H3
            CrcBytes(3) = &H0

            Call send_setting()

        End If

    End Sub
    Private Sub loc2_bl_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loc2_bl_radio.CheckedChanged
        Call w_BottomLeft()
    End Sub
    Public Sub w_BottomLeft()
        ' Sends only while loc2_bl_radio is checked; the value byte is 1, the bottom-left code.
        If loc2_bl_radio.Checked Then

            WBuff(2) = Chr(&H10)
            WBuff(3) = Chr(&H3)
            WBuff(4) = Chr(1)
            CrcBytes(1) = &H10
            CrcBytes(2) = &H3
            CrcBytes(3) = &H1

            Call send_setting()

        End If
    End Sub

    Private Sub loc2_tr_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loc2_tr_radio.CheckedChanged
        Call w_TopRight()
    End Sub

    Public Sub w_TopRight()
        ' Sends only while loc2_tr_radio is checked; the value byte is 2, the top-right code.
        If loc2_tr_radio.Checked Then

            WBuff(2) = Chr(&H10)
            WBuff(3) = Chr(&H3)
            WBuff(4) = Chr(2)
            CrcBytes(1) = &H10
            CrcBytes(2) = &H3
            CrcBytes(3) = &H2

            Call send_setting()

        End If
    End Sub

    Private Sub loc2_br_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loc2_br_radio.CheckedChanged
        Call w_BottomRight()
    End Sub
    Public Sub w_BottomRight()

        ' Sends only while loc2_br_radio is checked; the value byte is 3, the bottom-right code,
        ' the highest of the four.
        If loc2_br_radio.Checked Then

            WBuff(2) = Chr(&H10)
            WBuff(3) = Chr(&H3)
            WBuff(4) = Chr(3)
            CrcBytes(1) = &H10
            CrcBytes(2) = &H3
            CrcBytes(3) = &H3

            Call send_setting()

        End If

    End Sub

    ''' <summary>
    ''' Each grid box sets two parallel cells. TECs gets a plain 0/1 flag, and TECVal gets the
    ''' weight the box contributes, which is 2 raised to the second index. The name's first digit
    ''' picks the second index and its second digit the first, so Tec_11 is (0,0) with weight 1,
    ''' TEC_35 is (4,2) with weight 4, and TEC_86 is (5,7) with weight 128.
    ''' </summary>
    Private Sub Tec_11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tec_11.CheckedChanged
        If Tec_11.Checked Then
            TECs(0, 0) = 1
            TECVal(0, 0) = 1
        Else
            TECs(0, 0) = 0
            TECVal(0, 0) = 0
        End If

        ' settec_rows runs on both check and uncheck, so a cleared box has already dropped its
        ' weight to 0 when the rows are rebuilt.
        Call settec_rows()
    End Sub

    Private Sub Tec_12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tec_12.CheckedChanged
        If Tec_12.Checked Then
            TECs(1, 0) = 1
            TECVal(1, 0) = 1
        Else
            TECs(1, 0) = 0
            TECVal(1, 0) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_13.CheckedChanged
        If TEC_13.Checked Then
            TECs(2, 0) = 1
            TECVal(2, 0) = 1
        Else
            TECs(2, 0) = 0
            TECVal(2, 0) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_14.CheckedChanged
        If TEC_14.Checked Then
            TECs(3, 0) = 1
            TECVal(3, 0) = 1
        Else
            TECs(3, 0) = 0
            TECVal(3, 0) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_15.CheckedChanged
        If TEC_15.Checked Then
            TECs(4, 0) = 1
            TECVal(4, 0) = 1
        Else
            TECs(4, 0) = 0
            TECVal(4, 0) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_16.CheckedChanged
        If TEC_16.Checked Then
            TECs(5, 0) = 1
            TECVal(5, 0) = 1
        Else
            TECs(5, 0) = 0
            TECVal(5, 0) = 0
        End If

        Call settec_rows()
    End Sub

    ''' <summary>
    ''' The second group uses weight 2. Across the groups the weights run 1, 2, 4, 8, 16, 32, 64 and
    ''' 128 for second index 0 to 7. The eight weights sharing one first index therefore never
    ''' overlap as bits and add up to at most 255.
    ''' </summary>
    Private Sub TEC_21_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_21.CheckedChanged
        If TEC_21.Checked Then
            TECs(0, 1) = 1
            TECVal(0, 1) = 2
        Else
            TECs(0, 1) = 0
            TECVal(0, 1) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_22.CheckedChanged
        If TEC_22.Checked Then
            TECs(1, 1) = 1
            TECVal(1, 1) = 2
        Else
            TECs(1, 1) = 0
            TECVal(1, 1) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_23_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_23.CheckedChanged
        If TEC_23.Checked Then
            TECs(2, 1) = 1
            TECVal(2, 1) = 2
        Else
            TECs(2, 1) = 0
            TECVal(2, 1) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_24_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_24.CheckedChanged
        If TEC_24.Checked Then
            TECs(3, 1) = 1
            TECVal(3, 1) = 2
        Else
            TECs(3, 1) = 0
            TECVal(3, 1) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_25_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_25.CheckedChanged
        If TEC_25.Checked Then
            TECs(4, 1) = 1
            TECVal(4, 1) = 2
        Else
            TECs(4, 1) = 0
            TECVal(4, 1) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_26_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_26.CheckedChanged
        If TEC_26.Checked Then
            TECs(5, 1) = 1
            TECVal(5, 1) = 2
        Else
            TECs(5, 1) = 0
            TECVal(5, 1) = 0
        End If

        Call settec_rows()
    End Sub

    ''' <summary>
    ''' Weight 4 marks second index 2. If for first index 0 only TEC_31 and Tec_11 are checked, the
    ''' TECVal entries for that index add up to 4 + 1 = 5.
    ''' </summary>
    Private Sub TEC_31_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_31.CheckedChanged
        If TEC_31.Checked Then
            TECs(0, 2) = 1
            TECVal(0, 2) = 4
        Else
            TECs(0, 2) = 0
            TECVal(0, 2) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_32_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_32.CheckedChanged
        If TEC_32.Checked Then
            TECs(1, 2) = 1
            TECVal(1, 2) = 4
        Else
            TECs(1, 2) = 0
            TECVal(1, 2) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_33_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_33.CheckedChanged
        If TEC_33.Checked Then
            TECs(2, 2) = 1
            TECVal(2, 2) = 4
        Else
            TECs(2, 2) = 0
            TECVal(2, 2) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_34_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_34.CheckedChanged
        If TEC_34.Checked Then
            TECs(3, 2) = 1
            TECVal(3, 2) = 4
        Else
            TECs(3, 2) = 0
            TECVal(3, 2) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_35_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_35.CheckedChanged
        If TEC_35.Checked Then
            TECs(4, 2) = 1
            TECVal(4, 2) = 4
        Else
            TECs(4, 2) = 0
            TECVal(4, 2) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_36_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_36.CheckedChanged
        If TEC_36.Checked Then
            TECs(5, 2) = 1
            TECVal(5, 2) = 4
        Else
            TECs(5, 2) = 0
            TECVal(5, 2) = 0
        End If

        Call settec_rows()
    End Sub

    ''' <summary>
    ''' Weight 8 marks second index 3, the fourth bit of the row value.
    ''' </summary>
    Private Sub TEC_41_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_41.CheckedChanged
        If TEC_41.Checked Then
            TECs(0, 3) = 1
            TECVal(0, 3) = 8
        Else
            TECs(0, 3) = 0
            TECVal(0, 3) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_42_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_42.CheckedChanged
        If TEC_42.Checked Then
            TECs(1, 3) = 1
            TECVal(1, 3) = 8
        Else
            TECs(1, 3) = 0
            TECVal(1, 3) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_43_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_43.CheckedChanged
        If TEC_43.Checked Then
            TECs(2, 3) = 1
            TECVal(2, 3) = 8
        Else
            TECs(2, 3) = 0
            TECVal(2, 3) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_44_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_44.CheckedChanged
        If TEC_44.Checked Then
            TECs(3, 3) = 1
            TECVal(3, 3) = 8
        Else
            TECs(3, 3) = 0
            TECVal(3, 3) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_45_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_45.CheckedChanged
        If TEC_45.Checked Then
            TECs(4, 3) = 1
            TECVal(4, 3) = 8
        Else
            TECs(4, 3) = 0
            TECVal(4, 3) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_46_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_46.CheckedChanged
        If TEC_46.Checked Then
            TECs(5, 3) = 1
            TECVal(5, 3) = 8
        Else
            TECs(5, 3) = 0
            TECVal(5, 3) = 0
        End If

        Call settec_rows()
    End Sub

    ''' <summary>
    ''' Weight 16 marks second index 4. TECs stays 1 while TECVal takes the weight, so TECs counts
    ''' checked boxes and TECVal carries the bit value.
    ''' </summary>
    Private Sub TEC_51_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_51.CheckedChanged
        If TEC_51.Checked Then
            TECs(0, 4) = 1
            TECVal(0, 4) = 16
        Else
            TECs(0, 4) = 0
            TECVal(0, 4) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_53_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_53.CheckedChanged
        If TEC_53.Checked Then
            TECs(2, 4) = 1
            TECVal(2, 4) = 16
        Else
            TECs(2, 4) = 0
            TECVal(2, 4) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_54_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_54.CheckedChanged
        If TEC_54.Checked Then
            TECs(3, 4) = 1
            TECVal(3, 4) = 16
        Else
            TECs(3, 4) = 0
            TECVal(3, 4) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_55_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_55.CheckedChanged
        If TEC_55.Checked Then
            TECs(4, 4) = 1
            TECVal(4, 4) = 16
        Else
            TECs(4, 4) = 0
            TECVal(4, 4) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_56_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_56.CheckedChanged
        If TEC_56.Checked Then
            TECs(5, 4) = 1
            TECVal(5, 4) = 16
        Else
            TECs(5, 4) = 0
            TECVal(5, 4) = 0
        End If

        Call settec_rows()
    End Sub

    ''' <summary>
    ''' Weight 32 marks second index 5, the sixth bit of the row value.
    ''' </summary>
    Private Sub TEC_61_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_61.CheckedChanged
        If TEC_61.Checked Then
            TECs(0, 5) = 1
            TECVal(0, 5) = 32
        Else
            TECs(0, 5) = 0
            TECVal(0, 5) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_62_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_62.CheckedChanged
        If TEC_62.Checked Then
            TECs(1, 5) = 1
            TECVal(1, 5) = 32
        Else
            TECs(1, 5) = 0
            TECVal(1, 5) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_63_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_63.CheckedChanged
        If TEC_63.Checked Then
            TECs(2, 5) = 1
            TECVal(2, 5) = 32
        Else
            TECs(2, 5) = 0
            TECVal(2, 5) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_64_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_64.CheckedChanged
        If TEC_64.Checked Then
            TECs(3, 5) = 1
            TECVal(3, 5) = 32
        Else
            TECs(3, 5) = 0
            TECVal(3, 5) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_65_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_65.CheckedChanged
        If TEC_65.Checked Then
            TECs(4, 5) = 1
            TECVal(4, 5) = 32
        Else
            TECs(4, 5) = 0
            TECVal(4, 5) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_66_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_66.CheckedChanged
        If TEC_66.Checked Then
            TECs(5, 5) = 1
            TECVal(5, 5) = 32
        Else
            TECs(5, 5) = 0
            TECVal(5, 5) = 0
        End If

        Call settec_rows()
    End Sub

    ''' <summary>
    ''' Weight 64 marks second index 6.
    ''' </summary>
    Private Sub TEC_71_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_71.CheckedChanged
        If TEC_71.Checked Then
            TECs(0, 6) = 1
            TECVal(0, 6) = 64
        Else
            TECs(0, 6) = 0
            TECVal(0, 6) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_72_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_72.CheckedChanged
        If TEC_72.Checked Then
            TECs(1, 6) = 1
            TECVal(1, 6) = 64
        Else
            TECs(1, 6) = 0
            TECVal(1, 6) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_73_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_73.CheckedChanged
        If TEC_73.Checked Then
            TECs(2, 6) = 1
            TECVal(2, 6) = 64
        Else
            TECs(2, 6) = 0
            TECVal(2, 6) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_74_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_74.CheckedChanged
        If TEC_74.Checked Then
            TECs(3, 6) = 1
            TECVal(3, 6) = 64
        Else
            TECs(3, 6) = 0
            TECVal(3, 6) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_75_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_75.CheckedChanged
        If TEC_75.Checked Then
            TECs(4, 6) = 1
            TECVal(4, 6) = 64
        Else
            TECs(4, 6) = 0
            TECVal(4, 6) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_76_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_76.CheckedChanged
        If TEC_76.Checked Then
            TECs(5, 6) = 1
            TECVal(5, 6) = 64
        Else
            TECs(5, 6) = 0
            TECVal(5, 6) = 0
        End If

        Call settec_rows()
    End Sub

    ''' <summary>
    ''' Weight 128 marks second index 7, the top bit. With Tec_11, TEC_41 and TEC_81 checked, the
    ''' TECVal entries for first index 0 are 1, 8 and 128, which add up to 137.
    ''' </summary>
    Private Sub TEC_81_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_81.CheckedChanged
        If TEC_81.Checked Then
            TECs(0, 7) = 1
            TECVal(0, 7) = 128
        Else
            TECs(0, 7) = 0
            TECVal(0, 7) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_82_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_82.CheckedChanged
        If TEC_82.Checked Then
            TECs(1, 7) = 1
            TECVal(1, 7) = 128
        Else
            TECs(1, 7) = 0
            TECVal(1, 7) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_83_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_83.CheckedChanged
        If TEC_83.Checked Then
            TECs(2, 7) = 1
            TECVal(2, 7) = 128
        Else
            TECs(2, 7) = 0
            TECVal(2, 7) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_84_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_84.CheckedChanged
        If TEC_84.Checked Then
            TECs(3, 7) = 1
            TECVal(3, 7) = 128
        Else
            TECs(3, 7) = 0
            TECVal(3, 7) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_85_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_85.CheckedChanged
        If TEC_85.Checked Then
            TECs(4, 7) = 1
            TECVal(4, 7) = 128
        Else
            TECs(4, 7) = 0
            TECVal(4, 7) = 0
        End If

        Call settec_rows()
    End Sub

    Private Sub TEC_86_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEC_86.CheckedChanged
        If TEC_86.Checked Then
            TECs(5, 7) = 1
            TECVal(5, 7) = 128
        Else
            TECs(5, 7) = 0
            TECVal(5, 7) = 0
        End If

        Call settec_rows()
    End Sub


    ''' <summary>
    ''' Packs BLCVal into six bytes. Each of rows 0 to 5 is summed over its eight columns, and the
    ''' sums become the payload after command 0x19. If a row holds 1, 8 and 128 with its other
    ''' entries 0, its sum is 137, so Chr(137) goes into WBuff and the byte 137 into CrcBytes. It
    ''' reads BLCVal as it stands, so BLCVal must be updated before this is called.
    ''' </summary>
    Public Sub setblc_rows()

        ' The sums are plain additions, not bitwise ORs, so a row becomes one byte only while its
        ' total stays within 0 to 255. With distinct power-of-two entries from 1 to 128, the
        ' largest possible total is exactly 255.
        blcrow1 = BLCVal(0, 0) + BLCVal(0, 1) + BLCVal(0, 2) + BLCVal(0, 3) + BLCVal(0, 4) + BLCVal(0, 5) + BLCVal(0, 6) + BLCVal(0, 7)
        blcrow2 = BLCVal(1, 0) + BLCVal(1, 1) + BLCVal(1, 2) + BLCVal(1, 3) + BLCVal(1, 4) + BLCVal(1, 5) + BLCVal(1, 6) + BLCVal(1, 7)
        blcrow3 = BLCVal(2, 0) + BLCVal(2, 1) + BLCVal(2, 2) + BLCVal(2, 3) + BLCVal(2, 4) + BLCVal(2, 5) + BLCVal(2, 6) + BLCVal(2, 7)
        blcrow4 = BLCVal(3, 0) + BLCVal(3, 1) + BLCVal(3, 2) + BLCVal(3, 3) + BLCVal(3, 4) + BLCVal(3, 5) + BLCVal(3, 6) + BLCVal(3, 7)
        blcrow5 = BLCVal(4, 0) + BLCVal(4, 1) + BLCVal(4, 2) + BLCVal(4, 3) + BLCVal(4, 4) + BLCVal(4, 5) + BLCVal(4, 6) + BLCVal(4, 7)
        blcrow6 = BLCVal(5, 0) + BLCVal(5, 1) + BLCVal(5, 2) + BLCVal(5, 3) + BLCVal(5, 4) + BLCVal(5, 5) + BLCVal(5, 6) + BLCVal(5, 7)

        ' WBuff carries the same command as CrcBytes, shifted one index higher. Here the command
        ' sits at WBuff(2) / CrcBytes(1), and the six rows fill WBuff(3..8) / CrcBytes(2..7).
        WBuff(2) = Chr(&H19)
        ' Chr maps values 128 to 255 through the system ANSI code page, so the character in WBuff
        ' can differ from the byte in CrcBytes.
        WBuff(3) = Chr(blcrow1)
        WBuff(4) = Chr(blcrow2)
        WBuff(5) = Chr(blcrow3)
        WBuff(6) = Chr(blcrow4)
        WBuff(7) = Chr(blcrow5)
        WBuff(8) = Chr(blcrow6)

        ' CType to Byte checks the range. A row sum above 255 or below 0 raises OverflowException
        ' here, which stops the method before send_setting is reached.
        CrcBytes(1) = &H19
        CrcBytes(2) = CType(blcrow1, Byte)
        CrcBytes(3) = CType(blcrow2, Byte)
        CrcBytes(4) = CType(blcrow3, Byte)
        CrcBytes(5) = CType(blcrow4, Byte)
        CrcBytes(6) = CType(blcrow5, Byte)
        CrcBytes(7) = CType(blcrow6, Byte)

        ' All six payload bytes are set before the call. The mask and corner methods in this file
        ' write no higher than WBuff(4) and CrcBytes(3), so they never touch the higher payload
        ' positions.
        Call send_setting()

    End Sub

End Class
