Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Text
Imports System.Threading
Imports VideoLabBasicVCL
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.ComponentModel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        '
        'Smooth_Check
        '
        Me.Smooth_Check.Location = New System.Drawing.Point(23, 99)
        Me.Smooth_Check.Name = "Smooth_Check"
        Me.Smooth_Check.Size = New System.Drawing.Size(62, 17)
        Me.Smooth_Check.TabIndex = 68
        Me.Smooth_Check.Text = "Smooth"
        Me.ToolTip1.SetToolTip(Me.Smooth_Check, resources.GetString("Smooth_Check.ToolTip"))
        Me.Smooth_Check.UseVisualStyleBackColor = True
        '
        'SNR_Check
        '
        Me.SNR_Check.AutoSize = True
        Me.SNR_Check.Location = New System.Drawing.Point(23, 78)
        Me.SNR_Check.Name = "SNR_Check"
        Me.SNR_Check.Size = New System.Drawing.Size(135, 17)
        Me.SNR_Check.TabIndex = 67
        Me.SNR_Check.Text = "Static Noise Reduction"
        Me.ToolTip1.SetToolTip(Me.SNR_Check, "The static noise reduction filter reduces random noise" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in the image while m" & _
        "aintaining contrast. This helps MPEG" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "compression and slightly i" & _
        "mproves image quality.")
        Me.SNR_Check.UseVisualStyleBackColor = True
        '
        'Lowpass_check
        '
        Me.Lowpass_check.AutoSize = True
        Me.Lowpass_check.Location = New System.Drawing.Point(23, 38)
        Me.Lowpass_check.Name = "Lowpass_check"
        Me.Lowpass_check.Size = New System.Drawing.Size(68, 17)
        Me.Lowpass_check.TabIndex = 66
        Me.Lowpass_check.Text = "Lowpass"
        Me.ToolTip1.SetToolTip(Me.Lowpass_check, resources.GetString("Lowpass_check.ToolTip"))
        Me.Lowpass_check.UseVisualStyleBackColor = True
        '
        'Gaus_Check
        '
        Me.Gaus_Check.AutoSize = True
        Me.Gaus_Check.Location = New System.Drawing.Point(23, 19)
        Me.Gaus_Check.Name = "Gaus_Check"
        Me.Gaus_Check.Size = New System.Drawing.Size(70, 17)
        Me.Gaus_Check.TabIndex = 65
        Me.Gaus_Check.Text = "Gaussian"
        Me.ToolTip1.SetToolTip(Me.Gaus_Check, resources.GetString("Gaus_Check.ToolTip"))
        Me.Gaus_Check.UseVisualStyleBackColor = True
        '
        'video_fmt_grp
        '
        Me.video_fmt_grp.Controls.Add(Me.MPG_Radio)
        Me.video_fmt_grp.Controls.Add(Me.AVI_radio)
        Me.video_fmt_grp.Location = New System.Drawing.Point(313, 145)
        Me.video_fmt_grp.Name = "video_fmt_grp"
        Me.video_fmt_grp.Size = New System.Drawing.Size(102, 35)
        Me.video_fmt_grp.TabIndex = 63
        Me.video_fmt_grp.TabStop = False
        Me.video_fmt_grp.Text = "Format"
        Me.ToolTip1.SetToolTip(Me.video_fmt_grp, resources.GetString("video_fmt_grp.ToolTip"))
        '
        'MPG_Radio
        '
        Me.MPG_Radio.AutoSize = True
        Me.MPG_Radio.Location = New System.Drawing.Point(54, 14)
        Me.MPG_Radio.Name = "MPG_Radio"
        Me.MPG_Radio.Size = New System.Drawing.Size(49, 17)
        Me.MPG_Radio.TabIndex = 1
        Me.MPG_Radio.Text = "MPG"
        Me.MPG_Radio.UseVisualStyleBackColor = True
        '
        'AVI_radio
        '
        Me.AVI_radio.AutoSize = True
        Me.AVI_radio.Checked = True
        Me.AVI_radio.Location = New System.Drawing.Point(6, 14)
        Me.AVI_radio.Name = "AVI_radio"
        Me.AVI_radio.Size = New System.Drawing.Size(42, 17)
        Me.AVI_radio.TabIndex = 0
        Me.AVI_radio.TabStop = True
        Me.AVI_radio.Text = "AVI"
        Me.AVI_radio.UseVisualStyleBackColor = True
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(181, 117)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(74, 13)
        Me.Label62.TabIndex = 62
        Me.Label62.Text = "Video Capture"
        '
        'Capture_label
        '
        Me.Capture_label.AutoSize = True
        Me.Capture_label.BackColor = System.Drawing.Color.Red
        Me.Capture_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Capture_label.Location = New System.Drawing.Point(86, 155)
        Me.Capture_label.Name = "Capture_label"
        Me.Capture_label.Size = New System.Drawing.Size(137, 25)
        Me.Capture_label.TabIndex = 60
        Me.Capture_label.Text = "CAPTURING"
        Me.Capture_label.Visible = False
        '
        'Vid_Stop_Button
        '
        Me.Vid_Stop_Button.Location = New System.Drawing.Point(5, 157)
        Me.Vid_Stop_Button.Name = "Vid_Stop_Button"
        Me.Vid_Stop_Button.Size = New System.Drawing.Size(75, 23)
        Me.Vid_Stop_Button.TabIndex = 3
        Me.Vid_Stop_Button.Text = "Stop"
        Me.ToolTip1.SetToolTip(Me.Vid_Stop_Button, "Click Stop to end the capture to disk.")
        Me.Vid_Stop_Button.UseVisualStyleBackColor = True
        '
        'Vid_Capture_Button
        '
        Me.Vid_Capture_Button.Location = New System.Drawing.Point(5, 128)
        Me.Vid_Capture_Button.Name = "Vid_Capture_Button"
        Me.Vid_Capture_Button.Size = New System.Drawing.Size(75, 23)
        Me.Vid_Capture_Button.TabIndex = 2
        Me.Vid_Capture_Button.Text = "Start"
        Me.ToolTip1.SetToolTip(Me.Vid_Capture_Button, "Click Start to begin capturing the video signal to file.")
        Me.Vid_Capture_Button.UseVisualStyleBackColor = True
        '
        'Path_Button
        '
        Me.Path_Button.Location = New System.Drawing.Point(83, 128)
        Me.Path_Button.Name = "Path_Button"
        Me.Path_Button.Size = New System.Drawing.Size(75, 23)
        Me.Path_Button.TabIndex = 1
        Me.Path_Button.Text = "Path"
        Me.ToolTip1.SetToolTip(Me.Path_Button, resources.GetString("Path_Button.ToolTip"))
        Me.Path_Button.UseVisualStyleBackColor = True
        '
        'Pathtext
        '
        Me.Pathtext.AutoSize = True
        Me.Pathtext.Location = New System.Drawing.Point(164, 133)
        Me.Pathtext.Name = "Pathtext"
        Me.Pathtext.Size = New System.Drawing.Size(31, 13)
        Me.Pathtext.TabIndex = 0
        Me.Pathtext.Text = "none"
        '
        'ShapeContainer5
        '
        Me.ShapeContainer5.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer5.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer5.Name = "ShapeContainer5"
        Me.ShapeContainer5.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer5.Size = New System.Drawing.Size(417, 235)
        Me.ShapeContainer5.TabIndex = 61
        Me.ShapeContainer5.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 287
        Me.LineShape3.X2 = 287
        Me.LineShape3.Y1 = 107
        Me.LineShape3.Y2 = -8
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 2
        Me.LineShape2.X2 = 411
        Me.LineShape2.Y1 = 172
        Me.LineShape2.Y2 = 172
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 3
        Me.LineShape1.X2 = 412
        Me.LineShape1.Y1 = 107
        Me.LineShape1.Y2 = 107
        '
        'Video_grp
        '
        Me.Video_grp.Controls.Add(Me.NSN_Check)
        Me.Video_grp.Controls.Add(Me.Label61)
        Me.Video_grp.Controls.Add(Me.defaultsbutton)
        Me.Video_grp.Controls.Add(Me.previewcheck)
        Me.Video_grp.Controls.Add(Me.sourcebutton)
        Me.Video_grp.Controls.Add(Me.devicebutton)
        Me.Video_grp.Controls.Add(Me.whitebalancebar)
        Me.Video_grp.Controls.Add(Me.sharpnessbar)
        Me.Video_grp.Controls.Add(Me.saturationbar)
        Me.Video_grp.Controls.Add(Me.Huebar)
        Me.Video_grp.Controls.Add(Me.gammabar)
        Me.Video_grp.Controls.Add(Me.gain2bar)
        Me.Video_grp.Controls.Add(Me.gammatext)
        Me.Video_grp.Controls.Add(Me.huecheck)
        Me.Video_grp.Controls.Add(Me.saturationcheck)
        Me.Video_grp.Controls.Add(Me.sharpnesscheck)
        Me.Video_grp.Controls.Add(Me.whitebalancecheck)
        Me.Video_grp.Controls.Add(Me.gammacheck)
        Me.Video_grp.Controls.Add(Me.gaincheck)
        Me.Video_grp.Controls.Add(Me.contcheck)
        Me.Video_grp.Controls.Add(Me.sharpnesstext)
        Me.Video_grp.Controls.Add(Me.saturationtext)
        Me.Video_grp.Controls.Add(Me.gaintext)
        Me.Video_grp.Controls.Add(Me.brightcheck)
        Me.Video_grp.Controls.Add(Me.whitebalancetext)
        Me.Video_grp.Controls.Add(Me.conttext)
        Me.Video_grp.Controls.Add(Me.huetext)
        Me.Video_grp.Controls.Add(Me.brighttext)
        Me.Video_grp.Controls.Add(Me.Label70)
        Me.Video_grp.Controls.Add(Me.Label71)
        Me.Video_grp.Controls.Add(Me.Label72)
        Me.Video_grp.Controls.Add(Me.Label73)
        Me.Video_grp.Controls.Add(Me.Label74)
        Me.Video_grp.Controls.Add(Me.Label75)
        Me.Video_grp.Controls.Add(Me.Label76)
        Me.Video_grp.Controls.Add(Me.Label77)
        Me.Video_grp.Controls.Add(Me.cont_bar)
        Me.Video_grp.Controls.Add(Me.Bright_bar)
        Me.Video_grp.Location = New System.Drawing.Point(3, 8)
        Me.Video_grp.Name = "Video_grp"
        Me.Video_grp.Size = New System.Drawing.Size(430, 250)
        Me.Video_grp.TabIndex = 33
        Me.Video_grp.TabStop = False
        Me.Video_grp.Text = "Video Control"
        '
        'NSN_Check
        '
        Me.NSN_Check.AutoSize = True
        Me.NSN_Check.Location = New System.Drawing.Point(248, 223)
        Me.NSN_Check.Name = "NSN_Check"
        Me.NSN_Check.Size = New System.Drawing.Size(79, 17)
        Me.NSN_Check.TabIndex = 75
        Me.NSN_Check.Text = "NSN Mode"
        Me.ToolTip1.SetToolTip(Me.NSN_Check, "Check here to allow the best compatability with http://nightskiesnetwork.com" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This will dis" & _
        "able the video preview and video capture features, which are incompatible" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with the broad" & _
        "cast at this time.")
        Me.NSN_Check.UseVisualStyleBackColor = True
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(375, 12)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(41, 13)
        Me.Label61.TabIndex = 74
        Me.Label61.Text = "Default"
        '
        'defaultsbutton
        '
        Me.defaultsbutton.Location = New System.Drawing.Point(345, 219)
        Me.defaultsbutton.Name = "defaultsbutton"
        Me.defaultsbutton.Size = New System.Drawing.Size(75, 23)
        Me.defaultsbutton.TabIndex = 59
        Me.defaultsbutton.Text = "Defaults"
        Me.ToolTip1.SetToolTip(Me.defaultsbutton, "Reset all Video Controls back to the video capture device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "manufacturer default settings.")
        Me.defaultsbutton.UseVisualStyleBackColor = True
        '
        'previewcheck
        '
        Me.previewcheck.AutoSize = True
        Me.previewcheck.Location = New System.Drawing.Point(178, 223)
        Me.previewcheck.Name = "previewcheck"
        Me.previewcheck.Size = New System.Drawing.Size(64, 17)
        Me.previewcheck.TabIndex = 70
        Me.previewcheck.Text = "Preview"
        Me.ToolTip1.SetToolTip(Me.previewcheck, "Check this box to open a preview window.")
        Me.previewcheck.UseVisualStyleBackColor = True
        '
        'sourcebutton
        '
        Me.sourcebutton.Location = New System.Drawing.Point(86, 219)
        Me.sourcebutton.Name = "sourcebutton"
        Me.sourcebutton.Size = New System.Drawing.Size(75, 23)
        Me.sourcebutton.TabIndex = 69
        Me.sourcebutton.Text = "Source"
        Me.ToolTip1.SetToolTip(Me.sourcebutton, "Click Source to switch between S-Video and Composite.")
        Me.sourcebutton.UseVisualStyleBackColor = True
        '
        'devicebutton
        '
        Me.devicebutton.Location = New System.Drawing.Point(5, 219)
        Me.devicebutton.Name = "devicebutton"
        Me.devicebutton.Size = New System.Drawing.Size(75, 23)
        Me.devicebutton.TabIndex = 68
        Me.devicebutton.Text = "Device"
        Me.ToolTip1.SetToolTip(Me.devicebutton, "Click Device to select the video capture device to be used.")
        Me.devicebutton.UseVisualStyleBackColor = True
        '
        'whitebalancebar
        '
        Me.whitebalancebar.BackColor = System.Drawing.SystemColors.Window
        Me.whitebalancebar.Location = New System.Drawing.Point(7, 193)
        Me.whitebalancebar.Maximum = 255
        Me.whitebalancebar.Name = "whitebalancebar"
        Me.whitebalancebar.Size = New System.Drawing.Size(269, 42)
        Me.whitebalancebar.TabIndex = 42
        Me.whitebalancebar.TickStyle = System.Windows.Forms.TickStyle.None
        Me.ToolTip1.SetToolTip(Me.whitebalancebar, "Adjust the White Balance of the video.  This control is disabled" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "if the video capture device does" & _
        " not support the feature." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'sharpnessbar
        '
        Me.sharpnessbar.BackColor = System.Drawing.SystemColors.Window
        Me.sharpnessbar.Location = New System.Drawing.Point(7, 168)
        Me.sharpnessbar.Maximum = 255
        Me.sharpnessbar.Name = "sharpnessbar"
        Me.sharpnessbar.Size = New System.Drawing.Size(269, 42)
        Me.sharpnessbar.TabIndex = 41
        Me.sharpnessbar.TickStyle = System.Windows.Forms.TickStyle.None
        Me.ToolTip1.SetToolTip(Me.sharpnessbar, "Adjust the Sharpness of the video.  This control is disabled" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "if the video capture device does n" & _
        "ot support the feature." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'saturationbar
        '
        Me.saturationbar.BackColor = System.Drawing.SystemColors.Window
        Me.saturationbar.Location = New System.Drawing.Point(7, 145)
        Me.saturationbar.Maximum = 255
        Me.saturationbar.Name = "saturationbar"
        Me.saturationbar.Size = New System.Drawing.Size(269, 42)
        Me.saturationbar.TabIndex = 40
        Me.saturationbar.TickStyle = System.Windows.Forms.TickStyle.None
        Me.ToolTip1.SetToolTip(Me.saturationbar, "Adjust the Saturation of the video.  This control is disabled" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "if the video capture device does not s" & _
        "upport the feature." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Huebar
        '
        Me.Huebar.BackColor = System.Drawing.SystemColors.Window
        Me.Huebar.Location = New System.Drawing.Point(7, 123)
        Me.Huebar.Maximum = 255
        Me.Huebar.Name = "Huebar"
        Me.Huebar.Size = New System.Drawing.Size(269, 42)
        Me.Huebar.TabIndex = 39
        Me.Huebar.TickStyle = System.Windows.Forms.TickStyle.None
        Me.ToolTip1.SetToolTip(Me.Huebar, "Adjust the Hue of the Video.  This control is disabled" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "if the video capture device does no" & _
        "t support the feature." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'gammabar
        '
        Me.gammabar.BackColor = System.Drawing.SystemColors.Window
        Me.gammabar.Location = New System.Drawing.Point(7, 101)
        Me.gammabar.Maximum = 255
        Me.gammabar.Name = "gammabar"
        Me.gammabar.Size = New System.Drawing.Size(269, 42)
        Me.gammabar.TabIndex = 38
        Me.gammabar.TickStyle = System.Windows.Forms.TickStyle.None
        Me.ToolTip1.SetToolTip(Me.gammabar, "Adjust the Gamma of the Video.  This control is disabled" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "if the video capture device does not sup" & _
        "port the feature." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'gain2bar
        '
        Me.gain2bar.BackColor = System.Drawing.SystemColors.Window
        Me.gain2bar.Location = New System.Drawing.Point(7, 78)
        Me.gain2bar.Maximum = 255
        Me.gain2bar.Name = "gain2bar"
        Me.gain2bar.Size = New System.Drawing.Size(269, 42)
        Me.gain2bar.TabIndex = 73
        Me.gain2bar.TickStyle = System.Windows.Forms.TickStyle.None
        Me.ToolTip1.SetToolTip(Me.gain2bar, "Adjust the Gain of the Video.  This control is disabled" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "if the video capture device does not sup" & _
        "port the feature." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'gammatext
        '
        Me.gammatext.AutoSize = True
        Me.gammatext.BackColor = System.Drawing.SystemColors.Window
        Me.gammatext.Location = New System.Drawing.Point(281, 101)
        Me.gammatext.Name = "gammatext"
        Me.gammatext.Size = New System.Drawing.Size(13, 13)
        Me.gammatext.TabIndex = 55
        Me.gammatext.Text = "0"
        '
        'huecheck
        '
        Me.huecheck.AutoSize = True
        Me.huecheck.Location = New System.Drawing.Point(390, 123)
        Me.huecheck.Name = "huecheck"
        Me.huecheck.Size = New System.Drawing.Size(15, 14)
        Me.huecheck.TabIndex = 67
        Me.ToolTip1.SetToolTip(Me.huecheck, "Check this box to reset the Hue  back to default values and disable the control.")
        Me.huecheck.UseVisualStyleBackColor = True
        '
        'saturationcheck
        '
        Me.saturationcheck.AutoSize = True
        Me.saturationcheck.Location = New System.Drawing.Point(390, 145)
        Me.saturationcheck.Name = "saturationcheck"
        Me.saturationcheck.Size = New System.Drawing.Size(15, 14)
        Me.saturationcheck.TabIndex = 66
        Me.ToolTip1.SetToolTip(Me.saturationcheck, "Check this box to reset the Saturation back to default values and disable the con" & _
        "trol.")
        Me.saturationcheck.UseVisualStyleBackColor = True
        '
        'sharpnesscheck
        '
        Me.sharpnesscheck.AutoSize = True
        Me.sharpnesscheck.Location = New System.Drawing.Point(390, 168)
        Me.sharpnesscheck.Name = "sharpnesscheck"
        Me.sharpnesscheck.Size = New System.Drawing.Size(15, 14)
        Me.sharpnesscheck.TabIndex = 65
        Me.ToolTip1.SetToolTip(Me.sharpnesscheck, "Check this box to reset the Sharpness back to default values and disable the cont" & _
        "rol.")
        Me.sharpnesscheck.UseVisualStyleBackColor = True
        '
        'whitebalancecheck
        '
        Me.whitebalancecheck.AutoSize = True
        Me.whitebalancecheck.Location = New System.Drawing.Point(390, 193)
        Me.whitebalancecheck.Name = "whitebalancecheck"
        Me.whitebalancecheck.Size = New System.Drawing.Size(15, 14)
        Me.whitebalancecheck.TabIndex = 64
        Me.ToolTip1.SetToolTip(Me.whitebalancecheck, "Check this box to reset the White Balance back to default values and disable the " & _
        "control.")
        Me.whitebalancecheck.UseVisualStyleBackColor = True
        '
        'gammacheck
        '
        Me.gammacheck.AutoSize = True
        Me.gammacheck.Location = New System.Drawing.Point(390, 101)
        Me.gammacheck.Name = "gammacheck"
        Me.gammacheck.Size = New System.Drawing.Size(15, 14)
        Me.gammacheck.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.gammacheck, "Check this box to reset the Gamma back to default values and disable the control." & _
        "")
        Me.gammacheck.UseVisualStyleBackColor = True
        '
        'gaincheck
        '
        Me.gaincheck.AutoSize = True
        Me.gaincheck.Location = New System.Drawing.Point(390, 78)
        Me.gaincheck.Name = "gaincheck"
        Me.gaincheck.Size = New System.Drawing.Size(15, 14)
        Me.gaincheck.TabIndex = 62
        Me.ToolTip1.SetToolTip(Me.gaincheck, "Check this box to reset the Gain back to default values and disable the control.")
        Me.gaincheck.UseVisualStyleBackColor = True
        '
        'contcheck
        '
        Me.contcheck.AutoSize = True
        Me.contcheck.Location = New System.Drawing.Point(390, 56)
        Me.contcheck.Name = "contcheck"
        Me.contcheck.Size = New System.Drawing.Size(15, 14)
        Me.contcheck.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.contcheck, "Check this box to reset the Contrast back to default values and disable the contr" & _
        "ol.")
        Me.contcheck.UseVisualStyleBackColor = True
        '
        'sharpnesstext
        '
        Me.sharpnesstext.AutoSize = True
        Me.sharpnesstext.BackColor = System.Drawing.SystemColors.Window
        Me.sharpnesstext.Location = New System.Drawing.Point(281, 169)
        Me.sharpnesstext.Name = "sharpnesstext"
        Me.sharpnesstext.Size = New System.Drawing.Size(13, 13)
        Me.sharpnesstext.TabIndex = 57
        Me.sharpnesstext.Text = "0"
        '
        'saturationtext
        '
        Me.saturationtext.AutoSize = True
        Me.saturationtext.BackColor = System.Drawing.SystemColors.Window
        Me.saturationtext.Location = New System.Drawing.Point(281, 145)
        Me.saturationtext.Name = "saturationtext"
        Me.saturationtext.Size = New System.Drawing.Size(13, 13)
        Me.saturationtext.TabIndex = 56
        Me.saturationtext.Text = "0"
        '
        'gaintext
        '
        Me.gaintext.AutoSize = True
        Me.gaintext.BackColor = System.Drawing.SystemColors.Window
        Me.gaintext.Location = New System.Drawing.Point(281, 78)
        Me.gaintext.Name = "gaintext"
        Me.gaintext.Size = New System.Drawing.Size(13, 13)
        Me.gaintext.TabIndex = 54
        Me.gaintext.Text = "0"
        '
        'brightcheck
        '
        Me.brightcheck.AutoSize = True
        Me.brightcheck.Location = New System.Drawing.Point(390, 33)
        Me.brightcheck.Name = "brightcheck"
        Me.brightcheck.Size = New System.Drawing.Size(15, 14)
        Me.brightcheck.TabIndex = 60
        Me.ToolTip1.SetToolTip(Me.brightcheck, "Check this box to reset the Brightness back to default values and disable the con" & _
        "trol.")
        Me.brightcheck.UseVisualStyleBackColor = True
        '
        'whitebalancetext
        '
        Me.whitebalancetext.AutoSize = True
        Me.whitebalancetext.BackColor = System.Drawing.SystemColors.Window
        Me.whitebalancetext.Location = New System.Drawing.Point(281, 194)
        Me.whitebalancetext.Name = "whitebalancetext"
        Me.whitebalancetext.Size = New System.Drawing.Size(13, 13)
        Me.whitebalancetext.TabIndex = 58
        Me.whitebalancetext.Text = "0"
        '
        'conttext
        '
        Me.conttext.AutoSize = True
        Me.conttext.BackColor = System.Drawing.SystemColors.Window
        Me.conttext.Location = New System.Drawing.Point(281, 56)
        Me.conttext.Name = "conttext"
        Me.conttext.Size = New System.Drawing.Size(13, 13)
        Me.conttext.TabIndex = 53
        Me.conttext.Text = "0"
        '
        'huetext
        '
        Me.huetext.AutoSize = True
        Me.huetext.BackColor = System.Drawing.SystemColors.Window
        Me.huetext.Location = New System.Drawing.Point(281, 123)
        Me.huetext.Name = "huetext"
        Me.huetext.Size = New System.Drawing.Size(13, 13)
        Me.huetext.TabIndex = 52
        Me.huetext.Text = "0"
        '
        'brighttext
        '
        Me.brighttext.AutoSize = True
        Me.brighttext.BackColor = System.Drawing.SystemColors.Window
        Me.brighttext.Location = New System.Drawing.Point(281, 33)
        Me.brighttext.Name = "brighttext"
        Me.brighttext.Size = New System.Drawing.Size(13, 13)
        Me.brighttext.TabIndex = 51
        Me.brighttext.Text = "0"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(311, 193)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(77, 13)
        Me.Label70.TabIndex = 50
        Me.Label70.Text = "White Balance"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(311, 168)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(57, 13)
        Me.Label71.TabIndex = 49
        Me.Label71.Text = "Sharpness"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(311, 146)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(55, 13)
        Me.Label72.TabIndex = 48
        Me.Label72.Text = "Saturation"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(311, 124)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(27, 13)
        Me.Label73.TabIndex = 47
        Me.Label73.Text = "Hue"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(311, 102)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(43, 13)
        Me.Label74.TabIndex = 46
        Me.Label74.Text = "Gamma"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(311, 79)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(29, 13)
        Me.Label75.TabIndex = 45
        Me.Label75.Text = "Gain"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(311, 57)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(46, 13)
        Me.Label76.TabIndex = 44
        Me.Label76.Text = "Contrast"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(311, 33)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(56, 13)
        Me.Label77.TabIndex = 43
        Me.Label77.Text = "Brightness"
        '
        'cont_bar
        '
        Me.cont_bar.BackColor = System.Drawing.SystemColors.Window
        Me.cont_bar.Location = New System.Drawing.Point(7, 56)
        Me.cont_bar.Maximum = 255
        Me.cont_bar.Name = "cont_bar"
        Me.cont_bar.Size = New System.Drawing.Size(269, 42)
        Me.cont_bar.TabIndex = 36
        Me.cont_bar.TickStyle = System.Windows.Forms.TickStyle.None
        Me.ToolTip1.SetToolTip(Me.cont_bar, "Adjust the Contrast of the Video.  This control is disabled" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "if the video capture device does not" & _
        " support the feature." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Bright_bar
        '
        Me.Bright_bar.BackColor = System.Drawing.SystemColors.Window
        Me.Bright_bar.Location = New System.Drawing.Point(7, 33)
        Me.Bright_bar.Maximum = 255
        Me.Bright_bar.Name = "Bright_bar"
        Me.Bright_bar.Size = New System.Drawing.Size(269, 42)
        Me.Bright_bar.TabIndex = 35
        Me.Bright_bar.TickStyle = System.Windows.Forms.TickStyle.None
        Me.ToolTip1.SetToolTip(Me.Bright_bar, "Adjust the Brightness of the video.  This control is disabled" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "if the video capture device does no" & _
        "t support the feature." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage3.Controls.Add(Me.DisableSafetyCheck)
        Me.TabPage3.Controls.Add(Me.Park_Button)
        Me.TabPage3.Controls.Add(Me.NightVisionB_Check)
        Me.TabPage3.Controls.Add(Me.NightVision_CheckBox)
        Me.TabPage3.Controls.Add(Me.ToolTip_Check)
        Me.TabPage3.Controls.Add(Me.Text_grp)
        Me.TabPage3.Controls.Add(Me.Mask_grp)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.Config_Save_button)
        Me.TabPage3.Controls.Add(Me.Reset_button)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.COMPort_combo)
        Me.TabPage3.Controls.Add(Me.CamRev_grp)
        Me.TabPage3.Controls.Add(Me.Type_grp)
        Me.TabPage3.Controls.Add(Me.ShapeContainer2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(436, 520)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Config"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'DisableSafetyCheck
        '
        Me.DisableSafetyCheck.AutoSize = True
        Me.DisableSafetyCheck.Location = New System.Drawing.Point(23, 85)
        Me.DisableSafetyCheck.Name = "DisableSafetyCheck"
        Me.DisableSafetyCheck.Size = New System.Drawing.Size(121, 17)
        Me.DisableSafetyCheck.TabIndex = 33
        Me.DisableSafetyCheck.Text = "Disable Safety Lock"
        Me.DisableSafetyCheck.UseVisualStyleBackColor = True
        '
        'Park_Button
        '
        Me.Park_Button.Location = New System.Drawing.Point(10, 484)
        Me.Park_Button.Name = "Park_Button"
        Me.Park_Button.Size = New System.Drawing.Size(75, 23)
        Me.Park_Button.TabIndex = 32
        Me.Park_Button.Text = "Park"
        Me.ToolTip1.SetToolTip(Me.Park_Button, "Click to set Camera in the correct ""Park mode""")
        Me.Park_Button.UseVisualStyleBackColor = True
        '
        'NightVisionB_Check
        '
        Me.NightVisionB_Check.AutoSize = True
        Me.NightVisionB_Check.Location = New System.Drawing.Point(208, 104)
        Me.NightVisionB_Check.Name = "NightVisionB_Check"
        Me.NightVisionB_Check.Size = New System.Drawing.Size(111, 17)
        Me.NightVisionB_Check.TabIndex = 31
        Me.NightVisionB_Check.Text = "Night Vision (blue)"
        Me.NightVisionB_Check.UseVisualStyleBackColor = True
        '
        'NightVision_CheckBox
        '
        Me.NightVision_CheckBox.AutoSize = True
        Me.NightVision_CheckBox.Location = New System.Drawing.Point(96, 104)
        Me.NightVision_CheckBox.Name = "NightVision_CheckBox"
        Me.NightVision_CheckBox.Size = New System.Drawing.Size(106, 17)
        Me.NightVision_CheckBox.TabIndex = 30
        Me.NightVision_CheckBox.Text = "Night Vision (red)"
        Me.NightVision_CheckBox.UseVisualStyleBackColor = True
        '
        'ToolTip_Check
        '
        Me.ToolTip_Check.AutoSize = True
        Me.ToolTip_Check.Checked = True
        Me.ToolTip_Check.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolTip_Check.Location = New System.Drawing.Point(23, 104)
        Me.ToolTip_Check.Name = "ToolTip_Check"
        Me.ToolTip_Check.Size = New System.Drawing.Size(67, 17)
        Me.ToolTip_Check.TabIndex = 29
        Me.ToolTip_Check.Text = "ToolTips"
        Me.ToolTip1.SetToolTip(Me.ToolTip_Check, "Turn tooltips ON or OFF")
        Me.ToolTip_Check.UseVisualStyleBackColor = True
        '
        'Text_grp
        '
        Me.Text_grp.Controls.Add(Me.text_set_button)
        Me.Text_grp.Controls.Add(Me.Panel3)
        Me.Text_grp.Controls.Add(Me.Text2_in)
        Me.Text_grp.Controls.Add(Me.Text2_on_radio)
        Me.Text_grp.Controls.Add(Me.text2_off_radio)
        Me.Text_grp.Location = New System.Drawing.Point(35, 132)
        Me.Text_grp.Name = "Text_grp"
        Me.Text_grp.Size = New System.Drawing.Size(346, 73)
        Me.Text_grp.TabIndex = 28
        Me.Text_grp.TabStop = False
        Me.Text_grp.Text = "Text"
        '
        'text_set_button
        '
        Me.text_set_button.Enabled = False
        Me.text_set_button.Location = New System.Drawing.Point(82, 35)
        Me.text_set_button.Name = "text_set_button"
        Me.text_set_button.Size = New System.Drawing.Size(75, 23)
        Me.text_set_button.TabIndex = 4
        Me.text_set_button.Text = "Set"
        Me.text_set_button.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.loc2_br_radio)
        Me.Panel3.Controls.Add(Me.loc2_tr_radio)
        Me.Panel3.Controls.Add(Me.loc2_label)
        Me.Panel3.Controls.Add(Me.loc2_bl_radio)
        Me.Panel3.Controls.Add(Me.loc2_tl_radio)
        Me.Panel3.Controls.Add(Me.ShapeContainer4)
        Me.Panel3.Location = New System.Drawing.Point(173, 12)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(161, 52)
        Me.Panel3.TabIndex = 3
        '
        'loc2_br_radio
        '
        Me.loc2_br_radio.AutoSize = True
        Me.loc2_br_radio.Enabled = False
        Me.loc2_br_radio.Location = New System.Drawing.Point(120, 27)
        Me.loc2_br_radio.Name = "loc2_br_radio"
        Me.loc2_br_radio.Size = New System.Drawing.Size(14, 13)
        Me.loc2_br_radio.TabIndex = 4
        Me.loc2_br_radio.UseVisualStyleBackColor = True
        '
        'loc2_tr_radio
        '
        Me.loc2_tr_radio.AutoSize = True
        Me.loc2_tr_radio.Enabled = False
        Me.loc2_tr_radio.Location = New System.Drawing.Point(120, 7)
        Me.loc2_tr_radio.Name = "loc2_tr_radio"
        Me.loc2_tr_radio.Size = New System.Drawing.Size(14, 13)
        Me.loc2_tr_radio.TabIndex = 3
        Me.loc2_tr_radio.UseVisualStyleBackColor = True
        '
        'loc2_label
        '
        Me.loc2_label.AutoSize = True
        Me.loc2_label.Enabled = False
        Me.loc2_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loc2_label.Location = New System.Drawing.Point(3, 3)
        Me.loc2_label.Name = "loc2_label"
        Me.loc2_label.Size = New System.Drawing.Size(62, 17)
        Me.loc2_label.TabIndex = 2
        Me.loc2_label.Text = "Location"
        '
        'loc2_bl_radio
        '
        Me.loc2_bl_radio.AutoSize = True
        Me.loc2_bl_radio.Enabled = False
        Me.loc2_bl_radio.Location = New System.Drawing.Point(80, 26)
        Me.loc2_bl_radio.Name = "loc2_bl_radio"
        Me.loc2_bl_radio.Size = New System.Drawing.Size(14, 13)
        Me.loc2_bl_radio.TabIndex = 1
        Me.loc2_bl_radio.UseVisualStyleBackColor = True
        '
        'loc2_tl_radio
        '
        Me.loc2_tl_radio.AutoSize = True
        Me.loc2_tl_radio.Checked = True
        Me.loc2_tl_radio.Enabled = False
        Me.loc2_tl_radio.Location = New System.Drawing.Point(80, 7)
        Me.loc2_tl_radio.Name = "loc2_tl_radio"
        Me.loc2_tl_radio.Size = New System.Drawing.Size(14, 13)
        Me.loc2_tl_radio.TabIndex = 0
        Me.loc2_tl_radio.TabStop = True
        Me.loc2_tl_radio.UseVisualStyleBackColor = True
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape4})
        Me.ShapeContainer4.Size = New System.Drawing.Size(161, 52)
        Me.ShapeContainer4.TabIndex = 5
        Me.ShapeContainer4.TabStop = False
        '
        'RectangleShape4
        '
        Me.RectangleShape4.Location = New System.Drawing.Point(76, 4)
        Me.RectangleShape4.Name = "RectangleShape1"
        Me.RectangleShape4.Size = New System.Drawing.Size(59, 39)
        '
        'Text2_in
        '
        Me.Text2_in.Enabled = False
        Me.Text2_in.Location = New System.Drawing.Point(52, 12)
        Me.Text2_in.MaxLength = 12
        Me.Text2_in.Name = "Text2_in"
        Me.Text2_in.Size = New System.Drawing.Size(105, 20)
        Me.Text2_in.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.Text2_in, resources.GetString("Text2_in.ToolTip"))
        '
        'Text2_on_radio
        '
        Me.Text2_on_radio.AutoSize = True
        Me.Text2_on_radio.Location = New System.Drawing.Point(6, 38)
        Me.Text2_on_radio.Name = "Text2_on_radio"
        Me.Text2_on_radio.Size = New System.Drawing.Size(41, 17)
        Me.Text2_on_radio.TabIndex = 1
        Me.Text2_on_radio.Text = "ON"
        Me.Text2_on_radio.UseVisualStyleBackColor = True
        '
        'text2_off_radio
        '
        Me.text2_off_radio.AutoSize = True
        Me.text2_off_radio.Checked = True
        Me.text2_off_radio.Location = New System.Drawing.Point(6, 15)
        Me.text2_off_radio.Name = "text2_off_radio"
        Me.text2_off_radio.Size = New System.Drawing.Size(45, 17)
        Me.text2_off_radio.TabIndex = 0
        Me.text2_off_radio.TabStop = True
        Me.text2_off_radio.Text = "OFF"
        Me.text2_off_radio.UseVisualStyleBackColor = True
        '
        'Mask_grp
        '
        Me.Mask_grp.Controls.Add(Me.Label40)
        Me.Mask_grp.Controls.Add(Me.Label41)
        Me.Mask_grp.Controls.Add(Me.MaskD_SizeY_Numeric)
        Me.Mask_grp.Controls.Add(Me.MaskD_SizeX_Numeric)
        Me.Mask_grp.Controls.Add(Me.Label42)
        Me.Mask_grp.Controls.Add(Me.Label43)
        Me.Mask_grp.Controls.Add(Me.MaskD_StartY_Numeric)
        Me.Mask_grp.Controls.Add(Me.MaskD_StartX_Numeric)
        Me.Mask_grp.Controls.Add(Me.Label36)
        Me.Mask_grp.Controls.Add(Me.Label37)
        Me.Mask_grp.Controls.Add(Me.MaskC_SizeY_Numeric)
        Me.Mask_grp.Controls.Add(Me.MaskC_SizeX_Numeric)
        Me.Mask_grp.Controls.Add(Me.Label38)
        Me.Mask_grp.Controls.Add(Me.Label39)
        Me.Mask_grp.Controls.Add(Me.MaskC_StartY_Numeric)
        Me.Mask_grp.Controls.Add(Me.MaskC_StartX_Numeric)
        Me.Mask_grp.Controls.Add(Me.Label32)
        Me.Mask_grp.Controls.Add(Me.Label33)
        Me.Mask_grp.Controls.Add(Me.MaskB_SizeY_Numeric)
        Me.Mask_grp.Controls.Add(Me.MaskB_SizeX_Numeric)
        Me.Mask_grp.Controls.Add(Me.Label34)
        Me.Mask_grp.Controls.Add(Me.Label35)
        Me.Mask_grp.Controls.Add(Me.MaskB_StartY_Numeric)
        Me.Mask_grp.Controls.Add(Me.MaskB_StartX_Numeric)
        Me.Mask_grp.Controls.Add(Me.Label31)
        Me.Mask_grp.Controls.Add(Me.Label29)
        Me.Mask_grp.Controls.Add(Me.Label30)
        Me.Mask_grp.Controls.Add(Me.MaskA_SizeY_Numeric)
        Me.Mask_grp.Controls.Add(Me.MaskA_SizeX_Numeric)
        Me.Mask_grp.Controls.Add(Me.Label28)
        Me.Mask_grp.Controls.Add(Me.Label27)
        Me.Mask_grp.Controls.Add(Me.MaskA_StartY_Numeric)
        Me.Mask_grp.Controls.Add(Me.MaskA_StartX_Numeric)
        Me.Mask_grp.Controls.Add(Me.Label23)
        Me.Mask_grp.Controls.Add(Me.Label22)
        Me.Mask_grp.Controls.Add(Me.MaskD_Check)
        Me.Mask_grp.Controls.Add(Me.MaskC_Check)
        Me.Mask_grp.Controls.Add(Me.MaskB_Check)
        Me.Mask_grp.Controls.Add(Me.MaskA_check)
        Me.Mask_grp.Location = New System.Drawing.Point(41, 211)
        Me.Mask_grp.Name = "Mask_grp"
        Me.Mask_grp.Size = New System.Drawing.Size(334, 131)
        Me.Mask_grp.TabIndex = 27
        Me.Mask_grp.TabStop = False
        Me.Mask_grp.Text = "Mask"
        Me.ToolTip1.SetToolTip(Me.Mask_grp, "The Mask features allow you to mask" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "off four seperate sections of the screen." & _
        Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "One of the interesting things that" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "can be ac" & _
        "hieved is a crosshair mask.")
        Me.Mask_grp.Visible = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(265, 108)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(14, 13)
        Me.Label40.TabIndex = 54
        Me.Label40.Text = "Y"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(199, 108)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(14, 13)
        Me.Label41.TabIndex = 53
        Me.Label41.Text = "X"
        '
        'MaskD_SizeY_Numeric
        '
        Me.MaskD_SizeY_Numeric.Location = New System.Drawing.Point(284, 104)
        Me.MaskD_SizeY_Numeric.Name = "MaskD_SizeY_Numeric"
        Me.MaskD_SizeY_Numeric.Size = New System.Drawing.Size(41, 20)
        Me.MaskD_SizeY_Numeric.TabIndex = 52
        '
        'MaskD_SizeX_Numeric
        '
        Me.MaskD_SizeX_Numeric.Location = New System.Drawing.Point(217, 104)
        Me.MaskD_SizeX_Numeric.Name = "MaskD_SizeX_Numeric"
        Me.MaskD_SizeX_Numeric.Size = New System.Drawing.Size(41, 20)
        Me.MaskD_SizeX_Numeric.TabIndex = 51
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(108, 107)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(14, 13)
        Me.Label42.TabIndex = 50
        Me.Label42.Text = "Y"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(42, 107)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(14, 13)
        Me.Label43.TabIndex = 49
        Me.Label43.Text = "X"
        '
        'MaskD_StartY_Numeric
        '
        Me.MaskD_StartY_Numeric.Location = New System.Drawing.Point(124, 104)
        Me.MaskD_StartY_Numeric.Name = "MaskD_StartY_Numeric"
        Me.MaskD_StartY_Numeric.Size = New System.Drawing.Size(41, 20)
        Me.MaskD_StartY_Numeric.TabIndex = 48
        '
        'MaskD_StartX_Numeric
        '
        Me.MaskD_StartX_Numeric.Location = New System.Drawing.Point(57, 104)
        Me.MaskD_StartX_Numeric.Name = "MaskD_StartX_Numeric"
        Me.MaskD_StartX_Numeric.Size = New System.Drawing.Size(41, 20)
        Me.MaskD_StartX_Numeric.TabIndex = 47
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(265, 82)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(14, 13)
        Me.Label36.TabIndex = 46
        Me.Label36.Text = "Y"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(199, 82)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(14, 13)
        Me.Label37.TabIndex = 45
        Me.Label37.Text = "X"
        '
        'MaskC_SizeY_Numeric
        '
        Me.MaskC_SizeY_Numeric.Location = New System.Drawing.Point(284, 78)
        Me.MaskC_SizeY_Numeric.Name = "MaskC_SizeY_Numeric"
        Me.MaskC_SizeY_Numeric.Size = New System.Drawing.Size(41, 20)
        Me.MaskC_SizeY_Numeric.TabIndex = 44
        '
        'MaskC_SizeX_Numeric
        '
        Me.MaskC_SizeX_Numeric.Location = New System.Drawing.Point(217, 78)
        Me.MaskC_SizeX_Numeric.Name = "MaskC_SizeX_Numeric"
        Me.MaskC_SizeX_Numeric.Size = New System.Drawing.Size(41, 20)
        Me.MaskC_SizeX_Numeric.TabIndex = 43
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(108, 81)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(14, 13)
        Me.Label38.TabIndex = 42
        Me.Label38.Text = "Y"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(42, 81)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(14, 13)
        Me.Label39.TabIndex = 41
        Me.Label39.Text = "X"
        '
        'MaskC_StartY_Numeric
        '
        Me.MaskC_StartY_Numeric.Location = New System.Drawing.Point(124, 78)
        Me.MaskC_StartY_Numeric.Name = "MaskC_StartY_Numeric"
        Me.MaskC_StartY_Numeric.Size = New System.Drawing.Size(41, 20)
        Me.MaskC_StartY_Numeric.TabIndex = 40
        '
        'MaskC_StartX_Numeric
        '
        Me.MaskC_StartX_Numeric.Location = New System.Drawing.Point(57, 78)
        Me.MaskC_StartX_Numeric.Name = "MaskC_StartX_Numeric"
        Me.MaskC_StartX_Numeric.Size = New System.Drawing.Size(41, 20)
        Me.MaskC_StartX_Numeric.TabIndex = 39
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(265, 56)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(14, 13)
        Me.Label32.TabIndex = 38
        Me.Label32.Text = "Y"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(199, 56)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(14, 13)
        Me.Label33.TabIndex = 37
        Me.Label33.Text = "X"
        '
        'MaskB_SizeY_Numeric
        '
        Me.MaskB_SizeY_Numeric.Location = New System.Drawing.Point(284, 52)
        Me.MaskB_SizeY_Numeric.Name = "MaskB_SizeY_Numeric"
        Me.MaskB_SizeY_Numeric.Size = New System.Drawing.Size(41, 20)
        Me.MaskB_SizeY_Numeric.TabIndex = 36
        '
        'MaskB_SizeX_Numeric
        '
        Me.MaskB_SizeX_Numeric.Location = New System.Drawing.Point(217, 52)
        Me.MaskB_SizeX_Numeric.Name = "MaskB_SizeX_Numeric"
        Me.MaskB_SizeX_Numeric.Size = New System.Drawing.Size(41, 20)
        Me.MaskB_SizeX_Numeric.TabIndex = 35
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(108, 55)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(14, 13)
        Me.Label34.TabIndex = 34
        Me.Label34.Text = "Y"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(42, 55)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(14, 13)
        Me.Label35.TabIndex = 33
        Me.Label35.Text = "X"
        '
        'MaskB_StartY_Numeric
        '
        Me.MaskB_StartY_Numeric.Location = New System.Drawing.Point(124, 52)
        Me.MaskB_StartY_Numeric.Name = "MaskB_StartY_Numeric"
        Me.MaskB_StartY_Numeric.Size = New System.Drawing.Size(41, 20)
        Me.MaskB_StartY_Numeric.TabIndex = 32
        '
        'MaskB_StartX_Numeric
        '
        Me.MaskB_StartX_Numeric.Location = New System.Drawing.Point(57, 52)
        Me.MaskB_StartX_Numeric.Name = "MaskB_StartX_Numeric"
        Me.MaskB_StartX_Numeric.Size = New System.Drawing.Size(41, 20)
        Me.MaskB_StartX_Numeric.TabIndex = 31
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(251, 10)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(27, 13)
        Me.Label31.TabIndex = 30
        Me.Label31.Text = "Size"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(265, 30)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(14, 13)
        Me.Label29.TabIndex = 25
        Me.Label29.Text = "Y"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(199, 30)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(14, 13)
        Me.Label30.TabIndex = 24
        Me.Label30.Text = "X"
        '
        'MaskA_SizeY_Numeric
        '
        Me.MaskA_SizeY_Numeric.Location = New System.Drawing.Point(284, 26)
        Me.MaskA_SizeY_Numeric.Name = "MaskA_SizeY_Numeric"
        Me.MaskA_SizeY_Numeric.Size = New System.Drawing.Size(41, 20)
        Me.MaskA_SizeY_Numeric.TabIndex = 23
        '
        'MaskA_SizeX_Numeric
        '
        Me.MaskA_SizeX_Numeric.Location = New System.Drawing.Point(217, 26)
        Me.MaskA_SizeX_Numeric.Name = "MaskA_SizeX_Numeric"
        Me.MaskA_SizeX_Numeric.Size = New System.Drawing.Size(41, 20)
    End Sub

#End Region

End Class
