Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim DsAdjustment1 As Ixvotix.VideoLab.DSAdjustment = New Ixvotix.VideoLab.DSAdjustment()
        Dim DsBooleanAdjustmentProperty1 As Ixvotix.VideoLab.DSBooleanAdjustmentProperty = New Ixvotix.VideoLab.DSBooleanAdjustmentProperty()
        Dim DsIntegerAdjustmentProperty1 As Ixvotix.VideoLab.DSIntegerAdjustmentProperty = New Ixvotix.VideoLab.DSIntegerAdjustmentProperty()
        Dim DsBooleanAdjustmentProperty2 As Ixvotix.VideoLab.DSBooleanAdjustmentProperty = New Ixvotix.VideoLab.DSBooleanAdjustmentProperty()
        Dim DsIntegerAdjustmentProperty2 As Ixvotix.VideoLab.DSIntegerAdjustmentProperty = New Ixvotix.VideoLab.DSIntegerAdjustmentProperty()
        Dim DsIntegerAdjustmentProperty3 As Ixvotix.VideoLab.DSIntegerAdjustmentProperty = New Ixvotix.VideoLab.DSIntegerAdjustmentProperty()
        Dim DsIntegerAdjustmentProperty4 As Ixvotix.VideoLab.DSIntegerAdjustmentProperty = New Ixvotix.VideoLab.DSIntegerAdjustmentProperty()
        Dim DsIntegerAdjustmentProperty5 As Ixvotix.VideoLab.DSIntegerAdjustmentProperty = New Ixvotix.VideoLab.DSIntegerAdjustmentProperty()
        Dim DsIntegerAdjustmentProperty6 As Ixvotix.VideoLab.DSIntegerAdjustmentProperty = New Ixvotix.VideoLab.DSIntegerAdjustmentProperty()
        Dim DsIntegerAdjustmentProperty7 As Ixvotix.VideoLab.DSIntegerAdjustmentProperty = New Ixvotix.VideoLab.DSIntegerAdjustmentProperty()
        Dim DsIntegerAdjustmentProperty8 As Ixvotix.VideoLab.DSIntegerAdjustmentProperty = New Ixvotix.VideoLab.DSIntegerAdjustmentProperty()
        Dim DsVLAudioCaptureDevice1 As Ixvotix.VideoLab.DSVLAudioCaptureDevice = New Ixvotix.VideoLab.DSVLAudioCaptureDevice()
        Dim AudioFormatBasic1 As Ixvotix.AudioLab.AudioFormatBasic = New Ixvotix.AudioLab.AudioFormatBasic()
        Dim SourcePin1 As OpenWire.Proxy.SourcePin = New OpenWire.Proxy.SourcePin()
        Dim DsAudioPreview1 As Ixvotix.VideoLab.DSAudioPreview = New Ixvotix.VideoLab.DSAudioPreview()
        Dim DsSwitches1 As Ixvotix.AudioLab.DSSwitches = New Ixvotix.AudioLab.DSSwitches()
        Dim SourcePin2 As OpenWire.Proxy.SourcePin = New OpenWire.Proxy.SourcePin()
        Dim ClosedCaptions1 As Ixvotix.VideoLab.ClosedCaptions = New Ixvotix.VideoLab.ClosedCaptions()
        Dim StatePin1 As OpenWire.Proxy.StatePin = New OpenWire.Proxy.StatePin()
        Dim CaptureFrameRate1 As Ixvotix.VideoLab.CaptureFrameRate = New Ixvotix.VideoLab.CaptureFrameRate()
        Dim DsCaptureGraph1 As Ixvotix.VideoLab.DSCaptureGraph = New Ixvotix.VideoLab.DSCaptureGraph()
        Dim SourcePin3 As OpenWire.Proxy.SourcePin = New OpenWire.Proxy.SourcePin()
        Dim SourcePin4 As OpenWire.Proxy.SourcePin = New OpenWire.Proxy.SourcePin()
        Dim DsTVTuner1 As Ixvotix.VideoLab.DSTVTuner = New Ixvotix.VideoLab.DSTVTuner()
        Dim DsVideoCaptureDevice1 As Ixvotix.VideoLab.DSVideoCaptureDevice = New Ixvotix.VideoLab.DSVideoCaptureDevice()
        Dim DsVideoPreview1 As Ixvotix.VideoLab.DSVideoPreview = New Ixvotix.VideoLab.DSVideoPreview()
        Dim OptionalVideoSize1 As Ixvotix.VideoLab.OptionalVideoSize = New Ixvotix.VideoLab.OptionalVideoSize()
        Dim DsSwitches2 As Ixvotix.AudioLab.DSSwitches = New Ixvotix.AudioLab.DSSwitches()
        Dim AudioCompression1 As Ixvotix.AudioLab.AudioCompression = New Ixvotix.AudioLab.AudioCompression()
        Dim SinkPin1 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim VideoCompression1 As Ixvotix.VideoLab.VideoCompression = New Ixvotix.VideoLab.VideoCompression()
        Dim SinkPin2 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim SinkPin3 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim SinkPin4 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim DsAudioCompression1 As Ixvotix.AudioLab.DSAudioCompression = New Ixvotix.AudioLab.DSAudioCompression()
        Dim SinkPin5 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim SinkPin6 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim SinkPin7 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim DsGraph1 As Ixvotix.AudioLab.DSGraph = New Ixvotix.AudioLab.DSGraph()
        Dim SourcePin5 As OpenWire.Proxy.SourcePin = New OpenWire.Proxy.SourcePin()
        Dim SinkPin8 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim SinkPin9 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim DsVideoCompression1 As Ixvotix.VideoLab.DSVideoCompression = New Ixvotix.VideoLab.DSVideoCompression()
        Dim SinkPin10 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim SinkPin11 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim SourcePin6 As OpenWire.Proxy.SourcePin = New OpenWire.Proxy.SourcePin()
        Dim VirtualDubConfig1 As Ixvotix.VideoLab.VirtualDubConfig = New Ixvotix.VideoLab.VirtualDubConfig()
        Dim SinkPin12 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim SinkPin13 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim SourcePin7 As OpenWire.Proxy.SourcePin = New OpenWire.Proxy.SourcePin()
        Dim OptionalRectRegion1 As Ixvotix.VideoLab.OptionalRectRegion = New Ixvotix.VideoLab.OptionalRectRegion()
        Dim VirtualDubConfig2 As Ixvotix.VideoLab.VirtualDubConfig = New Ixvotix.VideoLab.VirtualDubConfig()
        Dim SinkPin14 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim SinkPin15 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim SourcePin8 As OpenWire.Proxy.SourcePin = New OpenWire.Proxy.SourcePin()
        Dim OptionalRectRegion2 As Ixvotix.VideoLab.OptionalRectRegion = New Ixvotix.VideoLab.OptionalRectRegion()
        Dim VirtualDubConfig3 As Ixvotix.VideoLab.VirtualDubConfig = New Ixvotix.VideoLab.VirtualDubConfig()
        Dim SinkPin16 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim SinkPin17 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim SourcePin9 As OpenWire.Proxy.SourcePin = New OpenWire.Proxy.SourcePin()
        Dim OptionalRectRegion3 As Ixvotix.VideoLab.OptionalRectRegion = New Ixvotix.VideoLab.OptionalRectRegion()
        Dim VirtualDubConfig4 As Ixvotix.VideoLab.VirtualDubConfig = New Ixvotix.VideoLab.VirtualDubConfig()
        Dim SinkPin18 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim SinkPin19 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim SourcePin10 As OpenWire.Proxy.SourcePin = New OpenWire.Proxy.SourcePin()
        Dim OptionalRectRegion4 As Ixvotix.VideoLab.OptionalRectRegion = New Ixvotix.VideoLab.OptionalRectRegion()
        Dim SinkPin20 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim SinkPin21 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim SourcePin11 As OpenWire.Proxy.SourcePin = New OpenWire.Proxy.SourcePin()
        Dim OptionalRectRegion5 As Ixvotix.VideoLab.OptionalRectRegion = New Ixvotix.VideoLab.OptionalRectRegion()
        Dim SinkPin22 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim SinkPin23 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim SourcePin12 As OpenWire.Proxy.SourcePin = New OpenWire.Proxy.SourcePin()
        Dim OptionalRectRegion6 As Ixvotix.VideoLab.OptionalRectRegion = New Ixvotix.VideoLab.OptionalRectRegion()
        Dim SinkPin24 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim SinkPin25 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim SourcePin13 As OpenWire.Proxy.SourcePin = New OpenWire.Proxy.SourcePin()
        Dim OptionalRectRegion7 As Ixvotix.VideoLab.OptionalRectRegion = New Ixvotix.VideoLab.OptionalRectRegion()
        Dim SinkPin26 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim SinkPin27 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
        Dim SourcePin14 As OpenWire.Proxy.SourcePin = New OpenWire.Proxy.SourcePin()
        '
        'RadioButton13
        '
        Me.RadioButton13.Text = "ON"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Checked = True
        Me.RadioButton14.Location = New System.Drawing.Point(6, 15)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(45, 17)
        Me.RadioButton14.TabIndex = 0
        Me.RadioButton14.TabStop = True
        Me.RadioButton14.Text = "OFF"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 20000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'SerialPort1
        '
        Me.SerialPort1.DtrEnable = True
        Me.SerialPort1.PortName = "COM1"
        Me.SerialPort1.ReadTimeout = 1000
        Me.SerialPort1.RtsEnable = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'DsAdjustment1
        '
        DsAdjustment1.BacklightCompensation = DsBooleanAdjustmentProperty1
        DsIntegerAdjustmentProperty1.Mode = Ixvotix.VideoLab.DSAdjustmentMode.Fixed
        DsIntegerAdjustmentProperty1.Value = 0
        DsAdjustment1.Brightness = DsIntegerAdjustmentProperty1
        DsBooleanAdjustmentProperty2.Value = True
        DsAdjustment1.ColorEnable = DsBooleanAdjustmentProperty2
        DsIntegerAdjustmentProperty2.Mode = Ixvotix.VideoLab.DSAdjustmentMode.Fixed
        DsIntegerAdjustmentProperty2.Value = 32
        DsAdjustment1.Contrast = DsIntegerAdjustmentProperty2
        DsAdjustment1.Enabled = True
        DsIntegerAdjustmentProperty3.Mode = Ixvotix.VideoLab.DSAdjustmentMode.Fixed
        DsIntegerAdjustmentProperty3.Value = 0
        DsAdjustment1.Gain = DsIntegerAdjustmentProperty3
        DsIntegerAdjustmentProperty4.Mode = Ixvotix.VideoLab.DSAdjustmentMode.Fixed
        DsIntegerAdjustmentProperty4.Value = 100
        DsAdjustment1.Gamma = DsIntegerAdjustmentProperty4
        DsIntegerAdjustmentProperty5.Mode = Ixvotix.VideoLab.DSAdjustmentMode.Fixed
        DsIntegerAdjustmentProperty5.Value = 0
        DsAdjustment1.Hue = DsIntegerAdjustmentProperty5
        DsIntegerAdjustmentProperty6.Mode = Ixvotix.VideoLab.DSAdjustmentMode.Fixed
        DsIntegerAdjustmentProperty6.Value = 64
        DsAdjustment1.Saturation = DsIntegerAdjustmentProperty6
        DsIntegerAdjustmentProperty7.Mode = Ixvotix.VideoLab.DSAdjustmentMode.Fixed
        DsIntegerAdjustmentProperty7.Value = 3
        DsAdjustment1.Sharpness = DsIntegerAdjustmentProperty7
        DsIntegerAdjustmentProperty8.Mode = Ixvotix.VideoLab.DSAdjustmentMode.Fixed
        DsIntegerAdjustmentProperty8.Value = 0
        DsAdjustment1.WhiteBalance = DsIntegerAdjustmentProperty8
        Me.Video_Dev.Adjustment = DsAdjustment1
        '
        'DsVLAudioCaptureDevice1
        '
        DsVLAudioCaptureDevice1.DeviceName = "Default"
        DsVLAudioCaptureDevice1.InternalData = CType(resources.GetObject("DsvlAudioCaptureDevice1.InternalData"), Vcl.VclBinaryData)
        Me.Video_Dev.AudioCaptureDevice = DsVLAudioCaptureDevice1
        '
        'AudioFormatBasic1
        '
        AudioFormatBasic1.Bits = CType(16, UInteger)
        AudioFormatBasic1.ChannelMask = New Ixvotix.AudioLab.Speakers(3)
        AudioFormatBasic1.Channels = CType(2, UInteger)
        AudioFormatBasic1.SampleRate = CType(44100, UInteger)
        Me.Video_Dev.AudioFormat = AudioFormatBasic1
        '
        'SourcePin1
        '
        SourcePin1.ConnectionData = CType(resources.GetObject("SourcePin1.ConnectionData"), OpenWire.PinConnections)
        Me.Video_Dev.AudioOutputPin = SourcePin1
        '
        'DsAudioPreview1
        '
        Me.Video_Dev.AudioPreview = DsAudioPreview1
        '
        'DsSwitches1
        '
        DsSwitches1.InternalData = CType(resources.GetObject("DsSwitches1.InternalData"), Vcl.VclBinaryData)
        DsSwitches1.LinkRelated = True
        Me.Video_Dev.AudioSources = DsSwitches1
        '
        'SourcePin2
        '
        SourcePin2.ConnectionData = CType(resources.GetObject("SourcePin2.ConnectionData"), OpenWire.PinConnections)
        Me.Video_Dev.CaptionOutputPin = SourcePin2
        '
        'ClosedCaptions1
        '
        Me.Video_Dev.ClosedCaptions = ClosedCaptions1
        '
        'StatePin1
        '
        StatePin1.ConnectionData = CType(resources.GetObject("StatePin1.ConnectionData"), OpenWire.PinConnections)
        Me.Video_Dev.EnablePin = StatePin1
        '
        'CaptureFrameRate1
        '
        CaptureFrameRate1.Current = False
        CaptureFrameRate1.Rate = 30.0R
        Me.Video_Dev.FrameRate = CaptureFrameRate1
        '
        'SourcePin3
        '
        SourcePin3.ConnectionData = CType(resources.GetObject("SourcePin3.ConnectionData"), OpenWire.PinConnections)
        DsCaptureGraph1.GraphPin = SourcePin3
        Me.Video_Dev.Graph = DsCaptureGraph1
        Me.Video_Dev.InternalData = CType(resources.GetObject("Video_Dev.InternalData"), Vcl.VclBinaryData)
        '
        'SourcePin4
        '
        SourcePin4.ConnectionData = CType(resources.GetObject("SourcePin4.ConnectionData"), OpenWire.PinConnections)
        Me.Video_Dev.OutputPin = SourcePin4
        '
        'DsTVTuner1
        '
        DsTVTuner1.Channel = -1
        DsTVTuner1.CountryCode = -1
        DsTVTuner1.Format = Ixvotix.VideoLab.DSTVFormat.NtscM
        DsTVTuner1.InputIndex = -1
        DsTVTuner1.TuningSpace = -1
        Me.Video_Dev.TVTuner = DsTVTuner1
        '
        'DsVideoCaptureDevice1
        '
        DsVideoCaptureDevice1.DeviceName = "None"
        DsVideoCaptureDevice1.InternalData = CType(resources.GetObject("DsVideoCaptureDevice1.InternalData"), Vcl.VclBinaryData)
        Me.Video_Dev.VideoCaptureDevice = DsVideoCaptureDevice1
        '
        'DsVideoPreview1
        '
        DsVideoPreview1.InternalData = CType(resources.GetObject("DsVideoPreview1.InternalData"), Vcl.VclBinaryData)
        DsVideoPreview1.PreviewDock = Nothing
        DsVideoPreview1.Visible = False
        Me.Video_Dev.VideoPreview = DsVideoPreview1
        '
        'OptionalVideoSize1
        '
        OptionalVideoSize1.Current = False
        OptionalVideoSize1.Height = CType(480, UInteger)
        OptionalVideoSize1.Width = CType(640, UInteger)
        Me.Video_Dev.VideoSize = OptionalVideoSize1
        '
        'DsSwitches2
        '
        DsSwitches2.InternalData = CType(resources.GetObject("DsSwitches2.InternalData"), Vcl.VclBinaryData)
        DsSwitches2.LinkRelated = True
        DsSwitches2.UseCurrent = False
        Me.Video_Dev.VideoSources = DsSwitches2
        '
        'Gamma_Lbl
        '
        Me.Gamma_Lbl.AutoSize = True
        Me.Gamma_Lbl.Location = New System.Drawing.Point(90, 79)
        Me.Gamma_Lbl.Name = "Gamma_Lbl"
        Me.Gamma_Lbl.Size = New System.Drawing.Size(13, 13)
        Me.Gamma_Lbl.TabIndex = 55
        Me.Gamma_Lbl.Text = "0"
        '
        'Gamma_Bar
        '
        Me.Gamma_Bar.Location = New System.Drawing.Point(2, 79)
        Me.Gamma_Bar.Maximum = 255
        Me.Gamma_Bar.Name = "Gamma_Bar"
        Me.Gamma_Bar.Size = New System.Drawing.Size(92, 42)
        Me.Gamma_Bar.TabIndex = 38
        Me.Gamma_Bar.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Gain_Bar
        '
        Me.Gain_Bar.Location = New System.Drawing.Point(1, 57)
        Me.Gain_Bar.Maximum = 255
        Me.Gain_Bar.Name = "Gain_Bar"
        Me.Gain_Bar.Size = New System.Drawing.Size(92, 42)
        Me.Gain_Bar.TabIndex = 72
        Me.Gain_Bar.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(281, 105)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(45, 13)
        Me.Label60.TabIndex = 71
        Me.Label60.Text = "Label60"
        '
        'Preview_Check
        '
        Me.Preview_Check.AutoSize = True
        Me.Preview_Check.Location = New System.Drawing.Point(211, 106)
        Me.Preview_Check.Name = "Preview_Check"
        Me.Preview_Check.Size = New System.Drawing.Size(64, 17)
        Me.Preview_Check.TabIndex = 70
        Me.Preview_Check.Text = "Preview"
        Me.Preview_Check.UseVisualStyleBackColor = True
        '
        'Source_Button
        '
        Me.Source_Button.Location = New System.Drawing.Point(94, 140)
        Me.Source_Button.Name = "Source_Button"
        Me.Source_Button.Size = New System.Drawing.Size(75, 23)
        Me.Source_Button.TabIndex = 69
        Me.Source_Button.Text = "Source"
        Me.Source_Button.UseVisualStyleBackColor = True
        '
        'Device_Button
        '
        Me.Device_Button.Location = New System.Drawing.Point(13, 140)
        Me.Device_Button.Name = "Device_Button"
        Me.Device_Button.Size = New System.Drawing.Size(75, 23)
        Me.Device_Button.TabIndex = 68
        Me.Device_Button.Text = "Device"
        Me.Device_Button.UseVisualStyleBackColor = True
        '
        'Hue_Reset
        '
        Me.Hue_Reset.AutoSize = True
        Me.Hue_Reset.Location = New System.Drawing.Point(412, 12)
        Me.Hue_Reset.Name = "Hue_Reset"
        Me.Hue_Reset.Size = New System.Drawing.Size(15, 14)
        Me.Hue_Reset.TabIndex = 67
        Me.Hue_Reset.UseVisualStyleBackColor = True
        '
        'Saturation_Reset
        '
        Me.Saturation_Reset.AutoSize = True
        Me.Saturation_Reset.Location = New System.Drawing.Point(412, 36)
        Me.Saturation_Reset.Name = "Saturation_Reset"
        Me.Saturation_Reset.Size = New System.Drawing.Size(15, 14)
        Me.Saturation_Reset.TabIndex = 66
        Me.Saturation_Reset.UseVisualStyleBackColor = True
        '
        'Sharpness_Reset
        '
        Me.Sharpness_Reset.AutoSize = True
        Me.Sharpness_Reset.Location = New System.Drawing.Point(412, 55)
        Me.Sharpness_Reset.Name = "Sharpness_Reset"
        Me.Sharpness_Reset.Size = New System.Drawing.Size(15, 14)
        Me.Sharpness_Reset.TabIndex = 65
        Me.Sharpness_Reset.UseVisualStyleBackColor = True
        '
        'WhiteBalance_Reset
        '
        Me.WhiteBalance_Reset.AutoSize = True
        Me.WhiteBalance_Reset.Location = New System.Drawing.Point(412, 78)
        Me.WhiteBalance_Reset.Name = "WhiteBalance_Reset"
        Me.WhiteBalance_Reset.Size = New System.Drawing.Size(15, 14)
        Me.WhiteBalance_Reset.TabIndex = 64
        Me.WhiteBalance_Reset.UseVisualStyleBackColor = True
        '
        'Gamma_Reset
        '
        Me.Gamma_Reset.AutoSize = True
        Me.Gamma_Reset.Location = New System.Drawing.Point(180, 78)
        Me.Gamma_Reset.Name = "Gamma_Reset"
        Me.Gamma_Reset.Size = New System.Drawing.Size(15, 14)
        Me.Gamma_Reset.TabIndex = 63
        Me.Gamma_Reset.UseVisualStyleBackColor = True
        '
        'Gain_Reset
        '
        Me.Gain_Reset.AutoSize = True
        Me.Gain_Reset.Location = New System.Drawing.Point(180, 57)
        Me.Gain_Reset.Name = "Gain_Reset"
        Me.Gain_Reset.Size = New System.Drawing.Size(15, 14)
        Me.Gain_Reset.TabIndex = 62
        Me.Gain_Reset.UseVisualStyleBackColor = True
        '
        'Contrast_Reset
        '
        Me.Contrast_Reset.AutoSize = True
        Me.Contrast_Reset.Location = New System.Drawing.Point(180, 34)
        Me.Contrast_Reset.Name = "Contrast_Reset"
        Me.Contrast_Reset.Size = New System.Drawing.Size(15, 14)
        Me.Contrast_Reset.TabIndex = 61
        Me.Contrast_Reset.UseVisualStyleBackColor = True
        '
        'Sharpness_Lbl
        '
        Me.Sharpness_Lbl.AutoSize = True
        Me.Sharpness_Lbl.Location = New System.Drawing.Point(307, 55)
        Me.Sharpness_Lbl.Name = "Sharpness_Lbl"
        Me.Sharpness_Lbl.Size = New System.Drawing.Size(13, 13)
        Me.Sharpness_Lbl.TabIndex = 57
        Me.Sharpness_Lbl.Text = "0"
        '
        'Saturation_Lbl
        '
        Me.Saturation_Lbl.AutoSize = True
        Me.Saturation_Lbl.Location = New System.Drawing.Point(307, 34)
        Me.Saturation_Lbl.Name = "Saturation_Lbl"
        Me.Saturation_Lbl.Size = New System.Drawing.Size(13, 13)
        Me.Saturation_Lbl.TabIndex = 56
        Me.Saturation_Lbl.Text = "0"
        '
        'Gain_Lbl
        '
        Me.Gain_Lbl.AutoSize = True
        Me.Gain_Lbl.Location = New System.Drawing.Point(90, 57)
        Me.Gain_Lbl.Name = "Gain_Lbl"
        Me.Gain_Lbl.Size = New System.Drawing.Size(13, 13)
        Me.Gain_Lbl.TabIndex = 54
        Me.Gain_Lbl.Text = "0"
        '
        'Brightness_Reset
        '
        Me.Brightness_Reset.AutoSize = True
        Me.Brightness_Reset.Location = New System.Drawing.Point(180, 14)
        Me.Brightness_Reset.Name = "Brightness_Reset"
        Me.Brightness_Reset.Size = New System.Drawing.Size(15, 14)
        Me.Brightness_Reset.TabIndex = 60
        Me.Brightness_Reset.UseVisualStyleBackColor = True
        '
        'Reset_all_Button
        '
        Me.Reset_all_Button.Location = New System.Drawing.Point(348, 140)
        Me.Reset_all_Button.Name = "Reset_all_Button"
        Me.Reset_all_Button.Size = New System.Drawing.Size(75, 23)
        Me.Reset_all_Button.TabIndex = 59
        Me.Reset_all_Button.Text = "Defaults"
        Me.Reset_all_Button.UseVisualStyleBackColor = True
        '
        'WhiteBalance_Lbl
        '
        Me.WhiteBalance_Lbl.AutoSize = True
        Me.WhiteBalance_Lbl.Location = New System.Drawing.Point(307, 77)
        Me.WhiteBalance_Lbl.Name = "WhiteBalance_Lbl"
        Me.WhiteBalance_Lbl.Size = New System.Drawing.Size(13, 13)
        Me.WhiteBalance_Lbl.TabIndex = 58
        Me.WhiteBalance_Lbl.Text = "0"
        '
        'Contrast_Lbl
        '
        Me.Contrast_Lbl.AutoSize = True
        Me.Contrast_Lbl.Location = New System.Drawing.Point(90, 34)
        Me.Contrast_Lbl.Name = "Contrast_Lbl"
        Me.Contrast_Lbl.Size = New System.Drawing.Size(13, 13)
        Me.Contrast_Lbl.TabIndex = 53
        Me.Contrast_Lbl.Text = "0"
        '
        'Hue_Lbl
        '
        Me.Hue_Lbl.AutoSize = True
        Me.Hue_Lbl.Location = New System.Drawing.Point(307, 12)
        Me.Hue_Lbl.Name = "Hue_Lbl"
        Me.Hue_Lbl.Size = New System.Drawing.Size(13, 13)
        Me.Hue_Lbl.TabIndex = 52
        Me.Hue_Lbl.Text = "0"
        '
        'Brightness_lbl
        '
        Me.Brightness_lbl.AutoSize = True
        Me.Brightness_lbl.Location = New System.Drawing.Point(90, 13)
        Me.Brightness_lbl.Name = "Brightness_lbl"
        Me.Brightness_lbl.Size = New System.Drawing.Size(13, 13)
        Me.Brightness_lbl.TabIndex = 51
        Me.Brightness_lbl.Text = "0"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(336, 77)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(77, 13)
        Me.Label52.TabIndex = 50
        Me.Label52.Text = "White Balance"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(336, 55)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(57, 13)
        Me.Label53.TabIndex = 49
        Me.Label53.Text = "Sharpness"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(336, 36)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(55, 13)
        Me.Label54.TabIndex = 48
        Me.Label54.Text = "Saturation"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(336, 12)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(27, 13)
        Me.Label55.TabIndex = 47
        Me.Label55.Text = "Hue"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(123, 79)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(43, 13)
        Me.Label56.TabIndex = 46
        Me.Label56.Text = "Gamma"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(123, 57)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(29, 13)
        Me.Label57.TabIndex = 45
        Me.Label57.Text = "Gain"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(123, 36)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(46, 13)
        Me.Label58.TabIndex = 44
        Me.Label58.Text = "Contrast"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(123, 13)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(56, 13)
        Me.Label59.TabIndex = 43
        Me.Label59.Text = "Brightness"
        '
        'WhiteBalance_Bar
        '
        Me.WhiteBalance_Bar.Location = New System.Drawing.Point(220, 76)
        Me.WhiteBalance_Bar.Maximum = 255
        Me.WhiteBalance_Bar.Name = "WhiteBalance_Bar"
        Me.WhiteBalance_Bar.Size = New System.Drawing.Size(92, 42)
        Me.WhiteBalance_Bar.TabIndex = 42
        Me.WhiteBalance_Bar.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Sharpness_Bar
        '
        Me.Sharpness_Bar.Location = New System.Drawing.Point(220, 55)
        Me.Sharpness_Bar.Maximum = 255
        Me.Sharpness_Bar.Name = "Sharpness_Bar"
        Me.Sharpness_Bar.Size = New System.Drawing.Size(92, 42)
        Me.Sharpness_Bar.TabIndex = 41
        Me.Sharpness_Bar.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Saturation_Bar
        '
        Me.Saturation_Bar.Location = New System.Drawing.Point(220, 34)
        Me.Saturation_Bar.Maximum = 255
        Me.Saturation_Bar.Name = "Saturation_Bar"
        Me.Saturation_Bar.Size = New System.Drawing.Size(92, 42)
        Me.Saturation_Bar.TabIndex = 40
        Me.Saturation_Bar.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Hue_Bar
        '
        Me.Hue_Bar.Location = New System.Drawing.Point(220, 12)
        Me.Hue_Bar.Maximum = 255
        Me.Hue_Bar.Name = "Hue_Bar"
        Me.Hue_Bar.Size = New System.Drawing.Size(92, 42)
        Me.Hue_Bar.TabIndex = 39
        Me.Hue_Bar.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Contrast_Bar
        '
        Me.Contrast_Bar.Location = New System.Drawing.Point(1, 34)
        Me.Contrast_Bar.Maximum = 255
        Me.Contrast_Bar.Name = "Contrast_Bar"
        Me.Contrast_Bar.Size = New System.Drawing.Size(92, 42)
        Me.Contrast_Bar.TabIndex = 36
        Me.Contrast_Bar.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Brightness_Bar
        '
        Me.Brightness_Bar.Location = New System.Drawing.Point(1, 12)
        Me.Brightness_Bar.Maximum = 255
        Me.Brightness_Bar.Name = "Brightness_Bar"
        Me.Brightness_Bar.Size = New System.Drawing.Size(92, 42)
        Me.Brightness_Bar.TabIndex = 35
        Me.Brightness_Bar.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'AviLogger1
        '
        Me.AviLogger1.AudioCompression = AudioCompression1
        SinkPin1.ConnectionData = CType(resources.GetObject("SinkPin1.ConnectionData"), OpenWire.PinConnections)
        Me.AviLogger1.AudioInputPin = SinkPin1
        Me.AviLogger1.Compression = VideoCompression1
        SinkPin2.ConnectionData = CType(resources.GetObject("SinkPin2.ConnectionData"), OpenWire.PinConnections)
        Me.AviLogger1.EnablePin = SinkPin2
        SinkPin3.ConnectionData = CType(resources.GetObject("SinkPin3.ConnectionData"), OpenWire.PinConnections)
        Me.AviLogger1.FileNamePin = SinkPin3
        SinkPin4.ConnectionData = CType(resources.GetObject("SinkPin4.ConnectionData"), OpenWire.PinConnections)
        Me.AviLogger1.InputPin = SinkPin4
        '
        'DsVideoLogger1
        '
        Me.DsVideoLogger1.AudioCompression = DsAudioCompression1
        SinkPin5.ConnectionData = CType(resources.GetObject("SinkPin5.ConnectionData"), OpenWire.PinConnections)
        Me.DsVideoLogger1.AudioInputPin = SinkPin5
        SinkPin6.ConnectionData = CType(resources.GetObject("SinkPin6.ConnectionData"), OpenWire.PinConnections)
        Me.DsVideoLogger1.EnablePin = SinkPin6
        SinkPin7.ConnectionData = CType(resources.GetObject("SinkPin7.ConnectionData"), OpenWire.PinConnections)
        Me.DsVideoLogger1.FileNamePin = SinkPin7
        SourcePin5.ConnectionData = CType(resources.GetObject("SourcePin5.ConnectionData"), OpenWire.PinConnections)
        DsGraph1.GraphPin = SourcePin5
        Me.DsVideoLogger1.Graph = DsGraph1
        SinkPin8.ConnectionData = CType(resources.GetObject("SinkPin8.ConnectionData"), OpenWire.PinConnections)
        Me.DsVideoLogger1.InputPin = SinkPin8
        SinkPin9.ConnectionData = CType(resources.GetObject("SinkPin9.ConnectionData"), OpenWire.PinConnections)
        Me.DsVideoLogger1.TextInputPin = SinkPin9
        Me.DsVideoLogger1.VideoCompression = DsVideoCompression1
        '
        'ChangeRate1
        '
        SinkPin10.ConnectionData = CType(resources.GetObject("SinkPin10.ConnectionData"), OpenWire.PinConnections)
        Me.ChangeRate1.EnablePin = SinkPin10
        Me.ChangeRate1.FrameRate = 30.0R
        SinkPin11.ConnectionData = CType(resources.GetObject("SinkPin11.ConnectionData"), OpenWire.PinConnections)
        Me.ChangeRate1.InputPin = SinkPin11
        SourcePin6.ConnectionData = CType(resources.GetObject("SourcePin6.ConnectionData"), OpenWire.PinConnections)
        Me.ChangeRate1.OutputPin = SourcePin6
        '
        'xsharp
        '
        VirtualDubConfig1.InternalData = CType(resources.GetObject("VirtualDubConfig1.InternalData"), Vcl.VclBinaryData)
        Me.xsharp.Config = VirtualDubConfig1
        Me.xsharp.Enabled = False
        SinkPin12.ConnectionData = CType(resources.GetObject("SinkPin12.ConnectionData"), OpenWire.PinConnections)
        Me.xsharp.EnablePin = SinkPin12
        Me.xsharp.FilterFileName = "C:\Program Files\MControl Filters\xsharpen.vdf"
        Me.xsharp.FilterName = "xsharpen (1.0 beta 2)"
        SinkPin13.ConnectionData = CType(resources.GetObject("SinkPin13.ConnectionData"), OpenWire.PinConnections)
        Me.xsharp.InputPin = SinkPin13
        SourcePin7.ConnectionData = CType(resources.GetObject("SourcePin7.ConnectionData"), OpenWire.PinConnections)
        Me.xsharp.OutputPin = SourcePin7
        OptionalRectRegion1.Height = CType(50, UShort)
        OptionalRectRegion1.Left = CType(0, UShort)
        OptionalRectRegion1.Top = CType(0, UShort)
        OptionalRectRegion1.Width = CType(50, UShort)
        Me.xsharp.WorkArea = OptionalRectRegion1
        '
        'snr
        '
        VirtualDubConfig2.InternalData = CType(resources.GetObject("VirtualDubConfig2.InternalData"), Vcl.VclBinaryData)
        Me.snr.Config = VirtualDubConfig2
        Me.snr.Enabled = False
        SinkPin14.ConnectionData = CType(resources.GetObject("SinkPin14.ConnectionData"), OpenWire.PinConnections)
        Me.snr.EnablePin = SinkPin14
        Me.snr.FilterFileName = "C:\Program Files\MControl Filters\SNR.VDF"
        Me.snr.FilterName = "static noise reduction (1.3)"
        SinkPin15.ConnectionData = CType(resources.GetObject("SinkPin15.ConnectionData"), OpenWire.PinConnections)
        Me.snr.InputPin = SinkPin15
        SourcePin8.ConnectionData = CType(resources.GetObject("SourcePin8.ConnectionData"), OpenWire.PinConnections)
        Me.snr.OutputPin = SourcePin8
        OptionalRectRegion2.Height = CType(50, UShort)
        OptionalRectRegion2.Left = CType(0, UShort)
        OptionalRectRegion2.Top = CType(0, UShort)
        OptionalRectRegion2.Width = CType(50, UShort)
        Me.snr.WorkArea = OptionalRectRegion2
        '
        'smooth
        '
        VirtualDubConfig3.InternalData = CType(resources.GetObject("VirtualDubConfig3.InternalData"), Vcl.VclBinaryData)
        Me.smooth.Config = VirtualDubConfig3
        Me.smooth.Enabled = False
        SinkPin16.ConnectionData = CType(resources.GetObject("SinkPin16.ConnectionData"), OpenWire.PinConnections)
        Me.smooth.EnablePin = SinkPin16
        Me.smooth.FilterFileName = "C:\Program Files\MControl Filters\Smooth.vdf"
        Me.smooth.FilterName = "smart smoother (1.1)"
        SinkPin17.ConnectionData = CType(resources.GetObject("SinkPin17.ConnectionData"), OpenWire.PinConnections)
        Me.smooth.InputPin = SinkPin17
        SourcePin9.ConnectionData = CType(resources.GetObject("SourcePin9.ConnectionData"), OpenWire.PinConnections)
        Me.smooth.OutputPin = SourcePin9
        OptionalRectRegion3.Height = CType(50, UShort)
        OptionalRectRegion3.Left = CType(0, UShort)
        OptionalRectRegion3.Top = CType(0, UShort)
        OptionalRectRegion3.Width = CType(50, UShort)
        Me.smooth.WorkArea = OptionalRectRegion3
        '
        'deinterlace
        '
        VirtualDubConfig4.InternalData = CType(resources.GetObject("VirtualDubConfig4.InternalData"), Vcl.VclBinaryData)
        Me.deinterlace.Config = VirtualDubConfig4
        Me.deinterlace.Enabled = False
        SinkPin18.ConnectionData = CType(resources.GetObject("SinkPin18.ConnectionData"), OpenWire.PinConnections)
        Me.deinterlace.EnablePin = SinkPin18
        Me.deinterlace.FilterFileName = "C:\Program Files\MControl Filters\AsvzzzDeinterlace.vdf"
        Me.deinterlace.FilterName = "Asvzzz deinterlace"
        SinkPin19.ConnectionData = CType(resources.GetObject("SinkPin19.ConnectionData"), OpenWire.PinConnections)
        Me.deinterlace.InputPin = SinkPin19
        SourcePin10.ConnectionData = CType(resources.GetObject("SourcePin10.ConnectionData"), OpenWire.PinConnections)
        Me.deinterlace.OutputPin = SourcePin10
        OptionalRectRegion4.Height = CType(50, UShort)
        OptionalRectRegion4.Left = CType(0, UShort)
        OptionalRectRegion4.Top = CType(0, UShort)
        OptionalRectRegion4.Width = CType(50, UShort)
        Me.deinterlace.WorkArea = OptionalRectRegion4
        '
        'Gaussian
        '
        Me.Gaussian.Enabled = False
        SinkPin20.ConnectionData = CType(resources.GetObject("SinkPin20.ConnectionData"), OpenWire.PinConnections)
        Me.Gaussian.EnablePin = SinkPin20
        Me.Gaussian.FilterType = Ixvotix.VideoLab.FixedFilterType.Gaussian
        SinkPin21.ConnectionData = CType(resources.GetObject("SinkPin21.ConnectionData"), OpenWire.PinConnections)
        Me.Gaussian.InputPin = SinkPin21
        SourcePin11.ConnectionData = CType(resources.GetObject("SourcePin11.ConnectionData"), OpenWire.PinConnections)
        Me.Gaussian.OutputPin = SourcePin11
        OptionalRectRegion5.Height = CType(50, UShort)
        OptionalRectRegion5.Left = CType(0, UShort)
        OptionalRectRegion5.Top = CType(0, UShort)
        OptionalRectRegion5.Width = CType(50, UShort)
        Me.Gaussian.WorkArea = OptionalRectRegion5
        '
        'Lowpass
        '
        Me.Lowpass.Enabled = False
        SinkPin22.ConnectionData = CType(resources.GetObject("SinkPin22.ConnectionData"), OpenWire.PinConnections)
        Me.Lowpass.EnablePin = SinkPin22
        Me.Lowpass.FilterType = Ixvotix.VideoLab.FixedFilterType.LowPass
        SinkPin23.ConnectionData = CType(resources.GetObject("SinkPin23.ConnectionData"), OpenWire.PinConnections)
        Me.Lowpass.InputPin = SinkPin23
        SourcePin12.ConnectionData = CType(resources.GetObject("SourcePin12.ConnectionData"), OpenWire.PinConnections)
        Me.Lowpass.OutputPin = SourcePin12
        OptionalRectRegion6.Height = CType(50, UShort)
        OptionalRectRegion6.Left = CType(0, UShort)
        OptionalRectRegion6.Top = CType(0, UShort)
        OptionalRectRegion6.Width = CType(50, UShort)
        Me.Lowpass.WorkArea = OptionalRectRegion6
        '
        'Sharpen
        '
        Me.Sharpen.Enabled = False
        SinkPin24.ConnectionData = CType(resources.GetObject("SinkPin24.ConnectionData"), OpenWire.PinConnections)
        Me.Sharpen.EnablePin = SinkPin24
        Me.Sharpen.FilterType = Ixvotix.VideoLab.FixedFilterType.Sharpen
        SinkPin25.ConnectionData = CType(resources.GetObject("SinkPin25.ConnectionData"), OpenWire.PinConnections)
        Me.Sharpen.InputPin = SinkPin25
        SourcePin13.ConnectionData = CType(resources.GetObject("SourcePin13.ConnectionData"), OpenWire.PinConnections)
        Me.Sharpen.OutputPin = SourcePin13
        OptionalRectRegion7.Height = CType(50, UShort)
        OptionalRectRegion7.Left = CType(0, UShort)
        OptionalRectRegion7.Top = CType(0, UShort)
        OptionalRectRegion7.Width = CType(50, UShort)
        Me.Sharpen.WorkArea = OptionalRectRegion7
        SinkPin26.ConnectionData = CType(resources.GetObject("SinkPin26.ConnectionData"), OpenWire.PinConnections)
        Me.GenericFilter1.EnablePin = SinkPin26
        SinkPin27.ConnectionData = CType(resources.GetObject("SinkPin27.ConnectionData"), OpenWire.PinConnections)
        Me.GenericFilter1.InputPin = SinkPin27
        SourcePin14.ConnectionData = CType(resources.GetObject("SourcePin14.ConnectionData"), OpenWire.PinConnections)
        Me.GenericFilter1.OutputPin = SourcePin14
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'Timer3
        '
        Me.Timer3.Interval = 1000
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "C:\Data\Forms1 - Xtreme\MChelp.chm"
        '
        'PictureBox1
        '
        Me.PictureBox1.Enabled = False
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(81, 549)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(278, 82)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(454, 642)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Load_button)
        Me.Controls.Add(Me.Save_button)
        Me.Controls.Add(Me.LoadLBL)
        Me.Controls.Add(Me.Write_Button)
        Me.Controls.Add(Me.Read_Button)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Video_Tab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(470, 680)
        Me.MinimumSize = New System.Drawing.Size(16, 38)
        Me.Name = "Form1"
        Me.Text = "PelveDex Xtreme Control"
        Me.Video_Tab.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.User_Pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Solar_Pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Moon_Pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Planet_Pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeepSky_Pic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Integration_tab.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.Integration_grp.ResumeLayout(False)
        Me.Integration_grp.PerformLayout()
        CType(Me.Integration_qty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Integration_secs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.Highlight_numeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Freeze_grp.ResumeLayout(False)
        Me.Freeze_grp.PerformLayout()
        Me.Priority_grp.ResumeLayout(False)
        Me.Priority_grp.PerformLayout()
        Me.APC_grp.ResumeLayout(False)
        Me.APC_grp.PerformLayout()
        CType(Me.VGAIN_numeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HGAIN_numeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HREV_grp.ResumeLayout(False)
        Me.HREV_grp.PerformLayout()
        Me.VREV_grp.ResumeLayout(False)
        Me.VREV_grp.PerformLayout()
        Me.Pos_Neg_grp.ResumeLayout(False)
        Me.Pos_Neg_grp.PerformLayout()
        Me.TEC_grp.ResumeLayout(False)
        Me.TEC_grp.PerformLayout()
        CType(Me.TEC_Level_Numeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.int_grp.ResumeLayout(False)
        Me.Zoom_grp.ResumeLayout(False)
        Me.Zoom_grp.PerformLayout()
        CType(Me.zoom_numeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WB_grp.ResumeLayout(False)
        Me.WB_grp.PerformLayout()
        CType(Me.WB_Blue_numeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WB_R_numeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AGC_grp.ResumeLayout(False)
        Me.AGC_grp.PerformLayout()
        CType(Me.AGC_Manual_numeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AGC_ON_numeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BLC_grp.ResumeLayout(False)
        Me.BLC_grp.PerformLayout()
        CType(Me.BLC_Peak_numeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ALC_ELC_grp.ResumeLayout(False)
        Me.ALC_ELC_grp.PerformLayout()
        CType(Me.ALC_Numeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.Capture_GRP.ResumeLayout(False)
        Me.Capture_GRP.PerformLayout()
        Me.video_fmt_grp.ResumeLayout(False)
        Me.video_fmt_grp.PerformLayout()
        Me.Video_grp.ResumeLayout(False)
        Me.Video_grp.PerformLayout()
        CType(Me.whitebalancebar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sharpnessbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.saturationbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Huebar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gammabar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gain2bar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cont_bar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bright_bar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Text_grp.ResumeLayout(False)
        Me.Text_grp.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Mask_grp.ResumeLayout(False)
        Me.Mask_grp.PerformLayout()
        CType(Me.MaskD_SizeY_Numeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaskD_SizeX_Numeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaskD_StartY_Numeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaskD_StartX_Numeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaskC_SizeY_Numeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaskC_SizeX_Numeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaskC_StartY_Numeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaskC_StartX_Numeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaskB_SizeY_Numeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaskB_SizeX_Numeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaskB_StartY_Numeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaskB_StartX_Numeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaskA_SizeY_Numeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaskA_SizeX_Numeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaskA_StartY_Numeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaskA_StartX_Numeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CamRev_grp.ResumeLayout(False)
        Me.CamRev_grp.PerformLayout()
        Me.Type_grp.ResumeLayout(False)
        Me.Type_grp.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.Video_Dev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Gamma_Bar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Gain_Bar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WhiteBalance_Bar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sharpness_Bar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Saturation_Bar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hue_Bar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contrast_Bar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Brightness_Bar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AviLogger1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsVideoLogger1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChangeRate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xsharp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.snr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.smooth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deinterlace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Gaussian, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lowpass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sharpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GenericFilter1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
