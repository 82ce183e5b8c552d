Imports Un4seen.Bass
Imports ID3COM

Public Class BoxTypeCodes
    Friend Shared _boxOffsets As Integer()
    Friend Shared _boxSizes As Integer()
    Friend Shared _boxTypes As Integer()
    Friend Shared _boxFlags As Integer()

    'box type codes (four ASCII characters)
    Private Shared _free As Integer = 1718773093
    Private Shared _junk As Integer = 1786080875
    Private Shared _mdat As Integer = 1835295092
    Private Shared _moov As Integer = 1836019574
    Private Shared _pnot As Integer = 1886285684
    Private Shared _skip As Integer = 1936419184
    Private Shared _wide As Integer = 2003395685
    Private Shared _pict As Integer = 1885954932
    Private Shared _ftyp As Integer = 1718909296
    Private Shared _cmov As Integer = 1668116342
    Private Shared _stco As Integer = 1937007471
    Private Shared _stsz As Integer = 1937011578
    Private Shared _co64 As Integer = 1668232756
    Private Shared _trak As Integer = 1953653099
    Private Shared _mdia As Integer = 1835297121
    Private Shared _minf As Integer = 1835626086
    Private Shared _stbl As Integer = 1937007212
    Private Shared _stsc As Integer = 1937011555
    Private Shared _headerSize As Integer = 8

    Friend Shared _isFound As Boolean = False
    Friend Shared Counter01 As Integer = 0
    Friend Shared Counter02 As Integer = 0
    Friend Shared Counter03 As Integer = 0
    Friend Shared Counter04 As Integer = 0
    Friend Shared Counter05 As Integer = 0
    Friend Shared Counter06 As Integer = 0
    Friend Shared Counter07 As Integer = 0
    Friend Shared Counter08 As Integer = 0

End Class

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
