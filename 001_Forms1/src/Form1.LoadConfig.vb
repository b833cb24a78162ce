' Restores form settings from config.ini in the working directory by splitting its text at each
' "[" and applying the value after "=" in each section to a control or path field. Which setting a
' value goes to depends only on the section's position, not its name: mode, camera revision, COM
' port index, tooltip, night vision colour, capture path, photo path, then the safety-check flag.
' If the file is missing, save_ini is called instead.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " VARIABLES "

#End Region


#Region "Functions"
    Public Sub Load_Config()


        Dim list As String
        Dim list_splitted
        Dim list_()
        If My.Computer.FileSystem.FileExists("config.ini") = True Then
            list = My.Computer.FileSystem.ReadAllText("config.ini")
            ' Any text before the first "[" lands in element 0 and is ignored, because the loop
            ' starts at 1.
            list_splitted = Split(list, "[")
            ReDim list_(UBound(list_splitted))

            If 1 = 1 Then
                Dim i As Integer
                For i = 1 To UBound(list_splitted)
                    Dim strTemp As Object
                    Dim iStart As Object
                    Dim iEnd As Object
                    strTemp = list_splitted(i)
                    ' If a section has no "=", InStr returns 0, so iStart becomes 1 and the value
                    ' starts at the section name.
                    iStart = InStr(strTemp, "=") + 1
                    iEnd = InStr(strTemp, vbCrLf)
                    ' Falls back to a bare LF, and then to the end of the section, so the last
                    ' section needs no trailing newline.
                    If iEnd = 0 Then iEnd = InStr(strTemp, vbLf)
                    If iEnd = 0 Then iEnd = Len(strTemp) + 1
                    ' For a final section "MODE]=BW" with no newline, "=" is at 6, so iStart is 7
                    ' and iEnd is 9, and Mid takes 2 characters: "BW".
                    list_(i) = Mid(strTemp, iStart, (iEnd - iStart))

                    Select Case i
                        Case 1
                            'MODE
                            If list_(i) = "BW" Then Type_BW_radio.Checked = True Else If list_(i) = "Color" Then TYPE_COLOR_radio.Checked = True

                        Case 2
                            'FRM
                            If list_(i) = 1 Then
                                CamRev1_radio.Checked = True
                            ElseIf list_(i) = 2 Then
                                CamRev2_radio.Checked = True
                            ElseIf list_(i) = 3 Then
                                CamRev3_Radio.Checked = True
                            End If
                        Case 3
                            ' The text value is implicitly converted to an integer index into the
                            ' combo's items.
                            COMPort_combo.SelectedIndex = list_(i)
                            'TOOLTIP
                        Case 4
                            If list_(i) = "ON" Then ToolTip_Check.Checked = True Else If list_(i) = "OFF" Then ToolTip_Check.Checked = False
                        Case 5
                            ' Any value other than RED or BLUE clears both night-vision boxes, so
                            ' at most one of them ends up checked.
                            If list_(i) = "RED" Then
                                NightVision_CheckBox.Checked = True
                                NightVisionB_Check.Checked = False
                            ElseIf list_(i) = "BLUE" Then
                                NightVisionB_Check.Checked = True
                                NightVision_CheckBox.Checked = False
                            Else
                                NightVision_CheckBox.Checked = False
                                NightVisionB_Check.Checked = False

                            End If

                        Case 6
                            If list_(i) = "none" Then
                                ' The literal none means no path: the field is emptied while the
                                ' display still shows none.
                                cap_path = ""
                                Pathtext.Text = "none"
                            Else
                                cap_path = list_(i)
                                Pathtext.Text = cap_path
                            End If

                        Case 7
                            If list_(i) = "none" Then
                                photo_path = ""
                                Cap_label.Text = "none"
                            Else
                                photo_path = list_(i)
                                Cap_label.Text = photo_path
                            End If
                        Case 8
                            If list_(i) = "YES" Then DisableSafetyCheck.Checked = True Else DisableSafetyCheck.Checked = False
                        ' Each section past the eighth shows this message once, after the first
                        ' eight have already been applied.
                        Case Else
                            MsgBox("Invalid Config.INI file")

                    End Select
                Next


            End If


        Else
            save_ini()

        End If

    End Sub
#End Region

End Class
