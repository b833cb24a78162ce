Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.AWC_Set.Size = New System.Drawing.Size(17, 14)
        Me.AWC_Set.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.AWC_Set, "Click to set the White Balance when in AWC mode.  You do not need to click twice" & _
                ", as the program will do this for you.")
        Me.AWC_Set.UseVisualStyleBackColor = True

        Me.WB_combo.Enabled = False
        Me.WB_combo.FormattingEnabled = True
        Me.WB_combo.Items.AddRange(New Object() {"3200K", "5600K", "OFF"})
        Me.WB_combo.Location = New System.Drawing.Point(68, 64)
        Me.WB_combo.Name = "WB_combo"
        Me.WB_combo.Size = New System.Drawing.Size(59, 21)
        Me.WB_combo.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.WB_combo, resources.GetString("WB_combo.ToolTip"))

        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(127, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Blue"

        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(127, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Red"

        Me.WB_Blue_numeric.Enabled = False
        Me.WB_Blue_numeric.Location = New System.Drawing.Point(158, 68)
        Me.WB_Blue_numeric.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.WB_Blue_numeric.Name = "WB_Blue_numeric"
        Me.WB_Blue_numeric.Size = New System.Drawing.Size(32, 20)
        Me.WB_Blue_numeric.TabIndex = 4

        Me.WB_R_numeric.Enabled = False
        Me.WB_R_numeric.Location = New System.Drawing.Point(158, 42)
        Me.WB_R_numeric.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.WB_R_numeric.Name = "WB_R_numeric"
        Me.WB_R_numeric.Size = New System.Drawing.Size(32, 20)
        Me.WB_R_numeric.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.WB_R_numeric, resources.GetString("WB_R_numeric.ToolTip"))

        Me.WB_Manual_radio.AutoSize = True
        Me.WB_Manual_radio.Checked = True
        Me.WB_Manual_radio.Enabled = False
        Me.WB_Manual_radio.Location = New System.Drawing.Point(9, 65)
        Me.WB_Manual_radio.Name = "WB_Manual_radio"
        Me.WB_Manual_radio.Size = New System.Drawing.Size(60, 17)
        Me.WB_Manual_radio.TabIndex = 2
        Me.WB_Manual_radio.TabStop = True
        Me.WB_Manual_radio.Text = "Manual"
        Me.ToolTip1.SetToolTip(Me.WB_Manual_radio, "The MAN (manual) setting of W/B is the most important" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "adjustment for all PelveDex Color cameras.")
        Me.WB_Manual_radio.UseVisualStyleBackColor = True

        Me.WB_AWC_radio.AutoSize = True
        Me.WB_AWC_radio.Enabled = False
        Me.WB_AWC_radio.Location = New System.Drawing.Point(9, 42)
        Me.WB_AWC_radio.Name = "WB_AWC_radio"
        Me.WB_AWC_radio.Size = New System.Drawing.Size(50, 17)
        Me.WB_AWC_radio.TabIndex = 1
        Me.WB_AWC_radio.Text = "AWC"
        Me.ToolTip1.SetToolTip(Me.WB_AWC_radio, "AWC (Auto White Control) is a feature on the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pelvedex II Color, Color ULTRA, and Color HYPER" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "cameras which al" & _
                "lows the user to set the White" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Balance based on the image seen live on the screen.")
        Me.WB_AWC_radio.UseVisualStyleBackColor = True

        Me.WB_ATW_radio.AutoSize = True
        Me.WB_ATW_radio.Enabled = False
        Me.WB_ATW_radio.Location = New System.Drawing.Point(9, 19)
        Me.WB_ATW_radio.Name = "WB_ATW_radio"
        Me.WB_ATW_radio.Size = New System.Drawing.Size(50, 17)
        Me.WB_ATW_radio.TabIndex = 0
        Me.WB_ATW_radio.Text = "ATW"
        Me.ToolTip1.SetToolTip(Me.WB_ATW_radio, "In ATW (Auto Trace White Control), colors" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "are adjusted automatically for proper white" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "balance. This is ideal for ave" & _
                "rage live" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "viewing and some imaging.")
        Me.WB_ATW_radio.UseVisualStyleBackColor = True

        Me.AGC_grp.Controls.Add(Me.CCD_Check)
        Me.AGC_grp.Controls.Add(Me.Label8)
        Me.AGC_grp.Controls.Add(Me.Label7)
        Me.AGC_grp.Controls.Add(Me.AGC_Manual_numeric)
        Me.AGC_grp.Controls.Add(Me.AGC_ON_numeric)
        Me.AGC_grp.Controls.Add(Me.AGC_Manual_radio)
        Me.AGC_grp.Controls.Add(Me.AGC_ON_radio)
        Me.AGC_grp.Controls.Add(Me.AGC_OFF_radio)
        Me.AGC_grp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AGC_grp.Location = New System.Drawing.Point(12, 256)
        Me.AGC_grp.Name = "AGC_grp"
        Me.AGC_grp.Size = New System.Drawing.Size(196, 87)
        Me.AGC_grp.TabIndex = 7
        Me.AGC_grp.TabStop = False
        Me.AGC_grp.Text = "AGC"

        Me.CCD_Check.AutoSize = True
        Me.CCD_Check.Location = New System.Drawing.Point(77, 14)
        Me.CCD_Check.Name = "CCD_Check"
        Me.CCD_Check.Size = New System.Drawing.Size(78, 17)
        Me.CCD_Check.TabIndex = 7
        Me.CCD_Check.Text = "CCD Mode"
        Me.ToolTip1.SetToolTip(Me.CCD_Check, resources.GetString("CCD_Check.ToolTip"))
        Me.CCD_Check.UseVisualStyleBackColor = True
        Me.CCD_Check.Visible = False

        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(79, 63)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Fixed level"

        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(79, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Max level"

        Me.AGC_Manual_numeric.Location = New System.Drawing.Point(140, 61)
        Me.AGC_Manual_numeric.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.AGC_Manual_numeric.Name = "AGC_Manual_numeric"
        Me.AGC_Manual_numeric.Size = New System.Drawing.Size(39, 20)
        Me.AGC_Manual_numeric.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.AGC_Manual_numeric, resources.GetString("AGC_Manual_numeric.ToolTip"))

        Me.AGC_ON_numeric.Enabled = False
        Me.AGC_ON_numeric.Location = New System.Drawing.Point(140, 37)
        Me.AGC_ON_numeric.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.AGC_ON_numeric.Name = "AGC_ON_numeric"
        Me.AGC_ON_numeric.Size = New System.Drawing.Size(39, 20)
        Me.AGC_ON_numeric.TabIndex = 3

        Me.AGC_Manual_radio.AutoSize = True
        Me.AGC_Manual_radio.Checked = True
        Me.AGC_Manual_radio.Location = New System.Drawing.Point(13, 63)
        Me.AGC_Manual_radio.Name = "AGC_Manual_radio"
        Me.AGC_Manual_radio.Size = New System.Drawing.Size(60, 17)
        Me.AGC_Manual_radio.TabIndex = 2
        Me.AGC_Manual_radio.TabStop = True
        Me.AGC_Manual_radio.Text = "Manual"
        Me.ToolTip1.SetToolTip(Me.AGC_Manual_radio, resources.GetString("AGC_Manual_radio.ToolTip"))
        Me.AGC_Manual_radio.UseVisualStyleBackColor = True

        Me.AGC_ON_radio.AutoSize = True
        Me.AGC_ON_radio.Location = New System.Drawing.Point(13, 40)
        Me.AGC_ON_radio.Name = "AGC_ON_radio"
        Me.AGC_ON_radio.Size = New System.Drawing.Size(41, 17)
        Me.AGC_ON_radio.TabIndex = 1
        Me.AGC_ON_radio.Text = "ON"
        Me.ToolTip1.SetToolTip(Me.AGC_ON_radio, "The Gain is automatic with the Level controlling the maximum amount of Gain. This" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "is best for daytime viewing of terrestrial objects.")
        Me.AGC_ON_radio.UseVisualStyleBackColor = True

        Me.AGC_OFF_radio.AutoSize = True
        Me.AGC_OFF_radio.Location = New System.Drawing.Point(13, 17)
        Me.AGC_OFF_radio.Name = "AGC_OFF_radio"
        Me.AGC_OFF_radio.Size = New System.Drawing.Size(45, 17)
        Me.AGC_OFF_radio.TabIndex = 0
        Me.AGC_OFF_radio.Text = "OFF"
        Me.ToolTip1.SetToolTip(Me.AGC_OFF_radio, resources.GetString("AGC_OFF_radio.ToolTip"))
        Me.AGC_OFF_radio.UseVisualStyleBackColor = True

        Me.BLC_grp.Controls.Add(Me.BLC_OFF_radio)
        Me.BLC_grp.Controls.Add(Me.BLC_83)
        Me.BLC_grp.Controls.Add(Me.BLC_85)
        Me.BLC_grp.Controls.Add(Me.BLC_86)
        Me.BLC_grp.Controls.Add(Me.BLC_82)
        Me.BLC_grp.Controls.Add(Me.BLC_84)
        Me.BLC_grp.Controls.Add(Me.BLC_76)
        Me.BLC_grp.Controls.Add(Me.BLC_75)
        Me.BLC_grp.Controls.Add(Me.BLC_74)
        Me.BLC_grp.Controls.Add(Me.BLC_73)
        Me.BLC_grp.Controls.Add(Me.BLC_72)
        Me.BLC_grp.Controls.Add(Me.BLC_81)
        Me.BLC_grp.Controls.Add(Me.BLC_71)
        Me.BLC_grp.Controls.Add(Me.BLC_66)
        Me.BLC_grp.Controls.Add(Me.BLC_63)
        Me.BLC_grp.Controls.Add(Me.BLC_65)
        Me.BLC_grp.Controls.Add(Me.BLC_62)
        Me.BLC_grp.Controls.Add(Me.BLC_64)
        Me.BLC_grp.Controls.Add(Me.BLC_61)
        Me.BLC_grp.Controls.Add(Me.BLC_56)
        Me.BLC_grp.Controls.Add(Me.BLC_55)
        Me.BLC_grp.Controls.Add(Me.BLC_54)
        Me.BLC_grp.Controls.Add(Me.BLC_53)
        Me.BLC_grp.Controls.Add(Me.BLC_52)
        Me.BLC_grp.Controls.Add(Me.BLC_51)
        Me.BLC_grp.Controls.Add(Me.BLC_43)
        Me.BLC_grp.Controls.Add(Me.BLC_45)
        Me.BLC_grp.Controls.Add(Me.BLC_46)
        Me.BLC_grp.Controls.Add(Me.BLC_42)
        Me.BLC_grp.Controls.Add(Me.BLC_44)
        Me.BLC_grp.Controls.Add(Me.BLC_36)
        Me.BLC_grp.Controls.Add(Me.BLC_35)
        Me.BLC_grp.Controls.Add(Me.BLC_34)
        Me.BLC_grp.Controls.Add(Me.BLC_33)
        Me.BLC_grp.Controls.Add(Me.BLC_32)
        Me.BLC_grp.Controls.Add(Me.BLC_41)
        Me.BLC_grp.Controls.Add(Me.BLC_31)
        Me.BLC_grp.Controls.Add(Me.BLC_26)
        Me.BLC_grp.Controls.Add(Me.BLC_23)
        Me.BLC_grp.Controls.Add(Me.BLC_25)
        Me.BLC_grp.Controls.Add(Me.BLC_22)
        Me.BLC_grp.Controls.Add(Me.BLC_24)
        Me.BLC_grp.Controls.Add(Me.BLC_21)
        Me.BLC_grp.Controls.Add(Me.BLC_16)
        Me.BLC_grp.Controls.Add(Me.BLC_15)
        Me.BLC_grp.Controls.Add(Me.BLC_14)
        Me.BLC_grp.Controls.Add(Me.BLC_13)
        Me.BLC_grp.Controls.Add(Me.BLC_12)
        Me.BLC_grp.Controls.Add(Me.BLC_11)
        Me.BLC_grp.Controls.Add(Me.BLC_Peak_numeric)
        Me.BLC_grp.Controls.Add(Me.BLC_Peak_radio)
        Me.BLC_grp.Controls.Add(Me.BLC_ON_radio)
        Me.BLC_grp.Location = New System.Drawing.Point(12, 123)
        Me.BLC_grp.Name = "BLC_grp"
        Me.BLC_grp.Size = New System.Drawing.Size(196, 127)
        Me.BLC_grp.TabIndex = 6
        Me.BLC_grp.TabStop = False
        Me.BLC_grp.Text = "BLC"

        Me.BLC_OFF_radio.AutoSize = True
        Me.BLC_OFF_radio.Checked = True
        Me.BLC_OFF_radio.Location = New System.Drawing.Point(7, 16)
        Me.BLC_OFF_radio.Name = "BLC_OFF_radio"
        Me.BLC_OFF_radio.Size = New System.Drawing.Size(45, 17)
        Me.BLC_OFF_radio.TabIndex = 52
        Me.BLC_OFF_radio.TabStop = True
        Me.BLC_OFF_radio.Text = "OFF"
        Me.BLC_OFF_radio.UseVisualStyleBackColor = True

        Me.BLC_83.AutoSize = True
        Me.BLC_83.Enabled = False
        Me.BLC_83.Location = New System.Drawing.Point(152, 43)
        Me.BLC_83.Name = "BLC_83"
        Me.BLC_83.Size = New System.Drawing.Size(15, 14)
        Me.BLC_83.TabIndex = 51
        Me.BLC_83.UseVisualStyleBackColor = True

        Me.BLC_85.AutoSize = True
        Me.BLC_85.Enabled = False
        Me.BLC_85.Location = New System.Drawing.Point(152, 67)
        Me.BLC_85.Name = "BLC_85"
        Me.BLC_85.Size = New System.Drawing.Size(15, 14)
        Me.BLC_85.TabIndex = 50
        Me.BLC_85.UseVisualStyleBackColor = True

        Me.BLC_86.AutoSize = True
        Me.BLC_86.Enabled = False
        Me.BLC_86.Location = New System.Drawing.Point(152, 79)
        Me.BLC_86.Name = "BLC_86"
        Me.BLC_86.Size = New System.Drawing.Size(15, 14)
        Me.BLC_86.TabIndex = 45
        Me.BLC_86.UseVisualStyleBackColor = True

        Me.BLC_82.AutoSize = True
        Me.BLC_82.Enabled = False
        Me.BLC_82.Location = New System.Drawing.Point(152, 31)
        Me.BLC_82.Name = "BLC_82"
        Me.BLC_82.Size = New System.Drawing.Size(15, 14)
        Me.BLC_82.TabIndex = 49
        Me.BLC_82.UseVisualStyleBackColor = True

        Me.BLC_84.AutoSize = True
        Me.BLC_84.Enabled = False
        Me.BLC_84.Location = New System.Drawing.Point(152, 55)
        Me.BLC_84.Name = "BLC_84"
        Me.BLC_84.Size = New System.Drawing.Size(15, 14)
        Me.BLC_84.TabIndex = 42
        Me.BLC_84.UseVisualStyleBackColor = True

        Me.BLC_76.AutoSize = True
        Me.BLC_76.Enabled = False
        Me.BLC_76.Location = New System.Drawing.Point(140, 79)
        Me.BLC_76.Name = "BLC_76"
        Me.BLC_76.Size = New System.Drawing.Size(15, 14)
        Me.BLC_76.TabIndex = 48
        Me.BLC_76.UseVisualStyleBackColor = True

        Me.BLC_75.AutoSize = True
        Me.BLC_75.Enabled = False
        Me.BLC_75.Location = New System.Drawing.Point(140, 67)
        Me.BLC_75.Name = "BLC_75"
        Me.BLC_75.Size = New System.Drawing.Size(15, 14)
        Me.BLC_75.TabIndex = 47
        Me.BLC_75.UseVisualStyleBackColor = True

        Me.BLC_74.AutoSize = True
        Me.BLC_74.Enabled = False
        Me.BLC_74.Location = New System.Drawing.Point(140, 55)
        Me.BLC_74.Name = "BLC_74"
        Me.BLC_74.Size = New System.Drawing.Size(15, 14)
        Me.BLC_74.TabIndex = 46
        Me.BLC_74.UseVisualStyleBackColor = True

        Me.BLC_73.AutoSize = True
        Me.BLC_73.Enabled = False
        Me.BLC_73.Location = New System.Drawing.Point(140, 43)
        Me.BLC_73.Name = "BLC_73"
        Me.BLC_73.Size = New System.Drawing.Size(15, 14)
        Me.BLC_73.TabIndex = 44
        Me.BLC_73.UseVisualStyleBackColor = True

        Me.BLC_72.AutoSize = True
        Me.BLC_72.Enabled = False
        Me.BLC_72.Location = New System.Drawing.Point(140, 31)
        Me.BLC_72.Name = "BLC_72"
        Me.BLC_72.Size = New System.Drawing.Size(15, 14)
        Me.BLC_72.TabIndex = 43
        Me.BLC_72.UseVisualStyleBackColor = True

        Me.BLC_81.AutoSize = True
        Me.BLC_81.Enabled = False
        Me.BLC_81.Location = New System.Drawing.Point(152, 19)
        Me.BLC_81.Name = "BLC_81"
        Me.BLC_81.Size = New System.Drawing.Size(15, 14)
        Me.BLC_81.TabIndex = 41
        Me.BLC_81.UseVisualStyleBackColor = True

        Me.BLC_71.AutoSize = True
        Me.BLC_71.Enabled = False
        Me.BLC_71.Location = New System.Drawing.Point(140, 19)
        Me.BLC_71.Name = "BLC_71"
        Me.BLC_71.Size = New System.Drawing.Size(15, 14)
        Me.BLC_71.TabIndex = 40
        Me.BLC_71.UseVisualStyleBackColor = True

        Me.BLC_66.AutoSize = True
        Me.BLC_66.Enabled = False
        Me.BLC_66.Location = New System.Drawing.Point(128, 79)
        Me.BLC_66.Name = "BLC_66"
        Me.BLC_66.Size = New System.Drawing.Size(15, 14)
        Me.BLC_66.TabIndex = 32
        Me.BLC_66.UseVisualStyleBackColor = True

        Me.BLC_63.AutoSize = True
        Me.BLC_63.Enabled = False
        Me.BLC_63.Location = New System.Drawing.Point(128, 43)
        Me.BLC_63.Name = "BLC_63"
        Me.BLC_63.Size = New System.Drawing.Size(15, 14)
        Me.BLC_63.TabIndex = 39
        Me.BLC_63.UseVisualStyleBackColor = True

        Me.BLC_65.AutoSize = True
        Me.BLC_65.Enabled = False
        Me.BLC_65.Location = New System.Drawing.Point(128, 67)
        Me.BLC_65.Name = "BLC_65"
        Me.BLC_65.Size = New System.Drawing.Size(15, 14)
        Me.BLC_65.TabIndex = 30
        Me.BLC_65.UseVisualStyleBackColor = True

        Me.BLC_62.AutoSize = True
        Me.BLC_62.Enabled = False
        Me.BLC_62.Location = New System.Drawing.Point(128, 31)
        Me.BLC_62.Name = "BLC_62"
        Me.BLC_62.Size = New System.Drawing.Size(15, 14)
        Me.BLC_62.TabIndex = 38
        Me.BLC_62.UseVisualStyleBackColor = True

        Me.BLC_64.AutoSize = True
        Me.BLC_64.Enabled = False
        Me.BLC_64.Location = New System.Drawing.Point(128, 55)
        Me.BLC_64.Name = "BLC_64"
        Me.BLC_64.Size = New System.Drawing.Size(15, 14)
        Me.BLC_64.TabIndex = 28
        Me.BLC_64.UseVisualStyleBackColor = True

        Me.BLC_61.AutoSize = True
        Me.BLC_61.Enabled = False
        Me.BLC_61.Location = New System.Drawing.Point(128, 19)
        Me.BLC_61.Name = "BLC_61"
        Me.BLC_61.Size = New System.Drawing.Size(15, 14)
        Me.BLC_61.TabIndex = 37
        Me.BLC_61.UseVisualStyleBackColor = True

        Me.BLC_56.AutoSize = True
        Me.BLC_56.Enabled = False
        Me.BLC_56.Location = New System.Drawing.Point(116, 79)
        Me.BLC_56.Name = "BLC_56"
        Me.BLC_56.Size = New System.Drawing.Size(15, 14)
        Me.BLC_56.TabIndex = 36
        Me.BLC_56.UseVisualStyleBackColor = True

        Me.BLC_55.AutoSize = True
        Me.BLC_55.Enabled = False
        Me.BLC_55.Location = New System.Drawing.Point(116, 67)
        Me.BLC_55.Name = "BLC_55"
        Me.BLC_55.Size = New System.Drawing.Size(15, 14)
        Me.BLC_55.TabIndex = 35
        Me.BLC_55.UseVisualStyleBackColor = True

        Me.BLC_54.AutoSize = True
        Me.BLC_54.Enabled = False
        Me.BLC_54.Location = New System.Drawing.Point(116, 55)
        Me.BLC_54.Name = "BLC_54"
        Me.BLC_54.Size = New System.Drawing.Size(15, 14)
        Me.BLC_54.TabIndex = 34
        Me.BLC_54.UseVisualStyleBackColor = True

        Me.BLC_53.AutoSize = True
        Me.BLC_53.Enabled = False
        Me.BLC_53.Location = New System.Drawing.Point(116, 43)
        Me.BLC_53.Name = "BLC_53"
        Me.BLC_53.Size = New System.Drawing.Size(15, 14)
        Me.BLC_53.TabIndex = 33
        Me.BLC_53.UseVisualStyleBackColor = True

        Me.BLC_52.AutoSize = True
        Me.BLC_52.Enabled = False
        Me.BLC_52.Location = New System.Drawing.Point(116, 31)
        Me.BLC_52.Name = "BLC_52"
        Me.BLC_52.Size = New System.Drawing.Size(15, 14)
        Me.BLC_52.TabIndex = 31
        Me.BLC_52.UseVisualStyleBackColor = True

        Me.BLC_51.AutoSize = True
        Me.BLC_51.Enabled = False
        Me.BLC_51.Location = New System.Drawing.Point(116, 19)
        Me.BLC_51.Name = "BLC_51"
        Me.BLC_51.Size = New System.Drawing.Size(15, 14)
        Me.BLC_51.TabIndex = 29
        Me.BLC_51.UseVisualStyleBackColor = True

        Me.BLC_43.AutoSize = True
        Me.BLC_43.Enabled = False
        Me.BLC_43.Location = New System.Drawing.Point(104, 43)
        Me.BLC_43.Name = "BLC_43"
        Me.BLC_43.Size = New System.Drawing.Size(15, 14)
        Me.BLC_43.TabIndex = 27
        Me.BLC_43.UseVisualStyleBackColor = True

        Me.BLC_45.AutoSize = True
        Me.BLC_45.Enabled = False
        Me.BLC_45.Location = New System.Drawing.Point(104, 67)
        Me.BLC_45.Name = "BLC_45"
        Me.BLC_45.Size = New System.Drawing.Size(15, 14)
        Me.BLC_45.TabIndex = 26
        Me.BLC_45.UseVisualStyleBackColor = True

        Me.BLC_46.AutoSize = True
        Me.BLC_46.Enabled = False
        Me.BLC_46.Location = New System.Drawing.Point(104, 79)
        Me.BLC_46.Name = "BLC_46"
        Me.BLC_46.Size = New System.Drawing.Size(15, 14)
        Me.BLC_46.TabIndex = 21
        Me.BLC_46.UseVisualStyleBackColor = True

        Me.BLC_42.AutoSize = True
        Me.BLC_42.Enabled = False
        Me.BLC_42.Location = New System.Drawing.Point(104, 31)
        Me.BLC_42.Name = "BLC_42"
        Me.BLC_42.Size = New System.Drawing.Size(15, 14)
        Me.BLC_42.TabIndex = 25
        Me.BLC_42.UseVisualStyleBackColor = True

        Me.BLC_44.AutoSize = True
        Me.BLC_44.Enabled = False
        Me.BLC_44.Location = New System.Drawing.Point(104, 55)
        Me.BLC_44.Name = "BLC_44"
        Me.BLC_44.Size = New System.Drawing.Size(15, 14)
        Me.BLC_44.TabIndex = 18
        Me.BLC_44.UseVisualStyleBackColor = True

        Me.BLC_36.AutoSize = True
        Me.BLC_36.Enabled = False
        Me.BLC_36.Location = New System.Drawing.Point(92, 79)
        Me.BLC_36.Name = "BLC_36"
        Me.BLC_36.Size = New System.Drawing.Size(15, 14)
        Me.BLC_36.TabIndex = 24
        Me.BLC_36.UseVisualStyleBackColor = True

        Me.BLC_35.AutoSize = True
        Me.BLC_35.Enabled = False
        Me.BLC_35.Location = New System.Drawing.Point(92, 67)
        Me.BLC_35.Name = "BLC_35"
        Me.BLC_35.Size = New System.Drawing.Size(15, 14)
        Me.BLC_35.TabIndex = 23
        Me.BLC_35.UseVisualStyleBackColor = True

        Me.BLC_34.AutoSize = True
        Me.BLC_34.Enabled = False
        Me.BLC_34.Location = New System.Drawing.Point(92, 55)
        Me.BLC_34.Name = "BLC_34"
        Me.BLC_34.Size = New System.Drawing.Size(15, 14)
        Me.BLC_34.TabIndex = 22
        Me.BLC_34.UseVisualStyleBackColor = True

        Me.BLC_33.AutoSize = True
        Me.BLC_33.Enabled = False
        Me.BLC_33.Location = New System.Drawing.Point(92, 43)
        Me.BLC_33.Name = "BLC_33"
        Me.BLC_33.Size = New System.Drawing.Size(15, 14)
        Me.BLC_33.TabIndex = 20
        Me.BLC_33.UseVisualStyleBackColor = True

        Me.BLC_32.AutoSize = True
        Me.BLC_32.Enabled = False
        Me.BLC_32.Location = New System.Drawing.Point(92, 31)
        Me.BLC_32.Name = "BLC_32"
        Me.BLC_32.Size = New System.Drawing.Size(15, 14)
        Me.BLC_32.TabIndex = 19
        Me.BLC_32.UseVisualStyleBackColor = True

        Me.BLC_41.AutoSize = True
        Me.BLC_41.Enabled = False
        Me.BLC_41.Location = New System.Drawing.Point(104, 19)
        Me.BLC_41.Name = "BLC_41"
        Me.BLC_41.Size = New System.Drawing.Size(15, 14)
        Me.BLC_41.TabIndex = 17
        Me.BLC_41.UseVisualStyleBackColor = True

        Me.BLC_31.AutoSize = True
        Me.BLC_31.Enabled = False
        Me.BLC_31.Location = New System.Drawing.Point(92, 19)
        Me.BLC_31.Name = "BLC_31"
        Me.BLC_31.Size = New System.Drawing.Size(15, 14)
        Me.BLC_31.TabIndex = 16
        Me.BLC_31.UseVisualStyleBackColor = True

        Me.BLC_26.AutoSize = True
        Me.BLC_26.Enabled = False
        Me.BLC_26.Location = New System.Drawing.Point(80, 79)
        Me.BLC_26.Name = "BLC_26"
        Me.BLC_26.Size = New System.Drawing.Size(15, 14)
        Me.BLC_26.TabIndex = 9
        Me.BLC_26.UseVisualStyleBackColor = True

        Me.BLC_23.AutoSize = True
        Me.BLC_23.Enabled = False
        Me.BLC_23.Location = New System.Drawing.Point(80, 43)
        Me.BLC_23.Name = "BLC_23"
        Me.BLC_23.Size = New System.Drawing.Size(15, 14)
        Me.BLC_23.TabIndex = 15
        Me.BLC_23.UseVisualStyleBackColor = True

        Me.BLC_25.AutoSize = True
        Me.BLC_25.Enabled = False
        Me.BLC_25.Location = New System.Drawing.Point(80, 67)
        Me.BLC_25.Name = "BLC_25"
        Me.BLC_25.Size = New System.Drawing.Size(15, 14)
        Me.BLC_25.TabIndex = 8
        Me.BLC_25.UseVisualStyleBackColor = True

        Me.BLC_22.AutoSize = True
        Me.BLC_22.Enabled = False
        Me.BLC_22.Location = New System.Drawing.Point(80, 31)
        Me.BLC_22.Name = "BLC_22"
        Me.BLC_22.Size = New System.Drawing.Size(15, 14)
        Me.BLC_22.TabIndex = 14
        Me.BLC_22.UseVisualStyleBackColor = True

        Me.BLC_24.AutoSize = True
        Me.BLC_24.Enabled = False
        Me.BLC_24.Location = New System.Drawing.Point(80, 55)
        Me.BLC_24.Name = "BLC_24"
        Me.BLC_24.Size = New System.Drawing.Size(15, 14)
        Me.BLC_24.TabIndex = 7
        Me.BLC_24.UseVisualStyleBackColor = True

        Me.BLC_21.AutoSize = True
        Me.BLC_21.Enabled = False
        Me.BLC_21.Location = New System.Drawing.Point(80, 19)
        Me.BLC_21.Name = "BLC_21"
        Me.BLC_21.Size = New System.Drawing.Size(15, 14)
        Me.BLC_21.TabIndex = 13
        Me.BLC_21.UseVisualStyleBackColor = True

        Me.BLC_16.AutoSize = True
        Me.BLC_16.Enabled = False
        Me.BLC_16.Location = New System.Drawing.Point(68, 79)
        Me.BLC_16.Name = "BLC_16"
        Me.BLC_16.Size = New System.Drawing.Size(15, 14)
        Me.BLC_16.TabIndex = 12
        Me.BLC_16.UseVisualStyleBackColor = True

        Me.BLC_15.AutoSize = True
        Me.BLC_15.Enabled = False
        Me.BLC_15.Location = New System.Drawing.Point(68, 67)
        Me.BLC_15.Name = "BLC_15"
        Me.BLC_15.Size = New System.Drawing.Size(15, 14)
        Me.BLC_15.TabIndex = 11
        Me.BLC_15.UseVisualStyleBackColor = True

        Me.BLC_14.AutoSize = True
        Me.BLC_14.Enabled = False
        Me.BLC_14.Location = New System.Drawing.Point(68, 55)
        Me.BLC_14.Name = "BLC_14"
        Me.BLC_14.Size = New System.Drawing.Size(15, 14)
        Me.BLC_14.TabIndex = 10
        Me.BLC_14.UseVisualStyleBackColor = True

        Me.BLC_13.AutoSize = True
        Me.BLC_13.Enabled = False
        Me.BLC_13.Location = New System.Drawing.Point(68, 43)
        Me.BLC_13.Name = "BLC_13"
        Me.BLC_13.Size = New System.Drawing.Size(15, 14)
        Me.BLC_13.TabIndex = 9
        Me.BLC_13.UseVisualStyleBackColor = True

        Me.BLC_12.AutoSize = True
        Me.BLC_12.Enabled = False
        Me.BLC_12.Location = New System.Drawing.Point(68, 31)
        Me.BLC_12.Name = "BLC_12"
        Me.BLC_12.Size = New System.Drawing.Size(15, 14)
        Me.BLC_12.TabIndex = 8
        Me.BLC_12.UseVisualStyleBackColor = True

        Me.BLC_11.AutoSize = True
        Me.BLC_11.Enabled = False
        Me.BLC_11.Location = New System.Drawing.Point(68, 19)
        Me.BLC_11.Name = "BLC_11"
        Me.BLC_11.Size = New System.Drawing.Size(15, 14)
        Me.BLC_11.TabIndex = 7
        Me.BLC_11.UseVisualStyleBackColor = True

        Me.BLC_Peak_numeric.Enabled = False
        Me.BLC_Peak_numeric.Location = New System.Drawing.Point(66, 101)
        Me.BLC_Peak_numeric.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.BLC_Peak_numeric.Name = "BLC_Peak_numeric"
        Me.BLC_Peak_numeric.Size = New System.Drawing.Size(45, 20)
        Me.BLC_Peak_numeric.TabIndex = 2

        Me.BLC_Peak_radio.AutoSize = True
        Me.BLC_Peak_radio.Location = New System.Drawing.Point(6, 101)
        Me.BLC_Peak_radio.Name = "BLC_Peak_radio"
        Me.BLC_Peak_radio.Size = New System.Drawing.Size(50, 17)
        Me.BLC_Peak_radio.TabIndex = 1
        Me.BLC_Peak_radio.Text = "Peak"
        Me.ToolTip1.SetToolTip(Me.BLC_Peak_radio, "Adjusting the peak level will allow you to control the total amount of Back Light" & _
                " Compensation.")
        Me.BLC_Peak_radio.UseVisualStyleBackColor = True

        Me.BLC_ON_radio.AutoSize = True
        Me.BLC_ON_radio.Location = New System.Drawing.Point(6, 39)
        Me.BLC_ON_radio.Name = "BLC_ON_radio"
        Me.BLC_ON_radio.Size = New System.Drawing.Size(41, 17)
        Me.BLC_ON_radio.TabIndex = 0
        Me.BLC_ON_radio.Text = "ON"
        Me.ToolTip1.SetToolTip(Me.BLC_ON_radio, resources.GetString("BLC_ON_radio.ToolTip"))
        Me.BLC_ON_radio.UseVisualStyleBackColor = True

        Me.ALC_ELC_grp.Controls.Add(Me.Label26)
        Me.ALC_ELC_grp.Controls.Add(Me.ALC_Numeric)
        Me.ALC_ELC_grp.Controls.Add(Me.ALC_combo)
        Me.ALC_ELC_grp.Controls.Add(Me.ALC_radio)
        Me.ALC_ELC_grp.Controls.Add(Me.ELC_radio)
        Me.ALC_ELC_grp.Location = New System.Drawing.Point(12, 33)
        Me.ALC_ELC_grp.Name = "ALC_ELC_grp"
        Me.ALC_ELC_grp.Size = New System.Drawing.Size(196, 84)
        Me.ALC_ELC_grp.TabIndex = 5
        Me.ALC_ELC_grp.TabStop = False
        Me.ALC_ELC_grp.Text = "Exposure Control"

        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(74, 57)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(33, 13)
        Me.Label26.TabIndex = 6
        Me.Label26.Text = "Level"

        Me.ALC_Numeric.Location = New System.Drawing.Point(128, 53)
        Me.ALC_Numeric.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.ALC_Numeric.Name = "ALC_Numeric"
        Me.ALC_Numeric.Size = New System.Drawing.Size(48, 20)
        Me.ALC_Numeric.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.ALC_Numeric, resources.GetString("ALC_Numeric.ToolTip"))

        Me.ALC_combo.FormattingEnabled = True
        Me.ALC_combo.Items.AddRange(New Object() {"OFF", "1/100", "1/120", "1/180", "1/250", "1/350", "1/500", "1/750", "1/1000", "1/1500", "1/2000", "1/3000", "1/4000", "1/6000", "1/8000", "1/12000"})
        Me.ALC_combo.Location = New System.Drawing.Point(77, 21)
        Me.ALC_combo.Name = "ALC_combo"
        Me.ALC_combo.Size = New System.Drawing.Size(66, 21)
        Me.ALC_combo.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.ALC_combo, resources.GetString("ALC_combo.ToolTip"))

        Me.ALC_radio.AutoSize = True
        Me.ALC_radio.Checked = True
        Me.ALC_radio.Location = New System.Drawing.Point(6, 31)
        Me.ALC_radio.Name = "ALC_radio"
        Me.ALC_radio.Size = New System.Drawing.Size(45, 17)
        Me.ALC_radio.TabIndex = 2
        Me.ALC_radio.TabStop = True
        Me.ALC_radio.Text = "ALC"
        Me.ToolTip1.SetToolTip(Me.ALC_radio, resources.GetString("ALC_radio.ToolTip"))
        Me.ALC_radio.UseVisualStyleBackColor = True

        Me.ELC_radio.AutoSize = True
        Me.ELC_radio.Location = New System.Drawing.Point(6, 61)
        Me.ELC_radio.Name = "ELC_radio"
        Me.ELC_radio.Size = New System.Drawing.Size(45, 17)
        Me.ELC_radio.TabIndex = 5
        Me.ELC_radio.Text = "ELC"
        Me.ToolTip1.SetToolTip(Me.ELC_radio, resources.GetString("ELC_radio.ToolTip"))
        Me.ELC_radio.UseVisualStyleBackColor = True

        Me.SenseUp_lbl.AutoSize = True
        Me.SenseUp_lbl.Location = New System.Drawing.Point(22, 12)
        Me.SenseUp_lbl.Name = "SenseUp_lbl"
        Me.SenseUp_lbl.Size = New System.Drawing.Size(54, 13)
        Me.SenseUp_lbl.TabIndex = 2
        Me.SenseUp_lbl.Text = "Sense Up"
        Me.ToolTip1.SetToolTip(Me.SenseUp_lbl, resources.GetString("SenseUp_lbl.ToolTip"))

        Me.SensUp_combo.FormattingEnabled = True
        Me.SensUp_combo.Items.AddRange(New Object() {"OFF", "2X", "4X", "6X", "8X", "12X", "16X", "24X", "32X", "48X", "64X", "96X", "128X"})
        Me.SensUp_combo.Location = New System.Drawing.Point(77, 6)
        Me.SensUp_combo.Name = "SensUp_combo"
        Me.SensUp_combo.Size = New System.Drawing.Size(50, 21)
        Me.SensUp_combo.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.SensUp_combo, resources.GetString("SensUp_combo.ToolTip"))

        Me.ShapeContainer6.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer6.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer6.Name = "ShapeContainer6"
        Me.ShapeContainer6.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LED1})
        Me.ShapeContainer6.Size = New System.Drawing.Size(430, 514)
        Me.ShapeContainer6.TabIndex = 33
        Me.ShapeContainer6.TabStop = False

        Me.LED1.BackColor = System.Drawing.Color.Lime
        Me.LED1.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.LED1.Location = New System.Drawing.Point(3, 8)
        Me.LED1.Name = "LED1"
        Me.LED1.Size = New System.Drawing.Size(15, 15)

        Me.TabPage7.Controls.Add(Me.Capture_GRP)
        Me.TabPage7.Controls.Add(Me.Video_grp)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(436, 520)
        Me.TabPage7.TabIndex = 4
        Me.TabPage7.Text = "Video"
        Me.TabPage7.UseVisualStyleBackColor = True

        Me.Capture_GRP.Controls.Add(Me.Reticule_lbl)
        Me.Capture_GRP.Controls.Add(Me.B_reticule_Check)
        Me.Capture_GRP.Controls.Add(Me.W_Reticule_check)
        Me.Capture_GRP.Controls.Add(Me.Histogram_Check)
        Me.Capture_GRP.Controls.Add(Me.Label65)
        Me.Capture_GRP.Controls.Add(Me.VMode_size_Combo)
        Me.Capture_GRP.Controls.Add(Me.Cap_label)
        Me.Capture_GRP.Controls.Add(Me.Cap_Path_Button)
        Me.Capture_GRP.Controls.Add(Me.FrameCap_button)
        Me.Capture_GRP.Controls.Add(Me.Armed_Check)
        Me.Capture_GRP.Controls.Add(Me.TIFF_Check)
        Me.Capture_GRP.Controls.Add(Me.JPG_Check)
        Me.Capture_GRP.Controls.Add(Me.BMP_Check)
        Me.Capture_GRP.Controls.Add(Me.Label64)
        Me.Capture_GRP.Controls.Add(Me.Label63)
        Me.Capture_GRP.Controls.Add(Me.xsharp_Check)
        Me.Capture_GRP.Controls.Add(Me.sharp_check)
        Me.Capture_GRP.Controls.Add(Me.Interlaced_Text)
        Me.Capture_GRP.Controls.Add(Me.DeInterlace_Check)
        Me.Capture_GRP.Controls.Add(Me.Smooth_Check)
        Me.Capture_GRP.Controls.Add(Me.SNR_Check)
        Me.Capture_GRP.Controls.Add(Me.Lowpass_check)
        Me.Capture_GRP.Controls.Add(Me.Gaus_Check)
        Me.Capture_GRP.Controls.Add(Me.video_fmt_grp)
        Me.Capture_GRP.Controls.Add(Me.Label62)
        Me.Capture_GRP.Controls.Add(Me.Capture_label)
        Me.Capture_GRP.Controls.Add(Me.Vid_Stop_Button)
        Me.Capture_GRP.Controls.Add(Me.Vid_Capture_Button)
        Me.Capture_GRP.Controls.Add(Me.Path_Button)
        Me.Capture_GRP.Controls.Add(Me.Pathtext)
        Me.Capture_GRP.Controls.Add(Me.ShapeContainer5)
        Me.Capture_GRP.Location = New System.Drawing.Point(7, 263)
        Me.Capture_GRP.Name = "Capture_GRP"
        Me.Capture_GRP.Size = New System.Drawing.Size(423, 254)
        Me.Capture_GRP.TabIndex = 34
        Me.Capture_GRP.TabStop = False
        Me.Capture_GRP.Text = "Capture Control"

        Me.Reticule_lbl.AutoSize = True
        Me.Reticule_lbl.BackColor = System.Drawing.Color.White
        Me.Reticule_lbl.Location = New System.Drawing.Point(329, 0)
        Me.Reticule_lbl.Name = "Reticule_lbl"
        Me.Reticule_lbl.Size = New System.Drawing.Size(46, 13)
        Me.Reticule_lbl.TabIndex = 90
        Me.Reticule_lbl.Text = "Reticule"
        Me.Reticule_lbl.Visible = False

        Me.B_reticule_Check.AutoSize = True
        Me.B_reticule_Check.Location = New System.Drawing.Point(306, 19)
        Me.B_reticule_Check.Name = "B_reticule_Check"
        Me.B_reticule_Check.Size = New System.Drawing.Size(54, 17)
        Me.B_reticule_Check.TabIndex = 1
        Me.B_reticule_Check.Text = "White"
        Me.ToolTip1.SetToolTip(Me.B_reticule_Check, "This will overlay a white reticule for measurements.")
        Me.B_reticule_Check.UseVisualStyleBackColor = True
        Me.B_reticule_Check.Visible = False

        Me.W_Reticule_check.AutoSize = True
        Me.W_Reticule_check.Location = New System.Drawing.Point(307, 42)
        Me.W_Reticule_check.Name = "W_Reticule_check"
        Me.W_Reticule_check.Size = New System.Drawing.Size(53, 17)
        Me.W_Reticule_check.TabIndex = 0
        Me.W_Reticule_check.Text = "Black"
        Me.ToolTip1.SetToolTip(Me.W_Reticule_check, "This will overlay a black reticule for measurements.")
        Me.W_Reticule_check.UseVisualStyleBackColor = True
        Me.W_Reticule_check.Visible = False

        Me.Histogram_Check.AutoSize = True
        Me.Histogram_Check.Location = New System.Drawing.Point(207, 99)
        Me.Histogram_Check.Name = "Histogram_Check"
        Me.Histogram_Check.Size = New System.Drawing.Size(73, 17)
        Me.Histogram_Check.TabIndex = 89
        Me.Histogram_Check.Text = "Histogram"
        Me.ToolTip1.SetToolTip(Me.Histogram_Check, "Checking this box brings up a histogram window.")
        Me.Histogram_Check.UseVisualStyleBackColor = True

        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(170, 232)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(27, 13)
        Me.Label65.TabIndex = 86
        Me.Label65.Text = "Size"

        Me.VMode_size_Combo.FormattingEnabled = True
        Me.VMode_size_Combo.Items.AddRange(New Object() {"640 X 480", "800 X 600", "720 X 480", "1024 X 768"})
        Me.VMode_size_Combo.Location = New System.Drawing.Point(82, 227)
        Me.VMode_size_Combo.Name = "VMode_size_Combo"
        Me.VMode_size_Combo.Size = New System.Drawing.Size(82, 21)
        Me.VMode_size_Combo.TabIndex = 85
        Me.ToolTip1.SetToolTip(Me.VMode_size_Combo, "This allows you to select the size of photos that are saved." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "There are 4 sizes to choose from.  This " & _
                "also changes the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "size of the preview window.")

        Me.Cap_label.AutoSize = True
        Me.Cap_label.Location = New System.Drawing.Point(164, 197)
        Me.Cap_label.Name = "Cap_label"
        Me.Cap_label.Size = New System.Drawing.Size(31, 13)
        Me.Cap_label.TabIndex = 83
        Me.Cap_label.Text = "none"

        Me.Cap_Path_Button.Location = New System.Drawing.Point(83, 192)
        Me.Cap_Path_Button.Name = "Cap_Path_Button"
        Me.Cap_Path_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cap_Path_Button.TabIndex = 82
        Me.Cap_Path_Button.Text = "Path"
        Me.ToolTip1.SetToolTip(Me.Cap_Path_Button, resources.GetString("Cap_Path_Button.ToolTip"))
        Me.Cap_Path_Button.UseVisualStyleBackColor = True

        Me.FrameCap_button.Location = New System.Drawing.Point(5, 192)
        Me.FrameCap_button.Name = "FrameCap_button"
        Me.FrameCap_button.Size = New System.Drawing.Size(75, 23)
        Me.FrameCap_button.TabIndex = 81
        Me.FrameCap_button.Text = "Snapshot"
        Me.FrameCap_button.UseVisualStyleBackColor = True

        Me.Armed_Check.AutoSize = True
        Me.Armed_Check.Location = New System.Drawing.Point(7, 231)
        Me.Armed_Check.Name = "Armed_Check"
        Me.Armed_Check.Size = New System.Drawing.Size(56, 17)
        Me.Armed_Check.TabIndex = 80
        Me.Armed_Check.Text = "Armed"
        Me.ToolTip1.SetToolTip(Me.Armed_Check, resources.GetString("Armed_Check.ToolTip"))
        Me.Armed_Check.UseVisualStyleBackColor = True

        Me.TIFF_Check.AutoSize = True
        Me.TIFF_Check.Location = New System.Drawing.Point(369, 231)
        Me.TIFF_Check.Name = "TIFF_Check"
        Me.TIFF_Check.Size = New System.Drawing.Size(48, 17)
        Me.TIFF_Check.TabIndex = 79
        Me.TIFF_Check.Text = "TIFF"
        Me.TIFF_Check.UseVisualStyleBackColor = True

        Me.JPG_Check.AutoSize = True
        Me.JPG_Check.Location = New System.Drawing.Point(317, 231)
        Me.JPG_Check.Name = "JPG_Check"
        Me.JPG_Check.Size = New System.Drawing.Size(46, 17)
        Me.JPG_Check.TabIndex = 78
        Me.JPG_Check.Text = "JPG"
        Me.JPG_Check.UseVisualStyleBackColor = True

        Me.BMP_Check.AutoSize = True
        Me.BMP_Check.Location = New System.Drawing.Point(262, 231)
        Me.BMP_Check.Name = "BMP_Check"
        Me.BMP_Check.Size = New System.Drawing.Size(49, 17)
        Me.BMP_Check.TabIndex = 77
        Me.BMP_Check.Text = "BMP"
        Me.BMP_Check.UseVisualStyleBackColor = True

        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(179, 180)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(76, 13)
        Me.Label64.TabIndex = 76
        Me.Label64.Text = "Frame Capture"

        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.White
        Me.Label63.Location = New System.Drawing.Point(204, -2)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(34, 13)
        Me.Label63.TabIndex = 74
        Me.Label63.Text = "Filters"

        Me.xsharp_Check.AutoSize = True
        Me.xsharp_Check.Location = New System.Drawing.Point(207, 38)
        Me.xsharp_Check.Name = "xsharp_Check"
        Me.xsharp_Check.Size = New System.Drawing.Size(76, 17)
        Me.xsharp_Check.TabIndex = 73
        Me.xsharp_Check.Text = "X-Sharpen"
        Me.ToolTip1.SetToolTip(Me.xsharp_Check, resources.GetString("xsharp_Check.ToolTip"))
        Me.xsharp_Check.UseVisualStyleBackColor = True

        Me.sharp_check.AutoSize = True
        Me.sharp_check.Location = New System.Drawing.Point(207, 19)
        Me.sharp_check.Name = "sharp_check"
        Me.sharp_check.Size = New System.Drawing.Size(66, 17)
        Me.sharp_check.TabIndex = 71
        Me.sharp_check.Text = "Sharpen"
        Me.ToolTip1.SetToolTip(Me.sharp_check, "The Sharpen filter allows increased Contrast and Sharpness while preserving the " & _
                "details in the images.")
        Me.sharp_check.UseVisualStyleBackColor = True

        Me.Interlaced_Text.AutoSize = True
        Me.Interlaced_Text.Location = New System.Drawing.Point(102, 59)
        Me.Interlaced_Text.Name = "Interlaced_Text"
        Me.Interlaced_Text.Size = New System.Drawing.Size(96, 13)
        Me.Interlaced_Text.TabIndex = 70
        Me.Interlaced_Text.Text = "(Video Interlaced?)"

        Me.DeInterlace_Check.AutoSize = True
        Me.DeInterlace_Check.Location = New System.Drawing.Point(23, 58)
        Me.DeInterlace_Check.Name = "DeInterlace_Check"
        Me.DeInterlace_Check.Size = New System.Drawing.Size(84, 17)
        Me.DeInterlace_Check.TabIndex = 69
        Me.DeInterlace_Check.Text = "De-Interlace"
        Me.ToolTip1.SetToolTip(Me.DeInterlace_Check, resources.GetString("DeInterlace_Check.ToolTip"))
        Me.DeInterlace_Check.UseVisualStyleBackColor = True

        Me.Smooth_Check.AutoSize = True

    End Sub

End Class
