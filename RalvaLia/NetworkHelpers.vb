Imports System.Runtime.InteropServices, System.Text
Module NetworkHelpers
    Public DataFolder As String
    ''' <summary>
    ''' ANSI entry points: strings are converted to and from the system code page, not UTF-16.
    ''' </summary>
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Integer, ByVal operation As String, ByVal file As String, ByVal parameters As String, ByVal directory As String, ByVal showCmd As Integer) As Integer
    Private Declare Function InternetOpen Lib "wininet.dll" Alias "InternetOpenA" (ByVal agent As String, ByVal accessType As Integer, ByVal proxyName As String, ByVal proxyBypass As String, ByVal flags As Integer) As Integer
    Private Declare Function InternetOpenUrl Lib "wininet.dll" Alias "InternetOpenUrlA" (ByVal hInternet As Integer, ByVal url As String, ByVal headers As String, ByVal headersLength As Integer, ByVal flags As Integer, ByVal context As Integer) As Integer
    Private Declare Function InternetReadFile Lib "wininet.dll" Alias "InternetReadFile" (ByVal hFile As Integer, ByVal buffer As String, ByVal bytesToRead As Integer, ByRef bytesRead As Integer) As Short
    Private Declare Function InternetCloseHandle Lib "wininet.dll" Alias "InternetCloseHandle" (ByVal hInternet As Integer) As Short
    Private Declare Function URLDownloadToFile Lib "urlmon" Alias "URLDownloadToFileA" (ByVal caller As Integer, ByVal url As String, ByVal fileName As String, ByVal reserved As Integer, ByVal callback As Integer) As Integer
    Private Declare Function URLDownloadToCacheFile Lib "urlmon.dll" Alias "URLDownloadToCacheFileA" (ByVal caller As Integer, ByVal url As String, ByVal fileName As String, ByVal bufferLength As Integer, ByVal reserved As Integer, ByVal callback As Integer) As Integer
    Private Declare Function InternetSetOption Lib "wininet.dll" Alias "InternetSetOptionA" (ByVal hInternet As Integer, ByVal [option] As Integer, ByRef buffer As IntPtr, ByVal bufferLength As Integer) As Integer
    ''' <summary>
    ''' CharSet.Auto picks the Unicode entry point on Windows NT-based systems, unlike the ANSI
    ''' declarations above.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="GetShortPathName", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Function GetShortPathName(ByVal longPath As String, ByVal shortPath As StringBuilder, ByVal bufferLength As Integer) As Integer
    End Function
    ''' <summary>
    ''' Initial values; Initialize overwrites all three from the INI file.
    ''' </summary>
    Public SizeLimit As Long = 250
    Public DefaultTimeout As Long = 30
    Public AudioOnly As Long = 0
    Public ParamList As ItemList
    Public Loader As New ConverterLocator
#Region " URL "
    Public Function ReadUrlText(ByVal url As String) As String
        Dim buffer As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(1024)
        Dim hUrl As Integer
        Dim hInternet As Integer
        Dim bytesRead As Integer
        On Error GoTo L0
        ' The prefix is compared in lowercase, so a URL that already starts with it in any case is
        ' left alone.
        If LCase(Left(url, Len(StringTable.ei(-2117259714)))) <> StringTable.ei(-2117259714) Then url = StringTable.ei(-2117259714) & url
        hInternet = InternetOpen(StringTable.ei(-2117264461), 0, vbNullString, vbNullString, 0)
        If hInternet Then
            ' &H80000000 is INTERNET_FLAG_RELOAD, which fetches from the server rather than the
            ' local cache.
            hUrl = InternetOpenUrl(hInternet, url, vbNullString, 0, &H80000000, 0)
            If hUrl Then
                ' Each read fills at most 1024 bytes. Left keeps only the bytesRead characters
                ' actually written, so stale buffer content from an earlier chunk is dropped.
                Call InternetReadFile(hUrl, buffer.Value, 1024, bytesRead)
                ReadUrlText = Left(buffer.Value, bytesRead)
                ' A read that returns 0 bytes marks the end of the data. An empty response still
                ' returns an empty string, not Nothing.
                While bytesRead <> 0
                    Call InternetReadFile(hUrl, buffer.Value, 1024, bytesRead)
                    ReadUrlText = ReadUrlText & Left(buffer.Value, bytesRead)
                End While
                Call InternetCloseHandle(hInternet)
                Exit Function
            End If
        End If
' Any error or failed open lands here and returns Nothing. VB "=" treats Nothing as equal to "",
' so callers comparing with String.Empty see both alike.
L0:
        ReadUrlText = vbNullString
        If hInternet Then Call InternetCloseHandle(hInternet)
    End Function
    ''' <summary>
    ''' Removes every occurrence of each token, case-sensitively and in array order. A token that
    ''' contains a later one is removed first, so the later one cannot match inside it.
    ''' </summary>
    Public Function StripNoiseTokens(ByVal text As String) As String
        Dim result As String = text
        Dim tokens() As String = {StringTable.ei(-2117260317), StringTable.ei(-2117260945), StringTable.ei(-2117261396), StringTable.ei(-2117264467), StringTable.ei(-2117264491), StringTable.ei(-2117268675), StringTable.ei(-2117264483), StringTable.ei(-2117264507), StringTable.ei(-2117269352), StringTable.ei(-2117264499), StringTable.ei(-2117264395), StringTable.ei(-2117264387), StringTable.ei(-2117264411), StringTable.ei(-2117264403), StringTable.ei(-2117263031)}
        Dim index As Integer
        For index = 0 To tokens.GetUpperBound(0)
            result = result.Replace(tokens(index), String.Empty)
        Next
        Return result
    End Function
    ''' <summary>
    ''' Returns an empty string when the API fails. One way it fails is when the short form needs
    ''' more than the 255-character buffer; it also fails when the path does not exist.
    ''' </summary>
    Public Function GetShortPath(ByVal longPath As String) As String
        Dim shortPath As New System.Text.StringBuilder(255)
        GetShortPathName(longPath, shortPath, shortPath.Capacity)
        Return shortPath.ToString
    End Function
#End Region
    ''' <summary>
    ''' Returns the text after the Nth start tag, up to the first end tag after it. Example: text
    ''' "a[x]b[y]", tags "[" and "]", occurrence 2 gives "y". An occurrence below 1, too few start
    ''' tags, no end tag, or nothing between the tags all give an empty string.
    ''' </summary>
    Public Function ExtractBetween(ByVal text As String, ByVal startTag As String, ByVal endTag As String, ByVal occurrence As Integer, ByVal caseSensitive As Boolean) As String
        Dim startPos, endPos, length, n As Integer
        ' In case-insensitive mode the text itself is lowercased, so the extracted result comes
        ' back in lowercase too.
        If Not caseSensitive Then text = LCase(text) : startTag = LCase(startTag) : endTag = LCase(endTag)
        If occurrence >= 1 Then
            ' InStr returns 0 when the tag is absent, so startPos then equals Len(startTag). That
            ' value is the not-found test here and in the loop.
            startPos = InStr(1, text, startTag) + Len(startTag)
            If startPos <> Len(startTag) Then
                If occurrence > 1 Then
                    For n = 1 To occurrence - 1
                        ' Each search starts just past the previous tag, so matches never overlap.
                        startPos = InStr(startPos, text, startTag) + Len(startTag)
                        If startPos = Len(startTag) Then GoTo L0
                    Next
                End If
                endPos = InStr(startPos, text, endTag)
                length = endPos - startPos
                If length >= 1 Then Return Mid(text, startPos, length)
            End If
        End If
