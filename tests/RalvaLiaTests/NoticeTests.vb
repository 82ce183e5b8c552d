Public Class NoticeTests

    Public Sub New()
        MainWindow()
    End Sub

    <Fact>
    Public Sub TheDeleteLinkOfANoticeDeletesTheFile()
        Dim file As String = Path.GetTempFileName()
        OnUi(Sub()
                 Dim notices As New NotificationManager
                 notices.ShowNotification("name", file, 10, 4, Nothing)
                 Dim notice As notificationFrm = OpenForm(Of notificationFrm)(Function(f) f.mMessage = file)
                 Click(notice.DeleteLabel)
                 Assert.False(notice.Visible)
             End Sub)

        Assert.False(IO.File.Exists(file))
    End Sub

    <Fact>
    Public Sub ANoticeShownAfterResetSlotsOpens()
        OnUi(Sub()
                 Dim notices As New NotificationManager
                 notices.ShowNotification("name", "before reset", 10, 5, Nothing)
                 notices.ResetSlots()
                 notices.ShowNotification("name", "after reset", 10, 5, Nothing)
                 Assert.NotNull(OpenForm(Of notificationFrm)(Function(f) f.mMessage = "after reset"))
             End Sub)
    End Sub

    <Fact>
    Public Sub TheCancelButtonOfAStartNoticeCancelsTheRunningDownload()
        HeldDownload.Reset()
        Dim task As New DownloadTask(0, 0, 0, "mp4", Serve("held-cancel.mp4", RandomBytes(5000)), String.Empty)
        Dim notice As notificationFrm = Nothing
        Try
            Assert.True(WaitFor(Function() task._hasProgress))
            OnUi(Sub()
                     Dim notices As New NotificationManager
                     notices.ShowNotification("name", "started", 10, 1, task)
                     notice = OpenForm(Of notificationFrm)(Function(f) f.mMessage = "started")
                     Click(notice.CancelButton)
                 End Sub)
        Finally
            HeldDownload.Set()
        End Try

        Assert.True(WaitFor(Function() task._isDeleted))
        Assert.False(task._isCompleted)
        Assert.False(File.Exists(task._localPath))
        Assert.False(notice.Visible)
        Assert.Equal("Cancel", Messages.Langue(46))
        Assert.Equal(Messages.Langue(46), notice.CancelButton.Text)
    End Sub

End Class
