Imports System.Net
Imports System.Threading

''' <summary>
''' What the tests share: one UI thread that runs a message loop (the program's forms live there),
''' an HTTP server on 127.0.0.1 serving files, and the program's start-up state under the
''' temporary HOME that .ci/run sets.
''' </summary>
Friend Module TestHost
    Private _host As Form
    Private _server As HttpListener
    Private ReadOnly _files As New Dictionary(Of String, Byte())
    Public ReadOnly HeldDownload As New ManualResetEvent(True)
    Public BaseUrl As String
    Public ReadOnly DataDir As String = Path.Combine(Path.GetDirectoryName(GetType(TestHost).Assembly.Location), "data")

    ''' <summary>
    ''' Runs action on the UI thread and hands back its exception.
    ''' </summary>
    Public Sub OnUi(ByVal action As Action)
        Start()
        Dim failure As Exception = Nothing
        _host.Invoke(New MethodInvoker(Sub()
                                           Try
                                               action()
                                           Catch ex As Exception
                                               failure = ex
                                           End Try
                                       End Sub))
        If failure IsNot Nothing Then Throw New Exception("On the UI thread: " & failure.ToString(), failure)
    End Sub

    Public Sub PostToUi(ByVal action As Action)
        Start()
        _host.BeginInvoke(New MethodInvoker(Sub() action()))
    End Sub

    ''' <summary>
    ''' Waits up to 20 seconds for condition, read on the UI thread.
    ''' </summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        Dim deadline As DateTime = DateTime.Now.AddSeconds(20)
        Do
            Dim met As Boolean
            OnUi(Sub() met = condition())
            If met Then Return True
            Thread.Sleep(50)
        Loop While DateTime.Now < deadline
        Return False
    End Function

    ''' <summary>
    ''' Serves content at name; a name starting with "held" waits for HeldDownload before the body.
    ''' </summary>
    Public Function Serve(ByVal name As String, ByVal content As Byte()) As String
        Start()
        SyncLock _files
            _files(name) = content
        End SyncLock
        Return BaseUrl & name
    End Function

    Public Function RandomBytes(ByVal count As Integer) As Byte()
        Dim bytes(count - 1) As Byte
        Dim random As New Random(count)
        random.NextBytes(bytes)
        Return bytes
    End Function

    ''' <summary>
    ''' The INI file, data folder and language as the program's start sets them, with a known
    ''' converter so that no converter search runs.
    ''' </summary>
    Public Sub PrepareSettings()
        Directory.CreateDirectory(Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".config"))
        AppStorage.InitializePaths()
        AppStorage.WriteIniValue(StringTable.ei(-2117261824), StringTable.ei(-2117261707), "English")
        AppStorage.WriteIniValue(StringTable.ei(-2117265776), StringTable.ei(-2117265766), "/usr/bin/ffmpeg")
        NetworkHelpers.DataFolder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ralvalia-data-" & Guid.NewGuid().ToString("N"))).FullName & "/"
        AppStorage.WriteIniValue(StringTable.ei(-2117266049), StringTable.ei(-2117266068), NetworkHelpers.DataFolder)
    End Sub

    ''' <summary>
    ''' The main window as the program builds it: its default instance, shown, so that its start
    ''' runs once.
    ''' </summary>
    Public Function MainWindow() As MainForm
        Dim window As MainForm = Nothing
        OnUi(Sub()
                 window = Global.RalvaLia.My.Forms.MainForm
                 If Not window.Visible Then
                     PrepareSettings()
                     window.Show()
                 End If
             End Sub)
        Return window
    End Function

    Private Sub Start()
        SyncLock _files
            If _host IsNot Nothing Then Return
            _server = New HttpListener()
            Dim port As Integer = New Random().Next(20000, 60000)
            BaseUrl = "http://127.0.0.1:" & port & "/"
            _server.Prefixes.Add(BaseUrl)
            _server.Start()
            Dim serverThread As New Thread(AddressOf ServeRequests) With {.IsBackground = True}
            serverThread.Start()
            Dim ready As New ManualResetEvent(False)
            Dim uiThread As New Thread(Sub()
                                           _host = New Form()
                                           Dim handle As IntPtr = _host.Handle
                                           ready.Set()
                                           Application.Run()
                                       End Sub) With {.IsBackground = True}
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.Start()
            ready.WaitOne()
        End SyncLock
    End Sub

    Private Sub ServeRequests()
        While _server.IsListening
            Dim context As HttpListenerContext = _server.GetContext()
            Dim name As String = context.Request.Url.AbsolutePath.TrimStart("/"c)
            Dim content As Byte() = Nothing
            SyncLock _files
                _files.TryGetValue(name, content)
            End SyncLock
            Try
                If content Is Nothing Then
                    context.Response.StatusCode = 404
                Else
                    context.Response.ContentLength64 = content.Length
                    If name.StartsWith("held") Then
                        context.Response.OutputStream.Write(content, 0, 10)
                        context.Response.OutputStream.Flush()
                        HeldDownload.WaitOne()
                        context.Response.OutputStream.Write(content, 10, content.Length - 10)
                    Else
                        context.Response.OutputStream.Write(content, 0, content.Length)
                    End If
                End If
                context.Response.Close()
            Catch ex As HttpListenerException
            End Try
        End While
    End Sub
End Module
