''' <summary>
''' These fields are shared, one copy for the whole application.
''' </summary>
Module AppState
    Public PendingItems As New System.Collections.ArrayList
    Public CurrentDownloader As AudioEngine
    Public SavePath As String
    Public IsBusy As Boolean = False
    Public MainWindow As MainForm
End Module
