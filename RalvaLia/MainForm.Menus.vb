#Region "Imports"
Imports System.Threading
Imports Microsoft.VisualBasic.Compatibility
Imports DevExpress.XtraEditors
#End Region

Partial Public Class MainForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm


#Region "Controls"

#Region "ToolStrip"

    Private Sub HandleLaunchClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem1.Click
        Dim task As DownloadTask = SelectedTask()
        If task Is Nothing OrElse Not task._isCompleted Then Return
        Try
            Process.Start(task._localPath)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub HandleRenameClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem10.Click
        Dim task As DownloadTask = SelectedTask()
        If task Is Nothing Then Return
        My.Forms.renamer.setElement(task)
        My.Forms.renamer.Show()
    End Sub

#End Region

#Region "Tray"
#End Region

#Region "Toolbar"

    Private Sub HandleAboutClick(ByVal sender As Object, ByVal e As EventArgs) Handles ToolbarButton7.Click, MenuItem5.Click
        Dim dialog As New About
        dialog.ShowDialog()
    End Sub

    Private Sub HandleManualUrlClick(ByVal sender As Object, ByVal e As EventArgs) Handles ToolbarButton6.Click
        Dim dialog As New ManualURL
        dialog.ShowDialog()
        RefreshDownloadList()
    End Sub

    ''' <summary>
    ''' The toolbar button and the menu item both switch audio-only mode; they stay in step and
    ''' the mode is saved.
    ''' </summary>
    Private Sub HandleAudioOnlyClick(ByVal sender As Object, ByVal e As EventArgs) Handles ToolbarButton5.Click, MenuItem25.Click
        Dim checked As Boolean = sender.Checked
        ToolbarButton5.Checked = checked
        MenuItem25.Checked = checked
        NetworkHelpers.AudioOnly = If(checked, 1, 0)
        NetworkHelpers.SaveSettings()
    End Sub
#End Region

#Region "Menubar"

    Private Sub HandleParametersClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem9.Click
        Dim dialog As New parameters
        dialog.ShowDialog()
    End Sub

    Private Sub HandleExitClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem7.Click, MenuItem14.Click
        Me.Close()
    End Sub

    Private Sub HandleOpenFolderClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem20.Click
        Try
            Process.Start(NetworkHelpers.DataFolder)
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "TrayIcon"

#End Region

#Region "Other"

    Private _notices As New NotificationManager
    Private _finishedNotices As New List(Of String)

    ''' <summary>
    ''' Sets up what the modules expect, in this order.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The player refresh needs AppState.Player: it waits for the start, which may show the
        ' language dialog.
        UpdateTimer.Enabled = False
        AppStorage.InitializePaths()
        mScanner = New Scanner
        NetworkHelpers.ParamList = New ItemList
        NetworkHelpers.Initialize()
        AppState.Player = New AudioEngine
        UpdateTimer.Enabled = True
        If AppState.HasConverter = False Then NetworkHelpers.Loader.StartSearch()
        TreeList.ContextMenuStrip = ContextMenu1
    End Sub

    ''' <summary>
    ''' The task of the first selected node, or Nothing.
    ''' </summary>
    Private Function SelectedTask() As DownloadTask
        If TreeList.Selection.Count = 0 Then Return Nothing
        Return TaskOf(TreeList.Selection(0))
    End Function

    ''' <summary>
    ''' The task whose nonce is the node's Tag, or Nothing.
    ''' </summary>
    Private Function TaskOf(ByVal node As DevExpress.XtraTreeList.Nodes.TreeListNode) As DownloadTask
        For Each task As DownloadTask In AppState.PendingItems
            If task._nonce = node.Tag Then Return task
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Removes the selected downloads from the list; a running one is cancelled first.
    ''' </summary>
    Private Sub RemoveSelectedDownloads()
        Dim selected As New List(Of DevExpress.XtraTreeList.Nodes.TreeListNode)
        For index As Integer = 0 To TreeList.Selection.Count - 1
            selected.Add(TreeList.Selection(index))
        Next
        For Each node As DevExpress.XtraTreeList.Nodes.TreeListNode In selected
            Dim task As DownloadTask = TaskOf(node)
            If task IsNot Nothing Then
                If Not task._isCompleted Then task.Cancel()
                AppState.PendingItems.Remove(task)
            End If
            TreeList.Nodes.Remove(node)
        Next
    End Sub

    ''' <summary>
    ''' Refreshes the list from AppState.PendingItems, one node a task (Tag = its nonce), and shows
    ''' a notice when a task starts and when it completes.
    ''' </summary>
    Private Sub RefreshDownloadList()
        For Each task As DownloadTask In AppState.PendingItems
            Dim node As DevExpress.XtraTreeList.Nodes.TreeListNode = Nothing
            For Each candidate As DevExpress.XtraTreeList.Nodes.TreeListNode In TreeList.Nodes
                If candidate.Tag = task._nonce Then node = candidate
            Next
            If node Is Nothing Then
                node = TreeList.AppendNode(Nothing, Nothing)
                node.Tag = task._nonce
                _notices.ShowNotification(task._targetName, task._url, 10, 1, task)
            End If
            node(0) = task._targetName
            node(1) = task._statusText & " " & task._speedText
            node(2) = If(task._totalBytes > 0, CInt(Math.Min(100, task._bytesDownloaded * 100 \ task._totalBytes)), 0)
            If task._isCompleted AndAlso Not _finishedNotices.Contains(task._nonce) Then
                _finishedNotices.Add(task._nonce)
                _notices.ShowNotification(task._targetName, task._localPath, 10, 4, task)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows the window when it is hidden, and hides it to the tray when it is shown.
    ''' </summary>
    Private Sub SwitchWindow()
        If Me.Visible Then
            Me.Hide()
        Else
            Me.Show()
            Me.WindowState = FormWindowState.Normal
            Me.Activate()
        End If
    End Sub
#End Region

#End Region

End Class
