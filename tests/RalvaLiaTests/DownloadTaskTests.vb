Public Class DownloadTaskTests

    Public Sub New()
        OnUi(AddressOf PrepareSettings)
    End Sub

    Friend Shared Function Download(ByVal name As String, ByVal content As Byte(), Optional ByVal format As String = "mp4") As DownloadTask
        Dim task As New DownloadTask(0, 0, 0, format, Serve(name, content), String.Empty)
        Assert.True(WaitFor(Function() task._isCompleted OrElse task._isDeleted), "the download ends")
        Return task
    End Function

    <Fact>
    Public Sub AServedFileLandsWhereDataFolderAndItsTargetNamePutIt()
        Dim content As Byte() = RandomBytes(300000)
        Dim task As DownloadTask = Download("clip.mp4", content)

        Assert.True(task._isCompleted)
        Assert.Equal(NetworkHelpers.DataFolder & task._targetName, task._localPath)
        Assert.Equal(content, File.ReadAllBytes(task._localPath))
        Assert.Equal(content.Length, task._totalBytes)
        Assert.Contains(Trim(Str(Math.Round(content.Length / 1024 / 1024, 2))), task._statusText)
    End Sub

    <Fact>
    Public Sub AFileUnder1000BytesTakesTheErrorPathAndIsDeleted()
        Dim task As DownloadTask = Download("small.mp4", RandomBytes(999))

        Assert.False(task._isCompleted)
        Assert.True(task._isDeleted)
        Assert.Equal(StringTable.ei(-2117262861), task._statusText)
        Assert.False(File.Exists(task._localPath))
        Assert.Empty(Directory.GetFiles(NetworkHelpers.DataFolder))
    End Sub

    <Fact>
    Public Sub AFailedRequestTakesTheErrorPath()
        Dim task As New DownloadTask(0, 0, 0, "mp4", BaseUrlOrStart() & "missing.mp4", String.Empty)
        Assert.True(WaitFor(Function() task._isDeleted))
        Assert.False(task._isCompleted)
    End Sub

    <Fact>
    Public Sub AFileThatCannotBeMovedToTheDataFolderEndsInErrorAndIsKept()
        NetworkHelpers.DataFolder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"), "missing") & "/"
        Dim task As New DownloadTask(0, 0, 0, "mp4", Serve("unmovable.mp4", RandomBytes(5000)), String.Empty)
        Assert.True(WaitFor(Function() task._hasError OrElse task._isCompleted))

        Assert.False(task._isCompleted)
        Assert.Equal(StringTable.ei(-2117262861), task._statusText)
        Assert.True(File.Exists(task._localPath))
    End Sub

    <Fact>
    Public Sub AVideoPageTaskKeepsItsCustomNameOverThePageTitle()
        Serve("clip-of-page.mp4", RandomBytes(5000))
        Dim page As String = Serve("page.html", Text.Encoding.UTF8.GetBytes("<title>Page Title</title><a href=""clip-of-page.mp4"">"))
        Dim task As New DownloadTask(0, 0, 0, "mp4", page & "?" & StringTable.ei(-2117259852), String.Empty, False, "custom")
        Assert.True(WaitFor(Function() task._isCompleted))

        Assert.Equal("custom" & StringTable.ei(-2117262928) & "mp4", task._targetName)
    End Sub

    Private Shared Function BaseUrlOrStart() As String
        Serve("unused", New Byte() {})
        Return BaseUrl
    End Function

    <Fact>
    Public Sub InAudioOnlyModeTheFlvBranchKeepsTheAudioOfADownloadedFlv()
        Dim flv As Byte() = File.ReadAllBytes(Path.Combine(DataDir, "mp3audio.flv"))
        Dim extension As String = String.Empty
        Dim expected As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Assert.Equal(0, New FlvDemuxer().convert(Path.Combine(DataDir, "mp3audio.flv"), expected, extension))
        NetworkHelpers.AudioOnly = 1
        Try
            Dim task As DownloadTask = Download("audio.flv", flv, StringTable.ei(-2117259671))

            Assert.True(task._isCompleted)
            Assert.Equal("mp3", task._format)
            Assert.Equal(File.ReadAllBytes(expected), File.ReadAllBytes(task._localPath))
        Finally
            NetworkHelpers.AudioOnly = 0
        End Try
    End Sub

End Class
