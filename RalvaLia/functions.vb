' Shared helpers for fetching page source over WinINet, cutting substrings out between marker
' strings, decoding HTML entities and URL escapes, and turning text into usable, non-clashing file
' names. The public fields at the top are global settings. LoadConfig fills them from the INI
' store and updates the main form to match, saveConfig writes them back under the same sections
' and keys, and other code reads them directly. DEFAULTOUTPUT stays Nothing until LoadConfig has
' run. LoadConfig resolves the language before it touches the main form's title, because the
' audio-only title uses a translated string.
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Security
Imports System.Text

Module functions

    ''' <summary>
    ''' Output folder for saved files. After LoadConfig it always ends with a backslash (via
    ''' checkFormatOutput), so callers can append a file name directly.
    ''' </summary>
    Public DEFAULTOUTPUT As String
    Public SIZELIMIT As Long = 250 '250KB
    Public DEFAULTTIMEOUT As Long = 15 'SECONDS
    Public AUDIOONLY As Long = 0  'IF AUDIOONLY=0 THEN DEFAULT DOESNT PARSE HEADERS IF AUDIOONLY=1 dowload orignal file with original format

#Region "URL Downloader"
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
    Private Declare Function InternetOpen Lib "wininet.dll" Alias "InternetOpenA" (ByVal sAgent As String, ByVal lAccessType As Integer, ByVal sProxyName As String, ByVal sProxyBypass As String, ByVal lFlags As Integer) As Integer
    Private Declare Function InternetOpenUrl Lib "wininet.dll" Alias "InternetOpenUrlA" (ByVal hInternetSession As Integer, ByVal sURL As String, ByVal sHeaders As String, ByVal lHeadersLength As Integer, ByVal lFlags As Integer, ByVal lContext As Integer) As Integer
    Private Declare Function InternetReadFile Lib "wininet.dll" (ByVal hFile As Integer, ByVal sBuffer As String, ByVal lNumBytesToRead As Integer, ByRef lNumberOfBytesRead As Integer) As Short
    Private Declare Function InternetCloseHandle Lib "wininet.dll" (ByVal hInet As Integer) As Short
    Private Const INTERNET_OPEN_TYPE_DIRECT = 1                         'Direct to net
    Private Const INTERNET_OPEN_TYPE_PROXY = 3                          'via named proxy
    Private Const INTERNET_FLAG_RELOAD = &H80000000                     'Retrieve the original item
    Private Const INTERNET_OPTION_CONNECT_TIMEOUT As Short = 2
    Private Const INTERNET_OPEN_TYPE_PRECONFIG = 0                      'Use registry settings.

    Private Declare Function URLDownloadToFile Lib "urlmon" _
  Alias "URLDownloadToFileA" (ByVal pCaller As Integer, _
  ByVal szURL As String, ByVal szFileName As String, _
  ByVal dwReserved As Integer, ByVal lpfnCB As Integer) As Integer

    Private Declare Function URLDownloadToCacheFile Lib "urlmon.dll" _
    Alias "URLDownloadToCacheFileA" (ByVal lpUnkcaller As Integer, ByVal szURL As String, _
    ByVal szFileName As String, ByVal dwBufLength As Integer, _
    ByVal dwReserved As Integer, ByVal IBindStatusCallback As Integer) As Integer

    Private Const IF_NO_CACHE_WRITE As Integer = &H4000000 ' 67108864
    Private Const IF_MAKE_PERSISTENT As Integer = &H2000000 ' 33554432
    Private Const IF_FROM_CACHE As Integer = &H1000000 ' 16777216

    Private Declare Function InternetSetOption Lib "wininet.dll" Alias _
  "InternetSetOptionA" (ByVal hInternet As Integer, ByVal dwOption As Integer, _
  ByRef lPBuffer As IntPtr, ByVal dwBufferLength As Integer) As Integer


    ''' <summary>
    ''' Returns the whole response body as one string, or Nothing if the session or URL cannot be
    ''' opened or any error is raised. Uses a direct connection with no proxy, and the reload flag
    ''' so the item is fetched again rather than served from cache.
    ''' </summary>
    Function rDownloadUrlSource(ByVal URL As String) As String
        On Error GoTo Err_rDownloadUrlSource
        Dim iLoop As Integer, iData As Integer, iFile As Integer
        ' Fixed 1024-character buffer handed to InternetReadFile. Only the first iLoop characters
        ' of it are valid after each read.
        Dim sBuffer As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(1024)
        If LCase(Left(URL, Len("http://"))) <> "http://" And LCase(Left(URL, Len("https://"))) <> "https://" Then
            URL = "http://" & URL
        End If
        iFile = InternetOpen("VBURLSource", INTERNET_OPEN_TYPE_DIRECT, vbNullString, vbNullString, 0)
        Dim pFid As Integer
        If iFile Then
            iData = InternetOpenUrl(iFile, URL, vbNullString, 0, INTERNET_FLAG_RELOAD, 0)
            If iData Then
                ' The first read is done before the loop so the result starts as the first chunk.
                ' The loop then appends chunks until a read reports 0 bytes, which marks the end
                ' of the data.
                pFid = InternetReadFile(iData, sBuffer.Value, 1024, iLoop)
                rDownloadUrlSource = Left(sBuffer.Value, iLoop)
                Do While iLoop <> 0
                    pFid = InternetReadFile(iData, sBuffer.Value, 1024, iLoop)
                    rDownloadUrlSource = rDownloadUrlSource & Left(sBuffer.Value, iLoop)
                Loop
                pFid = InternetCloseHandle(iData)
                pFid = InternetCloseHandle(iFile)
                ' Leaves before the error label so the success path does not reset the result to
                ' Nothing or close the handles a second time.
                Exit Function
            End If
        End If
' Reached both from On Error and by falling through when either open returned 0. Each handle is
' closed only if it was actually opened.
Err_rDownloadUrlSource:
        rDownloadUrlSource = Nothing
        If iData Then InternetCloseHandle(iData)
        If iFile Then InternetCloseHandle(iFile) 'make sure to close the handle so we don't waste resources!
    End Function

#End Region

    ''' <summary>
    ''' Deletes, rather than replaces, every listed character, so "a:b?c" becomes "abc". Besides the
    ''' characters Windows forbids in file names, it also drops # { } % ~ &amp;. An empty input
    ''' comes back empty.
    ''' </summary>
    Function removeInvalidChar(ByVal filename As String) As String
        Dim stringa As String = filename
        Dim rep() As String = {"\", "/", ":", "*", "?", """", "<", ">", "|", "#", "{", "}", "%", "~", "&"}
        Dim i As Integer
        For i = 0 To rep.GetUpperBound(0)
            stringa = stringa.Replace(rep(i), "")
        Next
        removeInvalidChar = stringa
    End Function

#Region "Dir"
    ''' <summary>
    ''' Passes a 255-character buffer to the Win32 call and ignores its return value. When the call
    ''' fails the builder stays empty and "" is returned.
    ''' </summary>
    Function GetShortPath(ByVal sFile As String) As String
        Dim sBuff As New System.Text.StringBuilder(255)
        ' Create short path.
        GetShortPathName(sFile, sBuff, sBuff.Capacity)
        ' Return short file name.
        GetShortPath = sBuff.ToString

    End Function


    Private Declare Auto Function GetShortPathName Lib "kernel32.dll" Alias "GetShortPathName" ( _
    ByVal Path As String, ByVal ShortPath As System.Text.StringBuilder, _
    ByVal ShortPathLength As Integer) As Integer

#End Region

    ''' <summary>
    ''' The search is 1-based through InStr/Mid. Pos1 is the first character after the chosen
    ''' occurrence of StringBefore, and Pos4 is the next StringAfter at or after Pos1.
    ''' </summary>
    Function rGetString(ByVal MainString As String, _
                       ByVal StringBefore As String, ByVal StringAfter As String, _
                       Optional ByVal StringLoop As Integer = 1, _
                       Optional ByVal CapsSensetive As Boolean = True) As String

        'Searches a string with a corresponding string before, matches the string of
        'interest, and one corresponding after.
        'EX: rGetString("asdf(she)fwe", "(", ")") will return "she"
        Dim Pos4, Pos1, StringSearchLength As Integer, i As Integer

        ' With case-insensitive matching the text itself is lowercased, so the returned substring
        ' is lowercase as well.
        If CapsSensetive = False Then
            MainString = LCase(MainString) : StringBefore = LCase(StringBefore) : StringAfter = LCase(StringAfter)
        End If
        If StringLoop >= 1 Then
            Pos1 = InStr(1, MainString, StringBefore) + Len(StringBefore)
            ' InStr returns 0 on a miss, so Pos1 equal to Len(StringBefore) means the marker was
            ' not found.
            If Pos1 = Len(StringBefore) Then GoTo err_

            If StringLoop > 1 Then
                ' Each pass looks for the next StringBefore starting right after the previous
                ' match. For example, StringLoop = 2 on "(a)(b)" with "(" and ")" moves Pos1 from
                ' 2 to 5 and returns "b".
                For i = 1 To StringLoop - 1
                    Pos1 = InStr(Pos1, MainString, StringBefore) + Len(StringBefore)
                    If Pos1 = Len(StringBefore) Then GoTo err_
                Next i
            End If

            Pos4 = InStr(Pos1, MainString, StringAfter)
            StringSearchLength = Pos4 - Pos1
            ' Returns "" when StringAfter is missing (Pos4 = 0 gives a negative length) or sits
            ' directly after StringBefore (length 0). A StringLoop below 1 also falls through to
            ' "".
            If StringSearchLength >= 1 Then
                rGetString = Mid(MainString, Pos1, StringSearchLength)
                Exit Function
            End If
        End If
err_:   rGetString = ""

    End Function

#Region "DirSettings"
    ''' <summary>
    ''' Builds the user's Documents path plus a fixed subfolder, always ending in a backslash, and
    ''' creates that subfolder if it is missing. LoadConfig uses it as the fallback output folder.
    ''' </summary>
    Function GetSpecialFolderPath() As String
        GetSpecialFolderPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
        If Right(GetSpecialFolderPath, 1) <> "\" Then GetSpecialFolderPath = GetSpecialFolderPath & "\"

        GetSpecialFolderPath = GetSpecialFolderPath & "Videos Catched\"
        If ini.FolderExists(GetSpecialFolderPath) = False Then
            MkDir(GetSpecialFolderPath)
        End If
    End Function
#End Region

#Region "if files already exists then change filename"
    ''' <summary>
    ''' Keeps the extension after the counter. "clip.flv" becomes
    ''' "clip(0).flv", then "clip(1).flv", and so on. Each try is built from the original name, so
    ''' suffixes never pile up.
    ''' </summary>
    Function FindCorrectName(ByVal tempfile As String) As String
        If System.IO.File.Exists(tempfile) = True Then
            Dim x = 0
            Dim f As String = tempfile
            Dim extension As String = System.IO.Path.GetExtension(f)
            While System.IO.File.Exists(tempfile) = True
                ' Each try is rebuilt from the saved original f. Mid(extension, 2) drops the
                ' extension's leading dot, which is added back just before it.
                tempfile = f.Substring(0, f.Length - extension.Length) & "(" & x.ToString & ")." & Mid(extension, 2)
                x += 1
            End While
        End If
        FindCorrectName = tempfile
    End Function
#End Region

#Region "Date Functions ('"
    Function getHourString() As String
        ' 24-hour clock with seconds, for example 14:05:09.
        getHourString = System.DateTime.Now.ToString("HH:mm:ss")
    End Function

#End Region

    ''' <summary>
    ''' Matches the whole input against one entity, not entities inside a longer string. Anything
    ''' unlisted, such as "&amp;eacute;", returns "".
    ''' </summary>
    Function replaceHTML(ByVal instring As String) As String
        Select Case instring
            Case "&lt;" : Return "<"
            Case "&gt;" : Return ">"
            Case "&quot;" : Return """"
            Case "&amp;" : Return "&"
            Case "&#39;" : Return "'"
            Case "&#38;" : Return "&"
            Case "&#128;" : Return "€"
            Case "&#129;" : Return ChrW(129)
            Case "&#130;" : Return ","
            Case "&#131;" : Return "ƒ"
            Case "&#132;" : Return "„"
            Case "&#133;" : Return "…"
            Case "&#134;" : Return "†"
            Case "&#135;" : Return "‡"
            Case "&#136;" : Return "ˆ"
            Case "&#137;" : Return "‰"
            Case "&#138;" : Return "Š"
            Case "&#139;" : Return "‹"
            Case "&#140;" : Return "Œ"
            Case "&#142;" : Return "Ž"
            Case "&#145;" : Return "‘"
            Case "&#146;" : Return "’"
            Case "&#147;" : Return """"
            Case "&#148;" : Return """"
            Case "&#149;" : Return "•"
            Case "&#150;" : Return "–"
            Case "&#151;" : Return "—"
            Case "&#152;" : Return "˜"
            Case "&#153;" : Return "™"
            Case "&#154;" : Return "š"
            Case "&#155;" : Return "›"
            Case "&#156;" : Return "œ"
            Case "&#158;" : Return "ž"
            Case "&#159;" : Return "Ÿ"
            Case "&#160;" : Return " "
            Case "&#161;" : Return "¡"
            Case "&#162;" : Return "¢"
            Case "&#163;" : Return "£"
            Case "&#164;" : Return "¤"
            Case "&#165;" : Return "¥"
            Case "&#166;" : Return "¦"
            Case "&#167;" : Return "§"
            Case "&#168;" : Return "¨"
            Case "&#169;" : Return "©"
            Case "&#170;" : Return "ª"
            Case "&#171;" : Return "«"
            Case "&#172;" : Return "¬"
            Case "&#174;" : Return "®"
            Case "&#176;" : Return "°"
            Case "&#177;" : Return "±"
            Case "&#178;" : Return "²"
            Case "&#179;" : Return "³"
            Case "&#180;" : Return "´"
            Case "&#181;" : Return "µ"
            Case "&#182;" : Return "¶"
            Case "&#183;" : Return "·"
            Case "&#184;" : Return "¸"
            Case "&#185;" : Return "¹"
            Case "&#186;" : Return "º"
            Case "&#187;" : Return "»"
            Case "&#188;" : Return "¼"
            Case "&#189;" : Return "½"
            Case "&#190;" : Return "¾"
            Case "&#191;" : Return "¿"
            Case "&#192;" : Return "À"
            Case "&#193;" : Return "Á"
            Case "&#194;" : Return "Â"
            Case "&#195;" : Return "Ã"
            Case "&#196;" : Return "Ä"
            Case "&#197;" : Return "Å"
            Case "&#198;" : Return "Æ"
            Case "&#199;" : Return "Ç"
            Case "&#200;" : Return "È"
            Case "&#201;" : Return "É"
            Case "&#202;" : Return "Ê"
            Case "&#203;" : Return "Ë"
            Case "&#204;" : Return "Ì"
            Case "&#205;" : Return "Í"
            Case "&#206;" : Return "Î"
            Case "&#207;" : Return "Ï"
            Case "&#208;" : Return "Ð"
            Case "&#209;" : Return "Ñ"
            Case "&#210;" : Return "Ò"
            Case "&#211;" : Return "Ó"
            Case "&#212;" : Return "Ô"
            Case "&#213;" : Return "Õ"
            Case "&#214;" : Return "Ö"
            Case "&#215;" : Return "×"
            Case "&#216;" : Return "Ø"
            Case "&#217;" : Return "Ù"
            Case "&#218;" : Return "Ú"
            Case "&#219;" : Return "Û"
            Case "&#220;" : Return "Ü"
            Case "&#221;" : Return "Ý"
            Case "&#222;" : Return "Þ"
            Case "&#223;" : Return "ß"
            Case "&#224;" : Return "à"
            Case "&#225;" : Return "á"
            Case "&#226;" : Return "â"
            Case "&#227;" : Return "ã"
            Case "&#228;" : Return "ä"
            Case "&#229;" : Return "å"
            Case "&#230;" : Return "æ"
            Case "&#231;" : Return "ç"
            Case "&#232;" : Return "è"
            Case "&#233;" : Return "é"
            Case "&#234;" : Return "ê"
            Case "&#235;" : Return "ë"
            Case "&#236;" : Return "ì"
            Case "&#237;" : Return "í"
            Case "&#238;" : Return "î"
            Case "&#239;" : Return "ï"
            Case "&#240;" : Return "ð"
            Case "&#241;" : Return "ñ"
            Case "&#242;" : Return "ò"
            Case "&#243;" : Return "ó"
            Case "&#244;" : Return "ô"
            Case "&#245;" : Return "õ"
            Case "&#246;" : Return "ö"
            Case "&#247;" : Return "÷"
            Case "&#248;" : Return "ø"
            Case "&#249;" : Return "ù"
            Case "&#250;" : Return "ú"
            Case "&#251;" : Return "û"
            Case "&#252;" : Return "ü"
            Case "&#253;" : Return "ý"
            Case "&#254;" : Return "þ"
            Case "&#255;" : Return "ÿ"
            Case Else : Return ""
        End Select

    End Function

    Function replaceHtmlCode(ByRef VideoSource As String) As String
        ' Replacements run from the innermost call outward: &amp; first, then the %xx escapes,
        ' with %25 last. Decoding %25 last means "%253A" becomes the literal "%3A" instead of
        ' being decoded twice into ":".
        replaceHtmlCode = FindAndReplace(FindAndReplace(FindAndReplace(FindAndReplace(FindAndReplace(FindAndReplace(FindAndReplace(VideoSource, "&amp;", "&"), "%3A", ":"), "%2F", "/"), "%3F", "?"), "%3D", "="), "%26", "&"), "%25", "%")
    End Function


    ''' <summary>
    ''' Returns the input unchanged when the search string is empty. After each hit, searching
    ''' resumes in the text after it, so inserted replacement text is never scanned again. For
    ''' example, replacing "a" with "aa" in "aa" gives "aaaa" and the loop ends.
    ''' </summary>
    Function FindAndReplace(ByVal strInString As String, ByRef strFindString As String, ByRef strReplaceString As String) As String

        Dim lPos As Integer
        Dim lSearchStartPos As Integer
        Dim strReturn As String

        If Len(strFindString) > 0 Then
            Do
                lPos = InStr(strInString, strFindString, CompareMethod.Binary)

                If lPos > 0 Then

                    strReturn = strReturn & Left(strInString, lPos - 1) & strReplaceString
                    strInString = Mid(strInString, lPos + Len(strFindString))

                End If

            Loop While lPos > 0
        End If

        ' strReturn starts as Nothing, which VB concatenation treats as "", so a string with no
        ' matches comes back whole.
        strReturn = strReturn & strInString

        FindAndReplace = strReturn
    End Function

    Sub LoadConfig()

        Dim LangueConfig As String

        'LOAD  LANGUAGE
        While True
            ' The dialog is shown again and the value re-read until a non-empty language comes
            ' back. The loop has no other way out.
            LangueConfig = ini.LireINI("LANGUE", "VALUE")
            If LangueConfig = "" Then
                FirstLanguage.ShowDialog()
            Else
                Exit While
            End If
        End While

        ' Must run before the title is set further down, since the audio-only title reads
        ' language.Langue.
        language.LoadLangue(LangueConfig)
        language.setUILang()

        'LOAD OUTPUTDIR
        DEFAULTOUTPUT = ini.LireINI("OUTPUT", "DIR")
        If DEFAULTOUTPUT.Length = 0 Then
            DEFAULTOUTPUT = GetSpecialFolderPath()
        Else
            ' A configured folder that no longer exists is replaced by the Documents subfolder,
            ' not created.
            If ini.FolderExists(DEFAULTOUTPUT) = False Then DEFAULTOUTPUT = GetSpecialFolderPath()
        End If
        checkFormatOutput()


        'LOAD SIZELIMIT
        Dim SIZELIMIT_Load As String = ini.LireINI("CONFIG", "SIZELIMIT")
        If SIZELIMIT_Load = "" Then
            SIZELIMIT = 250
        Else
            ' Val reads only the leading number, so "300KB" gives 300 and non-numeric text gives
            ' 0. A present-but-invalid entry therefore sets 0 instead of the default.
            SIZELIMIT = CLng(Val(SIZELIMIT_Load))
        End If

        'LOAD DEFAULTTIMEOUT
        Dim DEFAULTTIMEOUT_Load As String = ini.LireINI("CONFIG", "DEFAULTTIMEOUT")
        If DEFAULTTIMEOUT_Load = "" Then
            DEFAULTTIMEOUT = 15
        Else
            DEFAULTTIMEOUT = CLng(Val(DEFAULTTIMEOUT_Load))
        End If

        'LOAD AUDIOONLY
        DEFAULTTIMEOUT_Load = ini.LireINI("CONFIG", "AUDIOONLY")
        If DEFAULTTIMEOUT_Load = "" Then
            AUDIOONLY = 0
        Else
            AUDIOONLY = CLng(Val(DEFAULTTIMEOUT_Load))
        End If

        ' Keeps the toolbar button, the menu item, their icons and the window title in step with
        ' AUDIOONLY.
        If AUDIOONLY = 1 Then
            main.ToolStripButton5.Checked = True
            main.OnlyCaptureAudioextractAudioFromVideoToolStripMenuItem.Checked = True
            main.ToolStripButton5.Image = main.ImageList1.Images(3)
            main.OnlyCaptureAudioextractAudioFromVideoToolStripMenuItem.Image = main.ImageList1.Images(3)
            main.Text = "Valnetec - RalvaLia V1.3 - " & language.Langue(75)
        Else
            main.ToolStripButton5.Checked = False
            main.OnlyCaptureAudioextractAudioFromVideoToolStripMenuItem.Checked = False
            main.ToolStripButton5.Image = main.ImageList1.Images(4)
            main.OnlyCaptureAudioextractAudioFromVideoToolStripMenuItem.Image = main.ImageList1.Images(4)
            main.Text = "Valnetec - RalvaLia V1.3"
        End If

    End Sub


    ''' <summary>
    ''' Adds a trailing backslash only when it is missing, so calling it more than once is harmless.
    ''' An empty DEFAULTOUTPUT becomes "\".
    ''' </summary>
    Public Sub checkFormatOutput()
        If Right(DEFAULTOUTPUT, 1) <> "\" Then DEFAULTOUTPUT = DEFAULTOUTPUT & "\"
    End Sub

    ''' <summary>
    ''' Writes each setting as text under the same sections and keys LoadConfig reads, so a save
    ''' followed by a load gives back the same numbers.
    ''' </summary>
    Sub saveConfig()

        'SAVE LANGUAGE SAVED IN LANGUAGE 'MODULE

        'SAVE OUTPUTDIR
        ini.EcrireINI("OUTPUT", "DIR", DEFAULTOUTPUT)

        'SAVE SIZELIMIT
        ini.EcrireINI("CONFIG", "SIZELIMIT", SIZELIMIT.ToString())


        'SAVE DEFAULTTIMEOUT
        ini.EcrireINI("CONFIG", "DEFAULTTIMEOUT", DEFAULTTIMEOUT.ToString())


        'SAVE AUDIO ONLY
        ini.EcrireINI("CONFIG", "AUDIOONLY", AUDIOONLY.ToString())

    End Sub


    Public myFiles() As files
End Module