L0:
        Return String.Empty
    End Function
    ''' <summary>
    ''' Appends the separator only if Documents lacks it, then the subfolder name, and creates the
    ''' folder when missing.
    ''' </summary>
    Public Function GetDefaultFolder() As String
        Dim folder As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        If Right(folder, 1) <> StringTable.ei(-2117260317) Then folder = folder & StringTable.ei(-2117260317)
        folder = folder & StringTable.ei(-2117264427)
        If Not AppStorage.DirectoryExists(folder) Then MkDir(folder)
        Return folder
    End Function
    ''' <summary>
    ''' Uses local time, not UTC.
    ''' </summary>
    Public Function GetTimestamp() As String
        Return DateTime.Now.ToString(StringTable.ei(-2117264445))
    End Function
    Public Function MakeUniquePath(ByVal filePath As String) As String
        If IO.File.Exists(filePath) Then
            Dim counter As Int32 = 0
            Dim originalPath As String
            originalPath = filePath
            Dim extension As String = IO.Path.GetExtension(originalPath)
            ' Counting starts at 0 and stops at the first name not on disk. The original name is
            ' returned as is when it does not exist.
            While IO.File.Exists(filePath)
                ' It cuts the extension with its dot, then appends the first table string, the
                ' counter, the second table string and the extension without its dot. "clip.mp4"
                ' with counter 0 becomes "clip" + string + "0" + string + "mp4".
                filePath = originalPath.Substring(0, originalPath.Length - extension.Length) & StringTable.ei(-2117262685) & counter.ToString & StringTable.ei(-2117262677) & Mid(extension, 2)
                counter += 1
            End While
        End If
        Return filePath
    End Function
    ''' <summary>
    ''' Exact string matching under the file's Option Compare setting. The first matching Case wins,
    ''' several codes share a label, and an unknown code returns an empty string.
    ''' </summary>
    Public Function MapCode(ByVal code As String) As String
        Select Case code
            Case StringTable.ei(-2117264590) : Return StringTable.ei(-2117264483)
            Case StringTable.ei(-2117264603) : Return StringTable.ei(-2117264507)
            Case StringTable.ei(-2117264600) : Return StringTable.ei(-2117268675)
            Case StringTable.ei(-2117264611) : Return StringTable.ei(-2117263031)
            Case StringTable.ei(-2117264639) : Return StringTable.ei(-2117264523)
            Case StringTable.ei(-2117264515) : Return StringTable.ei(-2117263031)
            Case StringTable.ei(-2117264543) : Return StringTable.ei(-2117264554)
            Case StringTable.ei(-2117264545) : Return StringTable.ei(-2117264564)
            Case StringTable.ei(-2117264204) : Return StringTable.ei(-2117259621)
            Case StringTable.ei(-2117264199) : Return StringTable.ei(-2117264210)
            Case StringTable.ei(-2117264233) : Return StringTable.ei(-2117264252)
            Case StringTable.ei(-2117264243) : Return StringTable.ei(-2117264142)
            Case StringTable.ei(-2117264133) : Return StringTable.ei(-2117264152)
            Case StringTable.ei(-2117264175) : Return StringTable.ei(-2117264186)
            Case StringTable.ei(-2117264177) : Return StringTable.ei(-2117264324)
            Case StringTable.ei(-2117264347) : Return StringTable.ei(-2117264342)
            Case StringTable.ei(-2117264365) : Return StringTable.ei(-2117264384)
            Case StringTable.ei(-2117264375) : Return StringTable.ei(-2117264258)
            Case StringTable.ei(-2117264281) : Return StringTable.ei(-2117264300)
            Case StringTable.ei(-2117264291) : Return StringTable.ei(-2117264318)
            Case StringTable.ei(-2117264309) : Return StringTable.ei(-2117263944)
            Case StringTable.ei(-2117263967) : Return StringTable.ei(-2117263978)
            Case StringTable.ei(-2117263969) : Return StringTable.ei(-2117268675)
            Case StringTable.ei(-2117263988) : Return StringTable.ei(-2117268675)
            Case StringTable.ei(-2117263887) : Return StringTable.ei(-2117263898)
            Case StringTable.ei(-2117263889) : Return StringTable.ei(-2117263908)
            Case StringTable.ei(-2117263931) : Return StringTable.ei(-2117263926)
            Case StringTable.ei(-2117264077) : Return StringTable.ei(-2117264096)
            Case StringTable.ei(-2117264087) : Return StringTable.ei(-2117264098)
            Case StringTable.ei(-2117264121) : Return StringTable.ei(-2117264012)
            Case StringTable.ei(-2117264003) : Return StringTable.ei(-2117264030)
            Case StringTable.ei(-2117264021) : Return StringTable.ei(-2117264040)
            Case StringTable.ei(-2117264063) : Return StringTable.ei(-2117263690)
            Case StringTable.ei(-2117263681) : Return StringTable.ei(-2117263700)
            Case StringTable.ei(-2117263723) : Return StringTable.ei(-2117269156)
            Case StringTable.ei(-2117263718) : Return StringTable.ei(-2117263729)
            Case StringTable.ei(-2117263625) : Return StringTable.ei(-2117263644)
            Case StringTable.ei(-2117263636) : Return StringTable.ei(-2117263663)
            Case StringTable.ei(-2117263655) : Return StringTable.ei(-2117263666)
            Case StringTable.ei(-2117263818) : Return StringTable.ei(-2117263813)
            Case StringTable.ei(-2117263837) : Return StringTable.ei(-2117263856)
            Case StringTable.ei(-2117263848) : Return StringTable.ei(-2117263859)
            Case StringTable.ei(-2117263755) : Return StringTable.ei(-2117263750)
            Case StringTable.ei(-2117263774) : Return StringTable.ei(-2117263785)
            Case StringTable.ei(-2117263777) : Return StringTable.ei(-2117263796)
            Case StringTable.ei(-2117263436) : Return StringTable.ei(-2117263431)
            Case StringTable.ei(-2117263455) : Return StringTable.ei(-2117263466)
            Case StringTable.ei(-2117263458) : Return StringTable.ei(-2117263485)
            Case StringTable.ei(-2117263477) : Return StringTable.ei(-2117263368)
            Case StringTable.ei(-2117263392) : Return StringTable.ei(-2117263403)
            Case StringTable.ei(-2117263395) : Return StringTable.ei(-2117263422)
            Case StringTable.ei(-2117263414) : Return StringTable.ei(-2117263553)
            Case StringTable.ei(-2117263577) : Return StringTable.ei(-2117263596)
            Case StringTable.ei(-2117263588) : Return StringTable.ei(-2117263615)
            Case StringTable.ei(-2117263607) : Return StringTable.ei(-2117263490)
            Case StringTable.ei(-2117263514) : Return StringTable.ei(-2117263509)
            Case StringTable.ei(-2117263533) : Return StringTable.ei(-2117263552)
            Case StringTable.ei(-2117263544) : Return StringTable.ei(-2117267267)
            Case StringTable.ei(-2117267291) : Return StringTable.ei(-2117267286)
            Case StringTable.ei(-2117267310) : Return StringTable.ei(-2117267321)
            Case StringTable.ei(-2117267313) : Return StringTable.ei(-2117267204)
            Case StringTable.ei(-2117267228) : Return StringTable.ei(-2117267223)
            Case StringTable.ei(-2117267247) : Return StringTable.ei(-2117267258)
            Case StringTable.ei(-2117267250) : Return StringTable.ei(-2117267405)
            Case StringTable.ei(-2117267397) : Return StringTable.ei(-2117267416)
            Case StringTable.ei(-2117267440) : Return StringTable.ei(-2117267451)
            Case StringTable.ei(-2117267443) : Return StringTable.ei(-2117267342)
            Case StringTable.ei(-2117267334) : Return StringTable.ei(-2117267345)
            Case StringTable.ei(-2117267369) : Return StringTable.ei(-2117267388)
            Case StringTable.ei(-2117267380) : Return StringTable.ei(-2117267023)
            Case StringTable.ei(-2117267015) : Return StringTable.ei(-2117267026)
            Case StringTable.ei(-2117267050) : Return StringTable.ei(-2117267045)
            Case StringTable.ei(-2117267069) : Return StringTable.ei(-2117266960)
            Case StringTable.ei(-2117266952) : Return StringTable.ei(-2117266963)
            Case StringTable.ei(-2117266987) : Return StringTable.ei(-2117266982)
            Case StringTable.ei(-2117267006) : Return StringTable.ei(-2117267145)
            Case StringTable.ei(-2117267137) : Return StringTable.ei(-2117267156)
            Case StringTable.ei(-2117267180) : Return StringTable.ei(-2117267175)
            Case StringTable.ei(-2117267199) : Return StringTable.ei(-2117267082)
            Case StringTable.ei(-2117267074) : Return StringTable.ei(-2117267101)
            Case StringTable.ei(-2117267093) : Return StringTable.ei(-2117267112)
            Case StringTable.ei(-2117267136) : Return StringTable.ei(-2117266763)
            Case StringTable.ei(-2117266755) : Return StringTable.ei(-2117266782)
            Case StringTable.ei(-2117266774) : Return StringTable.ei(-2117266785)
            Case StringTable.ei(-2117266809) : Return StringTable.ei(-2117266700)
            Case StringTable.ei(-2117266692) : Return StringTable.ei(-2117266719)
            Case StringTable.ei(-2117266711) : Return StringTable.ei(-2117266722)
            Case StringTable.ei(-2117266746) : Return StringTable.ei(-2117266741)
            Case StringTable.ei(-2117266893) : Return StringTable.ei(-2117266912)
            Case StringTable.ei(-2117266904) : Return StringTable.ei(-2117266915)
            Case StringTable.ei(-2117266939) : Return StringTable.ei(-2117266934)
            Case StringTable.ei(-2117266830) : Return StringTable.ei(-2117266841)
            Case StringTable.ei(-2117266833) : Return StringTable.ei(-2117266852)
            Case StringTable.ei(-2117266876) : Return StringTable.ei(-2117266871)
            Case StringTable.ei(-2117266511) : Return StringTable.ei(-2117266522)
            Case StringTable.ei(-2117266514) : Return StringTable.ei(-2117266541)
            Case StringTable.ei(-2117266533) : Return StringTable.ei(-2117268729)
            Case StringTable.ei(-2117266552) : Return StringTable.ei(-2117266435)
            Case StringTable.ei(-2117266459) : Return StringTable.ei(-2117268290)
            Case StringTable.ei(-2117266454) : Return StringTable.ei(-2117266465)
            Case StringTable.ei(-2117266489) : Return StringTable.ei(-2117266636)
            Case StringTable.ei(-2117266628) : Return StringTable.ei(-2117266655)
            Case StringTable.ei(-2117266647) : Return StringTable.ei(-2117266658)
            Case StringTable.ei(-2117266682) : Return StringTable.ei(-2117268644)
            Case StringTable.ei(-2117266677) : Return StringTable.ei(-2117268624)
            Case StringTable.ei(-2117266568) : Return StringTable.ei(-2117268714)
            Case StringTable.ei(-2117266579) : Return StringTable.ei(-2117268659)
            Case StringTable.ei(-2117266606) : Return StringTable.ei(-2117268305)
            Case StringTable.ei(-2117266617) : Return StringTable.ei(-2117266252)
            Case StringTable.ei(-2117266244) : Return StringTable.ei(-2117266271)
            Case StringTable.ei(-2117266263) : Return StringTable.ei(-2117266274)
            Case StringTable.ei(-2117266298) : Return StringTable.ei(-2117268328)
            Case StringTable.ei(-2117266293) : Return StringTable.ei(-2117266184)
            Case StringTable.ei(-2117266208) : Return StringTable.ei(-2117266219)
            Case StringTable.ei(-2117266211) : Return StringTable.ei(-2117266238)
            Case StringTable.ei(-2117266230) : Return StringTable.ei(-2117266369)
            Case StringTable.ei(-2117266393) : Return StringTable.ei(-2117266412)
            Case StringTable.ei(-2117266404) : Return StringTable.ei(-2117266431)
            Case StringTable.ei(-2117266423) : Return StringTable.ei(-2117266306)
            Case StringTable.ei(-2117266330) : Return StringTable.ei(-2117266325)
            Case StringTable.ei(-2117266349) : Return StringTable.ei(-2117266368)
            Case StringTable.ei(-2117266360) : Return StringTable.ei(-2117268343)
            Case StringTable.ei(-2117265987) : Return StringTable.ei(-2117266014)
            Case StringTable.ei(-2117266006) : Return StringTable.ei(-2117266017)
            Case StringTable.ei(-2117266041) : Return StringTable.ei(-2117265932)
            Case StringTable.ei(-2117265924) : Return StringTable.ei(-2117265951)
            Case StringTable.ei(-2117265943) : Return StringTable.ei(-2117265954)
            Case StringTable.ei(-2117265978) : Return StringTable.ei(-2117265973)
            Case Else : Return String.Empty
        End Select
    End Function
    ''' <summary>
    ''' Each replacement runs on the output of the previous one, so reordering the pairs can change
    ''' the result. The ByRef argument itself is not modified.
    ''' </summary>
    Public Function NormalizeName(ByRef name As String) As String
        Dim source, result, find, replacement As String
        source = name
        find = StringTable.ei(-2117264611)
        replacement = StringTable.ei(-2117263031)
        result = ReplaceAll(source, find, replacement)
        find = StringTable.ei(-2117266125)
        replacement = StringTable.ei(-2117261396)
        result = ReplaceAll(result, find, replacement)
        find = StringTable.ei(-2117266139)
        replacement = StringTable.ei(-2117260945)
        result = ReplaceAll(result, find, replacement)
        find = StringTable.ei(-2117266129)
        replacement = StringTable.ei(-2117264491)
        result = ReplaceAll(result, find, replacement)
        find = StringTable.ei(-2117266159)
        replacement = StringTable.ei(-2117266149)
        result = ReplaceAll(result, find, replacement)
        find = StringTable.ei(-2117266173)
        replacement = StringTable.ei(-2117263031)
        result = ReplaceAll(result, find, replacement)
        find = StringTable.ei(-2117266059)
        replacement = StringTable.ei(-2117264411)
        result = ReplaceAll(result, find, replacement)
        Return result
    End Function
    ''' <summary>
    ''' Consumes the text left to right and never rescans inserted text. A replacement that contains
    ''' the search string cannot loop forever. Example: ReplaceAll("aXbX", "X", "XX") gives
    ''' "aXXbXX".
    ''' </summary>
    Public Function ReplaceAll(ByVal text As String, ByRef find As String, ByRef replacement As String) As String
        Dim pos As Integer
        Dim result As String
        ' With an empty search string the input comes back unchanged.
        If Len(find) > 0 Then
            Do
                pos = InStr(text, find)
                If pos > 0 Then result = result & Left(text, pos - 1) & replacement : text = Mid(text, pos + Len(find))
            Loop Until pos <= 0
        End If
        ' result starts as Nothing, and VB concatenation treats that as empty, so the leftover
        ' tail is all that remains when nothing matched.
        result = result & text
        Return result
    End Function
    Public Sub Initialize()
        Dim languageName As String
        ' Keeps showing the dialog until the INI value is non-empty. The dialog must store that
        ' value, or this loop never ends.
        Do
            languageName = AppStorage.ReadIniValue(StringTable.ei(-2117261824), StringTable.ei(-2117261707))
            If languageName = String.Empty Then My.Forms.FirstLanguage.ShowDialog() Else Exit Do
        Loop
        Messages.LoadLangue(languageName)
        Messages.setUILang()
        DataFolder = AppStorage.ReadIniValue(StringTable.ei(-2117266049), StringTable.ei(-2117266068))
        ' An empty or no-longer-existing folder falls back to the default folder under Documents,
        ' which is created if needed.
        If DataFolder.Length = 0 Then
            DataFolder = GetDefaultFolder()
        Else
            If Not AppStorage.DirectoryExists(DataFolder) Then DataFolder = GetDefaultFolder()
        End If
        ' Later code appends file names directly to DataFolder, so the separator is enforced here
        ' after either branch.
        EnsureTrailingSeparator()
        Dim sizeLimitText As String = AppStorage.ReadIniValue(StringTable.ei(-2117266090), StringTable.ei(-2117266085))
        ' Val returns 0 for non-numeric text, so a malformed entry gives 0, not the default.
        If sizeLimitText = String.Empty Then SizeLimit = 250 Else SizeLimit = Val(sizeLimitText)
        Dim valueText As String = AppStorage.ReadIniValue(StringTable.ei(-2117266090), StringTable.ei(-2117266101))
        ' A missing entry gives 15, not the field's initial 30.
        If valueText = String.Empty Then DefaultTimeout = 15 Else DefaultTimeout = Val(valueText)
        valueText = AppStorage.ReadIniValue(StringTable.ei(-2117266090), StringTable.ei(-2117265760))
        If valueText = String.Empty Then AudioOnly = 0 Else AudioOnly = Val(valueText)
        ' Only a stored value of exactly 1 selects the checked state with image 3. Any other
        ' number gives the unchecked state with image 4.
        If AudioOnly = 1 Then
            My.Forms.MainForm.ToolbarButton5.Checked = True
            My.Forms.MainForm.MenuItem25.Checked = True
            My.Forms.MainForm.ToolbarButton5.Image = My.Forms.MainForm.ImageList1.Images.Item(3)
            My.Forms.MainForm.MenuItem25.Image = My.Forms.MainForm.ImageList1.Images.Item(3)
            My.Forms.MainForm.Text = StringTable.ei(-2117268965) & Messages.Langue(75)
        Else
            My.Forms.MainForm.ToolbarButton5.Checked = False
            My.Forms.MainForm.MenuItem25.Checked = False
            My.Forms.MainForm.ToolbarButton5.Image = My.Forms.MainForm.ImageList1.Images.Item(4)
            My.Forms.MainForm.MenuItem25.Image = My.Forms.MainForm.ImageList1.Images.Item(4)
            My.Forms.MainForm.Text = StringTable.ei(-2117268883)
        End If
        Dim converterPath As String = AppStorage.ReadIniValue(StringTable.ei(-2117265776), StringTable.ei(-2117265766))
        ' The path and converter file are applied only when a value is stored. The temporary
        ' locator is not kept.
        If Not converterPath = String.Empty Then
            AppState.ConverterPath = converterPath
            Dim locator As New ConverterLocator
            locator.UseConverterFile(AppState.ConverterPath)
            locator = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Appends the separator only when it is not already last, so repeat calls leave the path
    ''' unchanged.
    ''' </summary>
    Public Sub EnsureTrailingSeparator()
        If Right(DataFolder, 1) <> StringTable.ei(-2117260317) Then DataFolder = DataFolder & StringTable.ei(-2117260317)
    End Sub
    ''' <summary>
    ''' Writes the same sections and keys Initialize reads, so the two must change together.
    ''' </summary>
    Public Sub SaveSettings()
        AppStorage.WriteIniValue(StringTable.ei(-2117266049), StringTable.ei(-2117266068), DataFolder)
        AppStorage.WriteIniValue(StringTable.ei(-2117266090), StringTable.ei(-2117266085), SizeLimit.ToString)
        AppStorage.WriteIniValue(StringTable.ei(-2117266090), StringTable.ei(-2117266101), DefaultTimeout.ToString)
        AppStorage.WriteIniValue(StringTable.ei(-2117266090), StringTable.ei(-2117265760), AudioOnly.ToString)
        AppStorage.WriteIniValue(StringTable.ei(-2117265776), StringTable.ei(-2117265766), AppState.ConverterPath)
    End Sub
    ''' <summary>
    ''' Keeps each character of text that appears in allowed, in the original order and including
    ''' repeats. Any exception returns the input unchanged.
    ''' </summary>
    Public Function FilterChars(ByRef text As String, ByRef allowed As String) As String
        Dim index As Int32
        Dim result As String
        Try
            result = String.Empty
            ' Example: text "a1b2", allowed "12" gives "12".
            For index = 0 To text.Length - 1
                If allowed.IndexOf(text.Substring(index, 1)) >= 0 Then result += text.Substring(index, 1)
            Next
            Return result
        Catch ex As Exception
            Return text
        End Try
    End Function
    ''' <summary>
    ''' Negative input returns a fixed string. Otherwise the hours, minutes and seconds parts are
    ''' passed to the table format string, so 3725 passes 1, 2 and 5.
    ''' </summary>
    Public Function FormatDuration(ByVal seconds As Long) As String
        If seconds < 0 Then Return StringTable.ei(-2117258074)
        Return String.Format(StringTable.ei(-2117265782), TimeSpan.FromSeconds(seconds).Hours, TimeSpan.FromSeconds(seconds).Minutes, TimeSpan.FromSeconds(seconds).Seconds)
    End Function
End Module
