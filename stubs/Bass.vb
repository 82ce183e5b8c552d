' Stand-in for Un4seen.Bass (Bass.Net), the sound library AudioEngine calls. A sound device is not
' rebuilt: nothing plays, every channel reads as stopped. BassNet.Registration keeps what it is
' given and unlocks nothing.
Namespace Un4seen.Bass
    Public Enum BASSInit
        BASS_DEVICE_DEFAULT = 0
    End Enum

    Public Enum BASSActive
        BASS_ACTIVE_STOPPED = 0
        BASS_ACTIVE_PLAYING = 1
    End Enum

    Public NotInheritable Class BassNet
        Public Shared Property RegisteredEmail As String
        Public Shared Property RegisteredKey As String

        Public Shared Sub Registration(ByVal eMail As String, ByVal registrationKey As String)
            RegisteredEmail = eMail
            RegisteredKey = registrationKey
        End Sub
    End Class

    Public NotInheritable Class Bass
        Public Shared Function BASS_Init(ByVal device As Integer, ByVal freq As Integer, ByVal flags As BASSInit, ByVal win As IntPtr) As Boolean
            Return True
        End Function

        Public Shared Function BASS_Start() As Boolean
            Return True
        End Function

        Public Shared Function BASS_ChannelIsActive(ByVal handle As Integer) As BASSActive
            Return BASSActive.BASS_ACTIVE_STOPPED
        End Function

        Public Shared Function BASS_StreamFree(ByVal handle As Integer) As Boolean
            Return True
        End Function
    End Class
End Namespace
