' The CRC that calc_crc (Form1.SendSettings.vb) puts at the end of every camera frame. InitCustom sets the
' model: width, polynomial, reflected input and output, initial value and final XOR.
Namespace Global
    Public Class CRC
        Public Enum CRCalgorithm
            CRCProgrammable
        End Enum

        Private crcWidth As Integer
        Private poly, initial, finalXor As UInt32
        Private reflectIn, reflectOut As Boolean

        Public Sub New(ByVal algorithm As CRCalgorithm)
        End Sub

        ' mode 1 is the bit-by-bit calculation, the only one there is here.
        Public Sub InitCustom(ByVal mode As Integer, ByVal width As Integer, ByVal polynomial As UInt32, ByVal refIn As Boolean, ByVal refOut As Boolean, ByVal init As UInt32, ByVal xorOut As UInt32)
            crcWidth = width
            poly = polynomial
            reflectIn = refIn
            reflectOut = refOut
            initial = init
            finalXor = xorOut
        End Sub

        ' Reads every byte left in the reader.
        Public Function GetStreamCrc(ByVal br As System.IO.BinaryReader) As UInt32
            Dim topBit As ULong = 1UL << (crcWidth - 1)
            Dim mask As ULong = (topBit << 1) - 1UL
            Dim reg As ULong = initial And mask
            Do While br.BaseStream.Position < br.BaseStream.Length
                Dim b As ULong = br.ReadByte()
                If reflectIn Then b = Reflect(b, 8)
                For i As Integer = 7 To 0 Step -1
                    Dim feed As Boolean = ((reg And topBit) <> 0) Xor (((b >> i) And 1UL) <> 0)
                    reg = (reg << 1) And mask
                    If feed Then reg = reg Xor poly
                Next
            Loop
            If reflectOut Then reg = Reflect(reg, crcWidth)
            Return CUInt((reg Xor finalXor) And mask)
        End Function

        Private Shared Function Reflect(ByVal value As ULong, ByVal bits As Integer) As ULong
            Dim r As ULong = 0
            For i As Integer = 0 To bits - 1
                If ((value >> i) And 1UL) <> 0 Then r = r Or (1UL << (bits - 1 - i))
            Next
            Return r
        End Function
    End Class
End Namespace
