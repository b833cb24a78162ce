' Reads a text settings file and copies its values into this form's controls. Load_Settings splits
' the file on "[" and treats each following piece as one entry, whose value is the text after its
' first "=" up to the line end. The entry's position decides which control it sets, not its key
' text, so a file must list its entries in exactly the order of the 66 cases below. While the loop
' runs, LoadLBL shows a red "Sending" status. It is set back to a white "Camera" at the end,
' whether or not the file was found.
Imports System
Imports System.IO
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''Load Settings
    Sub Load_Settings(ByVal FileNameS)
        Dim ST1 As String
        Dim I As Integer
        ' Holds one extracted value per entry, sized to match parts. Slot 0 is never filled
        ' because the loop starts at 1. The variable is late-bound, so each value is converted
        ' implicitly when it is assigned to a control property.
        Dim vals
        ' valueStart and lineEnd are 1-based positions from InStr. InStr returns 0 when the text
        ' is not found, and the steps below depend on that.
        Dim entry As Object, valueStart As Object, lineEnd As Object
        Dim parts() As Object
        ' The status label is repainted at once with Refresh. The loop runs on the UI thread and
        ' processes no paint messages until the sub returns, so the user would not otherwise see
        ' the change.
        LoadLBL.Text = "Sending"
        LoadLBL.BackColor = Color.Red
        LoadLBL.Refresh()
        ' A missing file raises no error and shows no message. Every control keeps its current
        ' value, and only the label flashes between its two states.
        If My.Computer.FileSystem.FileExists(FileNameS) Then
            ST1 = My.Computer.FileSystem.ReadAllText(FileNameS)
            ' Everything between two "[" characters becomes one entry. The text before the first
            ' "[" lands in parts(0). A file with no "[" at all gives UBound 0, so the loop below
            ' never runs.
            parts = Split(ST1, "[")
            ReDim vals(0 To UBound(parts))
            For I = 1 To UBound(parts)
                entry = parts(I)
                ' With no "=" in the entry, InStr gives 0 and valueStart becomes 1. The value is
                ' then the whole entry up to its line end: for "12" followed by CRLF, that is
                ' "12". Any text between "[" and "=" is never examined.
                valueStart = InStr(entry, "=") + 1
                lineEnd = InStr(entry, vbCrLf)
                ' CRLF is searched before LF for a reason. In a CRLF file, "key=12" followed by
                ' CRLF has its LF at 8. Searching LF first would give a length of 8 - 5 = 3,
                ' leaving the carriage return on the value as "12" plus CR. The LF fallback
                ' handles files that use bare LF line ends.
                If lineEnd = 0 Then lineEnd = InStr(entry, vbLf)
                If lineEnd = 0 Then lineEnd = Len(entry) + 1
                ' The value runs from just after the first "=" up to the first CRLF (or LF) in the
                ' entry. For "key=12" followed by CRLF, "=" is at 4, so the value starts at 5, the
                ' CRLF is at 7 and the length is 7 - 5 = 2, giving "12". An entry with no line end,
                ' such as the last one in the file, runs to the end of the entry.
                vals(I) = Mid(entry, valueStart, lineEnd - valueStart)
                ' Each case number is the entry's position in the file. An entry fills its control
                ' group only if it is present. A file with fewer than 66 entries leaves the
                ' remaining controls untouched, and each entry past 66 falls into Case Else.
                Select Case I
                    Case 1
                        ' SelectedIndex is zero-based, so a value of "3" selects the fourth item.
                        ' The text must convert to an integer that is a valid index for the combo
                        ' box's items.
                        SensUp_combo.SelectedIndex = vals(I)

                    Case 2
                        ' Choice entries compare the value against fixed words using the default
                        ' binary comparison, so case matters. A value such as "alc" or "" matches
                        ' neither branch and leaves both radio buttons as they were.
                        If vals(I) = "ALC" Then ALC_radio.Checked = True Else If vals(I) = "ELC" Then ELC_radio.Checked = True
                    Case 3
                        ALC_combo.SelectedIndex = vals(I)
                    Case 4
                        ' The string is converted to Decimal for NumericUpDown.Value.
                        ' NumericUpDown requires the result to lie between the control's Minimum
                        ' and Maximum.
                        ALC_Numeric.Value = vals(I)
                    Case 5
                        If vals(I) = "OFF" Then BLC_OFF_radio.Checked = True Else If vals(I) = "ON" Then BLC_ON_radio.Checked = True Else If vals(I) = "PEAK" Then BLC_Peak_radio.Checked = True
                    Case 6
                        ' Entries 6 to 11 each carry a row of eight flags, read at character
                        ' positions 2, 5, 8, 11, 14, 17, 20 and 23, that is every third character
                        ' from the second. Example: if character 2 is "1" and character 5 is "0",
                        ' BLC_11 is checked and BLC_21 is cleared. Any other character leaves its
                        ' box unchanged. So does a value too short to reach that position, because
                        ' Mid past the end returns "".
                        If Mid(vals(I), 2, 1) = "0" Then BLC_11.Checked = False Else If Mid(vals(I), 2, 1) = "1" Then BLC_11.Checked = True
                        If Mid(vals(I), 5, 1) = "0" Then BLC_21.Checked = False Else If Mid(vals(I), 5, 1) = "1" Then BLC_21.Checked = True
                        If Mid(vals(I), 8, 1) = "0" Then BLC_31.Checked = False Else If Mid(vals(I), 8, 1) = "1" Then BLC_31.Checked = True
                        If Mid(vals(I), 11, 1) = "0" Then BLC_41.Checked = False Else If Mid(vals(I), 11, 1) = "1" Then BLC_41.Checked = True
                        If Mid(vals(I), 14, 1) = "0" Then BLC_51.Checked = False Else If Mid(vals(I), 14, 1) = "1" Then BLC_51.Checked = True
                        If Mid(vals(I), 17, 1) = "0" Then BLC_61.Checked = False Else If Mid(vals(I), 17, 1) = "1" Then BLC_61.Checked = True
                        If Mid(vals(I), 20, 1) = "0" Then BLC_71.Checked = False Else If Mid(vals(I), 20, 1) = "1" Then BLC_71.Checked = True
                        If Mid(vals(I), 23, 1) = "0" Then BLC_81.Checked = False Else If Mid(vals(I), 23, 1) = "1" Then BLC_81.Checked = True
                    Case 7
                        ' Same layout as entry 6, but this entry fills the boxes whose names end
                        ' in 2. Entries 8 to 11 continue the pattern with the endings 3 to 6.
                        If Mid(vals(I), 2, 1) = "0" Then BLC_12.Checked = False Else If Mid(vals(I), 2, 1) = "1" Then BLC_12.Checked = True
                        If Mid(vals(I), 5, 1) = "0" Then BLC_22.Checked = False Else If Mid(vals(I), 5, 1) = "1" Then BLC_22.Checked = True
                        If Mid(vals(I), 8, 1) = "0" Then BLC_32.Checked = False Else If Mid(vals(I), 8, 1) = "1" Then BLC_32.Checked = True
                        If Mid(vals(I), 11, 1) = "0" Then BLC_42.Checked = False Else If Mid(vals(I), 11, 1) = "1" Then BLC_42.Checked = True
                        If Mid(vals(I), 14, 1) = "0" Then BLC_52.Checked = False Else If Mid(vals(I), 14, 1) = "1" Then BLC_52.Checked = True
                        If Mid(vals(I), 17, 1) = "0" Then BLC_62.Checked = False Else If Mid(vals(I), 17, 1) = "1" Then BLC_62.Checked = True
                        If Mid(vals(I), 20, 1) = "0" Then BLC_72.Checked = False Else If Mid(vals(I), 20, 1) = "1" Then BLC_72.Checked = True
                        If Mid(vals(I), 23, 1) = "0" Then BLC_82.Checked = False Else If Mid(vals(I), 23, 1) = "1" Then BLC_82.Checked = True
                    Case 8
                        If Mid(vals(I), 2, 1) = "0" Then BLC_13.Checked = False Else If Mid(vals(I), 2, 1) = "1" Then BLC_13.Checked = True
                        If Mid(vals(I), 5, 1) = "0" Then BLC_23.Checked = False Else If Mid(vals(I), 5, 1) = "1" Then BLC_23.Checked = True
                        If Mid(vals(I), 8, 1) = "0" Then BLC_33.Checked = False Else If Mid(vals(I), 8, 1) = "1" Then BLC_33.Checked = True
                        If Mid(vals(I), 11, 1) = "0" Then BLC_43.Checked = False Else If Mid(vals(I), 11, 1) = "1" Then BLC_43.Checked = True
                        If Mid(vals(I), 14, 1) = "0" Then BLC_53.Checked = False Else If Mid(vals(I), 14, 1) = "1" Then BLC_53.Checked = True
                        If Mid(vals(I), 17, 1) = "0" Then BLC_63.Checked = False Else If Mid(vals(I), 17, 1) = "1" Then BLC_63.Checked = True
                        If Mid(vals(I), 20, 1) = "0" Then BLC_73.Checked = False Else If Mid(vals(I), 20, 1) = "1" Then BLC_73.Checked = True
                        If Mid(vals(I), 23, 1) = "0" Then BLC_83.Checked = False Else If Mid(vals(I), 23, 1) = "1" Then BLC_83.Checked = True
                    Case 9
                        If Mid(vals(I), 2, 1) = "0" Then BLC_14.Checked = False Else If Mid(vals(I), 2, 1) = "1" Then BLC_14.Checked = True
                        If Mid(vals(I), 5, 1) = "0" Then BLC_24.Checked = False Else If Mid(vals(I), 5, 1) = "1" Then BLC_24.Checked = True
                        If Mid(vals(I), 8, 1) = "0" Then BLC_34.Checked = False Else If Mid(vals(I), 8, 1) = "1" Then BLC_34.Checked = True
                        If Mid(vals(I), 11, 1) = "0" Then BLC_44.Checked = False Else If Mid(vals(I), 11, 1) = "1" Then BLC_44.Checked = True
                        If Mid(vals(I), 14, 1) = "0" Then BLC_54.Checked = False Else If Mid(vals(I), 14, 1) = "1" Then BLC_54.Checked = True
                        If Mid(vals(I), 17, 1) = "0" Then BLC_64.Checked = False Else If Mid(vals(I), 17, 1) = "1" Then BLC_64.Checked = True
                        If Mid(vals(I), 20, 1) = "0" Then BLC_74.Checked = False Else If Mid(vals(I), 20, 1) = "1" Then BLC_74.Checked = True
                        If Mid(vals(I), 23, 1) = "0" Then BLC_84.Checked = False Else If Mid(vals(I), 23, 1) = "1" Then BLC_84.Checked = True
                    Case 10
                        If Mid(vals(I), 2, 1) = "0" Then BLC_15.Checked = False Else If Mid(vals(I), 2, 1) = "1" Then BLC_15.Checked = True
                        If Mid(vals(I), 5, 1) = "0" Then BLC_25.Checked = False Else If Mid(vals(I), 5, 1) = "1" Then BLC_25.Checked = True
                        If Mid(vals(I), 8, 1) = "0" Then BLC_35.Checked = False Else If Mid(vals(I), 8, 1) = "1" Then BLC_35.Checked = True
                        If Mid(vals(I), 11, 1) = "0" Then BLC_45.Checked = False Else If Mid(vals(I), 11, 1) = "1" Then BLC_45.Checked = True
                        If Mid(vals(I), 14, 1) = "0" Then BLC_55.Checked = False Else If Mid(vals(I), 14, 1) = "1" Then BLC_55.Checked = True
                        If Mid(vals(I), 17, 1) = "0" Then BLC_65.Checked = False Else If Mid(vals(I), 17, 1) = "1" Then BLC_65.Checked = True
                        If Mid(vals(I), 20, 1) = "0" Then BLC_75.Checked = False Else If Mid(vals(I), 20, 1) = "1" Then BLC_75.Checked = True
                        If Mid(vals(I), 23, 1) = "0" Then BLC_85.Checked = False Else If Mid(vals(I), 23, 1) = "1" Then BLC_85.Checked = True
                    Case 11
                        If Mid(vals(I), 2, 1) = "0" Then BLC_16.Checked = False Else If Mid(vals(I), 2, 1) = "1" Then BLC_16.Checked = True
                        If Mid(vals(I), 5, 1) = "0" Then BLC_26.Checked = False Else If Mid(vals(I), 5, 1) = "1" Then BLC_26.Checked = True
                        If Mid(vals(I), 8, 1) = "0" Then BLC_36.Checked = False Else If Mid(vals(I), 8, 1) = "1" Then BLC_36.Checked = True
                        If Mid(vals(I), 11, 1) = "0" Then BLC_46.Checked = False Else If Mid(vals(I), 11, 1) = "1" Then BLC_46.Checked = True
                        If Mid(vals(I), 14, 1) = "0" Then BLC_56.Checked = False Else If Mid(vals(I), 14, 1) = "1" Then BLC_56.Checked = True
                        If Mid(vals(I), 17, 1) = "0" Then BLC_66.Checked = False Else If Mid(vals(I), 17, 1) = "1" Then BLC_66.Checked = True
                        If Mid(vals(I), 20, 1) = "0" Then BLC_76.Checked = False Else If Mid(vals(I), 20, 1) = "1" Then BLC_76.Checked = True
                        If Mid(vals(I), 23, 1) = "0" Then BLC_86.Checked = False Else If Mid(vals(I), 23, 1) = "1" Then BLC_86.Checked = True
                    Case 12
                        ' This single number goes to BLC_Peak_numeric, whatever radio entry 5
                        ' selected. Entry 5 only sets which radio button is checked.
                        BLC_Peak_numeric.Value = vals(I)
                    Case 13
                        ' "Manual" is matched with an initial capital, unlike the all-caps "OFF"
                        ' and "ON". A file written as "MANUAL" selects none of the three radio
                        ' buttons.
                        If vals(I) = "OFF" Then AGC_OFF_radio.Checked = True Else If vals(I) = "ON" Then AGC_ON_radio.Checked = True Else If vals(I) = "Manual" Then AGC_Manual_radio.Checked = True
                    Case 14
                        ' Entries 14 and 15 are loaded regardless of which AGC mode entry 13
                        ' chose, so both numeric controls always receive a value when present.
                        AGC_ON_numeric.Value = vals(I)
                    Case 15
                        AGC_Manual_numeric.Value = vals(I)

                    Case 16
                        ' The white-balance mode words follow the same exact-match rule. Entries
                        ' 17 to 19 then load the combo index and two numeric values independently
                        ' of the chosen mode.
                        If vals(I) = "ATW" Then WB_ATW_radio.Checked = True Else If vals(I) = "AWC" Then WB_AWC_radio.Checked = True Else If vals(I) = "Manual" Then WB_Manual_radio.Checked = True
                    Case 17
                        WB_combo.SelectedIndex = vals(I)
                    Case 18
                        WB_R_numeric.Value = vals(I)
                    Case 19
                        WB_Blue_numeric.Value = vals(I)
                    Case 20
                        If vals(I) = "OFF" Then Zoom_off_radio.Checked = True Else If vals(I) = "ON" Then Zoom_on_radio.Checked = True
                    Case 21
                        ' The zoom amount is applied after the on/off choice in entry 20. This
                        ' only matters if the controls' change handlers depend on each other.
                        zoom_numeric.Value = vals(I)
                    Case 22
                        If vals(I) = "OFF" Then text2_off_radio.Checked = True Else If vals(I) = "ON" Then Text2_on_radio.Checked = True
                    Case 23
                        ' The free text is copied verbatim, but it cannot contain a line break or
                        ' "[". A line break would end the value early, and "[" would start a new
                        ' entry at Split time.
                        Text2_in.Text = vals(I)
                        ' set_text runs immediately after Text2_in receives the loaded text, so it
                        ' works with the file's text rather than the text shown before loading.
                        set_text()
                    Case 24
                        ' Four position words are recognised. Any other value leaves all four loc2
                        ' radio buttons unchanged.
                        If vals(I) = "TL" Then loc2_tl_radio.Checked = True Else If vals(I) = "BL" Then loc2_bl_radio.Checked = True Else If vals(I) = "TR" Then loc2_tr_radio.Checked = True Else If vals(I) = "BR" Then loc2_br_radio.Checked = True
                    Case 25
                        HGAIN_numeric.Value = vals(I)
                    Case 26
                        VGAIN_numeric.Value = vals(I)


                    Case 27
                        ' Note the mixed case: "AGC" is all capitals while "Sense" has only an
                        ' initial capital. Each must appear in the file exactly so.
                        If vals(I) = "AGC" Then AGC_radio.Checked = True Else If vals(I) = "Sense" Then Sense_radio.Checked = True
                    Case 28
                        Gamma_Combo.SelectedIndex = vals(I)
                    Case 29
                        Highlight_numeric.Value = vals(I)

                    Case 30
                        If vals(I) = "OFF" Then HREV_OFF_radio.Checked = True Else If vals(I) = "ON" Then HREV_ON_radio.Checked = True
                    Case 31
                        If vals(I) = "OFF" Then VREV_OFF_radio.Checked = True Else If vals(I) = "ON" Then VREV_ON_radio.Checked = True
                    Case 32
                        If vals(I) = "POS" Then Pos_radio.Checked = True Else If vals(I) = "NEG" Then Neg_radio.Checked = True
                    Case 33
                        ' For check boxes, "OFF" explicitly clears the box and "ON" sets it. For
                        ' radio pairs, "OFF" selects a separate radio button. Any other value
                        ' leaves the box as it was.
                        If vals(I) = "OFF" Then MaskA_check.Checked = False Else If vals(I) = "ON" Then MaskA_check.Checked = True
                    Case 34
                        ' Each mask uses five consecutive entries: an ON/OFF flag, then StartX,
                        ' StartY, SizeX and SizeY. Mask A uses 33 to 37, B uses 38 to 42, C uses
                        ' 43 to 47 and D uses 48 to 52. Inserting an entry shifts every later
                        ' mask.
                        MaskA_StartX_Numeric.Value = vals(I)
                    Case 35
                        MaskA_StartY_Numeric.Value = vals(I)
                    Case 36
                        MaskA_SizeX_Numeric.Value = vals(I)
                    Case 37
                        MaskA_SizeY_Numeric.Value = vals(I)
                    Case 38
                        If vals(I) = "OFF" Then MaskB_Check.Checked = False Else If vals(I) = "ON" Then MaskB_Check.Checked = True
                    Case 39
                        MaskB_StartX_Numeric.Value = vals(I)
                    Case 40
                        MaskB_StartY_Numeric.Value = vals(I)
                    Case 41
                        MaskB_SizeX_Numeric.Value = vals(I)
                    Case 42
                        MaskB_SizeY_Numeric.Value = vals(I)

                    Case 43
                        If vals(I) = "OFF" Then MaskC_Check.Checked = False Else If vals(I) = "ON" Then MaskC_Check.Checked = True
                    Case 44
                        MaskC_StartX_Numeric.Value = vals(I)
                    Case 45
                        MaskC_StartY_Numeric.Value = vals(I)
                    Case 46
                        MaskC_SizeX_Numeric.Value = vals(I)
                    Case 47
                        MaskC_SizeY_Numeric.Value = vals(I)
                    Case 48
                        If vals(I) = "OFF" Then MaskD_Check.Checked = False Else If vals(I) = "ON" Then MaskD_Check.Checked = True
                    Case 49
                        MaskD_StartX_Numeric.Value = vals(I)
                    Case 50
                        MaskD_StartY_Numeric.Value = vals(I)
                    Case 51
                        MaskD_SizeX_Numeric.Value = vals(I)
                    Case 52
                        MaskD_SizeY_Numeric.Value = vals(I)
                    Case 53
                        If vals(I) = "OFF" Then Freeze_Off_radio.Checked = True Else If vals(I) = "ON" Then Freeze_on_radio.Checked = True
                    Case 54
                        ' The freeze combo index is loaded after the freeze radio choice in entry
                        ' 53, in file order.
                        freeze_combo.SelectedIndex = vals(I)


                    Case 55
                        If vals(I) = "OFF" Then TEC_OFF_radio.Checked = True Else If vals(I) = "ON" Then TEC_ON_radio.Checked = True
                    Case 56
                        int_combo.SelectedIndex = vals(I)
                    Case 57
                        ' Entries 57 to 62 use the same every-third-character layout as entries 6
                        ' to 11. Entry 57 fills the boxes ending in 1, and each later entry fills
                        ' the next ending, up to 6. Example: a value whose character 23 is "1"
                        ' checks TEC_81.
                        If Mid(vals(I), 2, 1) = "0" Then Tec_11.Checked = False Else If Mid(vals(I), 2, 1) = "1" Then Tec_11.Checked = True
                        If Mid(vals(I), 5, 1) = "0" Then TEC_21.Checked = False Else If Mid(vals(I), 5, 1) = "1" Then TEC_21.Checked = True
                        If Mid(vals(I), 8, 1) = "0" Then TEC_31.Checked = False Else If Mid(vals(I), 8, 1) = "1" Then TEC_31.Checked = True
                        If Mid(vals(I), 11, 1) = "0" Then TEC_41.Checked = False Else If Mid(vals(I), 11, 1) = "1" Then TEC_41.Checked = True
                        If Mid(vals(I), 14, 1) = "0" Then TEC_51.Checked = False Else If Mid(vals(I), 14, 1) = "1" Then TEC_51.Checked = True
                        If Mid(vals(I), 17, 1) = "0" Then TEC_61.Checked = False Else If Mid(vals(I), 17, 1) = "1" Then TEC_61.Checked = True
                        If Mid(vals(I), 20, 1) = "0" Then TEC_71.Checked = False Else If Mid(vals(I), 20, 1) = "1" Then TEC_71.Checked = True
                        If Mid(vals(I), 23, 1) = "0" Then TEC_81.Checked = False Else If Mid(vals(I), 23, 1) = "1" Then TEC_81.Checked = True
                    Case 58
                        If Mid(vals(I), 2, 1) = "0" Then Tec_12.Checked = False Else If Mid(vals(I), 2, 1) = "1" Then Tec_12.Checked = True
                        If Mid(vals(I), 5, 1) = "0" Then TEC_22.Checked = False Else If Mid(vals(I), 5, 1) = "1" Then TEC_22.Checked = True
                        If Mid(vals(I), 8, 1) = "0" Then TEC_32.Checked = False Else If Mid(vals(I), 8, 1) = "1" Then TEC_32.Checked = True
                        If Mid(vals(I), 11, 1) = "0" Then TEC_42.Checked = False Else If Mid(vals(I), 11, 1) = "1" Then TEC_42.Checked = True
                        If Mid(vals(I), 14, 1) = "0" Then TEC_52.Checked = False Else If Mid(vals(I), 14, 1) = "1" Then TEC_52.Checked = True
                        If Mid(vals(I), 17, 1) = "0" Then TEC_62.Checked = False Else If Mid(vals(I), 17, 1) = "1" Then TEC_62.Checked = True
                        If Mid(vals(I), 20, 1) = "0" Then TEC_72.Checked = False Else If Mid(vals(I), 20, 1) = "1" Then TEC_72.Checked = True
                        If Mid(vals(I), 23, 1) = "0" Then TEC_82.Checked = False Else If Mid(vals(I), 23, 1) = "1" Then TEC_82.Checked = True
                    Case 59
                        If Mid(vals(I), 2, 1) = "0" Then TEC_13.Checked = False Else If Mid(vals(I), 2, 1) = "1" Then TEC_13.Checked = True
                        If Mid(vals(I), 5, 1) = "0" Then TEC_23.Checked = False Else If Mid(vals(I), 5, 1) = "1" Then TEC_23.Checked = True
                        If Mid(vals(I), 8, 1) = "0" Then TEC_33.Checked = False Else If Mid(vals(I), 8, 1) = "1" Then TEC_33.Checked = True
                        If Mid(vals(I), 11, 1) = "0" Then TEC_43.Checked = False Else If Mid(vals(I), 11, 1) = "1" Then TEC_43.Checked = True
                        If Mid(vals(I), 14, 1) = "0" Then TEC_53.Checked = False Else If Mid(vals(I), 14, 1) = "1" Then TEC_53.Checked = True
                        If Mid(vals(I), 17, 1) = "0" Then TEC_63.Checked = False Else If Mid(vals(I), 17, 1) = "1" Then TEC_63.Checked = True
                        If Mid(vals(I), 20, 1) = "0" Then TEC_73.Checked = False Else If Mid(vals(I), 20, 1) = "1" Then TEC_73.Checked = True
                        If Mid(vals(I), 23, 1) = "0" Then TEC_83.Checked = False Else If Mid(vals(I), 23, 1) = "1" Then TEC_83.Checked = True
                    Case 60
                        If Mid(vals(I), 2, 1) = "0" Then TEC_14.Checked = False Else If Mid(vals(I), 2, 1) = "1" Then TEC_14.Checked = True
                        If Mid(vals(I), 5, 1) = "0" Then TEC_24.Checked = False Else If Mid(vals(I), 5, 1) = "1" Then TEC_24.Checked = True
                        If Mid(vals(I), 8, 1) = "0" Then TEC_34.Checked = False Else If Mid(vals(I), 8, 1) = "1" Then TEC_34.Checked = True
                        If Mid(vals(I), 11, 1) = "0" Then TEC_44.Checked = False Else If Mid(vals(I), 11, 1) = "1" Then TEC_44.Checked = True
                        If Mid(vals(I), 14, 1) = "0" Then TEC_54.Checked = False Else If Mid(vals(I), 14, 1) = "1" Then TEC_54.Checked = True
                        If Mid(vals(I), 17, 1) = "0" Then TEC_64.Checked = False Else If Mid(vals(I), 17, 1) = "1" Then TEC_64.Checked = True
                        If Mid(vals(I), 20, 1) = "0" Then TEC_74.Checked = False Else If Mid(vals(I), 20, 1) = "1" Then TEC_74.Checked = True
                        If Mid(vals(I), 23, 1) = "0" Then TEC_84.Checked = False Else If Mid(vals(I), 23, 1) = "1" Then TEC_84.Checked = True
                    Case 61
                        If Mid(vals(I), 2, 1) = "0" Then TEC_15.Checked = False Else If Mid(vals(I), 2, 1) = "1" Then TEC_15.Checked = True
                        If Mid(vals(I), 5, 1) = "0" Then TEC_25.Checked = False Else If Mid(vals(I), 5, 1) = "1" Then TEC_25.Checked = True
                        If Mid(vals(I), 8, 1) = "0" Then TEC_35.Checked = False Else If Mid(vals(I), 8, 1) = "1" Then TEC_35.Checked = True
                        If Mid(vals(I), 11, 1) = "0" Then TEC_45.Checked = False Else If Mid(vals(I), 11, 1) = "1" Then TEC_45.Checked = True
                        If Mid(vals(I), 14, 1) = "0" Then TEC_55.Checked = False Else If Mid(vals(I), 14, 1) = "1" Then TEC_55.Checked = True
                        If Mid(vals(I), 17, 1) = "0" Then TEC_65.Checked = False Else If Mid(vals(I), 17, 1) = "1" Then TEC_65.Checked = True
                        If Mid(vals(I), 20, 1) = "0" Then TEC_75.Checked = False Else If Mid(vals(I), 20, 1) = "1" Then TEC_75.Checked = True
                        If Mid(vals(I), 23, 1) = "0" Then TEC_85.Checked = False Else If Mid(vals(I), 23, 1) = "1" Then TEC_85.Checked = True
                    Case 62
                        If Mid(vals(I), 2, 1) = "0" Then TEC_16.Checked = False Else If Mid(vals(I), 2, 1) = "1" Then TEC_16.Checked = True
                        If Mid(vals(I), 5, 1) = "0" Then TEC_26.Checked = False Else If Mid(vals(I), 5, 1) = "1" Then TEC_26.Checked = True
                        If Mid(vals(I), 8, 1) = "0" Then TEC_36.Checked = False Else If Mid(vals(I), 8, 1) = "1" Then TEC_36.Checked = True
                        If Mid(vals(I), 11, 1) = "0" Then TEC_46.Checked = False Else If Mid(vals(I), 11, 1) = "1" Then TEC_46.Checked = True
                        If Mid(vals(I), 14, 1) = "0" Then TEC_56.Checked = False Else If Mid(vals(I), 14, 1) = "1" Then TEC_56.Checked = True
                        If Mid(vals(I), 17, 1) = "0" Then TEC_66.Checked = False Else If Mid(vals(I), 17, 1) = "1" Then TEC_66.Checked = True
                        If Mid(vals(I), 20, 1) = "0" Then TEC_76.Checked = False Else If Mid(vals(I), 20, 1) = "1" Then TEC_76.Checked = True
                        If Mid(vals(I), 23, 1) = "0" Then TEC_86.Checked = False Else If Mid(vals(I), 23, 1) = "1" Then TEC_86.Checked = True
                    Case 63
                        ' Entries 63 to 65 are plain combo indexes and a numeric value, under the
                        ' same conversion and range conditions as the earlier ones.
                        Tec_Time_combo.SelectedIndex = vals(I)
                    Case 64
                        TEC_Level_Numeric.Value = vals(I)
                    Case 65
                        VMode_size_Combo.SelectedIndex = vals(I)
                    Case 66
                        ' This is the last entry the file format maps. A valid file therefore has
                        ' exactly 66 bracketed entries after any leading text.
                        If vals(I) = "OFF" Then TECPreset_Check.Checked = False Else If vals(I) = "ON" Then TECPreset_Check.Checked = True
                    Case Else
                        ' The modal message appears once for every entry past 66. A file with 68
                        ' entries shows it twice. The first 66 entries have already been applied,
                        ' and the loop carries on after each message is dismissed.
                        MsgBox("Invalid PelveDex Settings File")
                End Select


            Next
        End If
        ' The label is restored unconditionally, after a successful load, after a load with extra
        ' entries, or when the file did not exist. Refresh repaints it before the sub returns.
        LoadLBL.Text = "Camera"
        LoadLBL.BackColor = Color.White
        LoadLBL.Refresh()

    End Sub

End Class
