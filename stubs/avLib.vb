' Stand-in for the avLib converter component (audio to MP3), which cannot be had here. It runs the
' converter program at the path given to init, with an ffmpeg command line (Debian's ffmpeg
' fits), and waits for it. unloadBass has nothing to unload.
Namespace avLib
    Public Class converter
        Private _program As String
        Private _bitrate As Integer = 128
        Private _sampleRate As Integer = 44100
        Private _settings As Object()

        ''' <summary>
        ''' result is 0 when the converter program is there, else -1.
        ''' </summary>
        Public Sub init(ByVal path As String, ByRef result As Long, ByRef info As Long)
            _program = path
            result = If(Not String.IsNullOrEmpty(path) AndAlso IO.File.Exists(path), 0, -1)
            info = 0
        End Sub

        Public Sub setMp3Parameters(ByVal bitrate As Integer, ByVal mode As String, ByVal p3 As Integer, ByVal p4 As Integer, ByVal p5 As Integer, ByVal p6 As Integer, ByVal p7 As Integer, ByVal p8 As String, ByVal p9 As Integer, ByVal p10 As String, ByVal p11 As String, ByVal sampleRate As Integer, ByVal p13 As Integer)
            _bitrate = bitrate
            _sampleRate = sampleRate
            _settings = New Object() {bitrate, mode, p3, p4, p5, p6, p7, p8, p9, p10, p11, sampleRate, p13}
        End Sub

        ''' <summary>
        ''' 0 when the program ran and ended well, else -1.
        ''' </summary>
        Public Function toMP3(ByVal source As String, ByVal target As String, ByVal mode As Integer) As Integer
            Try
                Dim arguments As String = String.Format("-y -loglevel error -i ""{0}"" -vn -b:a {1}k -ar {2} -f mp3 ""{3}""", source, _bitrate, _sampleRate, target)
                Using converterProcess As Process = Process.Start(New ProcessStartInfo(_program, arguments) With {.UseShellExecute = False})
                    converterProcess.WaitForExit()
                    Return If(converterProcess.ExitCode = 0, 0, -1)
                End Using
            Catch ex As Exception
                Return -1
            End Try
        End Function

        Public Sub unloadBass()
        End Sub
    End Class
End Namespace
