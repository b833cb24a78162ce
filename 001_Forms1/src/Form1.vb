' Declares the window's controls and the form-level state the rest of the class works on. The
' controls are a tab control with its pages, many check boxes, radio buttons, numeric spinners and
' combo boxes, buttons, two UI timers and PowerPacks shapes. Beside them sit public rx-prefixed
' strings that any code holding the form can read or overwrite, fixed-size Object grids and
' buffers, and untyped Object fields for paths, names and counters. No methods live here, so
' nothing enforces an order of use. Every field starts at its type's default (Nothing, 0 or False)
' until it is assigned.
Imports System
Imports System.IO.Ports
Imports System.Drawing
Imports System.Threading
Imports VideoLab
Imports crc
Imports VideoLabBasic
Imports System.Threading.Thread

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach through Handles clauses; assigning a different control to
    ''' one of these fields moves those handlers to the new instance and detaches them from the old
    ''' one.
    ''' </summary>
    Friend WithEvents Video_Tab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents SenseUp_lbl As System.Windows.Forms.Label
    Friend WithEvents SensUp_combo As System.Windows.Forms.ComboBox
    Friend WithEvents ALC_radio As System.Windows.Forms.RadioButton
    Friend WithEvents ELC_radio As System.Windows.Forms.RadioButton
    Friend WithEvents ALC_ELC_grp As System.Windows.Forms.GroupBox
    Friend WithEvents ALC_combo As System.Windows.Forms.ComboBox
    Friend WithEvents ALC_Numeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents BLC_grp As System.Windows.Forms.GroupBox
    Friend WithEvents BLC_Peak_radio As System.Windows.Forms.RadioButton
    Friend WithEvents BLC_ON_radio As System.Windows.Forms.RadioButton
    Friend WithEvents BLC_Peak_numeric As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' The BLC_ check boxes are named by two digits, the first 1 to 8 and the second 1 to 6, giving
    ''' 24 in this block and 24 in the block starting at BLC_83; declaration order does not follow
    ''' the names.
    ''' </summary>
    Friend WithEvents BLC_13 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_12 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_11 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_16 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_15 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_14 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_21 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_26 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_23 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_25 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_22 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_24 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_43 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_45 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_46 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_42 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_44 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_36 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_35 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_34 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_33 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_32 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_41 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_31 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents BLC_83 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_85 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_86 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_82 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_84 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_76 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_75 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_74 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_73 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_72 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_81 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_71 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_66 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_63 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_65 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_62 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_64 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_61 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_56 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_55 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_54 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_53 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_52 As System.Windows.Forms.CheckBox
    Friend WithEvents BLC_51 As System.Windows.Forms.CheckBox
    Friend WithEvents Read_Button As System.Windows.Forms.Button
    Friend WithEvents Write_Button As System.Windows.Forms.Button
    Friend WithEvents AGC_grp As System.Windows.Forms.GroupBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents FrameCap_button As System.Windows.Forms.Button
    Friend WithEvents Armed_Check As System.Windows.Forms.CheckBox
    Friend WithEvents TIFF_Check As System.Windows.Forms.CheckBox
    Friend WithEvents JPG_Check As System.Windows.Forms.CheckBox
    Friend WithEvents BMP_Check As System.Windows.Forms.CheckBox
    Friend WithEvents Armed_Label As System.Windows.Forms.Label
    Friend WithEvents Cap_Path_Button As System.Windows.Forms.Button
    Friend WithEvents Cap_label As System.Windows.Forms.Label
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread through the message loop, so a tick waits
    ''' while another UI handler runs, and a Tick handler that blocks also stalls painting and
    ''' input.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    ''' <summary>
    ''' PowerPacks shapes such as LineShape2, LineShape3 and LED1 are drawn by a ShapeContainer, not
    ''' by the form itself, and appear only while they are in its Shapes collection.
    ''' </summary>
    Friend WithEvents ShapeContainer6 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LED1 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    ''' <summary>
    ''' A HelpProvider shows help only for the controls that have help settings assigned through it.
    ''' </summary>
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Park_Button As System.Windows.Forms.Button
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents VMode_size_Combo As System.Windows.Forms.ComboBox
    Friend WithEvents DisableSafetyCheck As System.Windows.Forms.CheckBox
    Friend WithEvents Histogram_Check As System.Windows.Forms.CheckBox
    Friend WithEvents B_reticule_Check As System.Windows.Forms.CheckBox
    Friend WithEvents W_Reticule_check As System.Windows.Forms.CheckBox
    Friend WithEvents Reticule_lbl As System.Windows.Forms.Label

    ''' <summary>
    ''' The element type is Object, so every element is late-bound.
    ''' </summary>
    Public rxChar(12) As Object
    ''' <summary>
    ''' Unlike rxChar, this is one Object rather than an array, so member access and conversions on
    ''' it are resolved at run time.
    ''' </summary>
    Public rxText As Object
    Public rxBLC_Peak_Numeric As String
    Public rxLoc2 As String

    ''' <summary>
    ''' These rx strings are Public and start as Nothing, not as an empty string; VB runtime
    ''' functions such as Len treat Nothing as length 0, while an instance call such as .Length on
    ''' an unset field throws NullReferenceException.
    ''' </summary>
    Public rxWB As String
    Public rxSenseUp As String
    Public rxZoom_Level As String
    Public rxALC_Shutter As String
    Public rxAGC_Manual_Level As String
    Public rxAGC_ON_Level As String
    ''' <summary>
    ''' There are six BLC line strings and six TEC line strings, as many as the first dimension of
    ''' BLCs and TECs has indices (0 to 5).
    ''' </summary>
    Public rxBLC_Line1 As String
    Public rxBLC_Line2 As String
    Public rxBLC_Line3 As String
    Public rxBLC_Line4 As String
    Public rxBLC_Line5 As String
    Public rxBLC_Line6 As String
    Public rxWB_Manual As String
    Public rxWB_B As String
    Public rxWB_R As String
    Public rxZoom As String
    Public rxTextON As String
    Public rxExposure As String
    Public rxBLC As String
    Public rxBLC_Preset As String
    Public rxAGC As String
    Public rxSync As String
    Public rxPolarity As String
    Public rxHREV As String
    Public rxPriority As String
    Public rxMaskA As String
    Public rxMaskB As String
    Public rxMaskC As String
    Public rxMaskD As String
    Public rxALC_Level As String
    Public rxVREV As String
    Public rxFreezeMode As String
    Public rxHGAIN As String
    Public rxVGAIN As String
    Public rxHighLight As String
    Public rxColorBar As String
    Public rxTEC_Timer As String
    Public rxGamma As String
    Public rxTEC As String
    Public rxTEC_Preset As String
    Public rxTEC_Level As String
    Public rxTEC_Line1 As String
    Public rxTEC_Line2 As String
    Public rxTEC_Line3 As String
    Public rxTEC_Line4 As String
    Public rxTEC_Line5 As String
    Public rxTEC_Line6 As String

    ''' <summary>
    ''' Declared with Dim at class level, this field is Private; as an Integer it starts at 0.
    ''' </summary>
    Dim reading_config As Integer

    Private sense_time As Integer
    Private park As Boolean
    ''' <summary>
    ''' The number in the declaration is the upper bound, so CrcBytes(15) holds 16 bytes, indices 0
    ''' to 15, all zero until written.
    ''' </summary>
    Private CrcBytes(15) As Byte


    ''' <summary>
    ''' These are two-dimensional arrays. ReDim Preserve can only resize the last dimension.
    ''' </summary>
    Private BLCs(5, 7) As Object
    ''' <summary>
    ''' Each of the four grids has 6 × 8 = 48 Object slots, indices (0–5, 0–7), matching the count
    ''' of BLC_ check boxes; every slot starts as Nothing, so reading one before it is filled yields
    ''' Nothing rather than a number.
    ''' </summary>
    Private BLCVal(5, 7) As Object
    Private TECs(5, 7) As Object
    Private TECVal(5, 7) As Object
    ''' <summary>
    ''' RBuff(18) and WBuff(18) each have 19 slots, 0 through 18; a loop For i = 0 To 18 covers
    ''' every slot, while one running To 19 throws IndexOutOfRangeException on the last pass.
    ''' </summary>
    Private RBuff(18) As Object
    Private WBuff(18) As Object


    ''' <summary>
    ''' Declared without a size, Start_cord and End_cord are Nothing until assigned or sized with
    ''' ReDim; indexing either before then throws NullReferenceException.
    ''' </summary>
    Private Start_cord() As Object
    Private End_cord() As Object

    ''' <summary>
    ''' Fields declared with no As clause are Object and start as Nothing; operations on them bind
    ''' at run time, so a stored "5" plus 1 converts to the number 6, and a value that can't convert
    ''' throws InvalidCastException.
    ''' </summary>
    Private integ_sec
    Private integ_qty
    Private orig_qty
    Private formatted_capname

    Private orig_secs

    Private video_secs

    Private Response As String

    ''' <summary>
    ''' Both fields hold a Bitmap, which wraps a GDI+ image released by Dispose; both start as
    ''' Nothing.
    ''' </summary>
    Private args As System.Drawing.Bitmap
    Private last_frame As Bitmap
    ''' <summary>
    ''' ports is an unsized String array, Nothing until assigned, so its Length can't be read before
    ''' then.
    ''' </summary>
    Private ports() As String
    ''' <summary>
    ''' Imports System.Threading.Thread also brings Thread.Sleep into scope, but a member declared
    ''' in the class wins name lookup, so an unqualified Sleep inside Form1 calls this kernel32
    ''' routine, blocking the calling thread for the given milliseconds; on the UI thread that
    ''' freezes the window for that long.
    ''' </summary>
    Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)
    ''' <summary>
    ''' With no As clause, this field is Object.
    ''' </summary>
    Private code_chars
    ''' <summary>
    ''' One declaration with two names and no As clause makes both WTotalBuff and RTotalBuff Object,
    ''' not only the last name.
    ''' </summary>
    Private WTotalBuff, RTotalBuff

    ''' <summary>
    ''' Like the other untyped fields, these path and name parts are Object; a String stored in one
    ''' stays a String inside the Object, and each is Nothing until set.
    ''' </summary>
    Private set_num
    Private minpart
    Private secpart
    Private cap_path
    Private photo_path
    Private formatted_Filename
    Private formatted_Filename2
    ''' <summary>
    ''' count, BitHeight and BitWidth start at 0, so an integer division (\) by BitWidth or
    ''' BitHeight before they are set throws DivideByZeroException, while / returns Infinity or NaN
    ''' instead.
    ''' </summary>
    Private count As Integer
    Private BitHeight As Integer
    Private BitWidth As Integer

End Class
