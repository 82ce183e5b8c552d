Module AppStorage
    Private iniPath As String
    Public AppFolder, TempPath As String
    Private Declare Function GetDesktopWindow Lib "user32" Alias "GetDesktopWindow" () As Long
    Public ShowNotifications As Boolean = True

    ''' <summary>
    ''' Sets up the folders and returns the INI path; every INI call uses the path stored here, so
    ''' this must run first.
    ''' </summary>
    Public Function InitializePaths() As String
        ' Any failing step, such as a folder that cannot be made, is skipped and the rest still
        ' runs.
        On Error Resume Next
        Dim my_root As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        ' Adds the trailing backslash so the folder names below join onto it.
        If my_root.Substring(my_root.Length - 1, 1) <> "\" Then my_root = my_root & "\"
        If DirectoryExists(my_root) Then
            AppFolder = my_root
            AppFolder = AppFolder & "RalvaLia"
            If Not DirectoryExists(AppFolder) Then MkDir(AppFolder)
            TempPath = AppFolder
            If Not DirectoryExists(TempPath) Then MkDir(TempPath)
            ' TempPath becomes the temp subfolder of AppFolder.
            TempPath = TempPath & "\temp"
            If Not DirectoryExists(TempPath) Then MkDir(TempPath)
            my_root = my_root & "RalvaLia"
            If Not DirectoryExists(my_root) Then MkDir(my_root)
            my_root = my_root & "\Settings.ini"
        Else
            AppFolder = System.Windows.Forms.Application.StartupPath
            If AppFolder.Substring(AppFolder.Length - 1, 1) <> "\" Then AppFolder &= "\"
            TempPath = AppFolder
            my_root = System.Windows.Forms.Application.StartupPath & "\Bin\Settings.ini"
        End If
        iniPath = my_root
        Return my_root
    End Function

    Public Sub DeleteIniFile()
        Kill(iniPath)
    End Sub

    Public Function DirectoryExists(ByVal path As String) As Boolean
        Dim dInfo As New System.IO.DirectoryInfo(path)
        Return dInfo.Exists
    End Function

    Public Function FileExists(ByVal path As String) As Boolean
        Dim iSize As Long
        On Error Resume Next
        iSize = FileLen(path)
        ' FileLen raises an error for a missing file, so a zero error number means it exists.
        FileExists = (Err.Number <= 0)
        On Error GoTo 0
    End Function

    Public Function RunShellCommand(ByVal file As String, ByVal directory As String, ByVal value As String) As Long
        Return ShellExecute(0, "EDIT", file, String.Empty, directory, 1)
    End Function

    Public Function ReadIniValue(ByVal section As String, ByVal key As String) As String
        Dim sData As String = String.Empty

        Try
            Dim RetStr As New System.Text.StringBuilder(32768)

            ' The empty default makes a missing section or key read back as an empty string.
            GetPrivateProfileString(section, key, sData, RetStr, 32768, iniPath)

            Return RetStr.ToString()
        Catch
            Return sData
        End Try
    End Function
    Public Function WriteIniValue(ByVal section As String, ByVal key As String, ByVal value As String) As Object
        WriteIniValue = WritePrivateProfileString(section, key, value, iniPath)
    End Function
    Public Function DeleteIniKey(ByVal section As String, ByVal key As String) As Object
        ' Passing Nothing as the value makes the API remove the key instead of writing it.
        DeleteIniKey = WritePrivateProfileString(section, key, Nothing, iniPath)
    End Function

    Public Function ReadIniSectionNames() As System.Collections.ArrayList
        Dim chi As New System.Collections.ArrayList
        Dim DWord As Integer
        Dim Temp() As Byte
        Dim ASCI As System.Text.ASCIIEncoding
        Dim Data As String

        Temp = New Byte(32768) {}
        Dim i0 As Integer = 0
        Try
            DWord = GetPrivateProfileSectionNames(Temp, 32768, iniPath)
        Catch
            Return chi
        End Try
        ASCI = New System.Text.ASCIIEncoding
        ' Zero means no sections or no readable file, which gives an empty list.
        If DWord > 0 Then
            Data = ASCI.GetString(Temp)
            DWord = 0
            i0 = -1
            Do
                ' Names are each ended by a null, and a second null in a row closes the list.
                DWord = Data.IndexOf(vbNullChar, i0 + 1)
                If DWord - i0 = 1 Then Exit Do
                If DWord = -1 Then Exit Do
                Try
                    chi.Add(Data.Substring(i0 + 1, DWord - i0))
                Catch
                End Try
                i0 = DWord
            Loop
        End If
        ReadIniSectionNames = chi
    End Function
End Module
