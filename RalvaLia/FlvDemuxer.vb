Imports System.IO

''' <summary>
''' Extracts the audio of an FLV file. The header flags tell whether audio is present
''' (FLV_HEADER_AUDIO; FLV_HEADER_VIDEO is video), and the tags follow, each typed TAG_AUDIO,
''' TAG_VIDEO or TAG_SCRIPT_DATA. MP3 audio is written as it is; AAC audio gets a 7-byte ADTS header
''' on each frame.
''' </summary>
Public Class FlvDemuxer
    Private Shared _flag1 As Boolean
    Private Shared _flag2 As Boolean
    Private Shared _count1 As Integer
    Private Shared _count2 As Integer
    Private Shared _count3 As Integer
    Private Shared FLV_HEADER_VIDEO As Integer = 1
    Private Shared FLV_HEADER_AUDIO As Integer = 4
    Private Shared TAG_SCRIPT_DATA As Integer = 18
    Private Shared TAG_AUDIO As Integer = 8
    Private Shared TAG_VIDEO As Integer = 9
    ''' <summary>
    ''' Only _defaultTitle is reachable from other classes. It starts as String.Empty.
    ''' </summary>
    Friend Shared _defaultTitle As String = String.Empty
    Private Const TAG_HEADER_SIZE As Integer = 11
    Private Const SOUND_FORMAT_MP3 As Integer = 2
    Private Const SOUND_FORMAT_AAC As Integer = 10

    ''' <summary>
    ''' Writes the audio of input to output and sets extension to "mp3" or "aac". Returns 0 when
    ''' audio was written and -1 otherwise (not an FLV, no audio, another codec, a read error).
    ''' </summary>
    Public Function convert(ByVal input As String, ByVal output As String, ByRef extension As String) As Integer
        Dim fis As FileStream = Nothing
        Dim fos As FileStream = Nothing
        Try
            fis = New FileStream(input, FileMode.Open, FileAccess.Read)
            Dim dis As New BinaryReader(fis)
            Dim header As Byte() = dis.ReadBytes(9)
            If header.Length < 9 OrElse header(0) <> 70 OrElse header(1) <> 76 OrElse header(2) <> 86 OrElse (header(4) And FLV_HEADER_AUDIO) = 0 Then Return -1
            ' The header size field says where the tags start; the first previous-tag-size follows.
            fis.Seek(bytesToInt(header, 5, 4) + 4, SeekOrigin.Begin)
            Dim profile, rateIndex, channels As Integer
            While fis.Length - fis.Position >= TAG_HEADER_SIZE
                Dim tagHeader As Byte() = dis.ReadBytes(TAG_HEADER_SIZE)
                Dim dataSize As Integer = bytesToInt(tagHeader, 1, 3)
                If dataSize > fis.Length - fis.Position Then Exit While
                Dim data As Byte() = dis.ReadBytes(dataSize)
                fis.Seek(4, SeekOrigin.Current)
                If tagHeader(0) <> TAG_AUDIO OrElse data.Length < 2 Then Continue While
                Dim soundFormat As Integer = data(0) >> 4
                If fos Is Nothing Then
                    If soundFormat = SOUND_FORMAT_MP3 Then
                        extension = "mp3"
                    ElseIf soundFormat = SOUND_FORMAT_AAC Then
                        extension = "aac"
                    Else
                        Return -1
                    End If
                    fos = New FileStream(output, FileMode.Create)
                End If
                If soundFormat = SOUND_FORMAT_MP3 Then
                    fos.Write(data, 1, data.Length - 1)
                ElseIf data(1) = 0 AndAlso data.Length >= 4 Then
                    ' AAC sequence header: object type (5 bits), sampling index (4), channels (4).
                    profile = (data(2) >> 3) - 1
                    rateIndex = ((data(2) And 7) << 1) Or (data(3) >> 7)
                    channels = (data(3) >> 3) And 15
                Else
                    writeADTSFrame(fos, data, profile, rateIndex, channels)
                End If
            End While
            If fos Is Nothing Then Return -1
            Return 0
        Catch ex As Exception
            Return -1
        Finally
            If fos IsNot Nothing Then fos.Close()
            If fis IsNot Nothing Then fis.Close()
        End Try
    End Function

    ''' <summary>
    ''' Writes one raw AAC frame (the tag data after its two leading bytes) behind an ADTS header.
    ''' </summary>
    Private Sub writeADTSFrame(ByVal fos As FileStream, ByVal data As Byte(), ByVal profile As Integer, ByVal rateIndex As Integer, ByVal channels As Integer)
        Dim frameLength As Integer = data.Length - 2 + 7
        Dim adts As Byte() = {&HFF, &HF1, CByte((profile << 6) Or (rateIndex << 2) Or (channels >> 2)), CByte(((channels And 3) << 6) Or (frameLength >> 11)), CByte((frameLength >> 3) And &HFF), CByte(((frameLength And 7) << 5) Or &H1F), &HFC}
        fos.Write(adts, 0, adts.Length)
        fos.Write(data, 2, data.Length - 2)
    End Sub

    ''' <summary>
    ''' Reads count bytes from offset as one big-endian number.
    ''' </summary>
    Private Shared Function bytesToInt(ByVal bytes As Byte(), ByVal offset As Integer, ByVal count As Integer) As Integer
        Dim value As Integer = 0
        For i As Integer = offset To offset + count - 1
            value = (value << 8) Or bytes(i)
        Next
        Return value
    End Function
End Class
