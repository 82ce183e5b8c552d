' AudioEngine sets up BASS once in its constructor. It starts output on the default device at
' 44100 Hz. RefreshState then polls the loaded channel and frees it once it has stopped.
' Id3TagReader joins a file's artist and title with fixed text strings. It returns the caller's
' fallback text when the file has no tag or anything throws.
Imports System.Threading
Imports ID3COM
Imports Un4seen.Bass

Public Class AudioEngine
    Private Stream As Integer
    Private Length As Long = 0

    Public Volume As Double = 0.0
    Private stream_thread As Thread

    Public FilePath As String
    Public IsLoaded As Boolean = False
    Public StatusText As String

    Sub New()
        BassNet.Registration(StringTable.GetString(-2117260849), StringTable.GetString(-2117261021))
        ' A device of -1 selects the system default output.
        Bass.BASS_Init(-1, 44100, BASSInit.BASS_DEVICE_DEFAULT, IntPtr.Zero)
        Bass.BASS_Start()
    End Sub

    ''' <summary>
    ''' Refreshes the player state: once the loaded stream has stopped, it is freed and IsLoaded
    ''' cleared.
    ''' </summary>
    Public Sub RefreshState()
        ' AndAlso skips querying the channel when nothing is loaded.
        If IsLoaded AndAlso Bass.BASS_ChannelIsActive(Stream) = BASSActive.BASS_ACTIVE_STOPPED Then
            Bass.BASS_StreamFree(Stream)
            IsLoaded = False
        End If
    End Sub

End Class


Public Class Id3TagReader
    Dim tag As ID3ComTag

    Sub New()
    End Sub

    Public Function GetArtistAndTitle(ByVal path As String, ByVal Empty_title As String) As String
        Dim s As String

        Try
            ' A new tag object is made on each call; the field keeps only the latest one.
            tag = New ID3ComTagClass
            tag.Link(path)

            If tag.HasV1Tag OrElse tag.HasV2Tag Then
                s = tag.Artist.ToString()
                s += StringTable.GetString(-2117260942)
                s += tag.Title.ToString()
                s += StringTable.GetString(-2117260956)
            Else
                s = Empty_title
            End If

        Catch ex As Exception
            s = Empty_title
        End Try

        Return s
    End Function

End Class
