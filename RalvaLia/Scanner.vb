''' <summary>
''' The capture scanner. No code of this version starts a capture, so it only tells whether one
''' runs (setUILang reads it).
''' </summary>
Public Class Scanner
    Public isRunning As Boolean = False
End Class

''' <summary>
''' The main window's capture session (BS); no member of it is called in this version.
''' </summary>
Public Class StreamSession
End Class

''' <summary>
''' The main window's view host field; no member of it is called in this version.
''' </summary>
Public Class ViewHost
End Class
