''' <summary>
''' These fields are shared, one copy for the whole application.
''' </summary>
Module AppState
    Public PendingItems As New System.Collections.ArrayList
    Public Player As AudioEngine
    Public ConverterPath As String
    Public HasConverter As Boolean = False
    Public MainWindow As MainForm
End Module
