' Stand-in for the kernel32 INI functions and shell32's ShellExecute that AppStorage declared:
' those Windows DLLs do not exist under Mono. Same names and signatures, with the Windows
' behaviour the callers rely on: section and key names ignore case, a missing key reads as the
' default, a value of Nothing deletes the key (a key of Nothing the section), and the section
' names come back each ended by a null, the list by a second null.
Imports System.IO
Imports System.Text

Public Module NativeMethods

    Private ReadOnly IniEncoding As New UTF8Encoding(False)

    Private Function ReadIni(ByVal fileName As String) As List(Of KeyValuePair(Of String, List(Of String())))
        Dim sections As New List(Of KeyValuePair(Of String, List(Of String())))
        If Not File.Exists(fileName) Then Return sections
        Dim current As List(Of String()) = Nothing
        For Each rawLine As String In File.ReadAllLines(fileName, IniEncoding)
            Dim line As String = rawLine.Trim()
            ' A line that holds "=" is a key line, even when its key begins with "[" and its value ends with "]".
            If line.StartsWith("[") AndAlso line.EndsWith("]") AndAlso Not line.Contains("=") Then
                current = New List(Of String())
                sections.Add(New KeyValuePair(Of String, List(Of String()))(line.Substring(1, line.Length - 2), current))
            ElseIf current IsNot Nothing AndAlso line.Contains("=") AndAlso Not line.StartsWith(";") Then
                Dim equals As Integer = line.IndexOf("="c)
                current.Add(New String() {line.Substring(0, equals).Trim(), line.Substring(equals + 1).Trim()})
            End If
        Next
        Return sections
    End Function

    Private Function FindSection(ByVal sections As List(Of KeyValuePair(Of String, List(Of String()))), ByVal name As String) As List(Of String())
        For Each section As KeyValuePair(Of String, List(Of String())) In sections
            If String.Equals(section.Key, name, StringComparison.OrdinalIgnoreCase) Then Return section.Value
        Next
        Return Nothing
    End Function

    Public Function GetPrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim value As String = If(lpDefault, String.Empty)
        Dim entries As List(Of String()) = FindSection(ReadIni(lpFileName), lpApplicationName)
        If entries IsNot Nothing Then
            For Each entry As String() In entries
                If String.Equals(entry(0), lpKeyName, StringComparison.OrdinalIgnoreCase) Then value = entry(1)
            Next
        End If
        If value.Length > nSize - 1 Then value = value.Substring(0, Math.Max(nSize - 1, 0))
        lpReturnedString.Length = 0
        lpReturnedString.Append(value)
        Return value.Length
    End Function

    Public Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Long
        Dim sections As List(Of KeyValuePair(Of String, List(Of String()))) = ReadIni(lpFileName)
        Dim entries As List(Of String()) = FindSection(sections, lpApplicationName)
        If lpKeyName Is Nothing Then
            sections.RemoveAll(Function(s) String.Equals(s.Key, lpApplicationName, StringComparison.OrdinalIgnoreCase))
        ElseIf lpString Is Nothing Then
            If entries IsNot Nothing Then entries.RemoveAll(Function(e) String.Equals(e(0), lpKeyName, StringComparison.OrdinalIgnoreCase))
        Else
            If entries Is Nothing Then
                entries = New List(Of String())
                sections.Add(New KeyValuePair(Of String, List(Of String()))(lpApplicationName, entries))
            End If
            Dim entry As String() = entries.Find(Function(e) String.Equals(e(0), lpKeyName, StringComparison.OrdinalIgnoreCase))
            If entry Is Nothing Then entries.Add(New String() {lpKeyName, lpString}) Else entry(1) = lpString
        End If
        Dim text As New StringBuilder
        For Each section As KeyValuePair(Of String, List(Of String())) In sections
            text.Append("[" & section.Key & "]" & vbCrLf)
            For Each entry As String() In section.Value
                text.Append(entry(0) & "=" & entry(1) & vbCrLf)
            Next
        Next
        Try
            File.WriteAllText(lpFileName, text.ToString(), IniEncoding)
            Return 1
        Catch ex As IOException
            Return 0
        Catch ex As UnauthorizedAccessException
            Return 0
        End Try
    End Function

    Public Function GetPrivateProfileSectionNames(ByVal lpszReturnBuffer() As Byte, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim names As New StringBuilder
        For Each section As KeyValuePair(Of String, List(Of String())) In ReadIni(lpFileName)
            names.Append(section.Key & vbNullChar)
        Next
        Dim bytes As Byte() = IniEncoding.GetBytes(names.ToString())
        Dim length As Integer = Math.Min(bytes.Length, nSize - 2)
        Array.Copy(bytes, lpszReturnBuffer, length)
        lpszReturnBuffer(length) = 0
        lpszReturnBuffer(length + 1) = 0
        Return length
    End Function

    ''' <summary>
    ''' Opens the file or address with the desktop's handler; above 32 means it started.
    ''' </summary>
    Public Function ShellExecute(ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
        Try
            Process.Start(New ProcessStartInfo(lpFile, lpParameters) With {.UseShellExecute = True})
            Return 42
        Catch ex As Exception
            Return 2
        End Try
    End Function
End Module
