''' <summary>
''' A pop-up notification window that shows a title and message, then hides itself after TimeAlive
''' seconds or when the user acts on one of its controls. Before the form loads, the caller sets
''' mTitle, mMessage and mode, and passes the task, manager and slot index through the setters,
''' because Load and the handlers read them. The mode picks which controls are shown. Each close or
''' action path that completes disables the timer and calls DeactivateSlot on the manager with this
''' form's index, so the manager knows the slot is free.
''' </summary>
Public Class notificationFrm
    Public mTitle, mMessage As String
    ''' <summary>
    ''' Lifetime in whole seconds. The tick handler compares it with the truncated time elapsed
    ''' since Load.
    ''' </summary>
    Public TimeAlive As Long = 10
    ''' <summary>
    ''' Declared without a type, so it is an Object. It holds the slot number passed back to
    ''' DeactivateSlot.
    ''' </summary>
    Public index = 0
    Public mode As Long
    Private myItemFile As DownloadTask
    ''' <summary>
    ''' This must be set through setReference before the user or the timer closes the form, because
    ''' every close path calls DeactivateSlot on it.
    ''' </summary>
    Dim noti As NotificationManager
    Public Sub setElement(ByVal itemFile As DownloadTask)
        myItemFile = itemFile
    End Sub
    Public Sub setReference(ByVal myNot As NotificationManager)
        noti = myNot
    End Sub
    Public Sub setIndex(ByVal Inindex As Integer)
        index = Inindex
    End Sub
    Private Sub CloseBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseBox.Click
        AutoCloseTimer.Enabled = False
        noti.DeactivateSlot(index)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Start time, taken in Load. The timer measures elapsed seconds from this moment.
    ''' </summary>
    Dim befor As DateTime
    Private Sub notificationFrm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TitleLabel.Text = mTitle
        Me.MessageLabel.Text = mMessage
        befor = DateTime.Now()
        AutoCloseTimer.Enabled = True
        OpenLabel.Text = Messages.Langue(47)
        FolderLabel.Text = Messages.Langue(48)
        DeleteLabel.Text = Messages.Langue(49)
        CancelButton.Text = Messages.Langue(46)
        RenameButton.Text = Messages.Langue(53)

        ' Mode 4 shows the open, folder and delete links. Modes 1 to 3 show cancel, rename and the
        ' picture box. Modes 5 and 6 hide all of them. Any other value keeps the visibility set in
        ' the designer.
        Select Case Me.mode
            Case 5
                OpenLabel.Visible = False
                FolderLabel.Visible = False
                DeleteLabel.Visible = False
                CancelButton.Visible = False
                RenameButton.Visible = False
                AdPictureBox.Visible = False
            Case 6
                OpenLabel.Visible = False
                FolderLabel.Visible = False
                DeleteLabel.Visible = False
                CancelButton.Visible = False
                RenameButton.Visible = False
                AdPictureBox.Visible = False
            Case 4
                OpenLabel.Visible = True
                FolderLabel.Visible = True
                DeleteLabel.Visible = True
                CancelButton.Visible = False
                RenameButton.Visible = False
                AdPictureBox.Visible = False
            Case 2
                OpenLabel.Visible = False
                FolderLabel.Visible = False
                DeleteLabel.Visible = False
                CancelButton.Visible = True
                RenameButton.Visible = True
                AdPictureBox.Visible = True
            Case 1
                OpenLabel.Visible = False
                FolderLabel.Visible = False
                DeleteLabel.Visible = False
                CancelButton.Visible = True
                RenameButton.Visible = True
                AdPictureBox.Visible = True
            Case 3
                OpenLabel.Visible = False
                FolderLabel.Visible = False
                DeleteLabel.Visible = False
                CancelButton.Visible = True
                RenameButton.Visible = True
                AdPictureBox.Visible = True
        End Select
    End Sub
    Private Sub AutoCloseTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoCloseTimer.Tick

        Dim atime As DateTime = DateTime.Now()
        Dim elapsedSeconds As Integer
        ' Int truncates the seconds. For example, 9.8 seconds gives 9, so with TimeAlive at 10 the
        ' form stays until a full 10 seconds have passed.
        elapsedSeconds = Int((atime - befor).TotalSeconds)
        If elapsedSeconds >= TimeAlive Then
            AutoCloseTimer.Enabled = False
            noti.DeactivateSlot(index)
            ' Hides the form instead of closing it, unlike CloseBox, which calls Close.
            Me.Visible = False
        End If
    End Sub
    Private Sub OpenLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenLabel.Click
        Try

            Dim aFilePath As String = String.Empty

            aFilePath = myItemFile._localPath

            Dim ss As New System.Security.SecureString()
            ss.AppendChar(ChrW(0))
            ' Starts explorer.exe with the task's local path as its argument. If the call throws,
            ' the catch skips the remaining steps, so the form stays visible and the slot stays
            ' active.
            System.Diagnostics.Process.Start("explorer.exe", aFilePath, String.Empty, ss, String.Empty)
            AutoCloseTimer.Enabled = False
            noti.DeactivateSlot(index)
            Me.Visible = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FolderLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FolderLabel.Click
        Try

            ' The folder comes from the message text, so in mode 4 the message must hold a file
            ' path.
            Dim fi As New System.IO.FileInfo(Me.MessageLabel.Text)
            System.Diagnostics.Process.Start(fi.Directory.FullName)
            AutoCloseTimer.Enabled = False
            noti.DeactivateSlot(index)
            Me.Visible = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DeleteLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteLabel.Click
        Try
            Dim fi As New System.IO.FileInfo(Me.MessageLabel.Text)
            ' Deletes the file named by the message text. Failures are swallowed and the form
            ' stays open.
            fi.Delete()
            AutoCloseTimer.Enabled = False
            noti.DeactivateSlot(index)
            Me.Visible = False

        Catch ex As Exception
        End Try
    End Sub

    Private Sub MessageLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MessageLabel.Click

    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Try
            ' If the download has completed, its file is deleted; otherwise the download is
            ' cancelled.
            If myItemFile._isCompleted Then
                myItemFile.DeleteFile()
            Else
                myItemFile.Cancel()
            End If
            AutoCloseTimer.Enabled = False
            noti.DeactivateSlot(index)
            Me.Visible = False

        Catch ex As Exception
        End Try
    End Sub

    Private Sub RenameButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenameButton.Click
        Try
            ' The task is handed to the renamer form before that form is shown, so it has the task
            ' when it appears.
            My.Forms.renamer.setElement(myItemFile)
            My.Forms.renamer.Show()
            AutoCloseTimer.Enabled = False
            noti.DeactivateSlot(index)
            Me.Visible = False
        Catch ex As Exception
        End Try
    End Sub

End Class
