Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Video_Tab = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.UserDef_Button = New System.Windows.Forms.Button
        Me.Solar_Button = New System.Windows.Forms.Button
        Me.Moon_Button = New System.Windows.Forms.Button
        Me.Planetary_Button = New System.Windows.Forms.Button
        Me.DeepSky_button = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.User_Pic = New System.Windows.Forms.PictureBox
        Me.Solar_Pic = New System.Windows.Forms.PictureBox
        Me.Moon_Pic = New System.Windows.Forms.PictureBox
        Me.Planet_Pic = New System.Windows.Forms.PictureBox
        Me.DeepSky_Pic = New System.Windows.Forms.PictureBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Armed_Label = New System.Windows.Forms.Label
        Me.Integration_tab = New System.Windows.Forms.TabControl
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Label51 = New System.Windows.Forms.Label
        Me.int_Preset_off = New System.Windows.Forms.RadioButton
        Me.int_56 = New System.Windows.Forms.RadioButton
        Me.Int_28 = New System.Windows.Forms.RadioButton
        Me.Int_14 = New System.Windows.Forms.RadioButton
        Me.Int_7 = New System.Windows.Forms.RadioButton
        Me.Label50 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Integration_grp = New System.Windows.Forms.GroupBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Integration_qty = New System.Windows.Forms.NumericUpDown
        Me.Integration_secs = New System.Windows.Forms.NumericUpDown
        Me.countdown_secs = New System.Windows.Forms.Label
        Me.countdown_qty = New System.Windows.Forms.Label
        Me.Cap_Text2 = New System.Windows.Forms.Label
        Me.Integration_Stop = New System.Windows.Forms.Button
        Me.Integration_Start = New System.Windows.Forms.Button
        Me.Cap_text = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Frame_check = New System.Windows.Forms.CheckBox
        Me.crosshair_check = New System.Windows.Forms.CheckBox
        Me.Highlight_numeric = New System.Windows.Forms.NumericUpDown
        Me.Label21 = New System.Windows.Forms.Label
        Me.Freeze_grp = New System.Windows.Forms.GroupBox
        Me.Freeze_on_radio = New System.Windows.Forms.RadioButton
        Me.Freeze_Off_radio = New System.Windows.Forms.RadioButton
        Me.freeze_combo = New System.Windows.Forms.ComboBox
        Me.Priority_grp = New System.Windows.Forms.GroupBox
        Me.AGC_radio = New System.Windows.Forms.RadioButton
        Me.Sense_radio = New System.Windows.Forms.RadioButton
        Me.Label20 = New System.Windows.Forms.Label
        Me.Gamma_Combo = New System.Windows.Forms.ComboBox
        Me.APC_grp = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.VGAIN_numeric = New System.Windows.Forms.NumericUpDown
        Me.HGAIN_numeric = New System.Windows.Forms.NumericUpDown
        Me.HREV_grp = New System.Windows.Forms.GroupBox
        Me.HREV_OFF_radio = New System.Windows.Forms.RadioButton
        Me.HREV_ON_radio = New System.Windows.Forms.RadioButton
        Me.VREV_grp = New System.Windows.Forms.GroupBox
        Me.VREV_OFF_radio = New System.Windows.Forms.RadioButton
        Me.VREV_ON_radio = New System.Windows.Forms.RadioButton
        Me.Pos_Neg_grp = New System.Windows.Forms.GroupBox
        Me.Neg_radio = New System.Windows.Forms.RadioButton
        Me.Pos_radio = New System.Windows.Forms.RadioButton
        Me.ColorBar_check = New System.Windows.Forms.CheckBox
        Me.TEC_grp = New System.Windows.Forms.GroupBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TECPreset_Check = New System.Windows.Forms.CheckBox
        Me.TEC_Level_Lbl = New System.Windows.Forms.Label
        Me.TEC_Level_Numeric = New System.Windows.Forms.NumericUpDown
        Me.Time_Lbl = New System.Windows.Forms.Label
        Me.Tec_Time_combo = New System.Windows.Forms.ComboBox
        Me.TEC_83 = New System.Windows.Forms.CheckBox
        Me.TEC_OFF_radio = New System.Windows.Forms.RadioButton
        Me.TEC_85 = New System.Windows.Forms.CheckBox
        Me.TEC_ON_radio = New System.Windows.Forms.RadioButton
        Me.TEC_86 = New System.Windows.Forms.CheckBox
        Me.Tec_11 = New System.Windows.Forms.CheckBox
        Me.TEC_82 = New System.Windows.Forms.CheckBox
        Me.Tec_12 = New System.Windows.Forms.CheckBox
        Me.TEC_84 = New System.Windows.Forms.CheckBox
        Me.TEC_13 = New System.Windows.Forms.CheckBox
        Me.TEC_76 = New System.Windows.Forms.CheckBox
        Me.TEC_14 = New System.Windows.Forms.CheckBox
        Me.TEC_75 = New System.Windows.Forms.CheckBox
        Me.TEC_15 = New System.Windows.Forms.CheckBox
        Me.TEC_74 = New System.Windows.Forms.CheckBox
        Me.TEC_16 = New System.Windows.Forms.CheckBox
        Me.TEC_73 = New System.Windows.Forms.CheckBox
        Me.TEC_21 = New System.Windows.Forms.CheckBox
        Me.TEC_72 = New System.Windows.Forms.CheckBox
        Me.TEC_24 = New System.Windows.Forms.CheckBox
        Me.TEC_81 = New System.Windows.Forms.CheckBox
        Me.TEC_22 = New System.Windows.Forms.CheckBox
        Me.TEC_71 = New System.Windows.Forms.CheckBox
        Me.TEC_25 = New System.Windows.Forms.CheckBox
        Me.TEC_66 = New System.Windows.Forms.CheckBox
        Me.TEC_23 = New System.Windows.Forms.CheckBox
        Me.TEC_63 = New System.Windows.Forms.CheckBox
        Me.TEC_26 = New System.Windows.Forms.CheckBox
        Me.TEC_65 = New System.Windows.Forms.CheckBox
        Me.TEC_31 = New System.Windows.Forms.CheckBox
        Me.TEC_62 = New System.Windows.Forms.CheckBox
        Me.TEC_41 = New System.Windows.Forms.CheckBox
        Me.TEC_64 = New System.Windows.Forms.CheckBox
        Me.TEC_32 = New System.Windows.Forms.CheckBox
        Me.TEC_61 = New System.Windows.Forms.CheckBox
        Me.TEC_33 = New System.Windows.Forms.CheckBox
        Me.TEC_56 = New System.Windows.Forms.CheckBox
        Me.TEC_34 = New System.Windows.Forms.CheckBox
        Me.TEC_55 = New System.Windows.Forms.CheckBox
        Me.TEC_35 = New System.Windows.Forms.CheckBox
        Me.TEC_54 = New System.Windows.Forms.CheckBox
        Me.TEC_36 = New System.Windows.Forms.CheckBox
        Me.TEC_53 = New System.Windows.Forms.CheckBox
        Me.TEC_44 = New System.Windows.Forms.CheckBox
        Me.TEC_52 = New System.Windows.Forms.CheckBox
        Me.TEC_42 = New System.Windows.Forms.CheckBox
        Me.TEC_51 = New System.Windows.Forms.CheckBox
        Me.TEC_46 = New System.Windows.Forms.CheckBox
        Me.TEC_43 = New System.Windows.Forms.CheckBox
        Me.TEC_45 = New System.Windows.Forms.CheckBox
        Me.int_grp = New System.Windows.Forms.GroupBox
        Me.int_combo = New System.Windows.Forms.ComboBox
        Me.Zoom_grp = New System.Windows.Forms.GroupBox
        Me.zoom_numeric = New System.Windows.Forms.NumericUpDown
        Me.Zoom_on_radio = New System.Windows.Forms.RadioButton
        Me.Zoom_off_radio = New System.Windows.Forms.RadioButton
        Me.WB_grp = New System.Windows.Forms.GroupBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.AWC_Set = New System.Windows.Forms.Button
        Me.WB_combo = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.WB_Blue_numeric = New System.Windows.Forms.NumericUpDown
        Me.WB_R_numeric = New System.Windows.Forms.NumericUpDown
        Me.WB_Manual_radio = New System.Windows.Forms.RadioButton
        Me.WB_AWC_radio = New System.Windows.Forms.RadioButton
        Me.WB_ATW_radio = New System.Windows.Forms.RadioButton
        Me.AGC_grp = New System.Windows.Forms.GroupBox
        Me.CCD_Check = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.AGC_Manual_numeric = New System.Windows.Forms.NumericUpDown
        Me.AGC_ON_numeric = New System.Windows.Forms.NumericUpDown
        Me.AGC_Manual_radio = New System.Windows.Forms.RadioButton
        Me.AGC_ON_radio = New System.Windows.Forms.RadioButton
        Me.AGC_OFF_radio = New System.Windows.Forms.RadioButton
        Me.BLC_grp = New System.Windows.Forms.GroupBox
        Me.BLC_OFF_radio = New System.Windows.Forms.RadioButton
        Me.BLC_83 = New System.Windows.Forms.CheckBox
        Me.BLC_85 = New System.Windows.Forms.CheckBox
        Me.BLC_86 = New System.Windows.Forms.CheckBox
        Me.BLC_82 = New System.Windows.Forms.CheckBox
        Me.BLC_84 = New System.Windows.Forms.CheckBox
        Me.BLC_76 = New System.Windows.Forms.CheckBox
        Me.BLC_75 = New System.Windows.Forms.CheckBox
        Me.BLC_74 = New System.Windows.Forms.CheckBox
        Me.BLC_73 = New System.Windows.Forms.CheckBox
        Me.BLC_72 = New System.Windows.Forms.CheckBox
        Me.BLC_81 = New System.Windows.Forms.CheckBox
        Me.BLC_71 = New System.Windows.Forms.CheckBox
        Me.BLC_66 = New System.Windows.Forms.CheckBox
        Me.BLC_63 = New System.Windows.Forms.CheckBox
        Me.BLC_65 = New System.Windows.Forms.CheckBox
        Me.BLC_62 = New System.Windows.Forms.CheckBox
        Me.BLC_64 = New System.Windows.Forms.CheckBox
        Me.BLC_61 = New System.Windows.Forms.CheckBox
        Me.BLC_56 = New System.Windows.Forms.CheckBox
        Me.BLC_55 = New System.Windows.Forms.CheckBox
        Me.BLC_54 = New System.Windows.Forms.CheckBox
        Me.BLC_53 = New System.Windows.Forms.CheckBox
        Me.BLC_52 = New System.Windows.Forms.CheckBox
        Me.BLC_51 = New System.Windows.Forms.CheckBox
        Me.BLC_43 = New System.Windows.Forms.CheckBox
        Me.BLC_45 = New System.Windows.Forms.CheckBox
        Me.BLC_46 = New System.Windows.Forms.CheckBox
        Me.BLC_42 = New System.Windows.Forms.CheckBox
        Me.BLC_44 = New System.Windows.Forms.CheckBox
        Me.BLC_36 = New System.Windows.Forms.CheckBox
        Me.BLC_35 = New System.Windows.Forms.CheckBox
        Me.BLC_34 = New System.Windows.Forms.CheckBox
        Me.BLC_33 = New System.Windows.Forms.CheckBox
        Me.BLC_32 = New System.Windows.Forms.CheckBox
        Me.BLC_41 = New System.Windows.Forms.CheckBox
        Me.BLC_31 = New System.Windows.Forms.CheckBox
        Me.BLC_26 = New System.Windows.Forms.CheckBox
        Me.BLC_23 = New System.Windows.Forms.CheckBox
        Me.BLC_25 = New System.Windows.Forms.CheckBox
        Me.BLC_22 = New System.Windows.Forms.CheckBox
        Me.BLC_24 = New System.Windows.Forms.CheckBox
        Me.BLC_21 = New System.Windows.Forms.CheckBox
        Me.BLC_16 = New System.Windows.Forms.CheckBox
        Me.BLC_15 = New System.Windows.Forms.CheckBox
        Me.BLC_14 = New System.Windows.Forms.CheckBox
        Me.BLC_13 = New System.Windows.Forms.CheckBox
        Me.BLC_12 = New System.Windows.Forms.CheckBox
        Me.BLC_11 = New System.Windows.Forms.CheckBox
        Me.BLC_Peak_numeric = New System.Windows.Forms.NumericUpDown
        Me.BLC_Peak_radio = New System.Windows.Forms.RadioButton
        Me.BLC_ON_radio = New System.Windows.Forms.RadioButton
        Me.ALC_ELC_grp = New System.Windows.Forms.GroupBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.ALC_Numeric = New System.Windows.Forms.NumericUpDown
        Me.ALC_combo = New System.Windows.Forms.ComboBox
        Me.ALC_radio = New System.Windows.Forms.RadioButton
        Me.ELC_radio = New System.Windows.Forms.RadioButton
        Me.SenseUp_lbl = New System.Windows.Forms.Label
        Me.SensUp_combo = New System.Windows.Forms.ComboBox
        Me.ShapeContainer6 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LED1 = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Capture_GRP = New System.Windows.Forms.GroupBox
        Me.Reticule_lbl = New System.Windows.Forms.Label
        Me.B_reticule_Check = New System.Windows.Forms.CheckBox
        Me.W_Reticule_check = New System.Windows.Forms.CheckBox
        Me.Histogram_Check = New System.Windows.Forms.CheckBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.VMode_size_Combo = New System.Windows.Forms.ComboBox
        Me.Cap_label = New System.Windows.Forms.Label
        Me.Cap_Path_Button = New System.Windows.Forms.Button
        Me.FrameCap_button = New System.Windows.Forms.Button
        Me.Armed_Check = New System.Windows.Forms.CheckBox
        Me.TIFF_Check = New System.Windows.Forms.CheckBox
        Me.JPG_Check = New System.Windows.Forms.CheckBox
        Me.BMP_Check = New System.Windows.Forms.CheckBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.xsharp_Check = New System.Windows.Forms.CheckBox
        Me.sharp_check = New System.Windows.Forms.CheckBox
        Me.Interlaced_Text = New System.Windows.Forms.Label
        Me.DeInterlace_Check = New System.Windows.Forms.CheckBox
        Me.Smooth_Check = New System.Windows.Forms.CheckBox
        Me.SNR_Check = New System.Windows.Forms.CheckBox
        Me.Lowpass_check = New System.Windows.Forms.CheckBox
        Me.Gaus_Check = New System.Windows.Forms.CheckBox
        Me.video_fmt_grp = New System.Windows.Forms.GroupBox
        Me.MPG_Radio = New System.Windows.Forms.RadioButton
        Me.AVI_radio = New System.Windows.Forms.RadioButton
        Me.Label62 = New System.Windows.Forms.Label
        Me.Capture_label = New System.Windows.Forms.Label
        Me.Vid_Stop_Button = New System.Windows.Forms.Button
        Me.Vid_Capture_Button = New System.Windows.Forms.Button
        Me.Path_Button = New System.Windows.Forms.Button
        Me.Pathtext = New System.Windows.Forms.Label
        Me.ShapeContainer5 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Video_grp = New System.Windows.Forms.GroupBox
        Me.NSN_Check = New System.Windows.Forms.CheckBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.defaultsbutton = New System.Windows.Forms.Button
        Me.previewcheck = New System.Windows.Forms.CheckBox
        Me.sourcebutton = New System.Windows.Forms.Button
        Me.devicebutton = New System.Windows.Forms.Button
        Me.whitebalancebar = New System.Windows.Forms.TrackBar
        Me.sharpnessbar = New System.Windows.Forms.TrackBar
        Me.saturationbar = New System.Windows.Forms.TrackBar
        Me.Huebar = New System.Windows.Forms.TrackBar
        Me.gammabar = New System.Windows.Forms.TrackBar
        Me.gain2bar = New System.Windows.Forms.TrackBar
        Me.gammatext = New System.Windows.Forms.Label
        Me.huecheck = New System.Windows.Forms.CheckBox
        Me.saturationcheck = New System.Windows.Forms.CheckBox
        Me.sharpnesscheck = New System.Windows.Forms.CheckBox
        Me.whitebalancecheck = New System.Windows.Forms.CheckBox
        Me.gammacheck = New System.Windows.Forms.CheckBox
        Me.gaincheck = New System.Windows.Forms.CheckBox
        Me.contcheck = New System.Windows.Forms.CheckBox
        Me.sharpnesstext = New System.Windows.Forms.Label
        Me.saturationtext = New System.Windows.Forms.Label
        Me.gaintext = New System.Windows.Forms.Label
        Me.brightcheck = New System.Windows.Forms.CheckBox
        Me.whitebalancetext = New System.Windows.Forms.Label
        Me.conttext = New System.Windows.Forms.Label
        Me.huetext = New System.Windows.Forms.Label
        Me.brighttext = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.cont_bar = New System.Windows.Forms.TrackBar
        Me.Bright_bar = New System.Windows.Forms.TrackBar
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.DisableSafetyCheck = New System.Windows.Forms.CheckBox
        Me.Park_Button = New System.Windows.Forms.Button
        Me.NightVisionB_Check = New System.Windows.Forms.CheckBox
        Me.NightVision_CheckBox = New System.Windows.Forms.CheckBox
        Me.ToolTip_Check = New System.Windows.Forms.CheckBox
        Me.Text_grp = New System.Windows.Forms.GroupBox
        Me.text_set_button = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.loc2_br_radio = New System.Windows.Forms.RadioButton
        Me.loc2_tr_radio = New System.Windows.Forms.RadioButton
        Me.loc2_label = New System.Windows.Forms.Label
        Me.loc2_bl_radio = New System.Windows.Forms.RadioButton
        Me.loc2_tl_radio = New System.Windows.Forms.RadioButton
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.RectangleShape4 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.Text2_in = New System.Windows.Forms.TextBox
        Me.Text2_on_radio = New System.Windows.Forms.RadioButton
        Me.text2_off_radio = New System.Windows.Forms.RadioButton
        Me.Mask_grp = New System.Windows.Forms.GroupBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.MaskD_SizeY_Numeric = New System.Windows.Forms.NumericUpDown
        Me.MaskD_SizeX_Numeric = New System.Windows.Forms.NumericUpDown
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.MaskD_StartY_Numeric = New System.Windows.Forms.NumericUpDown
        Me.MaskD_StartX_Numeric = New System.Windows.Forms.NumericUpDown
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.MaskC_SizeY_Numeric = New System.Windows.Forms.NumericUpDown
        Me.MaskC_SizeX_Numeric = New System.Windows.Forms.NumericUpDown
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.MaskC_StartY_Numeric = New System.Windows.Forms.NumericUpDown
        Me.MaskC_StartX_Numeric = New System.Windows.Forms.NumericUpDown
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.MaskB_SizeY_Numeric = New System.Windows.Forms.NumericUpDown
        Me.MaskB_SizeX_Numeric = New System.Windows.Forms.NumericUpDown
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.MaskB_StartY_Numeric = New System.Windows.Forms.NumericUpDown
        Me.MaskB_StartX_Numeric = New System.Windows.Forms.NumericUpDown
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.MaskA_SizeY_Numeric = New System.Windows.Forms.NumericUpDown
        Me.MaskA_SizeX_Numeric = New System.Windows.Forms.NumericUpDown
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.MaskA_StartY_Numeric = New System.Windows.Forms.NumericUpDown
        Me.MaskA_StartX_Numeric = New System.Windows.Forms.NumericUpDown
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.MaskD_Check = New System.Windows.Forms.CheckBox
        Me.MaskC_Check = New System.Windows.Forms.CheckBox
        Me.MaskB_Check = New System.Windows.Forms.CheckBox
        Me.MaskA_check = New System.Windows.Forms.CheckBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Config_Save_button = New System.Windows.Forms.Button
        Me.Reset_button = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.COMPort_combo = New System.Windows.Forms.ComboBox
        Me.CamRev_grp = New System.Windows.Forms.GroupBox
        Me.CamRev3_Radio = New System.Windows.Forms.RadioButton
        Me.CamRev2_radio = New System.Windows.Forms.RadioButton
        Me.CamRev1_radio = New System.Windows.Forms.RadioButton
        Me.Type_grp = New System.Windows.Forms.GroupBox
        Me.TYPE_COLOR_radio = New System.Windows.Forms.RadioButton
        Me.Type_BW_radio = New System.Windows.Forms.RadioButton
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.CheckBox20 = New System.Windows.Forms.CheckBox
        Me.CheckBox21 = New System.Windows.Forms.CheckBox
        Me.CheckBox22 = New System.Windows.Forms.CheckBox
        Me.CheckBox23 = New System.Windows.Forms.CheckBox
        Me.CheckBox24 = New System.Windows.Forms.CheckBox
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.Read_Button = New System.Windows.Forms.Button
        Me.Write_Button = New System.Windows.Forms.Button
        Me.LoadLBL = New System.Windows.Forms.Label
        Me.Save_button = New System.Windows.Forms.Button
        Me.Load_button = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LOC_BR_radio = New System.Windows.Forms.RadioButton
        Me.LOC_TR_radio = New System.Windows.Forms.RadioButton
        Me.Loc_label = New System.Windows.Forms.Label
        Me.LOC_BL_radio = New System.Windows.Forms.RadioButton
        Me.Loc_TL_radio = New System.Windows.Forms.RadioButton
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.Text_in = New System.Windows.Forms.TextBox
        Me.Text_ON_radio = New System.Windows.Forms.RadioButton
        Me.Text_OFF_radio = New System.Windows.Forms.RadioButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.RadioButton9 = New System.Windows.Forms.RadioButton
        Me.RadioButton10 = New System.Windows.Forms.RadioButton
        Me.Label25 = New System.Windows.Forms.Label
        Me.RadioButton11 = New System.Windows.Forms.RadioButton
        Me.RadioButton12 = New System.Windows.Forms.RadioButton
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.RectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.RadioButton13 = New System.Windows.Forms.RadioButton
        Me.RadioButton14 = New System.Windows.Forms.RadioButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Video_Dev = New Ixvotix.VideoLab.DSCapture(Me.components)
        Me.Gamma_Lbl = New System.Windows.Forms.Label
        Me.Gamma_Bar = New System.Windows.Forms.TrackBar
        Me.Gain_Bar = New System.Windows.Forms.TrackBar
        Me.Label60 = New System.Windows.Forms.Label
        Me.Preview_Check = New System.Windows.Forms.CheckBox
        Me.Source_Button = New System.Windows.Forms.Button
        Me.Device_Button = New System.Windows.Forms.Button
        Me.Hue_Reset = New System.Windows.Forms.CheckBox
        Me.Saturation_Reset = New System.Windows.Forms.CheckBox
        Me.Sharpness_Reset = New System.Windows.Forms.CheckBox
        Me.WhiteBalance_Reset = New System.Windows.Forms.CheckBox
        Me.Gamma_Reset = New System.Windows.Forms.CheckBox
        Me.Gain_Reset = New System.Windows.Forms.CheckBox
        Me.Contrast_Reset = New System.Windows.Forms.CheckBox
        Me.Sharpness_Lbl = New System.Windows.Forms.Label
        Me.Saturation_Lbl = New System.Windows.Forms.Label
        Me.Gain_Lbl = New System.Windows.Forms.Label
        Me.Brightness_Reset = New System.Windows.Forms.CheckBox
        Me.Reset_all_Button = New System.Windows.Forms.Button
        Me.WhiteBalance_Lbl = New System.Windows.Forms.Label
        Me.Contrast_Lbl = New System.Windows.Forms.Label
        Me.Hue_Lbl = New System.Windows.Forms.Label
        Me.Brightness_lbl = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.WhiteBalance_Bar = New System.Windows.Forms.TrackBar
        Me.Sharpness_Bar = New System.Windows.Forms.TrackBar
        Me.Saturation_Bar = New System.Windows.Forms.TrackBar
        Me.Hue_Bar = New System.Windows.Forms.TrackBar
        Me.Contrast_Bar = New System.Windows.Forms.TrackBar
        Me.Brightness_Bar = New System.Windows.Forms.TrackBar
        Me.AviLogger1 = New Ixvotix.VideoLab.AVILogger(Me.components)
        Me.DsVideoLogger1 = New Ixvotix.VideoLab.DSVideoLogger(Me.components)
        Me.ChangeRate1 = New Ixvotix.VideoLab.ChangeRate(Me.components)
        Me.xsharp = New Ixvotix.VideoLab.VirtualDub(Me.components)
        Me.snr = New Ixvotix.VideoLab.VirtualDub(Me.components)
        Me.smooth = New Ixvotix.VideoLab.VirtualDub(Me.components)
        Me.deinterlace = New Ixvotix.VideoLab.VirtualDub(Me.components)
        Me.Gaussian = New Ixvotix.VideoLab.FixedFilter(Me.components)
        Me.Lowpass = New Ixvotix.VideoLab.FixedFilter(Me.components)
        Me.Sharpen = New Ixvotix.VideoLab.FixedFilter(Me.components)
        Me.GenericFilter1 = New Ixvotix.VideoLab.GenericFilter(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Video_Tab.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.User_Pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Solar_Pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Moon_Pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Planet_Pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeepSky_Pic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.Integration_tab.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Integration_grp.SuspendLayout()
        CType(Me.Integration_qty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Integration_secs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.Highlight_numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Freeze_grp.SuspendLayout()
        Me.Priority_grp.SuspendLayout()
        Me.APC_grp.SuspendLayout()
        CType(Me.VGAIN_numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HGAIN_numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HREV_grp.SuspendLayout()
        Me.VREV_grp.SuspendLayout()
        Me.Pos_Neg_grp.SuspendLayout()
        Me.TEC_grp.SuspendLayout()
        CType(Me.TEC_Level_Numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.int_grp.SuspendLayout()
        Me.Zoom_grp.SuspendLayout()
        CType(Me.zoom_numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WB_grp.SuspendLayout()
        CType(Me.WB_Blue_numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WB_R_numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AGC_grp.SuspendLayout()
        CType(Me.AGC_Manual_numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AGC_ON_numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BLC_grp.SuspendLayout()
        CType(Me.BLC_Peak_numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ALC_ELC_grp.SuspendLayout()
        CType(Me.ALC_Numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        Me.Capture_GRP.SuspendLayout()
        Me.video_fmt_grp.SuspendLayout()
        Me.Video_grp.SuspendLayout()
        CType(Me.whitebalancebar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sharpnessbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.saturationbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Huebar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gammabar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gain2bar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cont_bar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bright_bar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.Text_grp.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Mask_grp.SuspendLayout()
        CType(Me.MaskD_SizeY_Numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaskD_SizeX_Numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaskD_StartY_Numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaskD_StartX_Numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaskC_SizeY_Numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaskC_SizeX_Numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaskC_StartY_Numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaskC_StartX_Numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaskB_SizeY_Numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaskB_SizeX_Numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaskB_StartY_Numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaskB_StartX_Numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaskA_SizeY_Numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaskA_SizeX_Numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaskA_StartY_Numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaskA_StartX_Numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CamRev_grp.SuspendLayout()
        Me.Type_grp.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.Video_Dev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Gamma_Bar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Gain_Bar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WhiteBalance_Bar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sharpness_Bar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Saturation_Bar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hue_Bar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contrast_Bar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Brightness_Bar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AviLogger1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsVideoLogger1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChangeRate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xsharp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.snr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.smooth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deinterlace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Gaussian, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lowpass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sharpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GenericFilter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Video_Tab
        '
        Me.Video_Tab.Controls.Add(Me.TabPage2)
        Me.Video_Tab.Controls.Add(Me.TabPage1)
        Me.Video_Tab.Controls.Add(Me.TabPage7)
        Me.Video_Tab.Controls.Add(Me.TabPage3)
        Me.Video_Tab.Controls.Add(Me.TabPage4)
        Me.Video_Tab.Location = New System.Drawing.Point(0, 1)
        Me.Video_Tab.Name = "Video_Tab"
        Me.Video_Tab.SelectedIndex = 0
        Me.Video_Tab.Size = New System.Drawing.Size(444, 546)
        Me.Video_Tab.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage2.Controls.Add(Me.UserDef_Button)
        Me.TabPage2.Controls.Add(Me.Solar_Button)
        Me.TabPage2.Controls.Add(Me.Moon_Button)
        Me.TabPage2.Controls.Add(Me.Planetary_Button)
        Me.TabPage2.Controls.Add(Me.DeepSky_button)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.User_Pic)
        Me.TabPage2.Controls.Add(Me.Solar_Pic)
        Me.TabPage2.Controls.Add(Me.Moon_Pic)
        Me.TabPage2.Controls.Add(Me.Planet_Pic)
        Me.TabPage2.Controls.Add(Me.DeepSky_Pic)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(436, 520)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Basic"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'UserDef_Button
        '
        Me.UserDef_Button.Location = New System.Drawing.Point(36, 450)
        Me.UserDef_Button.Name = "UserDef_Button"
        Me.UserDef_Button.Size = New System.Drawing.Size(75, 23)
        Me.UserDef_Button.TabIndex = 19
        Me.UserDef_Button.Text = "User"
        Me.ToolTip1.SetToolTip(Me.UserDef_Button, "This will load the presets saved in the file ""userdef.mc"".")
        Me.UserDef_Button.UseVisualStyleBackColor = True
        '
        'Solar_Button
        '
        Me.Solar_Button.Location = New System.Drawing.Point(36, 348)
        Me.Solar_Button.Name = "Solar_Button"
        Me.Solar_Button.Size = New System.Drawing.Size(75, 23)
        Me.Solar_Button.TabIndex = 18
        Me.Solar_Button.Text = "Solar"
        Me.ToolTip1.SetToolTip(Me.Solar_Button, "This will load the presets saved in the file ""solar.mc"".")
        Me.Solar_Button.UseVisualStyleBackColor = True
        '
        'Moon_Button
        '
        Me.Moon_Button.Location = New System.Drawing.Point(36, 249)
        Me.Moon_Button.Name = "Moon_Button"
        Me.Moon_Button.Size = New System.Drawing.Size(75, 23)
        Me.Moon_Button.TabIndex = 17
        Me.Moon_Button.Text = "Moon"
        Me.ToolTip1.SetToolTip(Me.Moon_Button, "This will load the presets saved in the file ""moon.mc"".")
        Me.Moon_Button.UseVisualStyleBackColor = True
        '
        'Planetary_Button
        '
        Me.Planetary_Button.Location = New System.Drawing.Point(36, 150)
        Me.Planetary_Button.Name = "Planetary_Button"
        Me.Planetary_Button.Size = New System.Drawing.Size(75, 23)
        Me.Planetary_Button.TabIndex = 16
        Me.Planetary_Button.Text = "Planetary"
        Me.ToolTip1.SetToolTip(Me.Planetary_Button, "This will load the presets saved in the file ""planetary.mc"".")
        Me.Planetary_Button.UseVisualStyleBackColor = True
        '
        'DeepSky_button
        '
        Me.DeepSky_button.Location = New System.Drawing.Point(36, 45)
        Me.DeepSky_button.Name = "DeepSky_button"
        Me.DeepSky_button.Size = New System.Drawing.Size(75, 23)
        Me.DeepSky_button.TabIndex = 15
        Me.DeepSky_button.Text = "DeepSky"
        Me.ToolTip1.SetToolTip(Me.DeepSky_button, "This will load the presets saved in the file ""deepsky.mc"".")
        Me.DeepSky_button.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(264, 447)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(119, 24)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "User Defined"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(264, 345)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 24)
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "Solar"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(264, 248)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 24)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Moon"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(264, 147)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(87, 24)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Planetary"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.CausesValidation = False
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(264, 42)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(91, 24)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Deep Sky"
        '
        'User_Pic
        '
        Me.User_Pic.Enabled = False
        Me.User_Pic.Image = CType(resources.GetObject("User_Pic.Image"), System.Drawing.Image)
        Me.User_Pic.Location = New System.Drawing.Point(140, 429)
        Me.User_Pic.Name = "User_Pic"
        Me.User_Pic.Size = New System.Drawing.Size(94, 59)
        Me.User_Pic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.User_Pic.TabIndex = 4
        Me.User_Pic.TabStop = False
        '
        'Solar_Pic
        '
        Me.Solar_Pic.Enabled = False
        Me.Solar_Pic.Image = CType(resources.GetObject("Solar_Pic.Image"), System.Drawing.Image)
        Me.Solar_Pic.Location = New System.Drawing.Point(146, 320)
        Me.Solar_Pic.Name = "Solar_Pic"
        Me.Solar_Pic.Size = New System.Drawing.Size(85, 83)
        Me.Solar_Pic.TabIndex = 3
        Me.Solar_Pic.TabStop = False
        '
        'Moon_Pic
        '
        Me.Moon_Pic.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Moon_Pic.Enabled = False
        Me.Moon_Pic.Image = CType(resources.GetObject("Moon_Pic.Image"), System.Drawing.Image)
        Me.Moon_Pic.Location = New System.Drawing.Point(146, 217)
        Me.Moon_Pic.Name = "Moon_Pic"
        Me.Moon_Pic.Size = New System.Drawing.Size(88, 81)
        Me.Moon_Pic.TabIndex = 2
        Me.Moon_Pic.TabStop = False
        '
        'Planet_Pic
        '
        Me.Planet_Pic.Enabled = False
        Me.Planet_Pic.Image = CType(resources.GetObject("Planet_Pic.Image"), System.Drawing.Image)
        Me.Planet_Pic.Location = New System.Drawing.Point(140, 114)
        Me.Planet_Pic.Name = "Planet_Pic"
        Me.Planet_Pic.Size = New System.Drawing.Size(98, 83)
        Me.Planet_Pic.TabIndex = 1
        Me.Planet_Pic.TabStop = False
        '
        'DeepSky_Pic
        '
        Me.DeepSky_Pic.Enabled = False
        Me.DeepSky_Pic.Image = CType(resources.GetObject("DeepSky_Pic.Image"), System.Drawing.Image)
        Me.DeepSky_Pic.Location = New System.Drawing.Point(140, 14)
        Me.DeepSky_Pic.Name = "DeepSky_Pic"
        Me.DeepSky_Pic.Size = New System.Drawing.Size(98, 83)
        Me.DeepSky_Pic.TabIndex = 0
        Me.DeepSky_Pic.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage1.Controls.Add(Me.Armed_Label)
        Me.TabPage1.Controls.Add(Me.Integration_tab)
        Me.TabPage1.Controls.Add(Me.countdown_secs)
        Me.TabPage1.Controls.Add(Me.countdown_qty)
        Me.TabPage1.Controls.Add(Me.Cap_Text2)
        Me.TabPage1.Controls.Add(Me.Integration_Stop)
        Me.TabPage1.Controls.Add(Me.Integration_Start)
        Me.TabPage1.Controls.Add(Me.Cap_text)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.Highlight_numeric)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.Freeze_grp)
        Me.TabPage1.Controls.Add(Me.Priority_grp)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Gamma_Combo)
        Me.TabPage1.Controls.Add(Me.APC_grp)
        Me.TabPage1.Controls.Add(Me.HREV_grp)
        Me.TabPage1.Controls.Add(Me.VREV_grp)
        Me.TabPage1.Controls.Add(Me.Pos_Neg_grp)
        Me.TabPage1.Controls.Add(Me.ColorBar_check)
        Me.TabPage1.Controls.Add(Me.TEC_grp)
        Me.TabPage1.Controls.Add(Me.int_grp)
        Me.TabPage1.Controls.Add(Me.Zoom_grp)
        Me.TabPage1.Controls.Add(Me.WB_grp)
        Me.TabPage1.Controls.Add(Me.AGC_grp)
        Me.TabPage1.Controls.Add(Me.BLC_grp)
        Me.TabPage1.Controls.Add(Me.ALC_ELC_grp)
        Me.TabPage1.Controls.Add(Me.SenseUp_lbl)
        Me.TabPage1.Controls.Add(Me.SensUp_combo)
        Me.TabPage1.Controls.Add(Me.ShapeContainer6)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(436, 520)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Advanced"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Armed_Label
        '
        Me.Armed_Label.AutoSize = True
        Me.Armed_Label.BackColor = System.Drawing.Color.Yellow
        Me.Armed_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Armed_Label.Location = New System.Drawing.Point(348, 204)
        Me.Armed_Label.Name = "Armed_Label"
        Me.Armed_Label.Size = New System.Drawing.Size(61, 20)
        Me.Armed_Label.TabIndex = 32
        Me.Armed_Label.Text = "Armed"
        Me.Armed_Label.Visible = False
        '
        'Integration_tab
        '
        Me.Integration_tab.Controls.Add(Me.TabPage5)
        Me.Integration_tab.Controls.Add(Me.TabPage6)
        Me.Integration_tab.Location = New System.Drawing.Point(216, 256)
        Me.Integration_tab.Name = "Integration_tab"
        Me.Integration_tab.SelectedIndex = 0
        Me.Integration_tab.Size = New System.Drawing.Size(116, 115)
        Me.Integration_tab.TabIndex = 31
        Me.Integration_tab.Visible = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label51)
        Me.TabPage5.Controls.Add(Me.int_Preset_off)
        Me.TabPage5.Controls.Add(Me.int_56)
        Me.TabPage5.Controls.Add(Me.Int_28)
        Me.TabPage5.Controls.Add(Me.Int_14)
        Me.TabPage5.Controls.Add(Me.Int_7)
        Me.TabPage5.Controls.Add(Me.Label50)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(108, 89)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "Preset"
        Me.ToolTip1.SetToolTip(Me.TabPage5, resources.GetString("TabPage5.ToolTip"))
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(3, 5)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(31, 13)
        Me.Label51.TabIndex = 15
        Me.Label51.Text = "Secs"
        '
        'int_Preset_off
        '
        Me.int_Preset_off.AutoSize = True
        Me.int_Preset_off.Checked = True
        Me.int_Preset_off.Enabled = False
        Me.int_Preset_off.Location = New System.Drawing.Point(57, 3)
        Me.int_Preset_off.Name = "int_Preset_off"
        Me.int_Preset_off.Size = New System.Drawing.Size(39, 17)
        Me.int_Preset_off.TabIndex = 14
        Me.int_Preset_off.TabStop = True
        Me.int_Preset_off.Text = "Off"
        Me.int_Preset_off.UseVisualStyleBackColor = True
        '
        'int_56
        '
        Me.int_56.AutoSize = True
        Me.int_56.Enabled = False
        Me.int_56.Location = New System.Drawing.Point(57, 45)
        Me.int_56.Name = "int_56"
        Me.int_56.Size = New System.Drawing.Size(37, 17)
        Me.int_56.TabIndex = 13
        Me.int_56.Text = "56"
        Me.int_56.UseVisualStyleBackColor = True
        '
        'Int_28
        '
        Me.Int_28.AutoSize = True
        Me.Int_28.Enabled = False
        Me.Int_28.Location = New System.Drawing.Point(6, 45)
        Me.Int_28.Name = "Int_28"
        Me.Int_28.Size = New System.Drawing.Size(37, 17)
        Me.Int_28.TabIndex = 12
        Me.Int_28.Text = "28"
        Me.Int_28.UseVisualStyleBackColor = True
        '
        'Int_14
        '
        Me.Int_14.AutoSize = True
        Me.Int_14.Enabled = False
        Me.Int_14.Location = New System.Drawing.Point(57, 22)
        Me.Int_14.Name = "Int_14"
        Me.Int_14.Size = New System.Drawing.Size(37, 17)
        Me.Int_14.TabIndex = 11
        Me.Int_14.Text = "14"
        Me.Int_14.UseVisualStyleBackColor = True
        '
        'Int_7
        '
        Me.Int_7.AutoSize = True
        Me.Int_7.Enabled = False
        Me.Int_7.Location = New System.Drawing.Point(6, 22)
        Me.Int_7.Name = "Int_7"
        Me.Int_7.Size = New System.Drawing.Size(31, 17)
        Me.Int_7.TabIndex = 10
        Me.Int_7.Text = "7"
        Me.Int_7.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(17, 71)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(57, 13)
        Me.Label50.TabIndex = 9
        Me.Label50.Text = "Integration"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Integration_grp)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(108, 89)
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "Custom"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Integration_grp
        '
        Me.Integration_grp.Controls.Add(Me.Label49)
        Me.Integration_grp.Controls.Add(Me.Label47)
        Me.Integration_grp.Controls.Add(Me.Label46)
        Me.Integration_grp.Controls.Add(Me.Integration_qty)
        Me.Integration_grp.Controls.Add(Me.Integration_secs)
        Me.Integration_grp.Location = New System.Drawing.Point(0, -5)
        Me.Integration_grp.Name = "Integration_grp"
        Me.Integration_grp.Size = New System.Drawing.Size(106, 94)
        Me.Integration_grp.TabIndex = 28
        Me.Integration_grp.TabStop = False
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(17, 76)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(57, 13)
        Me.Label49.TabIndex = 8
        Me.Label49.Text = "Integration"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(3, 45)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(46, 13)
        Me.Label47.TabIndex = 5
        Me.Label47.Text = "Quantity"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(3, 14)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(49, 13)
        Me.Label46.TabIndex = 4
        Me.Label46.Text = "Seconds"
        '
        'Integration_qty
        '
        Me.Integration_qty.Location = New System.Drawing.Point(53, 43)
        Me.Integration_qty.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.Integration_qty.Name = "Integration_qty"
        Me.Integration_qty.Size = New System.Drawing.Size(46, 20)
        Me.Integration_qty.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.Integration_qty, "To Activate this control, the ""Sense Up"" must be set to 128X. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Set the quantity of ""repeats"" fo" & _
                "r the Integration.  If set to 999," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the integration will loop forever, or until stopped." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
