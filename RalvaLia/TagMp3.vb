''' <summary>
''' Builds the name "Artist - Title.mp3" from an MP3's ID3 v1 or v2 tag through ID3COM. When the
''' file has no tag, or any step throws, it returns the title it was given.
''' </summary>
Public Class TagMp3
    Private mytag As ID3COM.ID3ComTag
    Public Function getFileTitle(ByVal filename As String, ByVal originalTitle As String) As String
        Try
            mytag = New ID3COM.ID3ComTag
            mytag.Link(filename)
            If mytag.HasV1Tag() OrElse mytag.HasV2Tag() Then
                Return mytag.Artist.ToString & " - " & mytag.Title.ToString & ".mp3"
            Else
                Return originalTitle
            End If
        Catch ex As Exception
            Return originalTitle
        End Try
    End Function
End Class
