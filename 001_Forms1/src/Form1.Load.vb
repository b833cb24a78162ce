Imports Ixvotix.VideoLab
Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim p As Integer
        Dim w As Integer


        'This sets up the Scripting.Dictionary object w/ the commands we want to be able to convert (SP2 to ASCII)
        'ONLY KEEP STUFF THAT IS CONVERABLE FROM SP2 TO ASCII! GET HEX CODES FROM STATUS LISTS FOR EACH CAMERA! Not all do the same HEX->Command
        'For by alpha sorting w/ NaO Composites
        char_codes = CreateObject("Scripting.Dictionary")
        ' Keys are the single command characters and values their numeric codes, e.g. "A" gives
        ' 17. Add raises an error on a key already present, so each character may appear only
        ' once.
        char_codes.Add("0", 0) 'Outlines off
        char_codes.Add("1", 1) 'Outlines on
        char_codes.Add("2", 2) 'Outlines controlled by Cam Composite
        char_codes.Add("3", 3) 'Outlines controlled by ColorBars attached to NaO Cam Composite
        char_codes.Add("4", 4) 'Outline Color Blue
        char_codes.Add("5", 5) 'Outline Color Cyan
        char_codes.Add("6", 6) 'Outline Color Green
        char_codes.Add("7", 7) 'Outline Color Yellow
        char_codes.Add("8", 8) 'Outline Color Red
        char_codes.Add("9", 9) 'Outline Color Magenta
        char_codes.Add(":", 10) 'Outline Color Black
        char_codes.Add("<", 11) 'Outline Color White
        char_codes.Add(">", 12) 'Bypass ON
        char_codes.Add("-", 13) 'Bypass OFF
        char_codes.Add(".", 14) 'Bypass follows Cam Composite
        char_codes.Add(",", 15) 'Bypass follows Color Bars (ignored or fed to NaO Cam)
        char_codes.Add(" ", 16) 'Bypass follows Preview composite
        char_codes.Add("A", 17) 'Luma Fills the Keyhole
        char_codes.Add("B", 18) 'Luma is cropped to the Keyhole
        char_codes.Add("C", 19) 'Luma Does not have a Stencil
        char_codes.Add("D", 20) 'Luma uses Screen 1 for a Stencil
        char_codes.Add("E", 21) 'Luma uses Screen 2 for a Stencil
        char_codes.Add("F", 22) 'Chroma Fills the Keyhole
        char_codes.Add("G", 23) 'Chroma is cropped to the Keyhole
        char_codes.Add("H", 24) 'Chroma Does Not Have a stencil
        char_codes.Add("I", 25) 'Chroma uses Screen 1 for a Stencil
        char_codes.Add("J", 26) 'Chroma uses Screen 2 for a Stencil
        char_codes.Add("K", 27) 'Mask Invert Toggle
        char_codes.Add("L", 28) 'Mask Cycle
        char_codes.Add("M", 29) 'Mask Shape Cycle
        char_codes.Add("N", 30) 'Mask Alternate Invert
        char_codes.Add("O", 31) 'Unmasks Screen 1
        char_codes.Add("P", 32) 'Masks Screen 1
        char_codes.Add("Q", 33) 'Stencils Screen 1
        char_codes.Add("R", 34) 'Inverts Screen 1
        char_codes.Add("S", 35) 'Unmasks Screen 2
        char_codes.Add("T", 36) 'Masks Screen 2
        char_codes.Add("U", 37) 'Stencils Screen 2
        char_codes.Add("V", 38) 'Inverts Screen 2
        char_codes.Add("W", 39) 'Unmasks Screen 3
        char_codes.Add("X", 40) 'Masks Screen 3
        char_codes.Add("Y", 41) 'Stencils Screen 3
        char_codes.Add("Z", 42) 'Inverts Screen 3
        char_codes.Add("a", 81) 'CAM Composite On Screen 1
        char_codes.Add("b", 82) 'CAM Composite On Screen 2
        char_codes.Add("c", 83) 'CAM Composite On Screen 3
        char_codes.Add("d", 84) 'Color Bars On Screen 1
        char_codes.Add("e", 85) 'Color Bars On Screen 2
        char_codes.Add("f", 86) 'Color Bars On Screen 3
        char_codes.Add("g", 87) 'Preview Luma On Screen 1
        char_codes.Add("h", 88) 'Preview Luma On Screen 2
        char_codes.Add("i", 89) 'Preview Luma On Screen 3
        char_codes.Add("j", 90) 'Mask Box is Shown
        char_codes.Add("k", 91) 'Screen 1 Shown
        char_codes.Add("l", 92) 'Screen 2 Shown
        char_codes.Add("m", 93) 'Screen 3 Shown
        char_codes.Add("n", 94) 'Sharp off on Luma
        char_codes.Add("o", 95) 'Sharp off on Chroma over Luma
        char_codes.Add("p", 96) 'Sharp on Color only
        char_codes.Add("q", 97) 'Sharpen on Luma only
        char_codes.Add("r", 98) 'Sharpen on Chroma also
        char_codes.Add("s", 99) 'Screen 2 carries the luma
        char_codes.Add("t", 100) 'Screen 1 carries the luma
        char_codes.Add("u", 101) 'Screen 3 carries the luma
        char_codes.Add("v", 102) 'Screen 1 fills the keyhole
        char_codes.Add("w", 103) 'Screen 2 fills the keyhole
        char_codes.Add("x", 104) 'Screen 3 fills the keyhole
        char_codes.Add("y", 105) 'Draw w/ 1 point
        char_codes.Add("z", 106) 'Draw w/ 3 point
        char_codes.Add(";", 107) 'Regional Color Correction On
        char_codes.Add("/", 109) 'Don't use this one, its the end


        'This sets up the Scripting.Dictionary object w/ the commands we want to be able to convert from ASCII to SP2
        'ONLY KEEP STUFF THAT IS CONVERABLE FROM ASCII TO SP2! GET HEX CODES FROM STATUS LISTS FOR EACH CAMERA! NOT ALL do the same HEX->Command
        'By ASCII Command Results
        code_chars = CreateObject("Scripting.Dictionary")
        ' Keys are the hex text of the numeric code and values the command character. Hex() gives
        ' uppercase text with no leading zero, e.g. Hex(10) = "A", so lookups must use that same
        ' format.
        code_chars.Add("0", "0") 'Outlines off
        code_chars.Add("1", "1") 'Outlines on
        code_chars.Add("2", "2") 'Outlines controlled by Cam Composite
        code_chars.Add("3", "3") 'Outlines controlled by ColorBars attached to NaO Cam Composite
        code_chars.Add("4", "4") 'Outline Color Blue
        code_chars.Add("5", "5") 'Outline Color Cyan
        code_chars.Add("6", "6") 'Outline Color Green
        code_chars.Add("7", "7") 'Outline Color Yellow
        code_chars.Add("8", "8") 'Outline Color Red
        code_chars.Add("9", "9") 'Outline Color Magenta
        code_chars.Add("A", ":") 'Outline Color Black
        code_chars.Add("B", "<") 'Outline Color White
        code_chars.Add("C", ">") 'Bypass ON
        code_chars.Add("D", "-") 'Bypass OFF
        code_chars.Add("E", ".") 'Bypass follows Cam Composite
        code_chars.Add("F", ",") 'Bypass follows Color Bars (ignored or fed to NaO Cam)
        code_chars.Add("10", " ") 'Bypass follows Preview composite
        code_chars.Add("11", "A") 'Luma Fills the Keyhole
        code_chars.Add("12", "B") 'Luma is cropped to the Keyhole
        code_chars.Add("13", "C") 'Luma Does not have a Stencil
        code_chars.Add("14", "D") 'Luma uses Screen 1 for a Stencil
        code_chars.Add("15", "E") 'Luma uses Screen 2 for a Stencil
        code_chars.Add("16", "F") 'Chroma Fills the Keyhole
        code_chars.Add("17", "G") 'Chroma is cropped to the Keyhole
        code_chars.Add("18", "H") 'Chroma Does Not Have a stencil
        code_chars.Add("19", "I") 'Chroma uses Screen 1 for a Stencil
        ' "1A" is 26 in decimal, the same code that char_codes gives for "J".
        code_chars.Add("1A", "J") 'Chroma uses Screen 2 for a Stencil
        code_chars.Add("1B", "K") 'Mask Invert Toggle
        code_chars.Add("1C", "L") 'Mask Cycle
        code_chars.Add("1D", "M") 'Mask Shape Cycle
        code_chars.Add("1E", "N") 'Mask Alternate Invert
        code_chars.Add("1F", "O") 'Unmasks Screen 1
        code_chars.Add("20", "P") 'Masks Screen 1
        code_chars.Add("21", "Q") 'Stencils Screen 1
        code_chars.Add("22", "R") 'Inverts Screen 1
        code_chars.Add("23", "S") 'Unmasks Screen 2
        code_chars.Add("24", "T") 'Masks Screen 2
        code_chars.Add("25", "U") 'Stencils Screen 2
        code_chars.Add("26", "V") 'Inverts Screen 2
        code_chars.Add("27", "W") 'Unmasks Screen 3
        code_chars.Add("28", "X") 'Masks Screen 3
        code_chars.Add("29", "Y") 'Stencils Screen 3
        code_chars.Add("2A", "Z") 'Inverts Screen 3
        code_chars.Add("51", "a") 'CAM Composite On Screen 1
        code_chars.Add("52", "b") 'CAM Composite On Screen 2
        code_chars.Add("53", "c") 'CAM Composite On Screen 3
        code_chars.Add("54", "d") 'Color Bars On Screen 1
        code_chars.Add("55", "e") 'Color Bars On Screen 2
        code_chars.Add("56", "f") 'Color Bars On Screen 3
        code_chars.Add("57", "g") 'Preview Luma On Screen 1
        code_chars.Add("58", "h") 'Preview Luma On Screen 2
        code_chars.Add("59", "i") 'Preview Luma On Screen 3
        code_chars.Add("5A", "j") 'Mask Box is Shown
        code_chars.Add("5B", "k") 'Screen 1 Shown
        code_chars.Add("5C", "l") 'Screen 2 Shown
        code_chars.Add("5D", "m") 'Screen 3 Shown
        code_chars.Add("5E", "n") 'Sharp off on Luma
        code_chars.Add("5F", "o") 'Sharp off on Chroma over Luma
        code_chars.Add("60", "p") 'Sharp on Color only
        code_chars.Add("61", "q") 'Sharpen on Luma only
        code_chars.Add("62", "r") 'Sharpen on Chroma also
        code_chars.Add("63", "s") 'Screen 2 carries the luma
        code_chars.Add("64", "t") 'Screen 1 carries the luma
        code_chars.Add("65", "u") 'Screen 3 carries the luma
        code_chars.Add("66", "v") 'Screen 1 fills the keyhole
        code_chars.Add("67", "w") 'Screen 2 fills the keyhole
        code_chars.Add("68", "x") 'Screen 3 fills the keyhole
        code_chars.Add("69", "y") 'Draw w/ 1 point
        code_chars.Add("6A", "z") 'Draw w/ 3 point
        code_chars.Add("6B", ";") 'Regional Color Correction On
        code_chars.Add("6D", "/") 'Don't use this one, its the end

        'This sets rxChar() (the array that holds the receiving actions) to the feedback from holding i for 12 senconds
        'I'm not sure why 12, it does seems a little over-redundent
        For i = 1 To 12
            ' Only indexes 1 to 12 are cleared here. Index 0 keeps whatever it held before.
            rxChar(i) = ""
        Next i


        ' Windows-1252 is single byte, so each Chr() value written below goes out as exactly one
        ' byte.
        SerialPort1.Encoding = System.Text.Encoding.GetEncoding("Windows-1252")
        'Open serial port associated with SP2
        Select Case COMPort_combo.SelectedIndex
            ' Index n selects COMn+1. An index of -1 (nothing selected) or above 8 leaves PortName
            ' as it was.
            Case 0
                SerialPort1.PortName = "COM1"
            Case 1
                SerialPort1.PortName = "COM2"
            Case 2
                SerialPort1.PortName = "COM3"
            Case 3
                SerialPort1.PortName = "COM4"
            Case 4
                SerialPort1.PortName = "COM5"
            Case 5
                SerialPort1.PortName = "COM6"
            Case 6
                SerialPort1.PortName = "COM7"
            Case 7
                SerialPort1.PortName = "COM8"
            Case 8
                SerialPort1.PortName = "COM9"
        End Select

        'Initiates the way the Camera Control boxes register and feedback the data
        For p = 0 To 5
            For w = 0 To 7
                ' Clears the full 6 x 8 grid of each table before any device data arrives.
                BLCs(p, w) = 0
                BLCVal(p, w) = 0
                TECs(p, w) = 0
            Next w
        Next p

        For w = 0 To 18
            ' Both buffers hold 19 slots, 0 to 18, matching the 19 parts joined into WTotalBuff
            ' below.
            RBuff(w) = Chr(0)
            WBuff(w) = Chr(0)
        Next w

        'Set default filter file location/name
        Dim ccDir As String
        ccDir = Directory.GetCurrentDirectory()
        ' Paths are built from the process working directory, which depends on how the program was
        ' started and is not always the executable's folder.
        xsharp.FilterFileName = ccDir + "\xsharpen.vdf"
        snr.FilterFileName = ccDir + "\SNR.vdf"
        smooth.FilterFileName = ccDir + "\smooth.vdf"
        deinterlace.FilterFileName = ccDir + "\AsvzzzDeinterlace.vdf"
        formatted_capname = ""
        photo_path = ""


        'Load Settings
        OpenFileDialog1.InitialDirectory = ccDir
        ' Only FileName is passed on, so this relative name resolves against the working
        ' directory, not InitialDirectory.
        OpenFileDialog1.FileName = "default.mc"
        Load_Settings(OpenFileDialog1.FileName)

        'Set WB color numerics appropriately
        If WB_combo.SelectedIndex = 2 And TYPE_COLOR_radio.Checked = True Then
            ' Placed after Load_Settings so it sees the loaded control state. These numerics are
            ' only enabled here, never disabled.
            WB_R_numeric.Enabled = True
            WB_Blue_numeric.Enabled = True
        End If

        'Set AWC Red and Blue command timers if necessary
        If WB_AWC_radio.Checked = True then
            ' AWC_Set is enabled only while AWC is the selected white balance mode.
            AWC_Set.Enabled = True
        Else
            AWC_Set.Enabled = False
        End If

        'Set timing variables of up_down controls
        integ_sec = 0
        integ_qty = 0

        'Load System Configuration 1st time
        Load_Config()

        'Change enable on safety check
        If DisableSafetyCheck.Checked = True Then
            Safety_Unlock()
        End If

        'Open COM Port (only if SP2 is present)
        Try
            ' If opening fails, the error is shown and loading continues with the port closed.
            SerialPort1.Open()
        Catch ex As Exception
            MsgBox(ex.Message, , "Error")
        End Try

        'Set Sentinal value for the start command to the SP2
        WTotalBuff = Chr(5)
        Try
            ' WriteLine appends the port's NewLine after Chr(5). On a closed port this throws, and
            ' the error is ignored so startup finishes.
            SerialPort1.WriteLine(WTotalBuff)
        Catch ex As Exception

        End Try

        ' Chain runs Video_Dev through the filters to Sharpen, ChangeRate1, the histogram and its
        ' scope. The input pins are connected downstream first.
        Preview2.Histogram1.InputPin.Connect(ChangeRate1.OutputPin)
        ChangeRate1.InputPin.Connect(Sharpen.OutputPin)
        Sharpen.InputPin.Connect(Lowpass.OutputPin)
        Lowpass.InputPin.Connect(Gaussian.OutputPin)
        Gaussian.InputPin.Connect(deinterlace.OutputPin)
        deinterlace.InputPin.Connect(smooth.OutputPin)
        smooth.InputPin.Connect(snr.OutputPin)
        snr.InputPin.Connect(xsharp.OutputPin)
        xsharp.InputPin.Connect(Video_Dev.OutputPin)
        Preview2.Scope1.InputPins.Connect(Preview2.Histogram1.OutputPins)

        'Triggers the Reading_config question in COM_______ routine that chooses what data to put on which display lines
        reading_config = 0

        'Starts off w/ a total SP2 command string of nothing
        'The byte 2-4 structure is inserted via the WBuff calls inside of the COM_There procedure and CORRELATE to the order
        'The Send button is pressed
        WTotalBuff = WBuff(0) & WBuff(1) & WBuff(2) & WBuff(3) & WBuff(4) & WBuff(5) & WBuff(6) & WBuff(7) & WBuff(8) & WBuff(9) & WBuff(10) & WBuff(11) & WBuff(12) & WBuff(13) & WBuff(14) & WBuff(15) & WBuff(16) & WBuff(17) & WBuff(18)

        'THIS CODE Clears out the buffer Upon startup
        'It essentially clears the lines(I THINK!) that transmit the SP2 to ASCII conversion commands
        Try
            ' Drops any bytes left over from the start command and any input received before this
            ' point. If the port never opened this throws and is ignored.
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
        Catch ex As Exception

        End Try

    End Sub

End Class
