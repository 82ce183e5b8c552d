' Holds one download entry: its URL, title, output path, size, progress values and request flags.
' newFile asks main.MassDownloader for the remote size. It marks the entry as failed when that
' size is below 500 bytes, and otherwise starts the download. The uid that downloadMyFile returns
' is the handle that cancel later passes back. FindCorrectName and renameFile move the saved file
' to a name that is not yet taken.
Imports System.IO

Public Class files
    Public mUrl As String
    Public mTitle As String
    Public mOutputlocation As String
    Public mSize As Long
    Public mStatus As Long
    Public mInError As Boolean = False
    Public mErrorReason As String
    Public mUid As String
    Public mBps As Long
    Public mAvgBps As Long
    Public mDone As Long
    Public mPourcentage As String
    Public mPourcentageLong As Long
    Public DateStart As DateTime
    Public removeAsked As Boolean = False
    Public removed As Boolean = False
    Public mNew As Boolean = True
    Public renameFileAsked As Boolean = False
    Public newName As String = ""
    Public extracted As Boolean = False
    Public typefile As String = "flv"
    Public canNotify As Boolean = True

    Public Sub newFile(ByVal url As String, ByVal title As String, ByVal location As String)
        Me.mUrl = url
        Me.mTitle = title
        Me.mOutputlocation = location
        ' A negative size is reported as a missing file, and 0 to 499 as an invalid size; for
        ' example, 120 marks the entry "invalid file size" and starts no download.
        Me.mSize = main.MassDownloader.getURLFileSize(url)
        If Me.mSize < 500 Then
            Me.mInError = True
            If Me.mSize < 0 Then
                Me.mErrorReason = "File not found"
            Else
                Me.mErrorReason = "invalid file size"
            End If
        Else

            Me.startDownload()
        End If
    End Sub
    Public Sub startDownload()
        Me.DateStart = DateTime.Now
        ' mUid must be set before cancel is called, because cancel passes it back to identify this
        ' transfer.
        Me.mUid = main.MassDownloader.downloadMyFile(mUrl, mOutputlocation)
    End Sub

    Public Sub downloadAgain()
        Me.DateStart = DateTime.Now
        Me.mUid = main.MassDownloader.downloadMyFile(mUrl, mOutputlocation)
    End Sub

    Public Sub cancel()
        Me.removeAsked = True
        ' removeAsked is already set, so the entry stays marked for removal even when
        ' cancelDwnload raises an error, which is ignored here.
        On Error Resume Next
        main.MassDownloader.cancelDwnload(Me.mUid)
    End Sub

    ''' <summary>
    ''' For example, if "song.mp3" exists, it tries
    ''' "song(0).mp3", then "song(1).mp3", and so on until a name is free.
    ''' </summary>
    Public Function FindCorrectName(ByVal tempfile As String) As String
        If IO.File.Exists(tempfile) Then
            Dim cpt As Integer = 0
            Dim name As String = tempfile
            Dim extension As String = IO.Path.GetExtension(name)
            Dim inc As Boolean = True
            While inc
                ' For C:\a\song.mp3 the extension is ".mp3", and Mid drops its dot because the
                ' literal adds one back, so the first try is C:\a\song(0).mp3.
                tempfile = name.Substring(0, name.Length - extension.Length) & "(" & cpt.ToString & ")." & Mid(extension, 2)
                cpt = cpt + 1
                inc = IO.File.Exists(tempfile)
            End While
        End If
        Return tempfile
    End Function

    Public Sub renameFile(ByRef newFileName As String)
        Try
            Dim Temp As String = FindCorrectName(newFileName)
            ' If the move fails, the Catch leaves mOutputlocation pointing at the old path.
            Rename(Me.mOutputlocation, Temp)
            Me.mOutputlocation = Temp
        Catch ex As Exception
        End Try
    End Sub


End Class
