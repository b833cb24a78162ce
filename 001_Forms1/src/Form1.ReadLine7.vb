' Builds a nineteen-character frame in the shared WBuff array, copies its payload bytes into
' CrcBytes before calc_crc runs, sends the frame on SerialPort1 with set_num set to 7, then zeroes
' both arrays.
Imports Microsoft.VisualBasic
Imports System
Imports System.IO.Ports
Imports System.Data.SqlTypes
Imports System.Convert

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub ReadLine7()
        Dim j As Integer

        WBuff(1) = "1"c
        WBuff(2) = "E"c
        WBuff(3) = Chr(6)

        ' Same values as WBuff(1) to WBuff(3).
        CrcBytes(0) = &H31
        CrcBytes(1) = &H45
        CrcBytes(2) = &H6
        WBuff(0) = Chr(2)
        WBuff(16) = Chr(3)

        ' Matches WBuff(16); CrcBytes is offset by one.
        CrcBytes(15) = &H3

        calc_crc()


        WTotalBuff = WBuff(0) & WBuff(1) & WBuff(2) & WBuff(3) & WBuff(4) & WBuff(5) & WBuff(6) & WBuff(7) & WBuff(8) & WBuff(9) & WBuff(10) & WBuff(11) & WBuff(12) & WBuff(13) & WBuff(14) & WBuff(15) & WBuff(16) & WBuff(17) & WBuff(18)
        set_num = 7
        SerialPort1.WriteLine(WTotalBuff)

        For j = 0 To 18
            WBuff(j) = Chr(0)
        Next j

        For j = 0 To 15
            CrcBytes(j) = &H0
        Next j

    End Sub

End Class
