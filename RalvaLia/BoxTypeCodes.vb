' Shared, assembly-visible state for walking a file's boxes. Four arrays hold per-box offsets,
' sizes, types and flags. Scalar fields record the results: whether a moov box was found, where
' the mdat, moov and audio trak boxes sit and how large they are, and the sample counts. Every
' member is Shared, so all callers in the process see one copy. Values persist until they are
' reassigned.
Imports Un4seen.Bass
Imports ID3COM

Public Class BoxTypeCodes
    ''' <summary>
    ''' These arrays stay Nothing until some code assigns them, so reading them first throws.
    ''' </summary>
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
    ''' <summary>
    ''' Header length of 8 bytes: a 32-bit size followed by a four-character type code.
    ''' </summary>
    Private Shared _headerSize As Integer = 8

    ''' <summary>
    ''' Defaults of False and 0 mean nothing has been located yet.
    ''' </summary>
    Friend Shared _isMoovFound As Boolean = False
    Friend Shared _mdatLocation As Integer = 0
    Friend Shared _mdatSize As Integer = 0
    Friend Shared _moovLocation As Integer = 0
    Friend Shared _moovSize As Integer = 0
    Friend Shared _audioTrakLocation As Integer = 0
    Friend Shared _audioTrakSize As Integer = 0
    Friend Shared _sampleCount As Integer = 0
    Friend Shared _samplesPerChunk As Integer = 0

End Class
