Imports DevExpress.XtraTreeList.Nodes

''' <summary>
''' The main window as the program builds and starts it, driven through its controls.
''' </summary>
Public Class MainWindowTests

    Private ReadOnly _window As MainForm

    Public Sub New()
        _window = MainWindow()
        OnUi(AddressOf PrepareSettings)
    End Sub

    Private Function NodeOf(ByVal task As DownloadTask) As TreeListNode
        For Each node As TreeListNode In _window.TreeList.Nodes
            If node.Tag = task._nonce Then Return node
        Next
        Return Nothing
    End Function

    Private Function EnterUrls(ByVal text As String) As DownloadTask()
        Dim before As Integer
        OnUi(Sub() before = AppState.PendingItems.Count)
        UseDialog(Of ManualURL)(Sub() _window.ToolbarButton6.PerformClick(),
                                Sub(dialog)
                                    dialog.UrlTextBox.Text = text
                                    dialog.ConfirmButton.PerformClick()
                                End Sub)
        Dim added As DownloadTask() = Nothing
        OnUi(Sub() added = AppState.PendingItems.Cast(Of DownloadTask)().Skip(before).ToArray())
        Return added
    End Function

    <Fact>
    Public Sub ManualUrlQueuesATaskPerUrlAndTheListShowsEachToTheEnd()
        Dim tasks As DownloadTask() = EnterUrls(Serve("one.mp4", RandomBytes(4000)) & vbCrLf & vbCrLf & Serve("two.flv", RandomBytes(6000)))

        Assert.Equal(2, tasks.Length)
        Assert.Equal(New String() {"mp4", "flv"}, tasks.Select(Function(t) t._format).ToArray())
        For Each task As DownloadTask In tasks
            Assert.True(WaitFor(Function() task._isCompleted AndAlso NodeOf(task) IsNot Nothing AndAlso CInt(NodeOf(task)(2)) = 100))
            OnUi(Sub()
                     Assert.Equal(task._targetName, NodeOf(task)(0))
                     Assert.StartsWith(task._statusText, CStr(NodeOf(task)(1)))
                     Assert.True(IO.File.Exists(NetworkHelpers.DataFolder & task._targetName))
                 End Sub)
        Next
    End Sub

    <Fact>
    Public Sub AnEmptyUrlBoxQueuesNothing()
        Assert.Empty(EnterUrls(vbCrLf & "  " & vbCrLf))
    End Sub

    <Fact>
    Public Sub DeleteOnASelectedNodeRemovesTheTask()
        Dim task As DownloadTask = EnterUrls(Serve("remove.mp4", RandomBytes(3000))).Single()
        Assert.True(WaitFor(Function() NodeOf(task) IsNot Nothing))
        OnUi(Sub()
                 _window.TreeList.FocusedNode = NodeOf(task)
                 GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(_window.TreeList, New Object() {New KeyEventArgs(Keys.Delete)})

                 Assert.Null(NodeOf(task))
                 Assert.DoesNotContain(task, AppState.PendingItems.Cast(Of DownloadTask)())
             End Sub)
    End Sub

    <Fact>
    Public Sub TheAudioOnlySwitchKeepsBothChecksInStepAndIsSaved()
        Dim stored As Func(Of String) = Function() AppStorage.ReadIniValue(StringTable.ei(-2117266090), StringTable.ei(-2117265760))
        OnUi(Sub()
                 _window.ToolbarButton5.Checked = False
                 _window.ToolbarButton5.PerformClick()
                 Assert.Equal(1L, NetworkHelpers.AudioOnly)
                 Assert.True(_window.MenuItem25.Checked)
                 Assert.Equal("1", stored())

                 _window.ToolbarButton5.PerformClick()
                 Assert.Equal(0L, NetworkHelpers.AudioOnly)
                 Assert.False(_window.MenuItem25.Checked)
                 Assert.Equal("0", stored())
             End Sub)
    End Sub

    <Fact>
    Public Sub AFinishedTaskShowsANoticeWithTheFilesPath()
        Dim task As DownloadTask = EnterUrls(Serve("notice.mp4", RandomBytes(3000))).Single()

        Assert.True(WaitFor(Function() task._isCompleted AndAlso OpenForm(Of notificationFrm)(Function(f) f.mode = 4 AndAlso f.mMessage = task._localPath) IsNot Nothing))
        OnUi(Sub() Assert.Equal(task._targetName, OpenForm(Of notificationFrm)(Function(f) f.mode = 4 AndAlso f.mMessage = task._localPath).mTitle))
    End Sub

    <Fact>
    Public Sub HideToTrayShowsTheTrayIconAndItsMenuRestoresTheWindow()
        OnUi(Sub()
                 _window.ToolbarButton3.PerformClick()
                 Assert.False(_window.Visible)
                 Assert.NotNull(_window.TrayIcon.Icon)
                 Assert.True(_window.TrayIcon.Visible)

                 _window.MenuItem15.PerformClick()
                 Assert.True(_window.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub TheToolbarsAboutOpensTheAboutBoxAndOkClosesIt()
        Dim dialog As About = UseDialog(Of About)(Sub() _window.ToolbarButton7.PerformClick(), Sub(about) about.OK_Button.PerformClick())
        Assert.Equal(DialogResult.OK, dialog.DialogResult)
    End Sub

End Class
