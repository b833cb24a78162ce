Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.MaskA_SizeX_Numeric.TabIndex = 22
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(108, 29)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(14, 13)
        Me.Label28.TabIndex = 21
        Me.Label28.Text = "Y"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(42, 29)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(14, 13)
        Me.Label27.TabIndex = 20
        Me.Label27.Text = "X"
        '
        'MaskA_StartY_Numeric
        '
        Me.MaskA_StartY_Numeric.Location = New System.Drawing.Point(124, 26)
        Me.MaskA_StartY_Numeric.Name = "MaskA_StartY_Numeric"
        Me.MaskA_StartY_Numeric.Size = New System.Drawing.Size(41, 20)
        Me.MaskA_StartY_Numeric.TabIndex = 19
        '
        'MaskA_StartX_Numeric
        '
        Me.MaskA_StartX_Numeric.Location = New System.Drawing.Point(57, 26)
        Me.MaskA_StartX_Numeric.Name = "MaskA_StartX_Numeric"
        Me.MaskA_StartX_Numeric.Size = New System.Drawing.Size(41, 20)
        Me.MaskA_StartX_Numeric.TabIndex = 18
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(89, 10)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(29, 13)
        Me.Label23.TabIndex = 27
        Me.Label23.Text = "Start"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(4, 10)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(33, 13)
        Me.Label22.TabIndex = 26
        Me.Label22.Text = "On"
        '
        'MaskD_Check
        '
        Me.MaskD_Check.Location = New System.Drawing.Point(6, 106)
        Me.MaskD_Check.Name = "MaskD_Check"
        Me.MaskD_Check.Size = New System.Drawing.Size(33, 17)
        Me.MaskD_Check.TabIndex = 3
        Me.MaskD_Check.Text = "D"
        Me.MaskD_Check.UseVisualStyleBackColor = True
        '
        'MaskC_Check
        '
        Me.MaskC_Check.Location = New System.Drawing.Point(6, 80)
        Me.MaskC_Check.Name = "MaskC_Check"
        Me.MaskC_Check.Size = New System.Drawing.Size(33, 17)
        Me.MaskC_Check.TabIndex = 2
        Me.MaskC_Check.Text = "C"
        Me.MaskC_Check.UseVisualStyleBackColor = True
        '
        'MaskB_Check
        '
        Me.MaskB_Check.Location = New System.Drawing.Point(6, 54)
        Me.MaskB_Check.Name = "MaskB_Check"
        Me.MaskB_Check.Size = New System.Drawing.Size(33, 17)
        Me.MaskB_Check.TabIndex = 1
        Me.MaskB_Check.Text = "B"
        Me.MaskB_Check.UseVisualStyleBackColor = True
        '
        'MaskA_check
        '
        Me.MaskA_check.Location = New System.Drawing.Point(6, 28)
        Me.MaskA_check.Name = "MaskA_check"
        Me.MaskA_check.Size = New System.Drawing.Size(33, 17)
        Me.MaskA_check.TabIndex = 0
        Me.MaskA_check.Text = "A"
        Me.MaskA_check.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(213, 65)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(105, 13)
        Me.Label24.TabIndex = 5
        Me.Label24.Text = "(saved to config.ini)"
        '
        'Config_Save_button
        '
        Me.Config_Save_button.Location = New System.Drawing.Point(213, 38)
        Me.Config_Save_button.Name = "Config_Save_button"
        Me.Config_Save_button.Size = New System.Drawing.Size(119, 23)
        Me.Config_Save_button.TabIndex = 4
        Me.Config_Save_button.Text = "Save Config"
        Me.Config_Save_button.UseVisualStyleBackColor = True
        '
        'Reset_button
        '
        Me.Reset_button.Location = New System.Drawing.Point(336, 484)
        Me.Reset_button.Name = "Reset_button"
        Me.Reset_button.Size = New System.Drawing.Size(90, 23)
        Me.Reset_button.TabIndex = 6
        Me.Reset_button.Text = "Reset Camera"
        Me.Reset_button.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(213, 12)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(53, 13)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "COM Port"
        '
        'COMPort_combo
        '
        Me.COMPort_combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.COMPort_combo.FormattingEnabled = True
        Me.COMPort_combo.Items.AddRange(New Object() {"COM1", "COM2", "COM3", "COM4", "COM5", "COM6", "COM7", "COM8", "COM9"})
        Me.COMPort_combo.Location = New System.Drawing.Point(270, 8)
        Me.COMPort_combo.Name = "COMPort_combo"
        Me.COMPort_combo.Size = New System.Drawing.Size(62, 21)
        Me.COMPort_combo.TabIndex = 3
        '
        'CamRev_grp
        '
        Me.CamRev_grp.Controls.Add(Me.CamRev3_Radio)
        Me.CamRev_grp.Controls.Add(Me.CamRev2_radio)
        Me.CamRev_grp.Controls.Add(Me.CamRev1_radio)
        Me.CamRev_grp.Location = New System.Drawing.Point(117, 6)
        Me.CamRev_grp.Name = "CamRev_grp"
        Me.CamRev_grp.Size = New System.Drawing.Size(86, 72)
        Me.CamRev_grp.TabIndex = 1
        Me.CamRev_grp.TabStop = False
        Me.CamRev_grp.Text = "Camera Rev."
        '
        'CamRev3_Radio
        '
        Me.CamRev3_Radio.Checked = True
        Me.CamRev3_Radio.Location = New System.Drawing.Point(8, 50)
        Me.CamRev3_Radio.Name = "CamRev3_Radio"
        Me.CamRev3_Radio.Size = New System.Drawing.Size(55, 17)
        Me.CamRev3_Radio.TabIndex = 2
        Me.CamRev3_Radio.TabStop = True
        Me.CamRev3_Radio.Text = "Rev 3"
        Me.CamRev3_Radio.UseVisualStyleBackColor = True
        '
        'CamRev2_radio
        '
        Me.CamRev2_radio.Location = New System.Drawing.Point(8, 33)
        Me.CamRev2_radio.Name = "CamRev2_radio"
        Me.CamRev2_radio.Size = New System.Drawing.Size(55, 17)
        Me.CamRev2_radio.TabIndex = 1
        Me.CamRev2_radio.Text = "Rev 2"
        Me.CamRev2_radio.UseVisualStyleBackColor = True
        '
        'CamRev1_radio
        '
        Me.CamRev1_radio.Location = New System.Drawing.Point(8, 16)
        Me.CamRev1_radio.Name = "CamRev1_radio"
        Me.CamRev1_radio.Size = New System.Drawing.Size(55, 17)
        Me.CamRev1_radio.TabIndex = 0
        Me.CamRev1_radio.Text = "Rev 1"
        Me.CamRev1_radio.UseVisualStyleBackColor = True
        '
        'Type_grp
        '
        Me.Type_grp.Controls.Add(Me.TYPE_COLOR_radio)
        Me.Type_grp.Controls.Add(Me.Type_BW_radio)
        Me.Type_grp.Location = New System.Drawing.Point(23, 6)
        Me.Type_grp.Name = "Type_grp"
        Me.Type_grp.Size = New System.Drawing.Size(86, 72)
        Me.Type_grp.TabIndex = 0
        Me.Type_grp.TabStop = False
        Me.Type_grp.Text = "Camera Type"
        '
        'TYPE_COLOR_radio
        '
        Me.TYPE_COLOR_radio.AutoSize = True
        Me.TYPE_COLOR_radio.Location = New System.Drawing.Point(8, 42)
        Me.TYPE_COLOR_radio.Name = "TYPE_COLOR_radio"
        Me.TYPE_COLOR_radio.Size = New System.Drawing.Size(49, 17)
        Me.TYPE_COLOR_radio.TabIndex = 1
        Me.TYPE_COLOR_radio.Text = "Color"
        Me.TYPE_COLOR_radio.UseVisualStyleBackColor = True
        '
        'Type_BW_radio
        '
        Me.Type_BW_radio.AutoSize = True
        Me.Type_BW_radio.Checked = True
        Me.Type_BW_radio.Location = New System.Drawing.Point(8, 19)
        Me.Type_BW_radio.Name = "Type_BW_radio"
        Me.Type_BW_radio.Size = New System.Drawing.Size(46, 17)
        Me.Type_BW_radio.TabIndex = 0
        Me.Type_BW_radio.TabStop = True
        Me.Type_BW_radio.Text = "B/W"
        Me.Type_BW_radio.UseVisualStyleBackColor = True
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(436, 520)
        Me.ShapeContainer2.TabIndex = 34
        Me.ShapeContainer2.TabStop = False
        '
        'RectangleShape2
        '
        Me.RectangleShape2.Location = New System.Drawing.Point(16, 2)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(324, 124)
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(436, 520)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Read_Button
        '
        Me.Read_Button.Location = New System.Drawing.Point(370, 551)
        Me.Read_Button.Name = "Read_Button"
        Me.Read_Button.Size = New System.Drawing.Size(75, 23)
        Me.Read_Button.TabIndex = 4
        Me.Read_Button.Text = "Read"
        Me.Read_Button.UseVisualStyleBackColor = True
        '
        'Write_Button
        '
        Me.Write_Button.Location = New System.Drawing.Point(370, 578)
        Me.Write_Button.Name = "Write_Button"
        Me.Write_Button.Size = New System.Drawing.Size(75, 23)
        Me.Write_Button.TabIndex = 5
        Me.Write_Button.Text = "Write"
        Me.Write_Button.UseVisualStyleBackColor = True
        '
        'LoadLBL
        '
        Me.LoadLBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LoadLBL.Location = New System.Drawing.Point(370, 606)
        Me.LoadLBL.Name = "LoadLBL"
        Me.LoadLBL.Size = New System.Drawing.Size(75, 20)
        Me.LoadLBL.TabIndex = 6
        Me.LoadLBL.Text = "Camera"
        Me.LoadLBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Save_button
        '
        Me.Save_button.Location = New System.Drawing.Point(3, 594)
        Me.Save_button.Name = "Save_button"
        Me.Save_button.Size = New System.Drawing.Size(75, 23)
        Me.Save_button.TabIndex = 3
        Me.Save_button.Text = "Save"
        Me.Save_button.UseVisualStyleBackColor = True
        '
        'Load_button
        '
        Me.Load_button.Location = New System.Drawing.Point(3, 567)
        Me.Load_button.Name = "Load_button"
        Me.Load_button.Size = New System.Drawing.Size(75, 23)
        Me.Load_button.TabIndex = 2
        Me.Load_button.Text = "Load"
        Me.Load_button.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 551)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Settings"
    End Sub
End Class
