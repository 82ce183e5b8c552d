Imports System.IO.Compression
Imports System.Text
Imports Tamir.IPLib.Packets

Public Class PacketAssemblerTests

    <Fact>
    Public Sub AGzipResponseSplitOverTwoPacketsGivesTheTitle()
        ' The title keeps only the characters of the program's hidden allowed set, here digits.
        Dim body As Byte() = Encoding.UTF8.GetBytes("{""video_id@1,""video_title@2117@0793},""rest"":1}")
        Dim zipped As New MemoryStream
        Using zip As New GZipStream(zipped, CompressionMode.Compress, True)
            zip.Write(body, 0, body.Length)
        End Using
        Dim gzip As Byte() = zipped.ToArray()
        Dim header As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Encoding: gzip" & vbCrLf & "Content-Length: " & gzip.Length & vbCrLf & vbCrLf)
        Dim first As Byte() = header.Concat(gzip.Take(10)).ToArray()
        Dim second As Byte() = gzip.Skip(10).ToArray()
        Dim assembler As New PacketAssembler(gzip.Length, String.Empty)

        assembler.Append(New TCPPacket(1, first))
        Assert.False(assembler._isValid)
        assembler.Append(New TCPPacket(2, second))

        Assert.True(assembler._isValid)
        Assert.Equal("21170793", assembler._title)
    End Sub

End Class
