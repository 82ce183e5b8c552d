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
    ''' <summary>What a form's event threw on the UI thread since the last OnUi.</summary>
    Public UiFailure As Exception
    Public ReadOnly DataDir As String = Path.Combine(Path.GetDirectoryName(GetType(TestHost).Assembly.Location), "data")

    ''' <summary>
    ''' Runs action on the UI thread and hands back its exception.
    ''' </summary>
    Public Sub OnUi(ByVal action As Action)
        Start()
        Dim failure As Exception = Nothing
        Dim result As IAsyncResult = _host.BeginInvoke(New MethodInvoker(Sub()
                                                                             Try
                                                                                 action()
                                                                             Catch ex As Exception
                                                                                 failure = ex
                                                                             End Try
                                                                         End Sub))
        If Not result.AsyncWaitHandle.WaitOne(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException("The UI thread did not answer.")
        If failure IsNot Nothing Then Throw New Exception("On the UI thread: " & failure.ToString(), failure)
        If UiFailure IsNot Nothing Then
            Dim unhandled As Exception = UiFailure
            UiFailure = Nothing
            Throw New Exception("Unhandled on the UI thread: " & unhandled.ToString(), unhandled)
        End If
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

    ''' <summary>
    ''' The open form of type T that satisfies match, or Nothing; read on the UI thread.
    ''' </summary>
    Public Function OpenForm(Of T As Form)(Optional ByVal match As Func(Of T, Boolean) = Nothing) As T
        For Each candidate As Form In Application.OpenForms
            If TypeOf candidate Is T AndAlso (match Is Nothing OrElse match(CType(candidate, T))) Then Return CType(candidate, T)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Opens a modal dialog through open (posted, as ShowDialog blocks the UI thread), runs act on
    ''' it there, and waits until it has closed.
    ''' </summary>
    Public Function UseDialog(Of T As Form)(ByVal open As Action, ByVal act As Action(Of T)) As T
        PostToUi(open)
        Assert.True(WaitFor(Function() OpenForm(Of T)() IsNot Nothing))
        Dim dialog As T = Nothing
        OnUi(Sub()
                 dialog = OpenForm(Of T)()
                 act(dialog)
             End Sub)
        Assert.True(WaitFor(Function() OpenForm(Of T)() Is Nothing))
        Return dialog
    End Function

    ''' <summary>
    ''' Clicks a control the way the user does, through its protected OnClick.
    ''' </summary>
    Public Sub Click(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, New Object() {EventArgs.Empty})
    End Sub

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
                                           Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
                                           AddHandler Application.ThreadException, Sub(sender, e) UiFailure = e.Exception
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
