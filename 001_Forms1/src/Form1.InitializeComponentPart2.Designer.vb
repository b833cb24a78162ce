Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        '
        'Integration_secs
        '
        Me.Integration_secs.Location = New System.Drawing.Point(55, 12)
        Me.Integration_secs.Maximum = New Decimal(New Integer() {6000, 0, 0, 0})
        Me.Integration_secs.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.Integration_secs.Name = "Integration_secs"
        Me.Integration_secs.Size = New System.Drawing.Size(46, 20)
        Me.Integration_secs.TabIndex = 0
        ToolTip1.SetToolTip(Me.Integration_secs, "To Activate this control, the ""Sense Up"" must be set to 128X. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Set the amount of seconds for Integrat" & _
        "ion.")
        Me.Integration_secs.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'countdown_secs
        '
        Me.countdown_secs.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.countdown_secs.Location = New System.Drawing.Point(342, 279)
        Me.countdown_secs.Name = "countdown_secs"
        Me.countdown_secs.Size = New System.Drawing.Size(81, 26)
        Me.countdown_secs.TabIndex = 6
        Me.countdown_secs.Text = "0:00"
        Me.countdown_secs.Visible = False
        '
        'countdown_qty
        '
        Me.countdown_qty.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.countdown_qty.Location = New System.Drawing.Point(342, 316)
        Me.countdown_qty.Name = "countdown_qty"
        Me.countdown_qty.Size = New System.Drawing.Size(69, 27)
        Me.countdown_qty.TabIndex = 7
        Me.countdown_qty.Text = "0"
        Me.countdown_qty.Visible = False
        '
        'Cap_Text2
        '
        Me.Cap_Text2.AutoSize = True
        Me.Cap_Text2.BackColor = System.Drawing.Color.Red
        Me.Cap_Text2.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cap_Text2.Location = New System.Drawing.Point(340, 250)
        Me.Cap_Text2.Name = "Cap_Text2"
        Me.Cap_Text2.Size = New System.Drawing.Size(78, 26)
        Me.Cap_Text2.TabIndex = 30
        Me.Cap_Text2.Text = "Active"
        Me.Cap_Text2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Cap_Text2.Visible = False
        '
        'Integration_Stop
        '
        Me.Integration_Stop.Enabled = False
        Me.Integration_Stop.Location = New System.Drawing.Point(383, 349)
        Me.Integration_Stop.Name = "Integration_Stop"
        Me.Integration_Stop.Size = New System.Drawing.Size(47, 23)
        Me.Integration_Stop.TabIndex = 3
        Me.Integration_Stop.Text = "Sto&p"
        ToolTip1.SetToolTip(Me.Integration_Stop, "Click to stop the integration timer and set the camera back to 2 seconds Integrati" & _
        "on Time.")
        Me.Integration_Stop.UseVisualStyleBackColor = True
        Me.Integration_Stop.Visible = False
        '
        'Integration_Start
        '
        Me.Integration_Start.BackColor = System.Drawing.Color.Transparent
        Me.Integration_Start.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Integration_Start.Location = New System.Drawing.Point(334, 349)
        Me.Integration_Start.Name = "Integration_Start"
        Me.Integration_Start.Size = New System.Drawing.Size(46, 23)
        Me.Integration_Start.TabIndex = 2
        Me.Integration_Start.Text = "&Start"
        ToolTip1.SetToolTip(Me.Integration_Start, "Click Start to begin the integration Cycle.  Remember to have set" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the Integration Time (secs) as w" & _
        "ell as the Integration Quantity")
        Me.Integration_Start.UseVisualStyleBackColor = False
        Me.Integration_Start.Visible = False
        '
        'Cap_text
        '
        Me.Cap_text.AutoSize = True
        Me.Cap_text.BackColor = System.Drawing.Color.Red
        Me.Cap_text.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cap_text.Location = New System.Drawing.Point(330, 224)
        Me.Cap_text.Name = "Cap_text"
        Me.Cap_text.Size = New System.Drawing.Size(96, 26)
        Me.Cap_text.TabIndex = 29
        Me.Cap_text.Text = "Capture"
        Me.Cap_text.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Cap_text.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Frame_check)
        Me.GroupBox5.Controls.Add(Me.crosshair_check)
        Me.GroupBox5.Location = New System.Drawing.Point(134, 446)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(84, 68)
        Me.GroupBox5.TabIndex = 27
        Me.GroupBox5.TabStop = False
        '
        'Frame_check
        '
        Me.Frame_check.AutoSize = True
        Me.Frame_check.Location = New System.Drawing.Point(8, 39)
        Me.Frame_check.Name = "Frame_check"
        Me.Frame_check.Size = New System.Drawing.Size(70, 17)
        Me.Frame_check.TabIndex = 1
        Me.Frame_check.Text = "CrossBox"
        Me.Frame_check.UseVisualStyleBackColor = True
        '
        'crosshair_check
        '
        Me.crosshair_check.AutoSize = True
        Me.crosshair_check.Location = New System.Drawing.Point(8, 13)
        Me.crosshair_check.Name = "crosshair_check"
        Me.crosshair_check.Size = New System.Drawing.Size(74, 17)
        Me.crosshair_check.TabIndex = 0
        Me.crosshair_check.Text = "Crosshairs"
        Me.crosshair_check.UseVisualStyleBackColor = True
        '
        'Highlight_numeric
        '
        Me.Highlight_numeric.Location = New System.Drawing.Point(286, 39)
        Me.Highlight_numeric.Maximum = New Decimal(New Integer() {18, 0, 0, 0})
        Me.Highlight_numeric.Name = "Highlight_numeric"
        Me.Highlight_numeric.Size = New System.Drawing.Size(42, 20)
        Me.Highlight_numeric.TabIndex = 25
        ToolTip1.SetToolTip(Me.Highlight_numeric, "This is the electronic coronagraph setting." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "By adjusting this setting, you can adjust" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the sup" & _
        "pression level of the brightest lit area.")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(218, 41)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(68, 13)
        Me.Label21.TabIndex = 24
        Me.Label21.Text = "Coronagraph"
        '
        'Freeze_grp
        '
        Me.Freeze_grp.Controls.Add(Me.Freeze_on_radio)
        Me.Freeze_grp.Controls.Add(Me.Freeze_Off_radio)
        Me.Freeze_grp.Controls.Add(Me.freeze_combo)
        Me.Freeze_grp.Location = New System.Drawing.Point(213, 132)
        Me.Freeze_grp.Name = "Freeze_grp"
        Me.Freeze_grp.Size = New System.Drawing.Size(119, 60)
        Me.Freeze_grp.TabIndex = 23
        Me.Freeze_grp.TabStop = False
        Me.Freeze_grp.Text = "Freeze"
        ToolTip1.SetToolTip(Me.Freeze_grp, "You can freeze the image as well as set the area" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the image freese to wither Frame or Fiel" & _
        "d.")
        '
        'Freeze_on_radio
        '
        Me.Freeze_on_radio.AutoSize = True
        Me.Freeze_on_radio.Location = New System.Drawing.Point(8, 34)
        Me.Freeze_on_radio.Name = "Freeze_on_radio"
        Me.Freeze_on_radio.Size = New System.Drawing.Size(41, 17)
        Me.Freeze_on_radio.TabIndex = 23
        Me.Freeze_on_radio.Text = "ON"
        Me.Freeze_on_radio.UseVisualStyleBackColor = True
        '
        'Freeze_Off_radio
        '
        Me.Freeze_Off_radio.AutoSize = True
        Me.Freeze_Off_radio.Checked = True
        Me.Freeze_Off_radio.Location = New System.Drawing.Point(8, 14)
        Me.Freeze_Off_radio.Name = "Freeze_Off_radio"
        Me.Freeze_Off_radio.Size = New System.Drawing.Size(45, 17)
        Me.Freeze_Off_radio.TabIndex = 22
        Me.Freeze_Off_radio.TabStop = True
        Me.Freeze_Off_radio.Text = "OFF"
        Me.Freeze_Off_radio.UseVisualStyleBackColor = True
        '
        'freeze_combo
        '
        Me.freeze_combo.FormattingEnabled = True
        Me.freeze_combo.Items.AddRange(New Object() {"FIELD", "FRAME"})
        Me.freeze_combo.Location = New System.Drawing.Point(49, 30)
        Me.freeze_combo.Name = "freeze_combo"
        Me.freeze_combo.Size = New System.Drawing.Size(64, 21)
        Me.freeze_combo.TabIndex = 21
        '
        'Priority_grp
        '
        Me.Priority_grp.Controls.Add(Me.AGC_radio)
        Me.Priority_grp.Controls.Add(Me.Sense_radio)
        Me.Priority_grp.Location = New System.Drawing.Point(357, 6)
        Me.Priority_grp.Name = "Priority_grp"
        Me.Priority_grp.Size = New System.Drawing.Size(71, 67)
        Me.Priority_grp.TabIndex = 20
        Me.Priority_grp.TabStop = False
        Me.Priority_grp.Text = "Priority"
        ToolTip1.SetToolTip(Me.Priority_grp, resources.GetString("Priority_grp.ToolTip"))
        '
        'AGC_radio
        '
        Me.AGC_radio.AutoSize = True
        Me.AGC_radio.Checked = True
        Me.AGC_radio.Location = New System.Drawing.Point(6, 42)
        Me.AGC_radio.Name = "AGC_radio"
        Me.AGC_radio.Size = New System.Drawing.Size(47, 17)
        Me.AGC_radio.TabIndex = 1
        Me.AGC_radio.TabStop = True
        Me.AGC_radio.Text = "AGC"
        Me.AGC_radio.UseVisualStyleBackColor = True
        '
        'Sense_radio
        '
        Me.Sense_radio.AutoSize = True
        Me.Sense_radio.Location = New System.Drawing.Point(6, 19)
        Me.Sense_radio.Name = "Sense_radio"
        Me.Sense_radio.Size = New System.Drawing.Size(55, 17)
        Me.Sense_radio.TabIndex = 0
        Me.Sense_radio.Text = "Sense"
        Me.Sense_radio.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(226, 12)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(43, 13)
        Me.Label20.TabIndex = 19
        Me.Label20.Text = "Gamma"
        '
        'Gamma_Combo
        '
        Me.Gamma_Combo.FormattingEnabled = True
        Me.Gamma_Combo.Items.AddRange(New Object() {"0.45", "1"})
        Me.Gamma_Combo.Location = New System.Drawing.Point(270, 8)
        Me.Gamma_Combo.Name = "Gamma_Combo"
        Me.Gamma_Combo.Size = New System.Drawing.Size(46, 21)
        Me.Gamma_Combo.TabIndex = 18
        ToolTip1.SetToolTip(Me.Gamma_Combo, resources.GetString("Gamma_Combo.ToolTip"))
        '
        'APC_grp
        '
        Me.APC_grp.Controls.Add(Me.Label19)
        Me.APC_grp.Controls.Add(Me.Label18)
        Me.APC_grp.Controls.Add(Me.VGAIN_numeric)
        Me.APC_grp.Controls.Add(Me.HGAIN_numeric)
        Me.APC_grp.Location = New System.Drawing.Point(214, 65)
        Me.APC_grp.Name = "APC_grp"
        Me.APC_grp.Size = New System.Drawing.Size(101, 67)
        Me.APC_grp.TabIndex = 17
        Me.APC_grp.TabStop = False
        Me.APC_grp.Text = "APC"
        ToolTip1.SetToolTip(Me.APC_grp, resources.GetString("APC_grp.ToolTip"))
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(3, 40)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(42, 13)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "V. Gain"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(2, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(43, 13)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "H. Gain"
        '
        'VGAIN_numeric
        '
        Me.VGAIN_numeric.Location = New System.Drawing.Point(46, 40)
        Me.VGAIN_numeric.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.VGAIN_numeric.Name = "VGAIN_numeric"
        Me.VGAIN_numeric.Size = New System.Drawing.Size(46, 20)
        Me.VGAIN_numeric.TabIndex = 1
        '
        'HGAIN_numeric
        '
        Me.HGAIN_numeric.Location = New System.Drawing.Point(46, 14)
        Me.HGAIN_numeric.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.HGAIN_numeric.Name = "HGAIN_numeric"
        Me.HGAIN_numeric.Size = New System.Drawing.Size(46, 20)
        Me.HGAIN_numeric.TabIndex = 0
        '
        'HREV_grp
        '
        Me.HREV_grp.Controls.Add(Me.HREV_OFF_radio)
        Me.HREV_grp.Controls.Add(Me.HREV_ON_radio)
        Me.HREV_grp.Location = New System.Drawing.Point(316, 75)
        Me.HREV_grp.Name = "HREV_grp"
        Me.HREV_grp.Size = New System.Drawing.Size(58, 57)
        Me.HREV_grp.TabIndex = 16
        Me.HREV_grp.TabStop = False
        Me.HREV_grp.Text = "H-REV"
        ToolTip1.SetToolTip(Me.HREV_grp, "Horizontal Reverse mirrors the view" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "left to right.  Usefull in matching" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "your view to certain st" & _
        "ar charts," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "depending on your type of telescope.")
        '
        'HREV_OFF_radio
        '
        Me.HREV_OFF_radio.AutoSize = True
        Me.HREV_OFF_radio.Checked = True
        Me.HREV_OFF_radio.Location = New System.Drawing.Point(5, 33)
        Me.HREV_OFF_radio.Name = "HREV_OFF_radio"
        Me.HREV_OFF_radio.Size = New System.Drawing.Size(45, 17)
        Me.HREV_OFF_radio.TabIndex = 1
        Me.HREV_OFF_radio.TabStop = True
        Me.HREV_OFF_radio.Text = "OFF"
        Me.HREV_OFF_radio.UseVisualStyleBackColor = True
        '
        'HREV_ON_radio
        '
        Me.HREV_ON_radio.AutoSize = True
        Me.HREV_ON_radio.Location = New System.Drawing.Point(5, 14)
        Me.HREV_ON_radio.Name = "HREV_ON_radio"
        Me.HREV_ON_radio.Size = New System.Drawing.Size(41, 17)
        Me.HREV_ON_radio.TabIndex = 0
        Me.HREV_ON_radio.Text = "ON"
        Me.HREV_ON_radio.UseVisualStyleBackColor = True
        '
        'VREV_grp
        '
        Me.VREV_grp.Controls.Add(Me.VREV_OFF_radio)
        Me.VREV_grp.Controls.Add(Me.VREV_ON_radio)
        Me.VREV_grp.Location = New System.Drawing.Point(378, 75)
        Me.VREV_grp.Name = "VREV_grp"
        Me.VREV_grp.Size = New System.Drawing.Size(55, 57)
        Me.VREV_grp.TabIndex = 15
        Me.VREV_grp.TabStop = False
        Me.VREV_grp.Text = "V-REV"
        ToolTip1.SetToolTip(Me.VREV_grp, "Vertical Reverse mirrors the view" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "top to bottom.  Usefull in matching" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "your view to certain st" & _
        "ar charts," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "depending on your type of telescope.")
        '
        'VREV_OFF_radio
        '
        Me.VREV_OFF_radio.AutoSize = True
        Me.VREV_OFF_radio.Checked = True
        Me.VREV_OFF_radio.Location = New System.Drawing.Point(5, 33)
        Me.VREV_OFF_radio.Name = "VREV_OFF_radio"
        Me.VREV_OFF_radio.Size = New System.Drawing.Size(45, 17)
        Me.VREV_OFF_radio.TabIndex = 1
        Me.VREV_OFF_radio.TabStop = True
        Me.VREV_OFF_radio.Text = "OFF"
        Me.VREV_OFF_radio.UseVisualStyleBackColor = True
        '
        'VREV_ON_radio
        '
        Me.VREV_ON_radio.AutoSize = True
        Me.VREV_ON_radio.Location = New System.Drawing.Point(5, 14)
        Me.VREV_ON_radio.Name = "VREV_ON_radio"
        Me.VREV_ON_radio.Size = New System.Drawing.Size(41, 17)
        Me.VREV_ON_radio.TabIndex = 0
        Me.VREV_ON_radio.Text = "ON"
        Me.VREV_ON_radio.UseVisualStyleBackColor = True
        '
        'Pos_Neg_grp
        '
        Me.Pos_Neg_grp.Controls.Add(Me.Neg_radio)
        Me.Pos_Neg_grp.Controls.Add(Me.Pos_radio)
        Me.Pos_Neg_grp.Location = New System.Drawing.Point(336, 136)
        Me.Pos_Neg_grp.Name = "Pos_Neg_grp"
        Me.Pos_Neg_grp.Size = New System.Drawing.Size(82, 57)
        Me.Pos_Neg_grp.TabIndex = 14
        Me.Pos_Neg_grp.TabStop = False
        Me.Pos_Neg_grp.Text = "Pos/Neg"
        ToolTip1.SetToolTip(Me.Pos_Neg_grp, "In Positive mode you see the normal white stars" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "on a black background.  In Negative mode you" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "see a white backgr" & _
        "ound with black stars which can" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "be usefull in identifying faint or multiple objects.")
        '
        'Neg_radio
        '
        Me.Neg_radio.AutoSize = True
        Me.Neg_radio.Location = New System.Drawing.Point(5, 33)
        Me.Neg_radio.Name = "Neg_radio"
        Me.Neg_radio.Size = New System.Drawing.Size(68, 17)
        Me.Neg_radio.TabIndex = 1
        Me.Neg_radio.Text = "Negative"
        Me.Neg_radio.UseVisualStyleBackColor = True
        '
        'Pos_radio
        '
        Me.Pos_radio.AutoSize = True
        Me.Pos_radio.Checked = True
        Me.Pos_radio.Location = New System.Drawing.Point(5, 14)
        Me.Pos_radio.Name = "Pos_radio"
        Me.Pos_radio.Size = New System.Drawing.Size(62, 17)
        Me.Pos_radio.TabIndex = 0
        Me.Pos_radio.TabStop = True
        Me.Pos_radio.Text = "Positive"
        Me.Pos_radio.UseVisualStyleBackColor = True
        '
        'ColorBar_check
        '
        Me.ColorBar_check.AutoSize = True
        Me.ColorBar_check.Location = New System.Drawing.Point(146, 11)
        Me.ColorBar_check.Name = "ColorBar_check"
        Me.ColorBar_check.Size = New System.Drawing.Size(74, 17)
        Me.ColorBar_check.TabIndex = 13
        Me.ColorBar_check.Text = "Color Bars"
        ToolTip1.SetToolTip(Me.ColorBar_check, "Enables or disables the color bar display.")
        Me.ColorBar_check.UseVisualStyleBackColor = True
        '
        'TEC_grp
        '
        Me.TEC_grp.Controls.Add(Me.Label48)
        Me.TEC_grp.Controls.Add(Me.Label44)
        Me.TEC_grp.Controls.Add(Me.Label9)
        Me.TEC_grp.Controls.Add(Me.TECPreset_Check)
        Me.TEC_grp.Controls.Add(Me.TEC_Level_Lbl)
        Me.TEC_grp.Controls.Add(Me.TEC_Level_Numeric)
        Me.TEC_grp.Controls.Add(Me.Time_Lbl)
        Me.TEC_grp.Controls.Add(Me.Tec_Time_combo)
        Me.TEC_grp.Controls.Add(Me.TEC_83)
        Me.TEC_grp.Controls.Add(Me.TEC_OFF_radio)
        Me.TEC_grp.Controls.Add(Me.TEC_85)
        Me.TEC_grp.Controls.Add(Me.TEC_ON_radio)
        Me.TEC_grp.Controls.Add(Me.TEC_86)
        Me.TEC_grp.Controls.Add(Me.Tec_11)
        Me.TEC_grp.Controls.Add(Me.TEC_82)
        Me.TEC_grp.Controls.Add(Me.Tec_12)
        Me.TEC_grp.Controls.Add(Me.TEC_84)
        Me.TEC_grp.Controls.Add(Me.TEC_13)
        Me.TEC_grp.Controls.Add(Me.TEC_76)
        Me.TEC_grp.Controls.Add(Me.TEC_14)
        Me.TEC_grp.Controls.Add(Me.TEC_75)
        Me.TEC_grp.Controls.Add(Me.TEC_15)
        Me.TEC_grp.Controls.Add(Me.TEC_74)
        Me.TEC_grp.Controls.Add(Me.TEC_16)
        Me.TEC_grp.Controls.Add(Me.TEC_73)
        Me.TEC_grp.Controls.Add(Me.TEC_21)
        Me.TEC_grp.Controls.Add(Me.TEC_72)
        Me.TEC_grp.Controls.Add(Me.TEC_24)
        Me.TEC_grp.Controls.Add(Me.TEC_81)
        Me.TEC_grp.Controls.Add(Me.TEC_22)
        Me.TEC_grp.Controls.Add(Me.TEC_71)
        Me.TEC_grp.Controls.Add(Me.TEC_25)
        Me.TEC_grp.Controls.Add(Me.TEC_66)
        Me.TEC_grp.Controls.Add(Me.TEC_23)
        Me.TEC_grp.Controls.Add(Me.TEC_63)
        Me.TEC_grp.Controls.Add(Me.TEC_26)
        Me.TEC_grp.Controls.Add(Me.TEC_65)
        Me.TEC_grp.Controls.Add(Me.TEC_31)
        Me.TEC_grp.Controls.Add(Me.TEC_62)
        Me.TEC_grp.Controls.Add(Me.TEC_41)
        Me.TEC_grp.Controls.Add(Me.TEC_64)
        Me.TEC_grp.Controls.Add(Me.TEC_32)
        Me.TEC_grp.Controls.Add(Me.TEC_61)
        Me.TEC_grp.Controls.Add(Me.TEC_33)
        Me.TEC_grp.Controls.Add(Me.TEC_56)
        Me.TEC_grp.Controls.Add(Me.TEC_34)
        Me.TEC_grp.Controls.Add(Me.TEC_55)
        Me.TEC_grp.Controls.Add(Me.TEC_35)
        Me.TEC_grp.Controls.Add(Me.TEC_54)
        Me.TEC_grp.Controls.Add(Me.TEC_36)
        Me.TEC_grp.Controls.Add(Me.TEC_53)
        Me.TEC_grp.Controls.Add(Me.TEC_44)
        Me.TEC_grp.Controls.Add(Me.TEC_52)
        Me.TEC_grp.Controls.Add(Me.TEC_42)
        Me.TEC_grp.Controls.Add(Me.TEC_51)
        Me.TEC_grp.Controls.Add(Me.TEC_46)
        Me.TEC_grp.Controls.Add(Me.TEC_43)
        Me.TEC_grp.Controls.Add(Me.TEC_45)
        Me.TEC_grp.Location = New System.Drawing.Point(222, 377)
        Me.TEC_grp.Name = "TEC_grp"
        Me.TEC_grp.Size = New System.Drawing.Size(206, 137)
        Me.TEC_grp.TabIndex = 11
        Me.TEC_grp.TabStop = False
        Me.TEC_grp.Text = "Noise Detection (TEC Control)"
        ToolTip1.SetToolTip(Me.TEC_grp, resources.GetString("TEC_grp.ToolTip"))
        Me.TEC_grp.Visible = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(3, 54)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(72, 13)
        Me.Label48.TabIndex = 108
        Me.Label48.Text = "(peltier on full)"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(52, 103)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(31, 13)
        Me.Label44.TabIndex = 107
        Me.Label44.Text = "Secs"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(66, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 106
        Me.Label9.Text = "Preset"
        '
        'TECPreset_Check
        '
        Me.TECPreset_Check.AutoSize = True
        Me.TECPreset_Check.Location = New System.Drawing.Point(77, 32)
        Me.TECPreset_Check.Name = "TECPreset_Check"
        Me.TECPreset_Check.Size = New System.Drawing.Size(15, 14)
        Me.TECPreset_Check.TabIndex = 105
        ToolTip1.SetToolTip(Me.TECPreset_Check, "This will select the entire area to activate the Thermo Electric Cooler.")
        Me.TECPreset_Check.UseVisualStyleBackColor = True
        '
        'TEC_Level_Lbl
        '
        Me.TEC_Level_Lbl.AutoSize = True
        Me.TEC_Level_Lbl.Location = New System.Drawing.Point(107, 21)
        Me.TEC_Level_Lbl.Name = "TEC_Level_Lbl"
        Me.TEC_Level_Lbl.Size = New System.Drawing.Size(33, 13)
        Me.TEC_Level_Lbl.TabIndex = 104
        Me.TEC_Level_Lbl.Text = "Level"
        Me.TEC_Level_Lbl.Visible = False
        '
        'TEC_Level_Numeric
        '
        Me.TEC_Level_Numeric.Enabled = False
        Me.TEC_Level_Numeric.Location = New System.Drawing.Point(149, 19)
        Me.TEC_Level_Numeric.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.TEC_Level_Numeric.Name = "TEC_Level_Numeric"
        Me.TEC_Level_Numeric.Size = New System.Drawing.Size(45, 20)
        Me.TEC_Level_Numeric.TabIndex = 103
        Me.TEC_Level_Numeric.Visible = False
        '
        'Time_Lbl
        '
        Me.Time_Lbl.AutoSize = True
        Me.Time_Lbl.Location = New System.Drawing.Point(7, 81)
        Me.Time_Lbl.Name = "Time_Lbl"
        Me.Time_Lbl.Size = New System.Drawing.Size(74, 13)
        Me.Time_Lbl.TabIndex = 102
        Me.Time_Lbl.Text = "Dew Removal"
        Me.Time_Lbl.Visible = False
        '
        'Tec_Time_combo
        '
        Me.Tec_Time_combo.Enabled = False
        Me.Tec_Time_combo.FormattingEnabled = True
        Me.Tec_Time_combo.Items.AddRange(New Object() {"10", "30", "60"})
        Me.Tec_Time_combo.Location = New System.Drawing.Point(8, 100)
        Me.Tec_Time_combo.Name = "Tec_Time_combo"
        Me.Tec_Time_combo.Size = New System.Drawing.Size(39, 21)
        Me.Tec_Time_combo.TabIndex = 101
        Me.Tec_Time_combo.Visible = False
        '
        'TEC_83
        '
        Me.TEC_83.AutoSize = True
        Me.TEC_83.Enabled = False
        Me.TEC_83.Location = New System.Drawing.Point(173, 76)
        Me.TEC_83.Name = "TEC_83"
        Me.TEC_83.Size = New System.Drawing.Size(15, 14)
        Me.TEC_83.TabIndex = 100
        Me.TEC_83.UseVisualStyleBackColor = True
        Me.TEC_83.Visible = False
        '
        'TEC_OFF_radio
        '
        Me.TEC_OFF_radio.AutoSize = True
        Me.TEC_OFF_radio.Checked = True
        Me.TEC_OFF_radio.Location = New System.Drawing.Point(6, 36)
        Me.TEC_OFF_radio.Name = "TEC_OFF_radio"
        Me.TEC_OFF_radio.Size = New System.Drawing.Size(45, 17)
        Me.TEC_OFF_radio.TabIndex = 1
        Me.TEC_OFF_radio.TabStop = True
        Me.TEC_OFF_radio.Text = "OFF"
        Me.TEC_OFF_radio.UseVisualStyleBackColor = True
        Me.TEC_OFF_radio.Visible = False
        '
        'TEC_85
        '
        Me.TEC_85.AutoSize = True
        Me.TEC_85.Enabled = False
        Me.TEC_85.Location = New System.Drawing.Point(173, 100)
        Me.TEC_85.Name = "TEC_85"
        Me.TEC_85.Size = New System.Drawing.Size(15, 14)
        Me.TEC_85.TabIndex = 99
        Me.TEC_85.UseVisualStyleBackColor = True
        Me.TEC_85.Visible = False
        '
        'TEC_ON_radio
        '
        Me.TEC_ON_radio.AutoSize = True
        Me.TEC_ON_radio.Location = New System.Drawing.Point(6, 14)
        Me.TEC_ON_radio.Name = "TEC_ON_radio"
        Me.TEC_ON_radio.Size = New System.Drawing.Size(41, 17)
        Me.TEC_ON_radio.TabIndex = 0
        Me.TEC_ON_radio.Text = "ON"
        Me.TEC_ON_radio.UseVisualStyleBackColor = True
        Me.TEC_ON_radio.Visible = False
        '
        'TEC_86
        '
        Me.TEC_86.AutoSize = True
        Me.TEC_86.Enabled = False
        Me.TEC_86.Location = New System.Drawing.Point(173, 112)
        Me.TEC_86.Name = "TEC_86"
        Me.TEC_86.Size = New System.Drawing.Size(15, 14)
        Me.TEC_86.TabIndex = 94
        Me.TEC_86.UseVisualStyleBackColor = True
        Me.TEC_86.Visible = False
        '
        'Tec_11
        '
        Me.Tec_11.AutoSize = True
        Me.Tec_11.Enabled = False
        Me.Tec_11.Location = New System.Drawing.Point(89, 52)
        Me.Tec_11.Name = "Tec_11"
        Me.Tec_11.Size = New System.Drawing.Size(15, 14)
        Me.Tec_11.TabIndex = 54
        Me.Tec_11.UseVisualStyleBackColor = True
        Me.Tec_11.Visible = False
        '
        'TEC_82
        '
        Me.TEC_82.AutoSize = True
        Me.TEC_82.Enabled = False
        Me.TEC_82.Location = New System.Drawing.Point(173, 64)
        Me.TEC_82.Name = "TEC_82"
        Me.TEC_82.Size = New System.Drawing.Size(15, 14)
        Me.TEC_82.TabIndex = 98
        Me.TEC_82.UseVisualStyleBackColor = True
        Me.TEC_82.Visible = False
        '
        'Tec_12
        '
        Me.Tec_12.AutoSize = True
        Me.Tec_12.Enabled = False
        Me.Tec_12.Location = New System.Drawing.Point(89, 64)
        Me.Tec_12.Name = "Tec_12"
        Me.Tec_12.Size = New System.Drawing.Size(15, 14)
        Me.Tec_12.TabIndex = 56
        Me.Tec_12.UseVisualStyleBackColor = True
        Me.Tec_12.Visible = False
        '
        'TEC_84
        '
        Me.TEC_84.AutoSize = True
        Me.TEC_84.Enabled = False
        Me.TEC_84.Location = New System.Drawing.Point(173, 88)
        Me.TEC_84.Name = "TEC_84"
        Me.TEC_84.Size = New System.Drawing.Size(15, 14)
        Me.TEC_84.TabIndex = 91
        Me.TEC_84.UseVisualStyleBackColor = True
        Me.TEC_84.Visible = False
        '
        'TEC_13
        '
        Me.TEC_13.AutoSize = True
        Me.TEC_13.Enabled = False
        Me.TEC_13.Location = New System.Drawing.Point(89, 76)
        Me.TEC_13.Name = "TEC_13"
        Me.TEC_13.Size = New System.Drawing.Size(15, 14)
        Me.TEC_13.TabIndex = 58
        Me.TEC_13.UseVisualStyleBackColor = True
        Me.TEC_13.Visible = False
        '
        'TEC_76
        '
        Me.TEC_76.AutoSize = True
        Me.TEC_76.Enabled = False
        Me.TEC_76.Location = New System.Drawing.Point(161, 112)
        Me.TEC_76.Name = "TEC_76"
        Me.TEC_76.Size = New System.Drawing.Size(15, 14)
        Me.TEC_76.TabIndex = 97
        Me.TEC_76.UseVisualStyleBackColor = True
        Me.TEC_76.Visible = False
        '
        'TEC_14
        '
        Me.TEC_14.AutoSize = True
        Me.TEC_14.Enabled = False
        Me.TEC_14.Location = New System.Drawing.Point(89, 88)
        Me.TEC_14.Name = "TEC_14"
        Me.TEC_14.Size = New System.Drawing.Size(15, 14)
        Me.TEC_14.TabIndex = 59
        Me.TEC_14.UseVisualStyleBackColor = True
        Me.TEC_14.Visible = False
        '
        'TEC_75
        '
        Me.TEC_75.AutoSize = True
        Me.TEC_75.Enabled = False
        Me.TEC_75.Location = New System.Drawing.Point(161, 100)
        Me.TEC_75.Name = "TEC_75"
        Me.TEC_75.Size = New System.Drawing.Size(15, 14)
        Me.TEC_75.TabIndex = 96
        Me.TEC_75.UseVisualStyleBackColor = True
        Me.TEC_75.Visible = False
        '
        'TEC_15
        '
        Me.TEC_15.AutoSize = True
        Me.TEC_15.Enabled = False
        Me.TEC_15.Location = New System.Drawing.Point(89, 100)
        Me.TEC_15.Name = "TEC_15"
        Me.TEC_15.Size = New System.Drawing.Size(15, 14)
        Me.TEC_15.TabIndex = 60
        Me.TEC_15.UseVisualStyleBackColor = True
        Me.TEC_15.Visible = False
        '
        'TEC_74
        '
        Me.TEC_74.AutoSize = True
        Me.TEC_74.Enabled = False
        Me.TEC_74.Location = New System.Drawing.Point(161, 88)
        Me.TEC_74.Name = "TEC_74"
        Me.TEC_74.Size = New System.Drawing.Size(15, 14)
        Me.TEC_74.TabIndex = 95
        Me.TEC_74.UseVisualStyleBackColor = True
        Me.TEC_74.Visible = False
        '
        'TEC_16
        '
        Me.TEC_16.AutoSize = True
        Me.TEC_16.Enabled = False
        Me.TEC_16.Location = New System.Drawing.Point(89, 112)
        Me.TEC_16.Name = "TEC_16"
        Me.TEC_16.Size = New System.Drawing.Size(15, 14)
        Me.TEC_16.TabIndex = 61
        Me.TEC_16.UseVisualStyleBackColor = True
        Me.TEC_16.Visible = False
        '
        'TEC_73
        '
        Me.TEC_73.AutoSize = True
        Me.TEC_73.Enabled = False
        Me.TEC_73.Location = New System.Drawing.Point(161, 76)
        Me.TEC_73.Name = "TEC_73"
        Me.TEC_73.Size = New System.Drawing.Size(15, 14)
        Me.TEC_73.TabIndex = 93
        Me.TEC_73.UseVisualStyleBackColor = True
        Me.TEC_73.Visible = False
        '
        'TEC_21
        '
        Me.TEC_21.AutoSize = True
        Me.TEC_21.Enabled = False
        Me.TEC_21.Location = New System.Drawing.Point(101, 52)
        Me.TEC_21.Name = "TEC_21"
        Me.TEC_21.Size = New System.Drawing.Size(15, 14)
        Me.TEC_21.TabIndex = 62
        Me.TEC_21.UseVisualStyleBackColor = True
        Me.TEC_21.Visible = False
        '
        'TEC_72
        '
        Me.TEC_72.AutoSize = True
        Me.TEC_72.Enabled = False
        Me.TEC_72.Location = New System.Drawing.Point(161, 64)
        Me.TEC_72.Name = "TEC_72"
        Me.TEC_72.Size = New System.Drawing.Size(15, 14)
        Me.TEC_72.TabIndex = 92
        Me.TEC_72.UseVisualStyleBackColor = True
        Me.TEC_72.Visible = False
        '
        'TEC_24
        '
        Me.TEC_24.AutoSize = True
        Me.TEC_24.Enabled = False
        Me.TEC_24.Location = New System.Drawing.Point(101, 88)
        Me.TEC_24.Name = "TEC_24"
        Me.TEC_24.Size = New System.Drawing.Size(15, 14)
        Me.TEC_24.TabIndex = 53
        Me.TEC_24.UseVisualStyleBackColor = True
        Me.TEC_24.Visible = False
        '
        'TEC_81
        '
        Me.TEC_81.AutoSize = True
        Me.TEC_81.Enabled = False
        Me.TEC_81.Location = New System.Drawing.Point(173, 52)
        Me.TEC_81.Name = "TEC_81"
        Me.TEC_81.Size = New System.Drawing.Size(15, 14)
        Me.TEC_81.TabIndex = 90
        Me.TEC_81.UseVisualStyleBackColor = True
        Me.TEC_81.Visible = False
        '
        'TEC_22
        '
        Me.TEC_22.AutoSize = True
        Me.TEC_22.Enabled = False
        Me.TEC_22.Location = New System.Drawing.Point(101, 64)
        Me.TEC_22.Name = "TEC_22"
        Me.TEC_22.Size = New System.Drawing.Size(15, 14)
        Me.TEC_22.TabIndex = 63
        Me.TEC_22.UseVisualStyleBackColor = True
        Me.TEC_22.Visible = False
        '
        'TEC_71
        '
        Me.TEC_71.AutoSize = True
        Me.TEC_71.Enabled = False
        Me.TEC_71.Location = New System.Drawing.Point(161, 52)
        Me.TEC_71.Name = "TEC_71"
        Me.TEC_71.Size = New System.Drawing.Size(15, 14)
        Me.TEC_71.TabIndex = 89
        Me.TEC_71.UseVisualStyleBackColor = True
        Me.TEC_71.Visible = False
        '
        'TEC_25
        '
        Me.TEC_25.AutoSize = True
        Me.TEC_25.Enabled = False
        Me.TEC_25.Location = New System.Drawing.Point(101, 100)
        Me.TEC_25.Name = "TEC_25"
        Me.TEC_25.Size = New System.Drawing.Size(15, 14)
        Me.TEC_25.TabIndex = 55
        Me.TEC_25.UseVisualStyleBackColor = True
        Me.TEC_25.Visible = False
        '
        'TEC_66
        '
        Me.TEC_66.AutoSize = True
        Me.TEC_66.Enabled = False
        Me.TEC_66.Location = New System.Drawing.Point(149, 112)
        Me.TEC_66.Name = "TEC_66"
        Me.TEC_66.Size = New System.Drawing.Size(15, 14)
        Me.TEC_66.TabIndex = 81
        Me.TEC_66.UseVisualStyleBackColor = True
        Me.TEC_66.Visible = False
        '
        'TEC_23
        '
        Me.TEC_23.AutoSize = True
        Me.TEC_23.Enabled = False
        Me.TEC_23.Location = New System.Drawing.Point(101, 76)
        Me.TEC_23.Name = "TEC_23"
        Me.TEC_23.Size = New System.Drawing.Size(15, 14)
        Me.TEC_23.TabIndex = 64
        Me.TEC_23.UseVisualStyleBackColor = True
        Me.TEC_23.Visible = False
        '
        'TEC_63
        '
        Me.TEC_63.AutoSize = True
        Me.TEC_63.Enabled = False
        Me.TEC_63.Location = New System.Drawing.Point(149, 76)
        Me.TEC_63.Name = "TEC_63"
        Me.TEC_63.Size = New System.Drawing.Size(15, 14)
        Me.TEC_63.TabIndex = 88
        Me.TEC_63.UseVisualStyleBackColor = True
        Me.TEC_63.Visible = False
        '
        'TEC_26
        '
        Me.TEC_26.AutoSize = True
        Me.TEC_26.Enabled = False
        Me.TEC_26.Location = New System.Drawing.Point(101, 112)
        Me.TEC_26.Name = "TEC_26"
        Me.TEC_26.Size = New System.Drawing.Size(15, 14)
        Me.TEC_26.TabIndex = 57
        Me.TEC_26.UseVisualStyleBackColor = True
        Me.TEC_26.Visible = False
        '
        'TEC_65
        '
        Me.TEC_65.AutoSize = True
        Me.TEC_65.Enabled = False
        Me.TEC_65.Location = New System.Drawing.Point(149, 100)
        Me.TEC_65.Name = "TEC_65"
        Me.TEC_65.Size = New System.Drawing.Size(15, 14)
        Me.TEC_65.TabIndex = 79
        Me.TEC_65.UseVisualStyleBackColor = True
        Me.TEC_65.Visible = False
        '
        'TEC_31
        '
        Me.TEC_31.AutoSize = True
        Me.TEC_31.Enabled = False
        Me.TEC_31.Location = New System.Drawing.Point(113, 52)
        Me.TEC_31.Name = "TEC_31"
        Me.TEC_31.Size = New System.Drawing.Size(15, 14)
        Me.TEC_31.TabIndex = 65
        Me.TEC_31.UseVisualStyleBackColor = True
        Me.TEC_31.Visible = False
        '
        'TEC_62
        '
        Me.TEC_62.AutoSize = True
        Me.TEC_62.Enabled = False
        Me.TEC_62.Location = New System.Drawing.Point(149, 64)
        Me.TEC_62.Name = "TEC_62"
        Me.TEC_62.Size = New System.Drawing.Size(15, 14)
        Me.TEC_62.TabIndex = 87
        Me.TEC_62.UseVisualStyleBackColor = True
        Me.TEC_62.Visible = False
        '
        'TEC_41
        '
        Me.TEC_41.AutoSize = True
        Me.TEC_41.Enabled = False
        Me.TEC_41.Location = New System.Drawing.Point(125, 52)
        Me.TEC_41.Name = "TEC_41"
        Me.TEC_41.Size = New System.Drawing.Size(15, 14)
        Me.TEC_41.TabIndex = 66
        Me.TEC_41.UseVisualStyleBackColor = True
        Me.TEC_41.Visible = False
        '
        'TEC_64
        '
        Me.TEC_64.AutoSize = True
        Me.TEC_64.Enabled = False
        Me.TEC_64.Location = New System.Drawing.Point(149, 88)
        Me.TEC_64.Name = "TEC_64"
        Me.TEC_64.Size = New System.Drawing.Size(15, 14)
        Me.TEC_64.TabIndex = 77
        Me.TEC_64.UseVisualStyleBackColor = True
        Me.TEC_64.Visible = False
        '
        'TEC_32
        '
        Me.TEC_32.AutoSize = True
        Me.TEC_32.Enabled = False
        Me.TEC_32.Location = New System.Drawing.Point(113, 64)
        Me.TEC_32.Name = "TEC_32"
        Me.TEC_32.Size = New System.Drawing.Size(15, 14)
        Me.TEC_32.TabIndex = 68
        Me.TEC_32.UseVisualStyleBackColor = True
        Me.TEC_32.Visible = False
        '
        'TEC_61
        '
        Me.TEC_61.AutoSize = True
        Me.TEC_61.Enabled = False
        Me.TEC_61.Location = New System.Drawing.Point(149, 52)
        Me.TEC_61.Name = "TEC_61"
        Me.TEC_61.Size = New System.Drawing.Size(15, 14)
        Me.TEC_61.TabIndex = 86
        Me.TEC_61.UseVisualStyleBackColor = True
        Me.TEC_61.Visible = False
        '
        'TEC_33
        '
        Me.TEC_33.AutoSize = True
        Me.TEC_33.Enabled = False
        Me.TEC_33.Location = New System.Drawing.Point(113, 76)
        Me.TEC_33.Name = "TEC_33"
        Me.TEC_33.Size = New System.Drawing.Size(15, 14)
        Me.TEC_33.TabIndex = 69
        Me.TEC_33.UseVisualStyleBackColor = True
        Me.TEC_33.Visible = False
        '
        'TEC_56
        '
        Me.TEC_56.AutoSize = True
        Me.TEC_56.Enabled = False
        Me.TEC_56.Location = New System.Drawing.Point(137, 112)
        Me.TEC_56.Name = "TEC_56"
        Me.TEC_56.Size = New System.Drawing.Size(15, 14)
        Me.TEC_56.TabIndex = 85
        Me.TEC_56.UseVisualStyleBackColor = True
        Me.TEC_56.Visible = False
        '
        'TEC_34
        '
        Me.TEC_34.AutoSize = True
        Me.TEC_34.Enabled = False
        Me.TEC_34.Location = New System.Drawing.Point(113, 88)
        Me.TEC_34.Name = "TEC_34"
        Me.TEC_34.Size = New System.Drawing.Size(15, 14)
        Me.TEC_34.TabIndex = 71
        Me.TEC_34.UseVisualStyleBackColor = True
        Me.TEC_34.Visible = False
        '
        'TEC_55
        '
        Me.TEC_55.AutoSize = True
        Me.TEC_55.Enabled = False
        Me.TEC_55.Location = New System.Drawing.Point(137, 100)
        Me.TEC_55.Name = "TEC_55"
        Me.TEC_55.Size = New System.Drawing.Size(15, 14)
        Me.TEC_55.TabIndex = 84
        Me.TEC_55.UseVisualStyleBackColor = True
        Me.TEC_55.Visible = False
        '
        'TEC_35
        '
        Me.TEC_35.AutoSize = True
        Me.TEC_35.Enabled = False
        Me.TEC_35.Location = New System.Drawing.Point(113, 100)
        Me.TEC_35.Name = "TEC_35"
        Me.TEC_35.Size = New System.Drawing.Size(15, 14)
        Me.TEC_35.TabIndex = 72
        Me.TEC_35.UseVisualStyleBackColor = True
        Me.TEC_35.Visible = False
        '
        'TEC_54
        '
        Me.TEC_54.AutoSize = True
        Me.TEC_54.Enabled = False
        Me.TEC_54.Location = New System.Drawing.Point(137, 88)
        Me.TEC_54.Name = "TEC_54"
        Me.TEC_54.Size = New System.Drawing.Size(15, 14)
        Me.TEC_54.TabIndex = 83
        Me.TEC_54.UseVisualStyleBackColor = True
        Me.TEC_54.Visible = False
        '
        'TEC_36
        '
        Me.TEC_36.AutoSize = True
        Me.TEC_36.Enabled = False
        Me.TEC_36.Location = New System.Drawing.Point(113, 112)
        Me.TEC_36.Name = "TEC_36"
        Me.TEC_36.Size = New System.Drawing.Size(15, 14)
        Me.TEC_36.TabIndex = 73
        Me.TEC_36.UseVisualStyleBackColor = True
        Me.TEC_36.Visible = False
        '
        'TEC_53
        '
        Me.TEC_53.AutoSize = True
        Me.TEC_53.Enabled = False
        Me.TEC_53.Location = New System.Drawing.Point(137, 76)
        Me.TEC_53.Name = "TEC_53"
        Me.TEC_53.Size = New System.Drawing.Size(15, 14)
        Me.TEC_53.TabIndex = 82
        Me.TEC_53.UseVisualStyleBackColor = True
        Me.TEC_53.Visible = False
        '
        'TEC_44
        '
        Me.TEC_44.AutoSize = True
        Me.TEC_44.Enabled = False
        Me.TEC_44.Location = New System.Drawing.Point(125, 88)
        Me.TEC_44.Name = "TEC_44"
        Me.TEC_44.Size = New System.Drawing.Size(15, 14)
        Me.TEC_44.TabIndex = 67
        Me.TEC_44.UseVisualStyleBackColor = True
        Me.TEC_44.Visible = False
        '
        'TEC_52
        '
        Me.TEC_52.AutoSize = True
        Me.TEC_52.Enabled = False
        Me.TEC_52.Location = New System.Drawing.Point(137, 64)
        Me.TEC_52.Name = "TEC_52"
        Me.TEC_52.Size = New System.Drawing.Size(15, 14)
        Me.TEC_52.TabIndex = 80
        Me.TEC_52.UseVisualStyleBackColor = True
        Me.TEC_52.Visible = False
        '
        'TEC_42
        '
        Me.TEC_42.AutoSize = True
        Me.TEC_42.Enabled = False
        Me.TEC_42.Location = New System.Drawing.Point(125, 64)
        Me.TEC_42.Name = "TEC_42"
        Me.TEC_42.Size = New System.Drawing.Size(15, 14)
        Me.TEC_42.TabIndex = 74
        Me.TEC_42.UseVisualStyleBackColor = True
        Me.TEC_42.Visible = False
        '
        'TEC_51
        '
        Me.TEC_51.AutoSize = True
        Me.TEC_51.Enabled = False
        Me.TEC_51.Location = New System.Drawing.Point(137, 52)
        Me.TEC_51.Name = "TEC_51"
        Me.TEC_51.Size = New System.Drawing.Size(15, 14)
        Me.TEC_51.TabIndex = 78
        Me.TEC_51.UseVisualStyleBackColor = True
        Me.TEC_51.Visible = False
        '
        'TEC_46
        '
        Me.TEC_46.AutoSize = True
        Me.TEC_46.Enabled = False
        Me.TEC_46.Location = New System.Drawing.Point(125, 112)
        Me.TEC_46.Name = "TEC_46"
        Me.TEC_46.Size = New System.Drawing.Size(15, 14)
        Me.TEC_46.TabIndex = 70
        Me.TEC_46.UseVisualStyleBackColor = True
        Me.TEC_46.Visible = False
        '
        'TEC_43
        '
        Me.TEC_43.AutoSize = True
        Me.TEC_43.Enabled = False
        Me.TEC_43.Location = New System.Drawing.Point(125, 76)
        Me.TEC_43.Name = "TEC_43"
        Me.TEC_43.Size = New System.Drawing.Size(15, 14)
        Me.TEC_43.TabIndex = 76
        Me.TEC_43.UseVisualStyleBackColor = True
        Me.TEC_43.Visible = False
        '
        'TEC_45
        '
        Me.TEC_45.AutoSize = True
        Me.TEC_45.Enabled = False
        Me.TEC_45.Location = New System.Drawing.Point(125, 100)
        Me.TEC_45.Name = "TEC_45"
        Me.TEC_45.Size = New System.Drawing.Size(15, 14)
        Me.TEC_45.TabIndex = 75
        Me.TEC_45.UseVisualStyleBackColor = True
        Me.TEC_45.Visible = False
        '
        'int_grp
        '
        Me.int_grp.Controls.Add(Me.int_combo)
        Me.int_grp.Location = New System.Drawing.Point(213, 196)
        Me.int_grp.Name = "int_grp"
        Me.int_grp.Size = New System.Drawing.Size(98, 54)
        Me.int_grp.TabIndex = 10
        Me.int_grp.TabStop = False
        Me.int_grp.Text = "Hyper Mode"
        Me.int_grp.Visible = False
        '
        'int_combo
        '
        Me.int_combo.Enabled = False
        Me.int_combo.FormattingEnabled = True
        Me.int_combo.Items.AddRange(New Object() {"OFF", "Hyper On", "Hyper x 2"})
        Me.int_combo.Location = New System.Drawing.Point(16, 20)
        Me.int_combo.Name = "int_combo"
        Me.int_combo.Size = New System.Drawing.Size(65, 21)
        Me.int_combo.TabIndex = 0
        ToolTip1.SetToolTip(Me.int_combo, resources.GetString("int_combo.ToolTip"))
        Me.int_combo.Visible = False
        '
        'Zoom_grp
        '
        Me.Zoom_grp.Controls.Add(Me.zoom_numeric)
        Me.Zoom_grp.Controls.Add(Me.Zoom_on_radio)
        Me.Zoom_grp.Controls.Add(Me.Zoom_off_radio)
        Me.Zoom_grp.Location = New System.Drawing.Point(12, 446)
        Me.Zoom_grp.Name = "Zoom_grp"
        Me.Zoom_grp.Size = New System.Drawing.Size(123, 68)
        Me.Zoom_grp.TabIndex = 9
        Me.Zoom_grp.TabStop = False
        Me.Zoom_grp.Text = "Zoom"
        ToolTip1.SetToolTip(Me.Zoom_grp, resources.GetString("Zoom_grp.ToolTip"))
        '
        'zoom_numeric
        '
        Me.zoom_numeric.Location = New System.Drawing.Point(75, 40)
        Me.zoom_numeric.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.zoom_numeric.Name = "zoom_numeric"
        Me.zoom_numeric.Size = New System.Drawing.Size(40, 20)
        Me.zoom_numeric.TabIndex = 3
        '
        'Zoom_on_radio
        '
        Me.Zoom_on_radio.AutoSize = True
        Me.Zoom_on_radio.Location = New System.Drawing.Point(7, 41)
        Me.Zoom_on_radio.Name = "Zoom_on_radio"
        Me.Zoom_on_radio.Size = New System.Drawing.Size(41, 17)
        Me.Zoom_on_radio.TabIndex = 2
        Me.Zoom_on_radio.Text = "ON"
        Me.Zoom_on_radio.UseVisualStyleBackColor = True
        '
        'Zoom_off_radio
        '
        Me.Zoom_off_radio.AutoSize = True
        Me.Zoom_off_radio.Checked = True
        Me.Zoom_off_radio.Location = New System.Drawing.Point(7, 19)
        Me.Zoom_off_radio.Name = "Zoom_off_radio"
        Me.Zoom_off_radio.Size = New System.Drawing.Size(45, 17)
        Me.Zoom_off_radio.TabIndex = 1
        Me.Zoom_off_radio.TabStop = True
        Me.Zoom_off_radio.Text = "OFF"
        Me.Zoom_off_radio.UseVisualStyleBackColor = True
        '
        'WB_grp
        '
        Me.WB_grp.Controls.Add(Me.Label45)
        Me.WB_grp.Controls.Add(Me.AWC_Set)
        Me.WB_grp.Controls.Add(Me.WB_combo)
        Me.WB_grp.Controls.Add(Me.Label6)
        Me.WB_grp.Controls.Add(Me.Label1)
        Me.WB_grp.Controls.Add(Me.WB_Blue_numeric)
        Me.WB_grp.Controls.Add(Me.WB_R_numeric)
        Me.WB_grp.Controls.Add(Me.WB_Manual_radio)
        Me.WB_grp.Controls.Add(Me.WB_AWC_radio)
        Me.WB_grp.Controls.Add(Me.WB_ATW_radio)
        Me.WB_grp.Location = New System.Drawing.Point(12, 349)
        Me.WB_grp.Name = "WB_grp"
        Me.WB_grp.Size = New System.Drawing.Size(196, 95)
        Me.WB_grp.TabIndex = 8
        Me.WB_grp.TabStop = False
        Me.WB_grp.Text = "White Balance"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(77, 44)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(23, 13)
        Me.Label45.TabIndex = 9
        Me.Label45.Text = "Set"
        '
        'AWC_Set
        '
        Me.AWC_Set.Enabled = False
        Me.AWC_Set.Location = New System.Drawing.Point(58, 43)
        Me.AWC_Set.Name = "AWC_Set"
    End Sub


End Class
