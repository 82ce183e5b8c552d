Public Class AudioTests

    Private ReadOnly _output As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))

    ''' <summary>
    ''' Walks the ADTS frames of a file; each header's length field must reach the next sync word.
    ''' </summary>
    Private Shared Function AdtsFrames(ByVal bytes As Byte()) As Integer
        Dim position, frames As Integer
        While position < bytes.Length
            Assert.Equal(&HFF, CInt(bytes(position)))
            Assert.Equal(&HF0, bytes(position + 1) And &HF6)
            position += ((bytes(position + 3) And 3) << 11) Or (CInt(bytes(position + 4)) << 3) Or (bytes(position + 5) >> 5)
            frames += 1
        End While
        Assert.Equal(bytes.Length, position)
        Return frames
    End Function

    <Fact>
    Public Sub Mp4DemuxerWritesTheAacTrackAsAdtsFrames()
        Assert.Equal(0, New mp4Demuxer().convert(Path.Combine(DataDir, "aacaudio.mp4"), _output))
        Assert.True(AdtsFrames(File.ReadAllBytes(_output)) > 10)
    End Sub

    <Fact>
    Public Sub Mp4DemuxerReadsATrakThatEndsTheFileAndStopsAtAnAtomRunningToTheEnd()
        Dim mp4 As Byte() = File.ReadAllBytes(Path.Combine(DataDir, "aacaudio.mp4"))
        ' Without udta, the last 98 bytes, the audio trak ends moov (839 bytes at 1725) and the file.
        Dim trakLast As Byte() = mp4.Take(mp4.Length - 98).ToArray()
        trakLast(1727) = CByte((839 - 98) >> 8)
        trakLast(1728) = CByte((839 - 98) And &HFF)
        ' A last atom of size 0 runs to the end of the file.
        Dim sizeZeroLast As Byte() = mp4.Concat(New Byte() {0, 0, 0, 0, &H66, &H72, &H65, &H65}).ToArray()
        For Each input As Byte() In {trakLast, sizeZeroLast}
            File.WriteAllBytes(_output & ".mp4", input)
            Dim conversion As Task(Of Integer) = Task.Run(Function() New mp4Demuxer().convert(_output & ".mp4", _output))
            Assert.True(conversion.Wait(10000), "the conversion ends")
            Assert.Equal(0, conversion.Result)
            Assert.True(AdtsFrames(File.ReadAllBytes(_output)) > 10)
        Next
    End Sub

    <Fact>
    Public Sub FlvDemuxerWritesMp3AudioAsItIs()
        Dim extension As String = String.Empty
        Assert.Equal(0, New FlvDemuxer().convert(Path.Combine(DataDir, "mp3audio.flv"), _output, extension))

        Assert.Equal("mp3", extension)
        Dim mp3 As Byte() = File.ReadAllBytes(_output)
        Assert.Equal(&HFF, CInt(mp3(0)))
        Assert.Equal(&HE0, mp3(1) And &HE0)
    End Sub

    <Fact>
    Public Sub FlvDemuxerWritesAacAudioWithAdtsHeadersFromItsConfig()
        Dim extension As String = String.Empty
        Assert.Equal(0, New FlvDemuxer().convert(Path.Combine(DataDir, "aacaudio.flv"), _output, extension))

        Assert.Equal("aac", extension)
        Dim aac As Byte() = File.ReadAllBytes(_output)
        Assert.True(AdtsFrames(aac) > 10)
        ' AAC LC (profile 1), 22050 Hz (index 7), one channel.
        Assert.Equal((1 << 6) Or (7 << 2), CInt(aac(2)))
        Assert.Equal(1 << 6, aac(3) And &HC0)
    End Sub

    <Fact>
    Public Sub FlvDemuxerRefusesAFileThatIsNoFlv()
        Assert.Equal(-1, New FlvDemuxer().convert(Path.Combine(DataDir, "aacaudio.mp4"), _output, String.Empty))
    End Sub

End Class
