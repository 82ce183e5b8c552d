Imports System.IO.Compression
Imports System.Text
Imports Tamir.IPLib.Packets

Public Class PacketAssemblerTests

    ''' <summary>
    ''' Feeds a gzip response with body, its headers holding extraHeader, in two packets.
    ''' </summary>
    Private Shared Function Assemble(ByVal extraHeader As String, ByVal body As String) As PacketAssembler
        Dim bodyBytes As Byte() = Encoding.UTF8.GetBytes(body)
        Dim zipped As New MemoryStream
        Using zip As New GZipStream(zipped, CompressionMode.Compress, True)
            zip.Write(bodyBytes, 0, bodyBytes.Length)
        End Using
        Dim gzip As Byte() = zipped.ToArray()
        Dim header As Byte() = Encoding.UTF8.GetBytes("HTTP/1.1 200 OK" & vbCrLf & extraHeader & "Content-Encoding: gzip" & vbCrLf & "Content-Length: " & gzip.Length & vbCrLf & vbCrLf)
        Dim first As Byte() = header.Concat(gzip.Take(10)).ToArray()
        Dim second As Byte() = gzip.Skip(10).ToArray()
        Dim assembler As New PacketAssembler(gzip.Length, String.Empty)

        assembler.Append(New TCPPacket(1, first))
        Assert.False(assembler._isValid)
        assembler.Append(New TCPPacket(2, second))
        Return assembler
    End Function

    <Fact>
    Public Sub AGzipResponseSplitOverTwoPacketsGivesTheTitle()
        ' The title keeps only the characters of the program's hidden allowed set, here digits.
        Dim assembler As PacketAssembler = Assemble(String.Empty, "{""video_id@1,""video_title@2117@0793},""rest"":1}")

        Assert.True(assembler._isValid)
        Assert.Equal("21170793", assembler._title)
    End Sub

    <Fact>
    Public Sub AGzipResponseWithANonAsciiHeaderGivesTheTitle()
        Dim assembler As PacketAssembler = Assemble("Content-Disposition: inline; filename=""é.json""" & vbCrLf, "{""video_title@2117@0793},""rest"":1}")

        Assert.Equal("21170793", assembler._title)
    End Sub

End Class
