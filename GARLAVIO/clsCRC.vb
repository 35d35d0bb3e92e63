Option Explicit On

''' <summary>
''' The 16-bit CRC of the S2S device's packets and of the .NRT shot files: CRC-16/CCITT-FALSE
''' (polynomial &amp;H1021, initial value &amp;HFFFF, bits not reflected, no final XOR). The device
''' computes the same, so both ends of a packet must keep this choice. The check value of the
''' ASCII text "123456789" is &amp;H29B1.
''' </summary>
Public Class clsCRC

    ''' <summary>
    ''' Returns the CRC of the first Length bytes of Data. A longer array is allowed: the FFSWRITE
    ''' request, for example, covers only its first 28 bytes.
    ''' </summary>
    Public Shared Function CalcCRC(ByVal Data() As Byte, ByVal Length As Integer) As UShort
        Dim crc As Integer = &HFFFF
        For i As Integer = 0 To Length - 1
            crc = crc Xor (CInt(Data(i)) << 8)
            For bit As Integer = 1 To 8
                If (crc And &H8000) <> 0 Then
                    crc = ((crc << 1) Xor &H1021) And &HFFFF
                Else
                    crc = (crc << 1) And &HFFFF
                End If
            Next
        Next
        Return CUShort(crc)
    End Function

End Class
