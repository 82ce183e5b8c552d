Public Class RenameTests

    Public Sub New()
        MainWindow()
        OnUi(AddressOf PrepareSettings)
    End Sub

    <Fact>
    Public Sub RenamingAFinishedTaskRenamesTheFileOnDisk()
        Dim task As DownloadTask = DownloadTaskTests.Download("finished.mp4", RandomBytes(5000))
        Dim oldPath As String = task._localPath
        OnUi(Sub()
                 Dim dialog As New renamer
                 dialog.setElement(task)
                 dialog.Show()
                 dialog.NameTextBox.Text = "renamed"
                 dialog.OkButton.PerformClick()
             End Sub)

        Assert.Equal(NetworkHelpers.DataFolder & "renamed.mp4", task._localPath)
        Assert.Equal("renamed.mp4", task._targetName)
        Assert.True(File.Exists(task._localPath))
        Assert.False(File.Exists(oldPath))
    End Sub

    <Fact>
    Public Sub RenamingARunningTaskChangesOnlyItsTargetName()
        HeldDownload.Reset()
        Dim task As New DownloadTask(0, 0, 0, "mp4", Serve("held.mp4", RandomBytes(5000)), String.Empty)
        Try
            Assert.True(WaitFor(Function() task._hasProgress))
            OnUi(Sub()
                     Dim dialog As New renamer
                     dialog.setElement(task)
                     dialog.Show()
                     dialog.NameTextBox.Text = "later.mp4"
                     dialog.OkButton.PerformClick()
                 End Sub)

            Assert.Equal("later.mp4", task._targetName)
            Assert.False(task._isCompleted)
            Assert.Empty(Directory.GetFiles(NetworkHelpers.DataFolder))
        Finally
            HeldDownload.Set()
        End Try
        Assert.True(WaitFor(Function() task._isCompleted))
        Assert.Equal(NetworkHelpers.DataFolder & "later.mp4", task._localPath)
    End Sub

End Class
