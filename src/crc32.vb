''' <summary>
''' Computes the standard reflected CRC-32 of a byte array through a 256-entry table that the shared
''' constructor fills once before any call.
''' </summary>
Public Class crc32
Private Shared table() As UInteger


Shared Sub New()
        Dim poly As UInteger = &HEDB88320UI
        table = New UInteger(255) {}
        Dim temp As UInteger = 0
        Dim i As UInteger, j As Integer
        For i = 0 To CUInt(table.Length - 1)
            temp = i
            For j = 8 To 1 Step -1
                If (temp And 1) = 1 Then
                    temp = (temp >> 1) Xor poly
                Else
                    temp >>= 1
                End If
            Next
            table(CInt(i)) = temp
        Next
    End Sub
Public Shared Function ComputeChecksum(ByVal bytes As Byte()) As UInteger
        Dim crc As UInteger = &HFFFFFFFFUI
        Dim i As Integer, index As Byte
        For i = 0 To bytes.Length - 1
            ' The CRC's low byte xor the input byte selects the table entry.
            index = CByte((crc And &HFF) Xor bytes(i))
            crc = (crc >> 8) Xor table(index)
        Next
        ' Final inversion; empty input returns 0, and "123456789" gives &HCBF43926.
        Return Not crc
    End Function
End Class
