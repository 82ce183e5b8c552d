Public Class PacketAssembler
    Private textFileSize As Long = 0
    Private textFileBytes() As Byte
    Private textPositionInArray As Long = 0
    Public _pendingCount As Long
    Private tagToSearch As String 'głowny tag filtrujacty
    Private isTagStarted As Boolean = False
    Public _isValid As Boolean = False
    Public _title As String

    Sub New(ByVal textFileSize As Long, ByVal tagToSearch As String)
        Me.textFileSize = textFileSize
        Me.tagToSearch = tagToSearch
        ReDim Me.textFileBytes(textFileSize)
    End Sub

    Public Function Decompress(ByVal StringToDecompress As Byte()) As Byte()
        Try
            Dim currentMemoryStream As System.IO.MemoryStream
            currentMemoryStream = New System.IO.MemoryStream(StringToDecompress)
            Dim currentZipStream As System.IO.Compression.GZipStream = _
                New System.IO.Compression.GZipStream(currentMemoryStream, System.IO.Compression.CompressionMode.Decompress)

            Dim sizeBytes As Byte() = New Byte(3) {}
            currentMemoryStream.Position = currentMemoryStream.Length - 5
            currentMemoryStream.Read(sizeBytes, 0, 4)

            Dim LengthDecompressed As Integer = BitConverter.ToInt32(sizeBytes, 0)

            currentMemoryStream.Position = 0

            Dim DecompressedContent(LengthDecompressed - 1) As Byte
            Dim readTotal As Integer = 0
            Dim readCount As Integer = 1
            While readTotal < LengthDecompressed And readCount > 0
                readCount = currentZipStream.Read(DecompressedContent, readTotal, LengthDecompressed - readTotal)
                readTotal += readCount
            End While
            currentZipStream.Dispose()

            currentMemoryStream.Dispose()
            Return DecompressedContent
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Public Sub Append(ByVal currentPacket As Tamir.IPLib.Packets.TCPPacket)
        Try
            If textPositionInArray >= textFileSize Then Exit Sub
            Dim byteStartFrom As Long = 0
            Dim byteEndFrom As Long = currentPacket.Data.Length
            Dim dataAsString As String = System.Text.Encoding.ASCII.GetString(currentPacket.Data) 'one character a byte
            If dataAsString.Contains("Content-Encoding: gzip" & vbCrLf) = True Then
                isTagStarted = True
                byteStartFrom = dataAsString.IndexOf(vbCrLf & vbCrLf) + 4
                byteEndFrom = byteEndFrom - byteStartFrom
            End If
            If isTagStarted = True Then
                Buffer.BlockCopy(currentPacket.Data, byteStartFrom, textFileBytes, textPositionInArray, byteEndFrom)

                textPositionInArray = textPositionInArray + byteEndFrom
            End If

            If textPositionInArray >= textFileSize Then
                Dim byteArray() As Byte = Decompress(textFileBytes) 'przekazanie skompresowanych bytes

                Dim fileAsString As String = System.Text.Encoding.UTF8.GetString(byteArray)

                _title = NetworkHelpers.ExtractBetween(fileAsString, """video_title@", "}", 1, False)
                If _title.Length > 0 Then
                    _title = _title.Replace("@", String.Empty)
                    _title = _title.Replace("$", String.Empty)
                    _title = _title.Replace("\", String.Empty)
                    _title = _title.Replace("""", String.Empty)
                    _title = _title.Replace("-", String.Empty)
                    _title = NetworkHelpers.FilterChars(_title, StringTable.ei(-2117260793))
                    If _title.Length > 255 Then
                        _title = _title.Substring(0, 255)
                    End If
                    _title = _title.Trim
                    If _title.Length = 0 Then
                        _title = "movie_"
                    End If
                    _title = _title.Trim()
                    _isValid = True

                    If _title.Contains("as=") = True Then
                        _isValid = False
                    End If
                    If _title.Contains("sdc") = True Then
                        _isValid = False
                    End If
                    If _title.Contains("intensive weight training") = True Then
                        _isValid = False
                    End If

                End If
            End If

        Catch ex As Exception
            'text file too short
        End Try
    End Sub
End Class
