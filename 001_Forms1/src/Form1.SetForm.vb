' Fills Form1's controls from received configuration values held in rx-prefixed string fields, so
' the on-screen settings match them. set_form only reads those fields, so they must be filled
' before it is called. It decodes four kinds of value. Single-character codes are matched by exact
' string comparison to pick a radio button, combo index or numeric value. Decimal strings are
' parsed with Val and range-checked against a NumericUpDown, and hex strings are split bit by bit
' into eight checkboxes each for the BLC and TEC grids. reading_config reads 1 while the controls
' are being changed and returns to 0 at the end.
Imports System.IO.Ports

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works top to bottom with no early exit. A code that matches none of its branches leaves that
    ''' control exactly as it was, so stale values from an earlier call can remain on screen for
    ''' fields that arrive with unexpected text.
    ''' </summary>
    Sub set_form()
        Dim i As Integer
        ' Raised before the first control is touched and cleared only at the last statement. Any
        ' code that reads reading_config while the control values below are being set sees 1.
        reading_config = 1
        ' Cleared first so the mapped characters below build a fresh string instead of appending
        ' to text from an earlier call.
        rxText = ""
        ' Up to 12 received characters are mapped through code_chars. A character with no entry in
        ' code_chars is skipped, so the text can be shorter than 12 or empty.
        For i = 1 To 12
            If code_chars.Exists(rxChar(i)) Then
                rxText = rxText & code_chars.item(rxChar(i))
            End If
        Next
        ' Replaces the whole box content with the mapped text, including the empty string when no
        ' character had an entry in code_chars.
        Text2_in.Text = rxText
        ' The received value goes through Val, then Hex, then Val again, so its hex digits are
        ' read back as a decimal number. For example, "20" gives Val 20, Hex "14", and Val("14") =
        ' 14, which is compared with the control's limits and shown.
        If Val(Hex(Val(rxBLC_Peak_Numeric))) > BLC_Peak_numeric.Maximum Or Val(Hex(Val(rxBLC_Peak_Numeric))) < BLC_Peak_numeric.Minimum Then
            ' Out-of-range input is not clamped to the nearest limit; it is replaced by 0. The
            ' same fallback is used for every range-checked numeric field below.
            BLC_Peak_numeric.Value = 0
        Else
            BLC_Peak_numeric.Value = Val(Hex(Val(rxBLC_Peak_Numeric)))
        End If
        ' Codes "0" to "3" each choose one of four radio buttons. Setting Checked on a WinForms
        ' radio button clears the others in the same container, so no explicit unchecking is
        ' needed. Any other code keeps the current choice.
        If rxLoc2 = "0" Then
            loc2_tl_radio.Checked = True
        ElseIf rxLoc2 = "1" Then
            loc2_bl_radio.Checked = True
        ElseIf rxLoc2 = "2" Then
            loc2_tr_radio.Checked = True
        ElseIf rxLoc2 = "3" Then
            loc2_br_radio.Checked = True
        End If

        ' Three white balance modes are coded "0" to "2". Any other code leaves the selected radio
        ' button unchanged.
        If rxWB = "0" Then
            WB_ATW_radio.Checked = True
        ElseIf rxWB = "1" Then
            WB_AWC_radio.Checked = True
        ElseIf rxWB = "2" Then
            WB_Manual_radio.Checked = True
        End If

        ' The code is one hex digit, and its value is used as the combo index. For example, "B"
        ' selects index 11 and "C" selects 12. Because the comparison is on the string, "0B" or a
        ' lowercase letter matches no branch and the selection stays as it was.
        If rxSenseUp = "0" Then
            SensUp_combo.SelectedIndex = 0
        ElseIf rxSenseUp = "1" Then
            SensUp_combo.SelectedIndex = 1
        ElseIf rxSenseUp = "2" Then
            SensUp_combo.SelectedIndex = 2
        ElseIf rxSenseUp = "3" Then
            SensUp_combo.SelectedIndex = 3
        ElseIf rxSenseUp = "4" Then
            SensUp_combo.SelectedIndex = 4
        ElseIf rxSenseUp = "5" Then
            SensUp_combo.SelectedIndex = 5
        ElseIf rxSenseUp = "6" Then
            SensUp_combo.SelectedIndex = 6
        ElseIf rxSenseUp = "7" Then
            SensUp_combo.SelectedIndex = 7
        ElseIf rxSenseUp = "8" Then
            SensUp_combo.SelectedIndex = 8
        ElseIf rxSenseUp = "9" Then
            SensUp_combo.SelectedIndex = 9
        ElseIf rxSenseUp = "A" Then
            SensUp_combo.SelectedIndex = 10
        ElseIf rxSenseUp = "B" Then
            SensUp_combo.SelectedIndex = 11
        ElseIf rxSenseUp = "C" Then
            SensUp_combo.SelectedIndex = 12
        End If

        ' Unlike the BLC peak value, this is parsed as plain decimal. Val reads leading digits and
        ' stops at the first character it cannot use, so "12x" gives 12, and an empty or
        ' non-numeric string gives 0 before the range check.
        If Val(rxZoom_Level) > zoom_numeric.Maximum Or Val(rxZoom_Level) < zoom_numeric.Minimum Then
            zoom_numeric.Value = 0
        Else
            zoom_numeric.Value = Val(rxZoom_Level)
        End If

        ' One hex digit, "0" to "F", maps to combo index 0 to 15. The combo therefore needs at
        ' least 16 entries for "F" to be selectable.
        If rxALC_Shutter = "0" Then
            ALC_combo.SelectedIndex = 0
        ElseIf rxALC_Shutter = "1" Then
            ALC_combo.SelectedIndex = 1
        ElseIf rxALC_Shutter = "2" Then
            ALC_combo.SelectedIndex = 2
        ElseIf rxALC_Shutter = "3" Then
            ALC_combo.SelectedIndex = 3
        ElseIf rxALC_Shutter = "4" Then
            ALC_combo.SelectedIndex = 4
        ElseIf rxALC_Shutter = "5" Then
            ALC_combo.SelectedIndex = 5
        ElseIf rxALC_Shutter = "6" Then
            ALC_combo.SelectedIndex = 6
        ElseIf rxALC_Shutter = "7" Then
            ALC_combo.SelectedIndex = 7
        ElseIf rxALC_Shutter = "8" Then
            ALC_combo.SelectedIndex = 8
        ElseIf rxALC_Shutter = "9" Then
            ALC_combo.SelectedIndex = 9
        ElseIf rxALC_Shutter = "A" Then
            ALC_combo.SelectedIndex = 10
        ElseIf rxALC_Shutter = "B" Then
            ALC_combo.SelectedIndex = 11
        ElseIf rxALC_Shutter = "C" Then
            ALC_combo.SelectedIndex = 12
        ElseIf rxALC_Shutter = "D" Then
            ALC_combo.SelectedIndex = 13
        ElseIf rxALC_Shutter = "E" Then
            ALC_combo.SelectedIndex = 14
        ElseIf rxALC_Shutter = "F" Then
            ALC_combo.SelectedIndex = 15
        End If

        ' Decimal level, parsed with Val and checked against the control's own Maximum and
        ' Minimum. Out-of-range input falls back to 0.
        If Val(rxAGC_Manual_Level) > AGC_Manual_numeric.Maximum Or Val(rxAGC_Manual_Level) < AGC_Manual_numeric.Minimum Then
            AGC_Manual_numeric.Value = 0
        Else
            AGC_Manual_numeric.Value = Val(rxAGC_Manual_Level)
        End If
        ' Same parse-and-range-check pattern as the manual AGC level, applied to the AGC ON
        ' numeric control.
        If Val(rxAGC_ON_Level) > AGC_ON_numeric.Maximum Or Val(rxAGC_ON_Level) < AGC_ON_numeric.Minimum Then
            AGC_ON_numeric.Value = 0
        Else
            AGC_ON_numeric.Value = Val(rxAGC_ON_Level)
        End If

        ' Declared As Object, so the subtraction and comparisons below are late-bound at run time
        ' on the Double returned by Val.
        Dim BLC_1 As Object
        Dim BLC_2 As Object
        Dim BLC_3 As Object
        Dim BLC_4 As Object
        Dim BLC_5 As Object
        Dim BLC_6 As Object

        ' Prefixing "&H" makes CDec read the received string as hexadecimal. For example,
        ' rxBLC_Line1 = "A5" gives 165. Val then turns the result back into a Double for the bit
        ' tests.
        BLC_1 = Val(CDec("&H" & rxBLC_Line1))
        ' Bits are peeled off from the highest weight down. If the remaining value can absorb the
        ' weight, the matching box is checked and the weight is subtracted. Tracing 165: minus 128
        ' leaves 37 (BLC_81 on), 64 does not fit (BLC_71 off), minus 32 leaves 5 (BLC_61 on), 16
        ' and 8 do not fit, minus 4 leaves 1 (BLC_31 on), 2 does not fit, and 1 remains (BLC_11
        ' on).
        If BLC_1 - 128 >= 0 Then
            BLC_81.Checked = True
            BLC_1 = BLC_1 - 128
        Else
            BLC_81.Checked = False
        End If
        If BLC_1 - 64 >= 0 Then
            BLC_71.Checked = True
            BLC_1 = BLC_1 - 64
        Else
            BLC_71.Checked = False
        End If
        If BLC_1 - 32 >= 0 Then
            BLC_61.Checked = True
            BLC_1 = BLC_1 - 32
        Else
            BLC_61.Checked = False
        End If
        If BLC_1 - 16 >= 0 Then
            BLC_51.Checked = True
            BLC_1 = BLC_1 - 16
        Else
            BLC_51.Checked = False
        End If
        If BLC_1 - 8 >= 0 Then
            BLC_41.Checked = True
            BLC_1 = BLC_1 - 8
        Else
            BLC_41.Checked = False
        End If
        If BLC_1 - 4 >= 0 Then
            BLC_31.Checked = True
            BLC_1 = BLC_1 - 4
        Else
            BLC_31.Checked = False
        End If
        If BLC_1 - 2 >= 0 Then
            BLC_21.Checked = True
            BLC_1 = BLC_1 - 2
        Else
            BLC_21.Checked = False
        End If
        ' Uses equality instead of >= because, for inputs from 0 to 255, only 0 or 1 can remain
        ' after subtracting 128 through 2. The equality test then reads bit 0 directly.
        If BLC_1 - 1 = 0 Then
            BLC_11.Checked = True
        Else
            BLC_11.Checked = False
        End If

        BLC_2 = Val(CDec("&H" & rxBLC_Line2))
        If BLC_2 - 128 >= 0 Then
            BLC_82.Checked = True
            BLC_2 = BLC_2 - 128
        Else
            BLC_82.Checked = False
        End If
        If BLC_2 - 64 >= 0 Then
            BLC_72.Checked = True
            BLC_2 = BLC_2 - 64
        Else
            BLC_72.Checked = False
        End If
        If BLC_2 - 32 >= 0 Then
            BLC_62.Checked = True
            BLC_2 = BLC_2 - 32
        Else
            BLC_62.Checked = False
        End If
        If BLC_2 - 16 >= 0 Then
            BLC_52.Checked = True
            BLC_2 = BLC_2 - 16
        Else
            BLC_52.Checked = False
        End If
        If BLC_2 - 8 >= 0 Then
            BLC_42.Checked = True
            BLC_2 = BLC_2 - 8
        Else
            BLC_42.Checked = False
        End If
        If BLC_2 - 4 >= 0 Then
            BLC_32.Checked = True
            BLC_2 = BLC_2 - 4
        Else
            BLC_32.Checked = False
        End If
        If BLC_2 - 2 >= 0 Then
            BLC_22.Checked = True
            BLC_2 = BLC_2 - 2
        Else
            BLC_22.Checked = False
        End If
        If BLC_2 - 1 = 0 Then
            BLC_12.Checked = True
        Else
            BLC_12.Checked = False
        End If

        BLC_3 = Val(CDec("&H" & rxBLC_Line3))
        If BLC_3 - 128 >= 0 Then
            BLC_83.Checked = True
            BLC_3 = BLC_3 - 128
        Else
            BLC_83.Checked = False
        End If
        If BLC_3 - 64 >= 0 Then
            BLC_73.Checked = True
            BLC_3 = BLC_3 - 64
        Else
            BLC_73.Checked = False
        End If
        If BLC_3 - 32 >= 0 Then
            BLC_63.Checked = True
            BLC_3 = BLC_3 - 32
        Else
            BLC_63.Checked = False
        End If
        If BLC_3 - 16 >= 0 Then
            BLC_53.Checked = True
            BLC_3 = BLC_3 - 16
        Else
            BLC_53.Checked = False
        End If
        If BLC_3 - 8 >= 0 Then
            BLC_43.Checked = True
            BLC_3 = BLC_3 - 8
        Else
            BLC_43.Checked = False
        End If
        If BLC_3 - 4 >= 0 Then
            BLC_33.Checked = True
            BLC_3 = BLC_3 - 4
        Else
            BLC_33.Checked = False
        End If
        If BLC_3 - 2 >= 0 Then
            BLC_23.Checked = True
            BLC_3 = BLC_3 - 2
        Else
            BLC_23.Checked = False
        End If
        If BLC_3 - 1 = 0 Then
            BLC_13.Checked = True
        Else
            BLC_13.Checked = False
        End If

        BLC_4 = Val(CDec("&H" & rxBLC_Line4))
        If BLC_4 - 128 >= 0 Then
            BLC_84.Checked = True
            BLC_4 = BLC_4 - 128
        Else
            BLC_84.Checked = False
        End If
        If BLC_4 - 64 >= 0 Then
            BLC_74.Checked = True
            BLC_4 = BLC_4 - 64
        Else
            BLC_74.Checked = False
        End If
        If BLC_4 - 32 >= 0 Then
            BLC_64.Checked = True
            BLC_4 = BLC_4 - 32
        Else
            BLC_64.Checked = False
        End If
        If BLC_4 - 16 >= 0 Then
            BLC_54.Checked = True
            BLC_4 = BLC_4 - 16
        Else
            BLC_54.Checked = False
        End If
        If BLC_4 - 8 >= 0 Then
            BLC_44.Checked = True
            BLC_4 = BLC_4 - 8
        Else
            BLC_44.Checked = False
        End If
        If BLC_4 - 4 >= 0 Then
            BLC_34.Checked = True
            BLC_4 = BLC_4 - 4
        Else
            BLC_34.Checked = False
        End If
        If BLC_4 - 2 >= 0 Then
            BLC_24.Checked = True
            BLC_4 = BLC_4 - 2
        Else
            BLC_24.Checked = False
        End If
        If BLC_4 - 1 = 0 Then
            BLC_14.Checked = True
        Else
            BLC_14.Checked = False
        End If

        BLC_5 = Val(CDec("&H" & rxBLC_Line5))
        If BLC_5 - 128 >= 0 Then
            BLC_85.Checked = True
            BLC_5 = BLC_5 - 128
        Else
            BLC_85.Checked = False
        End If
        If BLC_5 - 64 >= 0 Then
            BLC_75.Checked = True
            BLC_5 = BLC_5 - 64
        Else
            BLC_75.Checked = False
        End If
        If BLC_5 - 32 >= 0 Then
            BLC_65.Checked = True
            BLC_5 = BLC_5 - 32
        Else
            BLC_65.Checked = False
        End If
        If BLC_5 - 16 >= 0 Then
            BLC_55.Checked = True
            BLC_5 = BLC_5 - 16
        Else
            BLC_55.Checked = False
        End If
        If BLC_5 - 8 >= 0 Then
            BLC_45.Checked = True
            BLC_5 = BLC_5 - 8
        Else
            BLC_45.Checked = False
        End If
        If BLC_5 - 4 >= 0 Then
            BLC_35.Checked = True
            BLC_5 = BLC_5 - 4
        Else
            BLC_35.Checked = False
        End If
        If BLC_5 - 2 >= 0 Then
            BLC_25.Checked = True
            BLC_5 = BLC_5 - 2
        Else
            BLC_25.Checked = False
        End If
        If BLC_5 - 1 = 0 Then
            BLC_15.Checked = True
        Else
            BLC_15.Checked = False
        End If


        BLC_6 = Val(CDec("&H" & rxBLC_Line6))
        If BLC_6 - 128 >= 0 Then
            BLC_86.Checked = True
            BLC_6 = BLC_6 - 128
        Else
            BLC_86.Checked = False
        End If
        If BLC_6 - 64 >= 0 Then
            BLC_76.Checked = True
            BLC_6 = BLC_6 - 64
        Else
            BLC_76.Checked = False
        End If
        If BLC_6 - 32 >= 0 Then
            BLC_66.Checked = True
            BLC_6 = BLC_6 - 32
        Else
            BLC_66.Checked = False
        End If
        If BLC_6 - 16 >= 0 Then
            BLC_56.Checked = True
            BLC_6 = BLC_6 - 16
        Else
            BLC_56.Checked = False
        End If
        If BLC_6 - 8 >= 0 Then
            BLC_46.Checked = True
            BLC_6 = BLC_6 - 8
        Else
            BLC_46.Checked = False
        End If
        If BLC_6 - 4 >= 0 Then
            BLC_36.Checked = True
            BLC_6 = BLC_6 - 4
        Else
            BLC_36.Checked = False
        End If
        If BLC_6 - 2 >= 0 Then
            BLC_26.Checked = True
            BLC_6 = BLC_6 - 2
        Else
            BLC_26.Checked = False
        End If
        If BLC_6 - 1 = 0 Then
            BLC_16.Checked = True
        Else
            BLC_16.Checked = False
        End If

        ' Codes "0" to "2" select the first three entries of the white balance combo. Other codes
        ' keep the current selection.
        If rxWB_Manual = "0" Then
            WB_combo.SelectedIndex = 0
        ElseIf rxWB_Manual = "1" Then
            WB_combo.SelectedIndex = 1
        ElseIf rxWB_Manual = "2" Then
            WB_combo.SelectedIndex = 2
        End If

        ' Decimal blue level, range-checked against the control. Empty or non-numeric text becomes
        ' 0 through Val.
        If Val(rxWB_B) > WB_Blue_numeric.Maximum Or Val(rxWB_B) < WB_Blue_numeric.Minimum Then
            WB_Blue_numeric.Value = 0
        Else
            WB_Blue_numeric.Value = Val(rxWB_B)
        End If
        ' Decimal red level, with the same range check and the same fallback to 0.
        If Val(rxWB_R) > WB_R_numeric.Maximum Or Val(rxWB_R) < WB_R_numeric.Minimum Then
            WB_R_numeric.Value = 0
        Else
            WB_R_numeric.Value = Val(rxWB_R)
        End If

        ' Codes "0" and "1" choose between two radio buttons. Anything else leaves the current
        ' choice.
        If rxZoom = "0" Then
            Zoom_off_radio.Checked = True
        ElseIf rxZoom = "1" Then
            Zoom_on_radio.Checked = True
        End If

        ' Codes "0" and "1" choose between the text off and on radio buttons. This is set
        ' independently of the mapped text shown in Text2_in above.
        If rxTextON = "0" Then
            text2_off_radio.Checked = True
        ElseIf rxTextON = "1" Then
            Text2_on_radio.Checked = True
        End If

        ' Codes "0" and "1" select the ALC or ELC radio button.
        If rxExposure = "0" Then
            ALC_radio.Checked = True
        ElseIf rxExposure = "1" Then
            ELC_radio.Checked = True
        End If

        ' Mode selection only. The BLC checkbox grid decoded above is updated whatever this code
        ' is.
        If rxBLC = "0" Then
            BLC_OFF_radio.Checked = True
        ElseIf rxBLC = "1" Then
            BLC_ON_radio.Checked = True
        ElseIf rxBLC = "2" Then
            BLC_Peak_radio.Checked = True
        End If

        ' Three AGC modes, coded "0" to "2". The level controls set earlier are filled regardless
        ' of which mode is chosen here.
        If rxAGC = "0" Then
            AGC_OFF_radio.Checked = True
        ElseIf rxAGC = "1" Then
            AGC_ON_radio.Checked = True
        ElseIf rxAGC = "2" Then
            AGC_Manual_radio.Checked = True
        End If

        ' Codes "0" to "2" become combo indexes 0 to 2.
        If rxSync = "0" Then
            int_combo.SelectedIndex = 0
        ElseIf rxSync = "1" Then
            int_combo.SelectedIndex = 1
        ElseIf rxSync = "2" Then
            int_combo.SelectedIndex = 2
        End If

        ' Codes "0" and "1" select the positive or negative radio button.
        If rxPolarity = "0" Then
            Pos_radio.Checked = True
        ElseIf rxPolarity = "1" Then
            Neg_radio.Checked = True
        End If

        ' Codes "0" and "1" select the HREV off or on radio button.
        If rxHREV = "0" Then
            HREV_OFF_radio.Checked = True
        ElseIf rxHREV = "1" Then
            HREV_ON_radio.Checked = True
        End If

        ' Codes "0" and "1" select the AGC or Sense radio button.
        If rxPriority = "0" Then
            AGC_radio.Checked = True
        ElseIf rxPriority = "1" Then
            Sense_radio.Checked = True
        End If

        ' Each of the four mask checkboxes is set independently from its own field. "0" clears it,
        ' "1" checks it, and any other value leaves it as it was.
        If rxMaskA = "0" Then
            MaskA_check.Checked = False
        ElseIf rxMaskA = "1" Then
            MaskA_check.Checked = True
        End If
        If rxMaskB = "0" Then
            MaskB_Check.Checked = False
        ElseIf rxMaskB = "1" Then
            MaskB_Check.Checked = True
        End If
        If rxMaskC = "0" Then
            MaskC_Check.Checked = False
        ElseIf rxMaskC = "1" Then
            MaskC_Check.Checked = True
        End If
        If rxMaskD = "0" Then
            MaskD_Check.Checked = False
        ElseIf rxMaskD = "1" Then
            MaskD_Check.Checked = True
        End If

        ' Decimal ALC level, parsed and range-checked like the other numeric fields, with 0 as the
        ' fallback.
        If Val(rxALC_Level) > ALC_Numeric.Maximum Or Val(rxALC_Level) < ALC_Numeric.Minimum Then
            ALC_Numeric.Value = 0
        Else
            ALC_Numeric.Value = Val(rxALC_Level)
        End If

        ' Codes "0" and "1" select the VREV off or on radio button.
        If rxVREV = "0" Then
            VREV_OFF_radio.Checked = True
        ElseIf rxVREV = "1" Then
            VREV_ON_radio.Checked = True
        End If

        ' Codes "0" and "1" become combo indexes 0 and 1.
        If rxFreezeMode = "0" Then
            freeze_combo.SelectedIndex = 0
        ElseIf rxFreezeMode = "1" Then
            freeze_combo.SelectedIndex = 1
        End If

        ' Codes "0" and "1" select the TEC off or on radio button.
        If rxTEC = "0" Then
            TEC_OFF_radio.Checked = True
        ElseIf rxTEC = "1" Then
            TEC_ON_radio.Checked = True
        End If

        ' "0" clears the preset checkbox and all 48 TEC grid boxes. The TEC line decoding further
        ' down sets each of these same 48 boxes again, so the grid's final state comes from
        ' rxTEC_Line1 to rxTEC_Line6. Only TECPreset_Check keeps the value written here, and
        ' moving this block after that decoding would change the result.
        If rxTEC_Preset = "0" Then
            TECPreset_Check.Checked = False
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
        ElseIf rxTEC_Preset = "1" Then
            TECPreset_Check.Checked = True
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

        End If

        ' Decimal TEC level, range-checked against its control, with out-of-range input becoming
        ' 0.
        If Val(rxTEC_Level) > TEC_Level_Numeric.Maximum Or Val(rxTEC_Level) < TEC_Level_Numeric.Minimum Then
            TEC_Level_Numeric.Value = 0
        Else
            TEC_Level_Numeric.Value = Val(rxTEC_Level)
        End If

        ' Late-bound Object locals, used like the BLC ones for the subtract-and-test bit decoding.
        Dim TEC_1 As Object
        Dim TEC_2 As Object
        Dim TEC_3 As Object
        Dim TEC_4 As Object
        Dim TEC_5 As Object
        Dim TEC_6 As Object

        ' Same hex decoding as the BLC lines. The received string is read with "&H", and each
        ' weight from 128 down to 1 checks or clears one box in column 1. For example, "03" (3)
        ' checks TEC_21 and Tec_11 and clears the six boxes above them.
        TEC_1 = Val(CDec("&H" & rxTEC_Line1))
        If TEC_1 - 128 >= 0 Then
            TEC_81.Checked = True
            TEC_1 = TEC_1 - 128
        Else
            TEC_81.Checked = False
        End If
        If TEC_1 - 64 >= 0 Then
            TEC_71.Checked = True
            TEC_1 = TEC_1 - 64
        Else
            TEC_71.Checked = False
        End If
        If TEC_1 - 32 >= 0 Then
            TEC_61.Checked = True
            TEC_1 = TEC_1 - 32
        Else
            TEC_61.Checked = False
        End If
        If TEC_1 - 16 >= 0 Then
            TEC_51.Checked = True
            TEC_1 = TEC_1 - 16
        Else
            TEC_51.Checked = False
        End If
        If TEC_1 - 8 >= 0 Then
            TEC_41.Checked = True
            TEC_1 = TEC_1 - 8
        Else
            TEC_41.Checked = False
        End If
        If TEC_1 - 4 >= 0 Then
            TEC_31.Checked = True
            TEC_1 = TEC_1 - 4
        Else
            TEC_31.Checked = False
        End If
        If TEC_1 - 2 >= 0 Then
            TEC_21.Checked = True
            TEC_1 = TEC_1 - 2
        Else
            TEC_21.Checked = False
        End If
        ' For inputs from 0 to 255, the remainder here is 0 or 1, so equality reads the lowest
        ' bit. Tec_11 uses a different letter case from its neighbours, which Visual Basic
        ' identifiers do not distinguish.
        If TEC_1 - 1 = 0 Then
            Tec_11.Checked = True
        Else
            Tec_11.Checked = False
        End If

        ' Column 2 is decoded from rxTEC_Line2. For example, "40" (64) checks only TEC_72.
        TEC_2 = Val(CDec("&H" & rxTEC_Line2))
        If TEC_2 - 128 >= 0 Then
            TEC_82.Checked = True
            TEC_2 = TEC_2 - 128
        Else
            TEC_82.Checked = False
        End If
        If TEC_2 - 64 >= 0 Then
            TEC_72.Checked = True
            TEC_2 = TEC_2 - 64
        Else
            TEC_72.Checked = False
        End If
        If TEC_2 - 32 >= 0 Then
            TEC_62.Checked = True
            TEC_2 = TEC_2 - 32
        Else
            TEC_62.Checked = False
        End If
        If TEC_2 - 16 >= 0 Then
            TEC_52.Checked = True
            TEC_2 = TEC_2 - 16
        Else
            TEC_52.Checked = False
        End If
        If TEC_2 - 8 >= 0 Then
            TEC_42.Checked = True
            TEC_2 = TEC_2 - 8
        Else
            TEC_42.Checked = False
        End If
        If TEC_2 - 4 >= 0 Then
            TEC_32.Checked = True
            TEC_2 = TEC_2 - 4
        Else
            TEC_32.Checked = False
        End If
        If TEC_2 - 2 >= 0 Then
            TEC_22.Checked = True
            TEC_2 = TEC_2 - 2
        Else
            TEC_22.Checked = False
        End If
        If TEC_2 - 1 = 0 Then
            Tec_12.Checked = True
        Else
            Tec_12.Checked = False
        End If


        ' Column 3 is decoded from rxTEC_Line3 with the same eight weighted tests.
        TEC_3 = Val(CDec("&H" & rxTEC_Line3))
        If TEC_3 - 128 >= 0 Then
            TEC_83.Checked = True
            TEC_3 = TEC_3 - 128
        Else
            TEC_83.Checked = False
        End If
        If TEC_3 - 64 >= 0 Then
            TEC_73.Checked = True
            TEC_3 = TEC_3 - 64
        Else
            TEC_73.Checked = False
        End If
        If TEC_3 - 32 >= 0 Then
            TEC_63.Checked = True
            TEC_3 = TEC_3 - 32
        Else
            TEC_63.Checked = False
        End If
        If TEC_3 - 16 >= 0 Then
            TEC_53.Checked = True
            TEC_3 = TEC_3 - 16
        Else
            TEC_53.Checked = False
        End If
        If TEC_3 - 8 >= 0 Then
            TEC_43.Checked = True
            TEC_3 = TEC_3 - 8
        Else
            TEC_43.Checked = False
        End If
        If TEC_3 - 4 >= 0 Then
            TEC_33.Checked = True
            TEC_3 = TEC_3 - 4
        Else
            TEC_33.Checked = False
        End If
        If TEC_3 - 2 >= 0 Then
            TEC_23.Checked = True
            TEC_3 = TEC_3 - 2
        Else
            TEC_23.Checked = False
        End If
        If TEC_3 - 1 = 0 Then
            TEC_13.Checked = True
        Else
            TEC_13.Checked = False
        End If

        ' Column 4 is decoded from rxTEC_Line4. For example, "C0" (192) checks TEC_84 and TEC_74
        ' and clears the rest.
        TEC_4 = Val(CDec("&H" & rxTEC_Line4))
        If TEC_4 - 128 >= 0 Then
            TEC_84.Checked = True
            TEC_4 = TEC_4 - 128
        Else
            TEC_84.Checked = False
        End If
        If TEC_4 - 64 >= 0 Then
            TEC_74.Checked = True
            TEC_4 = TEC_4 - 64
        Else
            TEC_74.Checked = False
        End If
        If TEC_4 - 32 >= 0 Then
            TEC_64.Checked = True
            TEC_4 = TEC_4 - 32
        Else
            TEC_64.Checked = False
        End If
        If TEC_4 - 16 >= 0 Then
            TEC_54.Checked = True
            TEC_4 = TEC_4 - 16
        Else
            TEC_54.Checked = False
        End If
        If TEC_4 - 8 >= 0 Then
            TEC_44.Checked = True
            TEC_4 = TEC_4 - 8
        Else
            TEC_44.Checked = False
        End If
        If TEC_4 - 4 >= 0 Then
            TEC_34.Checked = True
            TEC_4 = TEC_4 - 4
        Else
            TEC_34.Checked = False
        End If
        If TEC_4 - 2 >= 0 Then
            TEC_24.Checked = True
            TEC_4 = TEC_4 - 2
        Else
            TEC_24.Checked = False
        End If
        If TEC_4 - 1 = 0 Then
            TEC_14.Checked = True
        Else
            TEC_14.Checked = False
        End If

        ' Column 5 is decoded from rxTEC_Line5 with the same eight weighted tests.
        TEC_5 = Val(CDec("&H" & rxTEC_Line5))
        If TEC_5 - 128 >= 0 Then
            TEC_85.Checked = True
            TEC_5 = TEC_5 - 128
        Else
            TEC_85.Checked = False
        End If
        If TEC_5 - 64 >= 0 Then
            TEC_75.Checked = True
            TEC_5 = TEC_5 - 64
        Else
            TEC_75.Checked = False
        End If
        If TEC_5 - 32 >= 0 Then
            TEC_65.Checked = True
            TEC_5 = TEC_5 - 32
        Else
            TEC_65.Checked = False
        End If
        If TEC_5 - 16 >= 0 Then
            TEC_55.Checked = True
            TEC_5 = TEC_5 - 16
        Else
            TEC_55.Checked = False
        End If
        If TEC_5 - 8 >= 0 Then
            TEC_45.Checked = True
            TEC_5 = TEC_5 - 8
        Else
            TEC_45.Checked = False
        End If
        If TEC_5 - 4 >= 0 Then
            TEC_35.Checked = True
            TEC_5 = TEC_5 - 4
        Else
            TEC_35.Checked = False
        End If
        If TEC_5 - 2 >= 0 Then
            TEC_25.Checked = True
            TEC_5 = TEC_5 - 2
        Else
            TEC_25.Checked = False
        End If
        If TEC_5 - 1 = 0 Then
            TEC_15.Checked = True
        Else
            TEC_15.Checked = False
        End If


        ' Column 6 is decoded from rxTEC_Line6, which completes the 8 by 6 TEC grid.
        TEC_6 = Val(CDec("&H" & rxTEC_Line6))
        If TEC_6 - 128 >= 0 Then
            TEC_86.Checked = True
            TEC_6 = TEC_6 - 128
        Else
            TEC_86.Checked = False
        End If
        If TEC_6 - 64 >= 0 Then
            TEC_76.Checked = True
            TEC_6 = TEC_6 - 64
        Else
            TEC_76.Checked = False
        End If
        If TEC_6 - 32 >= 0 Then
            TEC_66.Checked = True
            TEC_6 = TEC_6 - 32
        Else
            TEC_66.Checked = False
        End If
        If TEC_6 - 16 >= 0 Then
            TEC_56.Checked = True
            TEC_6 = TEC_6 - 16
        Else
            TEC_56.Checked = False
        End If
        If TEC_6 - 8 >= 0 Then
            TEC_46.Checked = True
            TEC_6 = TEC_6 - 8
        Else
            TEC_46.Checked = False
        End If
        If TEC_6 - 4 >= 0 Then
            TEC_36.Checked = True
            TEC_6 = TEC_6 - 4
        Else
            TEC_36.Checked = False
        End If
        If TEC_6 - 2 >= 0 Then
            TEC_26.Checked = True
            TEC_6 = TEC_6 - 2
        Else
            TEC_26.Checked = False
        End If
        If TEC_6 - 1 = 0 Then
            TEC_16.Checked = True
        Else
            TEC_16.Checked = False
        End If

        ' Codes "0" to "2" become combo indexes 0 to 2.
        If rxTEC_Timer = "0" Then
            Tec_Time_combo.SelectedIndex = 0
        ElseIf rxTEC_Timer = "1" Then
            Tec_Time_combo.SelectedIndex = 1
        ElseIf rxTEC_Timer = "2" Then
            Tec_Time_combo.SelectedIndex = 2
        End If

        ' Two gamma settings, "0" and "1", select combo indexes 0 and 1.
        If rxGamma = "0" Then
            Gamma_Combo.SelectedIndex = 0
        ElseIf rxGamma = "1" Then
            Gamma_Combo.SelectedIndex = 1
        End If

        ' The code is hex text, and its value is written straight into the numeric control: "0" to
        ' "9", then "A" to "F" for 10 to 15, then "10" to "12" for 16 to 18. There is no Maximum
        ' or Minimum comparison here, and codes outside this list leave the value unchanged.
        If rxHGAIN = "0" Then
            HGAIN_numeric.Value = 0
        ElseIf rxHGAIN = "1" Then
            HGAIN_numeric.Value = 1
        ElseIf rxHGAIN = "2" Then
            HGAIN_numeric.Value = 2
        ElseIf rxHGAIN = "3" Then
            HGAIN_numeric.Value = 3
        ElseIf rxHGAIN = "4" Then
            HGAIN_numeric.Value = 4
        ElseIf rxHGAIN = "5" Then
            HGAIN_numeric.Value = 5
        ElseIf rxHGAIN = "6" Then
            HGAIN_numeric.Value = 6
        ElseIf rxHGAIN = "7" Then
            HGAIN_numeric.Value = 7
        ElseIf rxHGAIN = "8" Then
            HGAIN_numeric.Value = 8
        ElseIf rxHGAIN = "9" Then
            HGAIN_numeric.Value = 9
        ElseIf rxHGAIN = "A" Then
            HGAIN_numeric.Value = 10
        ElseIf rxHGAIN = "B" Then
            HGAIN_numeric.Value = 11
        ElseIf rxHGAIN = "C" Then
            HGAIN_numeric.Value = 12
        ElseIf rxHGAIN = "D" Then
            HGAIN_numeric.Value = 13
        ElseIf rxHGAIN = "E" Then
            HGAIN_numeric.Value = 14
        ElseIf rxHGAIN = "F" Then
            HGAIN_numeric.Value = 15
        ElseIf rxHGAIN = "10" Then
            HGAIN_numeric.Value = 16
        ElseIf rxHGAIN = "11" Then
            HGAIN_numeric.Value = 17
        ElseIf rxHGAIN = "12" Then
            HGAIN_numeric.Value = 18
        End If

        ' Same hex-to-value mapping as HGAIN, covering 0 to 18 for the vertical control.
        If rxVGAIN = "0" Then
            VGAIN_numeric.Value = 0
        ElseIf rxVGAIN = "1" Then
            VGAIN_numeric.Value = 1
        ElseIf rxVGAIN = "2" Then
            VGAIN_numeric.Value = 2
        ElseIf rxVGAIN = "3" Then
            VGAIN_numeric.Value = 3
        ElseIf rxVGAIN = "4" Then
            VGAIN_numeric.Value = 4
        ElseIf rxVGAIN = "5" Then
            VGAIN_numeric.Value = 5
        ElseIf rxVGAIN = "6" Then
            VGAIN_numeric.Value = 6
        ElseIf rxVGAIN = "7" Then
            VGAIN_numeric.Value = 7
        ElseIf rxVGAIN = "8" Then
            VGAIN_numeric.Value = 8
        ElseIf rxVGAIN = "9" Then
            VGAIN_numeric.Value = 9
        ElseIf rxVGAIN = "A" Then
            VGAIN_numeric.Value = 10
        ElseIf rxVGAIN = "B" Then
            VGAIN_numeric.Value = 11
        ElseIf rxVGAIN = "C" Then
            VGAIN_numeric.Value = 12
        ElseIf rxVGAIN = "D" Then
            VGAIN_numeric.Value = 13
        ElseIf rxVGAIN = "E" Then
            VGAIN_numeric.Value = 14
        ElseIf rxVGAIN = "F" Then
            VGAIN_numeric.Value = 15
        ElseIf rxVGAIN = "10" Then
            VGAIN_numeric.Value = 16
        ElseIf rxVGAIN = "11" Then
            VGAIN_numeric.Value = 17
        ElseIf rxVGAIN = "12" Then
            VGAIN_numeric.Value = 18
        End If

        ' Same hex-to-value mapping, 0 to 18, for the highlight control.
        If rxHighLight = "0" Then
            Highlight_numeric.Value = 0
        ElseIf rxHighLight = "1" Then
            Highlight_numeric.Value = 1
        ElseIf rxHighLight = "2" Then
            Highlight_numeric.Value = 2
        ElseIf rxHighLight = "3" Then
            Highlight_numeric.Value = 3
        ElseIf rxHighLight = "4" Then
            Highlight_numeric.Value = 4
        ElseIf rxHighLight = "5" Then
            Highlight_numeric.Value = 5
        ElseIf rxHighLight = "6" Then
            Highlight_numeric.Value = 6
        ElseIf rxHighLight = "7" Then
            Highlight_numeric.Value = 7
        ElseIf rxHighLight = "8" Then
            Highlight_numeric.Value = 8
        ElseIf rxHighLight = "9" Then
            Highlight_numeric.Value = 9
        ElseIf rxHighLight = "A" Then
            Highlight_numeric.Value = 10
        ElseIf rxHighLight = "B" Then
            Highlight_numeric.Value = 11
        ElseIf rxHighLight = "C" Then
            Highlight_numeric.Value = 12
        ElseIf rxHighLight = "D" Then
            Highlight_numeric.Value = 13
        ElseIf rxHighLight = "E" Then
            Highlight_numeric.Value = 14
        ElseIf rxHighLight = "F" Then
            Highlight_numeric.Value = 15
        ElseIf rxHighLight = "10" Then
            Highlight_numeric.Value = 16
        ElseIf rxHighLight = "11" Then
            Highlight_numeric.Value = 17
        ElseIf rxHighLight = "12" Then
            Highlight_numeric.Value = 18
        End If

        ' "0" clears and "1" checks the color bar checkbox. Other codes keep its state.
        If rxColorBar = "0" Then
            ColorBar_check.Checked = False
        ElseIf rxColorBar = "1" Then
            ColorBar_check.Checked = True
        End If

        ' Cleared only after every control above has been updated, so the flag covers the whole
        ' update.
        reading_config = 0
    End Sub

End Class
