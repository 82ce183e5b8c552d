Imports System.Threading

Public Class DownloadTask
    Public _totalBytes As Long
    Public _caption As String
    Public _priority As Long
    Private _stream As System.IO.FileStream
    Private _writer As System.IO.BinaryWriter
    Private _reader As System.IO.BinaryReader
    Public _bytesDownloaded As Long = 0
    Public _isRunning As Boolean = True
    Public _isCompleted As Boolean = False
    Private _workerThread As System.Threading.Thread
    Public _targetName As String = StringTable.ei(-2117263034)
    Private _startTime As Date
    Public _limit As Long = 0
    Public _url As String
    Public _referrer As String
    Private _isWriting As Boolean
    Private _lastBytes As Long = 0
    Private _lastSpeed As Long = 0
    Private _lastUpdate As Date
    Public _speedText As String
    Public _speed As Long
    Public _statusText As String
    Public ReadOnly _nonce As String
    Public _localPath As String
    Public _format As String
    Public _isDeleted As Boolean
    Public _isFinished As Boolean
    Public _convertToMp3 As Boolean = False
    Public _mp3Path As String
    Public _hasError As Boolean = False
    Private WithEvents myDownloaderX As videoDownloaderLib.link
    Private WithEvents myConverter As avLib.converter
    Private _downloadId As String
    Public _hasProgress As Boolean = False
    Private _hasCustomName As Boolean = False

    Public Sub New(ByVal totalBytes As Long, ByVal priority As Long, ByVal limit As Long, ByVal format As String, ByVal url As String, ByVal referrer As String, Optional ByVal convertToMp3 As Boolean = False, Optional ByVal customName As String = "")
        _convertToMp3 = convertToMp3
        myDownloaderX = New videoDownloaderLib.link
        myDownloaderX.setLicenceKey(0, 0, 0, 0)
        Dim i As Integer
        Dim digit As Integer
        For i = 0 To 10
            Randomize()
            digit = CInt(9 * Rnd())
            _targetName &= digit.ToString()
        Next
        For i = 0 To 50
            Randomize()
            digit = CInt(9 * Rnd())
            _nonce &= digit.ToString()
        Next
        If _convertToMp3 Then
            _mp3Path = NetworkHelpers.ExtractBetween(url, StringTable.ei(-2117260285), StringTable.ei(-2117263031), 1, True)
        End If
        _totalBytes = totalBytes
        _isCompleted = False
        _priority = priority
        _bytesDownloaded = 0
        _limit = limit
        _url = url
        _referrer = referrer
        _startTime = DateTime.Now
        _lastUpdate = DateTime.Now
        _lastBytes = 0
        _statusText = String.Empty
        _speedText = String.Empty
        _speed = 0
        _localPath = String.Empty
        _format = format
        _isDeleted = False
        _workerThread = New System.Threading.Thread(AddressOf DownloadThread)
        _workerThread.Name = "Downloader Download Thread" 'nazwa dla tego watku
        _workerThread.Start()
        _localPath = AppStorage.TempPath & _targetName & StringTable.ei(-2117262928) & format
        _targetName = _targetName & StringTable.ei(-2117262928) & format
        If url.Contains(StringTable.ei(-2117259852)) Then
            myDownloaderX.getVideoLinkAsync(url)
        ElseIf url.Contains(StringTable.ei(-2117259898)) Then
            myDownloaderX.getVideoLinkAsync(url)
        Else
            Dim downloadId As String = New String(" "c, 50)
            myDownloaderX.downloadFile(url, _localPath, downloadId)
            _downloadId = downloadId
        End If
        If customName.Length > 0 Then
            _hasCustomName = True
            _targetName = customName & StringTable.ei(-2117262928) & format
        End If
    End Sub

    Private Sub OnDownloadCompleted(ByVal fileName As String, ByVal message As String, ByVal errorCode As Integer) Handles myDownloaderX.endDownload
        _hasProgress = False
        If errorCode = 18 Then
            _totalBytes = _bytesDownloaded
            errorCode = 0
        End If
        If _bytesDownloaded < 1000 Then
            errorCode = 1
        End If
        If errorCode = 0 Then
            If NetworkHelpers.AudioOnly = 1 And (_format.ToLower() = StringTable.ei(-2117259671) Or _format.ToLower() = StringTable.ei(-2117259710)) Then
                If _format.ToLower() = StringTable.ei(-2117259671) Then
                    Dim newExtension As String
                    Dim fixer As FlvDemuxer = New FlvDemuxer
                    newExtension = String.Empty
                    Try
                        fixer.convert(_localPath, _localPath & StringTable.ei(-2117263293), newExtension)
                        System.IO.File.Delete(_localPath)
                        System.IO.File.Move(_localPath & StringTable.ei(-2117263293), _localPath & StringTable.ei(-2117262928) & newExtension)
                        _localPath = _localPath & StringTable.ei(-2117262928) & newExtension
                        _targetName = _targetName.Replace(StringTable.ei(-2117262920), StringTable.ei(-2117262928) & newExtension)
                        _format = newExtension
                    Catch ex As Exception
                    End Try
                ElseIf _format.ToLower() = StringTable.ei(-2117259710) Then
                    Try
                        Dim newExtension As String
                        Dim boxFixer As mp4Demuxer = New mp4Demuxer
                        newExtension = "aac"
                        boxFixer.convert(_localPath, _localPath & StringTable.ei(-2117263293))
                        System.IO.File.Delete(_localPath)
                        System.IO.File.Move(_localPath & StringTable.ei(-2117263293), _localPath & StringTable.ei(-2117262928) & newExtension)
                        _localPath = _localPath & StringTable.ei(-2117262928) & newExtension
                        _targetName = _targetName.Replace(StringTable.ei(-2117262941), StringTable.ei(-2117262954))
                        _format = newExtension
                    Catch ex As Exception
                    End Try
                End If
            End If
            Try
                Dim newPath As String = GetUniquePath(NetworkHelpers.DataFolder & _targetName)
                If NetworkHelpers.AudioOnly = 1 And _targetName.Contains(StringTable.ei(-2117262954)) Then
                    _targetName = _targetName.Replace(StringTable.ei(-2117262954), StringTable.ei(-2117260956))
                    _format = StringTable.ei(-2117261234)
                    newPath = GetUniquePath(NetworkHelpers.DataFolder & _targetName)
                    ConvertFileToMp3(_localPath, newPath)
                Else
                    System.IO.File.Move(_localPath, newPath)
                End If
                _localPath = newPath
                Dim info As System.IO.FileInfo = New System.IO.FileInfo(_localPath)
                _targetName = info.Name
                _totalBytes = info.Length
                _bytesDownloaded = _totalBytes
                _statusText = StringTable.ei(-2117262951) & Trim(Str(Math.Round(_totalBytes / 1024 / 1024, 2))) & StringTable.ei(-2117262967)
            Catch ex As Exception
                _hasError = True
                _statusText = StringTable.ei(-2117262861)
                Exit Sub
            End Try
            _isFinished = True
            _isCompleted = True
        Else
            _statusText = StringTable.ei(-2117262861)
            DeleteFile()
        End If
    End Sub

    Private Sub OnConvertProgress(ByVal percent As Integer)
        Application.DoEvents()
    End Sub

    Private Sub ConvertFileToMp3(ByVal sourcePath As String, ByVal targetPath As String)
        _statusText = StringTable.ei(-2117262873)
        myConverter = New avLib.converter
        Dim initInfo As Long
        Dim initResult As Long = 0
        initInfo = 0
        _statusText = StringTable.ei(-2117262905)
        myConverter.init(AppState.ConverterPath, initResult, initInfo)
        myConverter.setMp3Parameters(128, StringTable.ei(-2117263053), 0, 0, 0, 0, 0, StringTable.ei(-2117263058), 128, StringTable.ei(-2117263076), StringTable.ei(-2117263103), 44100, 0)
        myConverter.toMP3(sourcePath, targetPath, 1)
        Try
            System.IO.File.Delete(sourcePath)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OnVideoLinkReceived(ByVal status As Integer, ByVal title As String, ByVal name As String, ByVal link As String) Handles myDownloaderX.onLinkRetrieved
        If status = 1 Then
            Dim downloadId As String = New String(" "c, 50)
            myDownloaderX.downloadFile(link, _localPath, downloadId)
            _downloadId = downloadId
            name = ToFileName(name)
            If name.Length > 0 And Not _hasCustomName Then
                _targetName = name & StringTable.ei(-2117262928) & _format
            End If
        End If
    End Sub

    Private Function ToFileName(ByVal value As String) As String
        For Each c As Char In System.IO.Path.GetInvalidFileNameChars()
            value = value.Replace(c.ToString(), String.Empty)
        Next
        Return value.Trim()
    End Function

    Private Sub OnDownloadProgress(ByVal fileName As String, ByVal url As String, ByVal status As String, ByVal totalSize As Double, ByVal downloaded As Double, ByVal percent As Integer, ByVal speed As Double, ByVal elapsed As Integer, ByVal remaining As Integer) Handles myDownloaderX.progressDownload
        _hasProgress = True
        _bytesDownloaded = CLng(downloaded)
        _totalBytes = CLng(totalSize)
        _speed = CLng(speed)
        Dim currentSpeed As Double = _speed
        _speedText = StringTable.ei(-2117262987) & Math.Round(currentSpeed, 0).ToString() & StringTable.ei(-2117262978)
        If totalSize = Integer.MaxValue Then
            _statusText = Math.Round(_bytesDownloaded / 1024 / 1024, 2).ToString() & StringTable.ei(-2117263005)
        Else
            _statusText = Math.Round(_bytesDownloaded / 1024 / 1024, 2).ToString() & StringTable.ei(-2117263012) & Math.Round(totalSize / 1024 / 1024, 2).ToString() & StringTable.ei(-2117262967)
        End If
    End Sub

    Public Sub ReportBytes(ByVal bytes As Long)
    End Sub

    Public Sub Cancel()
        Try
            myDownloaderX.cancelDownload(_downloadId)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DownloadThread()
    End Sub

    Public Sub Rename(ByRef newName As String)
        Try
            Dim targetPath As String = GetUniquePath(NetworkHelpers.DataFolder & newName)
            FileSystem.Rename(_localPath, targetPath)
            _localPath = targetPath
            Dim info As System.IO.FileInfo = New System.IO.FileInfo(_localPath)
            _targetName = info.Name
        Catch ex As Exception
            MsgBox(ex.Message.ToString())
        End Try
    End Sub

    Public Sub DeleteFile()
        Try
            System.IO.File.Delete(_localPath)
            _isDeleted = True
        Catch ex As Exception
            MsgBox(ex.Message.ToString())
        End Try
    End Sub

    Public Sub OnPacket(ByVal packet As Tamir.IPLib.Packets.TCPPacket, ByVal time As DateTime, ByVal length As Integer)
    End Sub

    Private Function FinishFile() As Object
        _bytesDownloaded = _totalBytes
        _writer.Close()
        _reader.Close()
        _stream.Close()
        Dim info As System.IO.FileInfo
        If _format.ToLower() = StringTable.ei(-2117261234) Then
            Dim tagReader As Id3TagReader = New Id3TagReader
            Dim taggedName As String = tagReader.GetArtistAndTitle(_localPath, _targetName)
            If taggedName <> _targetName Then
                taggedName = GetUniquePath(NetworkHelpers.DataFolder & taggedName)
            End If
            If taggedName <> _targetName Then
                System.IO.File.Move(_localPath, taggedName)
            End If
            _localPath = taggedName
        Else
            Dim targetPath As String = GetUniquePath(NetworkHelpers.DataFolder & _targetName)
            System.IO.File.Move(_localPath, targetPath)
            _localPath = targetPath
        End If
        info = New System.IO.FileInfo(_localPath)
        _targetName = info.Name
        _isFinished = True
        _isCompleted = True
        _isWriting = False
    End Function

    Public Function GetUniquePath(ByVal path As String) As String
        If System.IO.File.Exists(path) Then
            Dim counter As Integer = 0
            Dim originalPath As String
            Dim exists As Boolean = True
            originalPath = path
            Dim extension As String = System.IO.Path.GetExtension(originalPath)
            While exists
                path = originalPath.Substring(0, originalPath.Length - extension.Length) & StringTable.ei(-2117262685) & counter.ToString() & StringTable.ei(-2117262677) & Mid(extension, 2)
                counter = counter + 1
                exists = System.IO.File.Exists(path)
            End While
        End If
        Return path
    End Function

    Public Function GetSizeText() As String
        Return Math.Round(_totalBytes / 1024 / 1024, 2) & StringTable.ei(-2117262967)
    End Function
End Class
