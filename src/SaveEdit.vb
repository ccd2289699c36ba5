''' <summary>
''' Turns a hex string into bytes and computes the standard reflected CRC-32 of a byte array. The
''' shared constructor fills the 256-entry lookup table once, before either shared function runs,
''' and ComputeChecksum reads that table for each byte.
''' </summary>
Public Class SaveEdit
    Public Shared Function StringToByteArray(ByVal s As String) As Byte()
        ' Spaces are dropped first, so "0A 1B" yields two bytes.
        s = s.Replace(" ", "")
        'number must be even:
        If (s.Length And 1) = 1 Then
            Throw New FormatException("Odd string length when even string length is required.")
        End If
        Dim ret(((s.Length) \ 2) - 1) As Byte
        For i As Integer = 0 To (s.Length \ 2) - 1
            ret(i) = Convert.ToByte(s.Substring(i * 2, 2), 16)
        Next
        Return ret
    End Function

    Private Shared table As UInteger()
    Shared Sub New()
        Dim polynomial As UInteger = &HEDB88320UI
        table = New UInteger(255) {}
        Dim temp As UInteger = 0
        For i As Integer = 0 To table.Length - 1
            temp = CUInt(i)
            ' Eight shift steps give each entry the CRC of its single byte value.
            For j As Integer = 8 To 1 Step -1
                If (temp And 1) = 1 Then
                    temp = (temp >> 1) Xor polynomial
                Else
                    temp >>= 1
                End If
            Next
            table(i) = temp
        Next
    End Sub

    Public Shared Function ComputeChecksum(ByVal bytes As Byte()) As UInteger
        Dim crc32Result As UInteger = &HFFFFFFFFL

        Dim i As Integer
        For i = 0 To bytes.Length - 1
            Dim index As Byte = CByte(((crc32Result) And &HFFL) Xor bytes(i))
            crc32Result = (crc32Result >> 8) Xor table(index)
        Next

        ' The final inversion pairs with the all-ones start value, so an empty array returns 0.
        Return Not crc32Result
    End Function

End Class
