' Requests settings pages from a serial device and stores its replies in form fields. Each
' ReadLine method builds a 19-character request frame in WBuff, with a matching copy in CrcBytes
' for calc_crc, and records in set_num which page it asked for. It then writes the frame to
' SerialPort1. The DataReceived handler runs on the port's own thread and gathers incoming bytes
' into a "#"-separated hex string in Response, with count tracking how many have arrived. Once
' exactly 19 have arrived, it splits that string and copies the hex text of reply bytes 5 to 16
' into the rx fields of the page named by set_num.
Imports System
Imports System.IO.Ports
Imports System.Threading.Thread

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Variable"

#End Region

#Region "Method"
    ''' <summary>
    ''' Runs on the serial port's worker thread, not the UI thread, so the rx fields below are
    ''' written from that thread. Each reply is turned into a "#"-separated hex string, and only a
    ''' 19-byte reply is stored, into the fields of the page named by set_num. A reply that arrives
    ''' in pieces is gathered over several events.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        Dim RData As String
        Dim RData_Code As Int16
        Dim RData2() As Object
        Dim i As Int16
        ReDim RData2(19)
        ' ReadExisting returns whatever is buffered: part of a reply, a whole one, or the tail of
        ' one run into the start of the next. On an empty read Mid gives "", so only count can
        ' trigger the reset.
        RData = SerialPort1.ReadExisting
        ' A new reply starts at its STX, or once the last one is whole (or overran).
        If count >= 19 Or Mid(RData, 1, 1) = Chr(2) Then
            Response = ""
            count = 0
        End If
        ' Windows-1252 gives one character a byte. The total so far decides below whether a whole
        ' reply has arrived.
        count = count + Len(RData)

        ' Each character becomes "#" plus its code in unpadded hex, so the bytes STX, "1", "E" and
        ' 0 add "#2#31#45#0". The pieces differ in width, so only the "#" separator can divide
        ' them again later.
        For i = 1 To Len(RData)
            RData_Code = Asc(Mid(RData, i, 1))
            Response = Response & "#" & Hex(RData_Code)
        Next i

        ' The receive thread pauses for 100 ms on every event, complete reply or not, so each
        ' chunk costs at least that long before the handler returns.
        Sleep(100)
        ' Only a reply of exactly 19 bytes is parsed. A shorter one waits for the rest; a longer
        ' one is dropped, and Response is rebuilt from scratch on the next event.
        If count = 19 Then
            ' RTotalBuff keeps the hex string of the last complete reply until the next 19-byte
            ' reply replaces it.
            RTotalBuff = Response
            ' set_num is read here on the receive thread, so it must still name the page of the
            ' request this reply answers. Values outside 1 to 7 store nothing.
            Select Case (set_num)
                Case 1
                    For j As Int32 = 0 To 18 Step 1
                        RData2(j) = ""
                    Next

                    ' Split yields count + 1 = 20 pieces. Index 0 is the empty text before the
                    ' first "#", and index j is reply byte j counted from 1. For "#2#31#45#0#…",
                    ' RData2(1) = "2" and RData2(4) = "0", so indexes 5 to 16 are reply bytes 5 to
                    ' 16 and always exist here.
                    RData2 = Split(RTotalBuff, "#")
                    For j As Int32 = 5 To 16 Step 1
                        Select Case (j)
                            Case 5
                                ' rxChar(k) takes RData2(k + 4), so rxChar(1) is reply byte 5 and
                                ' rxChar(12) is reply byte 16; rxChar(0) is not written.
                                rxChar(1) = RData2(5)
                            Case 6
                                rxChar(2) = RData2(6)
                            Case 7
                                rxChar(3) = RData2(7)
                            Case 8
                                rxChar(4) = RData2(8)
                            Case 9
                                rxChar(5) = RData2(9)
                            Case 10
                                rxChar(6) = RData2(10)
                            Case 11
                                rxChar(7) = RData2(11)
                            Case 12
                                rxChar(8) = RData2(12)
                            Case 13
                                rxChar(9) = RData2(13)
                            Case 14
                                rxChar(10) = RData2(14)
                            Case 15
                                rxChar(11) = RData2(15)
                            Case 16
                                rxChar(12) = RData2(16)

                        End Select
                    Next
                Case 2
                    For j As Int32 = 0 To 18 Step 1
                        RData2(j) = ""
                    Next

                    RData2 = Split(RTotalBuff, "#")
                    ' Page 2 uses reply bytes 5 to 12 only; bytes 13 to 16 match no case and are
                    ' discarded.
                    For j As Int32 = 5 To 16 Step 1
                        Select Case (j)
                            Case 5
                                ' Values are stored as unpadded hex text rather than numbers, so
                                ' byte 10 is stored as "A" and byte 0 as "0".
                                rxBLC_Peak_Numeric = RData2(j)
                            Case 6
                                rxLoc2 = RData2(j)
                            Case 7
                                rxWB = RData2(j)
                            Case 8
                                rxSenseUp = RData2(j)
                            Case 9
                                rxZoom_Level = RData2(j)
                            Case 10
                                rxALC_Shutter = RData2(j)
                            Case 11
                                rxAGC_Manual_Level = RData2(j)
                            Case 12
                                rxAGC_ON_Level = RData2(j)
                        End Select
                    Next
                Case 3
                    For j As Int32 = 0 To 18 Step 1
                        RData2(j) = ""
                    Next

                    RData2 = Split(RTotalBuff, "#")
                    For j As Int32 = 5 To 16 Step 1
                        Select Case (j)

                            Case 5
                                rxBLC_Line1 = RData2(j)
                            Case 6
                                rxBLC_Line2 = RData2(j)
                            Case 7
                                rxBLC_Line3 = RData2(j)
                            Case 8
                                rxBLC_Line4 = RData2(j)
                            Case 9
                                rxBLC_Line5 = RData2(j)
                            Case 10
                                rxBLC_Line6 = RData2(j)
                            ' Reply byte 11 matches this empty case, so page 3 does not store it.
                            Case 11

                            Case 12
                                rxWB_Manual = RData2(j)
                            Case 13
                                rxWB_B = RData2(j)
                            Case 14
                                rxWB_R = RData2(j)
                            Case 15
                                rxZoom = RData2(j)
                            Case 16
                                rxTextON = RData2(j)
                        End Select
                    Next
                Case 4
                    For j As Int32 = 0 To 18 Step 1
                        RData2(j) = ""
                    Next

                    RData2 = Split(RTotalBuff, "#")
                    ' Page 4 is the only page besides page 1 that stores all twelve reply bytes 5
                    ' to 16.
                    For j As Int32 = 5 To 16 Step 1
                        Select Case (j)

                            Case 5
                                rxExposure = RData2(j)
                            Case 6
                                rxBLC = RData2(j)
                            Case 7
                                rxBLC_Preset = RData2(j)
                            Case 8
                                rxAGC = RData2(j)
                            Case 9
                                rxSync = RData2(j)
                            Case 10
                                rxPolarity = RData2(j)
                            Case 11
                                rxHREV = RData2(j)
                            Case 12
                                rxPriority = RData2(j)
                            Case 13
                                rxMaskA = RData2(j)
                            Case 14
                                rxMaskB = RData2(j)
                            Case 15
                                rxMaskC = RData2(j)
                            Case 16
                                rxMaskD = RData2(j)
                        End Select
                    Next
                Case 5
                    For j As Int32 = 0 To 18 Step 1
                        RData2(j) = ""
                    Next

                    RData2 = Split(RTotalBuff, "#")
                    ' Page 5 keeps only reply bytes 5 to 7.
                    For j As Int32 = 5 To 16 Step 1
                        Select Case (j)

                            Case 5
                                rxALC_Level = RData2(j)
                            Case 6
                                rxVREV = RData2(j)
                            Case 7
                                rxFreezeMode = RData2(j)
                        End Select
                    Next
                Case 6
                    For j As Int32 = 0 To 18 Step 1
                        RData2(j) = ""
                    Next

                    RData2 = Split(RTotalBuff, "#")
                    ' Page 6 stores reply bytes 5 to 15; byte 16 is discarded.
                    For j As Int32 = 5 To 16 Step 1
                        Select Case (j)

                            Case 5
                                rxTEC = RData2(j)
                            Case 6
                                rxTEC_Preset = RData2(j)
                            Case 7
                                rxTEC_Level = RData2(j)
                            Case 8
                                rxTEC_Line1 = RData2(j)
                            Case 9
                                rxTEC_Line2 = RData2(j)
                            Case 10
                                rxTEC_Line3 = RData2(j)
                            Case 11
                                rxTEC_Line4 = RData2(j)
                            Case 12
                                rxTEC_Line5 = RData2(j)
                            Case 13
                                rxTEC_Line6 = RData2(j)
                            Case 14
                                rxTEC_Timer = RData2(j)
                            Case 15
                                rxGamma = RData2(j)
                        End Select
                    Next
                Case 7
                    For j As Int32 = 0 To 18 Step 1
                        RData2(j) = ""
                    Next

                    RData2 = Split(RTotalBuff, "#")
                    ' Page 7 keeps only reply bytes 5 to 8.
                    For j As Int32 = 5 To 16 Step 1
                        Select Case (j)

                            Case 5
                                rxHGAIN = RData2(j)
                            Case 6
                                rxVGAIN = RData2(j)
                            Case 7
                                rxHighLight = RData2(j)
                            Case 8
                                rxColorBar = RData2(j)
                        End Select
                    Next
                ' Any other set_num, including 0, leaves every rx field unchanged even though a
                ' full 19-byte reply arrived.
                Case Else
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Requests settings page 0 and marks the reply to be parsed as set_num 1. Every ReadLineN
    ''' sends page N-1 and sets set_num N, so ReadLine4 sends Chr(3) and its reply fills the
    ''' exposure, BLC and mask fields. WBuff needs at least 19 elements and CrcBytes at least 16.
    ''' </summary>
    Sub ReadLine1()
        ' The request body is "1", "E" and the page number as a raw byte. WBuff(4) to WBuff(15)
        ' are not set here; the clearing at the end of each ReadLine call leaves them Chr(0) for
        ' the next one.
        WBuff(1) = "1"
        WBuff(2) = "E"
        WBuff(3) = Chr(0)
        ' CrcBytes holds the same frame without the leading STX, so CrcBytes(k) matches WBuff(k
        ' + 1). For example, ETX is WBuff(16) and CrcBytes(15).
        CrcBytes(0) = &H31
        CrcBytes(1) = &H45
        CrcBytes(2) = &H0
        ' STX goes into WBuff only, since CrcBytes has no slot for it. ETX sits at CrcBytes(15),
        ' the last slot the clearing loop resets.
        WBuff(0) = Chr(&H2)
        WBuff(16) = Chr(&H3)
        CrcBytes(15) = &H3

        ' calc_crc is called after CrcBytes and WBuff are filled for this page and before
        ' WTotalBuff is joined from WBuff.
        calc_crc()

        ' The joined frame is 19 characters: STX, "1", "E", the page byte, twelve payload bytes,
        ' ETX, then WBuff(17) and WBuff(18) as they stand after calc_crc.
        WTotalBuff = WBuff(0) & WBuff(1) & WBuff(2) & WBuff(3) & WBuff(4) & WBuff(5) & WBuff(6) & WBuff(7) & WBuff(8) & WBuff(9) & WBuff(10) & WBuff(11) & WBuff(12) & WBuff(13) & WBuff(14) & WBuff(15) & WBuff(16) & WBuff(17) & WBuff(18)
        ' set_num is assigned before the write, so when the reply to this request is handled the
        ' receive thread already maps it to the rxChar fields.
        set_num = 1
        ' WriteLine sends the port's NewLine text after the 19 characters, so more goes out than
        ' the frame itself.
        SerialPort1.WriteLine(WTotalBuff)

        ' Both buffers are zeroed after sending. The next ReadLine call sets only the header, page
        ' and ETX bytes, so it depends on starting from a Chr(0) payload and zeroed CrcBytes.
        For i As Int32 = 0 To 18
            WBuff(i) = Chr(0)
        Next

        For j As Int32 = 0 To 15
            CrcBytes(j) = &H0
        Next
    End Sub
    Sub ReadLine2()

        WBuff(1) = "1"
        WBuff(2) = "E"
        WBuff(3) = Chr(1)

        CrcBytes(0) = &H31
        CrcBytes(1) = &H45
        ' CrcBytes(2) must carry the same page byte as WBuff(3); changing one without the other
        ' makes the sent frame and calc_crc's input disagree.
        CrcBytes(2) = &H1

        WBuff(0) = Chr(&H2)
        WBuff(16) = Chr(&H3)
        CrcBytes(15) = &H3

        calc_crc()

        WTotalBuff = WBuff(0) & WBuff(1) & WBuff(2) & WBuff(3) & WBuff(4) & WBuff(5) & WBuff(6) & WBuff(7) & WBuff(8) & WBuff(9) & WBuff(10) & WBuff(11) & WBuff(12) & WBuff(13) & WBuff(14) & WBuff(15) & WBuff(16) & WBuff(17) & WBuff(18)
        ' The reply to page byte 1 fills eight fields, rxBLC_Peak_Numeric through rxAGC_ON_Level,
        ' from reply bytes 5 to 12.
        set_num = 2
        SerialPort1.WriteLine(WTotalBuff)

        For i As Int32 = 0 To 18
            WBuff(i) = Chr(0)
        Next

        For j As Int32 = 0 To 15
            CrcBytes(j) = &H0
        Next
    End Sub
    Sub ReadLine3()

        WBuff(1) = "1"
        WBuff(2) = "E"
        ' Page byte 2's reply fills the BLC line, WB, zoom and text fields under set_num 3,
        ' skipping reply byte 11.
        WBuff(3) = Chr(2)

        CrcBytes(0) = &H31
        CrcBytes(1) = &H45
        CrcBytes(2) = &H2

        WBuff(0) = Chr(&H2)
        WBuff(16) = Chr(&H3)
        CrcBytes(15) = &H3

        calc_crc()

        WTotalBuff = WBuff(0) & WBuff(1) & WBuff(2) & WBuff(3) & WBuff(4) & WBuff(5) & WBuff(6) & WBuff(7) & WBuff(8) & WBuff(9) & WBuff(10) & WBuff(11) & WBuff(12) & WBuff(13) & WBuff(14) & WBuff(15) & WBuff(16) & WBuff(17) & WBuff(18)
        set_num = 3
        SerialPort1.WriteLine(WTotalBuff)

        For i As Int32 = 0 To 18
            WBuff(i) = Chr(0)
        Next

        For j As Int32 = 0 To 15
            CrcBytes(j) = &H0
        Next
    End Sub
    Sub ReadLine4()

        WBuff(1) = "1"
        WBuff(2) = "E"
        WBuff(3) = Chr(3)

        CrcBytes(0) = &H31
        CrcBytes(1) = &H45
        CrcBytes(2) = &H3

        WBuff(0) = Chr(&H2)
        WBuff(16) = Chr(&H3)
        CrcBytes(15) = &H3

        calc_crc()

        WTotalBuff = WBuff(0) & WBuff(1) & WBuff(2) & WBuff(3) & WBuff(4) & WBuff(5) & WBuff(6) & WBuff(7) & WBuff(8) & WBuff(9) & WBuff(10) & WBuff(11) & WBuff(12) & WBuff(13) & WBuff(14) & WBuff(15) & WBuff(16) & WBuff(17) & WBuff(18)
        ' set_num 4 routes this reply into all twelve page-4 fields, from rxExposure to rxMaskD.
        set_num = 4
        SerialPort1.WriteLine(WTotalBuff)

        For i As Int32 = 0 To 18
            WBuff(i) = Chr(0)
        Next

        For j As Int32 = 0 To 15
            CrcBytes(j) = &H0
        Next
    End Sub
    Sub ReadLine5()

        WBuff(1) = "1"
        WBuff(2) = "E"
        ' Page byte 4's reply keeps only three values under set_num 5: ALC level, VREV and freeze
        ' mode.
        WBuff(3) = Chr(4)

        CrcBytes(0) = &H31
        CrcBytes(1) = &H45
        CrcBytes(2) = &H4

        WBuff(0) = Chr(&H2)
        WBuff(16) = Chr(&H3)
        CrcBytes(15) = &H3

        calc_crc()

        WTotalBuff = WBuff(0) & WBuff(1) & WBuff(2) & WBuff(3) & WBuff(4) & WBuff(5) & WBuff(6) & WBuff(7) & WBuff(8) & WBuff(9) & WBuff(10) & WBuff(11) & WBuff(12) & WBuff(13) & WBuff(14) & WBuff(15) & WBuff(16) & WBuff(17) & WBuff(18)
        set_num = 5
        SerialPort1.WriteLine(WTotalBuff)

        For i As Int32 = 0 To 18
            WBuff(i) = Chr(0)
        Next

        For j As Int32 = 0 To 15
            CrcBytes(j) = &H0
        Next
    End Sub
    Sub ReadLine6()
        WBuff(1) = "1"
        WBuff(2) = "E"
        ' Page byte 5's reply fills the TEC fields and rxGamma under set_num 6.
        WBuff(3) = Chr(5)

        CrcBytes(0) = &H31
        CrcBytes(1) = &H45
        CrcBytes(2) = &H5

        WBuff(0) = Chr(&H2)
        WBuff(16) = Chr(&H3)
        CrcBytes(15) = &H3

        calc_crc()

        WTotalBuff = WBuff(0) & WBuff(1) & WBuff(2) & WBuff(3) & WBuff(4) & WBuff(5) & WBuff(6) & WBuff(7) & WBuff(8) & WBuff(9) & WBuff(10) & WBuff(11) & WBuff(12) & WBuff(13) & WBuff(14) & WBuff(15) & WBuff(16) & WBuff(17) & WBuff(18)
        set_num = 6
        ' This write runs on the caller's thread while DataReceived runs on the port's thread, and
        ' both use set_num, so set_num must not change again before this reply is parsed.
        SerialPort1.WriteLine(WTotalBuff)

        For i As Int32 = 0 To 18
            WBuff(i) = Chr(0)
        Next

        For j As Int32 = 0 To 15
            CrcBytes(j) = &H0
        Next
    End Sub

#End Region


End Class
