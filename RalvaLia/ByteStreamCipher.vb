''' <summary>
''' Changes d in place and returns that same array. s needs at least three bytes. An empty d comes
''' back unchanged.
''' </summary>
Friend Class ByteStreamCipher

    Public Shared Function Scramble(ByVal s As Byte(), ByVal d As Byte()) As Byte()

        Dim ch As Byte = s(1)
        Dim sz As Integer = d.Length
        ' Xor binds looser than +, so this is (sz + 11) Xor (ch + 7); sz 4 and ch 2 give 15 Xor 9
        ' = 6.
        Dim prev As Byte = CByte((sz + 11 Xor ch + 7) And &HFF)
        Dim rnd As UInteger = s(0) Or CUInt(s(2)) << 8
        rnd += CUInt(prev) << 3
        Dim val As UShort = 0
        For i As Integer = 0 To sz - 1
            ' One 32-bit step gives 16 bits: the even index uses the low byte and the odd index
            ' the high one, so 0x1234 gives 0x34 then 0x12.
            If (i And 1) = 0 Then
                rnd = CUInt((rnd * 214013UL + 2531011UL) And &HFFFFFFFFUL)
                val = CUShort(rnd >> 16)
            End If
            Dim orig As Byte = CByte(val And &HFFUS)
            val >>= 8
            Dim tmp As Byte = d(i)
            d(i) = CByte((tmp Xor ch Xor (prev + 3) Xor (orig)) And &HFF)
            ' The chain carries the input byte forward, not the output byte.
            prev = tmp
        Next
        Return d
    End Function
End Class
