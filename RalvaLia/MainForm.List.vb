' Keeps the download tree in step with selection, keyboard, timer and button events. Focusing or
' selecting a node runs UpdateSelectionView, which finds the entry in AppState.PendingItems whose
' _nonce matches the node's Tag and then shows or hides the bar in row 3 of TableLayoutPanel4.
' UpdateTimer refreshes the player state on each tick, and ListTimer rebuilds the list through
' RefreshDownloadList. Double-clicking a node opens an editor for one completed item of a set
' format, and both the Delete key and MenuItem8 remove the selected downloads.
Imports Bass.Net
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Partial Public Class MainForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Private Delegate Sub ActionHandler()
    Private Delegate Sub RefreshHandler()
    Private Delegate Sub ProgressHandler(ByVal value As Long)

    Private Sub UpdateSelectionView(ByVal node As TreeListNode)
        If node Is Nothing Then
            ' A row height of 0 collapses the bar and 26 shows it, and every branch of this method
            ' sets one of those two values.
            Me.TableLayoutPanel4.RowStyles(3).Height = 0
            StripLabel1.Text = String.Empty
        Else
            ' When a stream is loaded, the bar is shown for any node and the caption is left as it was.
            If AppState.Player.IsLoaded = True Then
                Me.TableLayoutPanel4.RowStyles(3).Height = 26
            Else
                ' With no selection nothing changes, so the bar keeps its previous height.
                If TreeList.Selection.Count = 0 Then Return
                For i As Integer = 0 To AppState.PendingItems.Count - 1
                    Dim current As DownloadTask = CType(AppState.PendingItems(i), DownloadTask)
                    If current._nonce = node.Tag Then
                        Try
                            If (current._isCompleted = True) Then
                                ' The last three characters of the lowercased path are checked
                                ' against two extensions. A path shorter than three characters
                                ' makes Substring throw, and the empty Catch then skips Exit For,
                                ' so the bar keeps its height and the loop goes on to later items.
                                If current._localPath.Substring(current._localPath.Length - 3, 3).ToLower = StringTable.ei(-2117261244) Or current._localPath.Substring(current._localPath.Length - 3, 3).ToLower = StringTable.ei(-2117261234) Then
                                    Me.TableLayoutPanel4.RowStyles(3).Height = 26
                                    ' The caption comes from the node's first column.
                                    StripLabel1.Text = CStr(node(0))
                                Else
                                    Me.TableLayoutPanel4.RowStyles(3).Height = 0
                                End If
                            Else
                                Me.TableLayoutPanel4.RowStyles(3).Height = 0
                            End If
                            ' Only the first task with a matching nonce is used, and later
                            ' duplicates are ignored.
                            Exit For
                        Catch ex As Exception

                        End Try
                    End If
                Next
            End If

        End If
    End Sub

    Private Sub HandleKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TreeList.KeyDown
        ' Delete removes the selected downloads, the same as the delete button.
        If (e.KeyCode = Keys.Delete) Then

            RemoveSelectedDownloads()

        End If
    End Sub

    Private Sub HandleRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpdateTimer.Tick
        AppState.Player.RefreshState()

    End Sub

    Private Sub HandleFocusedNodeChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.FocusedNodeChangedEventArgs) Handles TreeList.FocusedNodeChanged
        UpdateSelectionView(e.Node)

    End Sub

    Private Sub HandleNodeChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.NodeChangedEventArgs) Handles TreeList.NodeChanged
    End Sub

    Private Sub HandleListRefresh(ByVal sender As Object, ByVal e As EventArgs) Handles ListTimer.Tick
        RefreshDownloadList()

    End Sub

    Private Sub OpenEditDialog()
        ' The editor opens only when exactly one node is selected.
        If TreeList.Selection.Count = 1 Then
            Dim editor As tagfrm
            For index As Integer = 0 To AppState.PendingItems.Count - 1
                Dim task As DownloadTask = CType(AppState.PendingItems(index), DownloadTask)
                ' This uses the second of the two extensions accepted in UpdateSelectionView. The
                ' task must also be completed, and because of the And operator all three
                ' conditions are evaluated.
                If (task._nonce = TreeList.Selection(0).Tag And task._isCompleted = True And task._format = StringTable.ei(-2117261234)) Then
                    Try
                        editor = New tagfrm
                        editor.filetoedit = task._localPath
                        ' ShowDialog blocks until the editor closes, and the form is disposed
                        ' right after.
                        editor.ShowDialog()
                        editor.Dispose()
                        Exit For
                    Catch ex As Exception

                    End Try
                End If
            Next
        End If
    End Sub

    Private Sub HandleSelectionUpdate(ByVal sender As Object, ByVal e As EventArgs) Handles TreeList.SelectionChanged
        ' A multi-node selection leaves the bar unchanged. Focus changes still reach
        ' UpdateSelectionView through HandleFocusedNodeChanged.
        If TreeList.Selection.Count = 1 Then
            Try
                UpdateSelectionView(TreeList.Selection(0))
            Catch ex As Exception

            End Try
        End If

    End Sub

    Private Sub HandleStartClick(ByVal sender As Object, ByVal e As EventArgs) Handles ToolbarButton1.Click
        RefreshDownloadList()
    End Sub

    ''' <summary>
    ''' The tray icon's double-click, two menu items and a toolbar button all switch the window the
    ''' same way.
    ''' </summary>
    Private Sub HandleSwitchClick(ByVal sender As Object, ByVal e As EventArgs) Handles TrayIcon.DoubleClick, MenuItem11.Click, MenuItem15.Click, ToolbarButton3.Click
        SwitchWindow()
    End Sub

    Private Sub HandleEditClick(ByVal sender As Object, ByVal e As EventArgs) Handles TreeList.DoubleClick
        OpenEditDialog()
    End Sub

    Private Sub HandleDeleteClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem8.Click
        RemoveSelectedDownloads()
    End Sub
End Class
