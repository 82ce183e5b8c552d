Public Class renamer
    'Delcaring the variables
    Dim myElem As DownloadTask

    ''' <summary>
    ''' The timer starts only here, so ticks never read the task before it is set; the buttons and
    ''' Enter also need this call first.
    ''' </summary>
    Public Sub setElement(ByRef myElement As DownloadTask)
        ' We transefer the value of myElement to the global variable
        myElem = myElement

        '' Changing the text in the texte box
        Me.NameTextBox.Text = myElem._targetName

        ' Enable the timer
        Me.StatusTimer.Enabled = True

    End Sub

    Private Sub CancelButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click

        ' disable the timer
        Me.StatusTimer.Enabled = False

        ' Closing form
        Me.Close()

    End Sub

    Private Sub renamer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Translating the components of the page
        Me.Text = Messages.Langue(33)
        Me.PromptLabel.Text = Messages.Langue(65)
        Me.ApplyButton.Text = Messages.Langue(66)
        Me.CancelButton.Text = Messages.Langue(67)
        Me.OkButton.Text = Messages.Langue(68)
    End Sub

    Private Sub StatusTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusTimer.Tick
        ' Displaying the status of the download in the status bar
        If myElem._statusText = "stop" Then
            ' Closing form
            Me.Close()
        End If

        ' Description informations of video
        Me.StatusLabel.Text = Messages.Langue(69) & myElem._statusText & myElem._speedText

        ' Displaing of the progress bar
        Dim percent As String = CStr(If(myElem._totalBytes > 0, Math.Round((myElem._bytesDownloaded / myElem._totalBytes) * 100, 2), 0))
        ' Rounded to two places, so 512 of 2048 bytes shows "25 %"; an unknown total shows "0 %".
        Me.StatusLabel.Text = Me.StatusLabel.Text & " " & percent & " %"

    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Dim myExt As String
        Dim myExt2 As String

        ' A finished download is renamed on disk; an unfinished one only gets its stored target
        ' name changed.
        If myElem._isCompleted Then
            ' The extension test ignores case: with format "mp4", "clip.MP4" is kept as is, while
            ' "clip" and "clipmp4" get ".mp4".
            myExt = Microsoft.VisualBasic.Right(Me.NameTextBox.Text.ToLower, myElem._format.Length + 1)
            If myExt <> "." & myElem._format.ToLower Then
                myElem.Rename(NetworkHelpers.StripNoiseTokens(Me.NameTextBox.Text & "." & myElem._format.ToLower))
            Else
                myElem.Rename(NetworkHelpers.StripNoiseTokens(Me.NameTextBox.Text))
            End If
        Else
            myExt2 = Microsoft.VisualBasic.Right(Me.NameTextBox.Text.ToLower, myElem._format.Length + 1)
            If myExt2 <> "." & myElem._format.ToLower Then
                myElem._targetName = NetworkHelpers.StripNoiseTokens(Me.NameTextBox.Text & "." & myElem._format.ToLower)
            Else
                myElem._targetName = NetworkHelpers.StripNoiseTokens(Me.NameTextBox.Text)
            End If
        End If

        'Desable the timer
        Me.StatusTimer.Enabled = False

        ' Closing Form
        Me.Close()

    End Sub

    Private Sub NameTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NameTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter runs the same rename as the OK button.
            OkButton_Click(sender, e)
        End If
    End Sub

    Private Sub ApplyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplyButton.Click
        ' A finished file is deleted and an unfinished download is cancelled; either way the timer
        ' stops and the dialog closes, even on an exception.
        Try
            If myElem._isCompleted Then
                myElem.DeleteFile()
            Else
                myElem.Cancel()
            End If

            Me.StatusTimer.Enabled = False

            Me.Close()

        Catch ex As Exception

            Me.StatusTimer.Enabled = False

            Me.Close()

        End Try

    End Sub


End Class
