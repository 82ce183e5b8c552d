Imports System.Threading

Public Class ConverterLocator
    Private myConverter As avLib.converter
    Private myDecoderManagerThread As System.Threading.Thread

    Public Sub UseConverterFile(ByVal filenameIn As String)
        If System.IO.File.Exists(filenameIn) = True Then
            Dim initResult As Long = 0
            Dim initInfo As Long = 0
            myConverter = New avLib.converter
            myConverter.init(filenameIn, initResult, initInfo)
            myConverter.unloadBass()

            If initResult > -1 Then
                AppState.ConverterPath = filenameIn
                AppState.HasConverter = True
            Else
                AppState.ConverterPath = String.Empty
                AppState.HasConverter = False
            End If
        End If
    End Sub

    Private Sub searchConverter()
        Dim path As String
        path = Environment.GetFolderPath(Environment.SpecialFolder.System)
        If Right(path, 1) <> "\" Then
            path = path & "\"
        End If

        path = path & "converter.exe"


        If System.IO.File.Exists(path) = True Then 'moze byc w windows explorer
            Dim initResult As Long = 0
            Dim initInfo As Long = 0
            myConverter = New avLib.converter
            myConverter.init(path, initResult, initInfo)
            myConverter.unloadBass()

            If initResult > -1 Then
                AppState.ConverterPath = path
                AppState.HasConverter = True
            End If
        Else
            path = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) 'program files moze jest tutaj
            If Right(path, 1) <> "\" Then
                path = path & "\"
            End If

            Dim directoryInfo As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(path)
            For Each fileInfo As System.IO.FileInfo In directoryInfo.GetFiles()
                If fileInfo.Name.ToLower = "converter.exe" Then
                    AppState.ConverterPath = fileInfo.FullName
                    AppState.HasConverter = True
                End If
            Next


            For Each di As System.IO.DirectoryInfo In directoryInfo.GetDirectories()
                searchConverterInner(di.FullName)
                If AppState.HasConverter = True Then
                    Exit For
                End If
            Next

        End If

        'zczytaj czy istnieje sprawdz czy dziala
        Dim checkResult As Long = 0
        Dim checkInfo As Long = 0
        myConverter = New avLib.converter
        myConverter.init(AppState.ConverterPath, checkResult, checkInfo)
        myConverter.unloadBass()

        If checkResult > -1 Then
            Try
                IO.File.Copy(AppState.ConverterPath, AppStorage.AppFolder & "converter.exe", True)
                AppState.ConverterPath = AppStorage.AppFolder & "converter.exe"
            Catch ex As Exception

            End Try
        End If
    End Sub

    Public Sub StartSearch()
        myDecoderManagerThread = New System.Threading.Thread(AddressOf searchConverter)
        myDecoderManagerThread.Name = "Decoder Search Thread" 'nazwa dla tego watku
        myDecoderManagerThread.IsBackground = True
        myDecoderManagerThread.Start()
    End Sub

    Private Sub searchConverterInner(ByVal directoryPath As String)
        Try
            Dim directoryInfo As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(directoryPath)
            For Each fileInfo As System.IO.FileInfo In directoryInfo.GetFiles()
                If fileInfo.Name.ToLower = "converter.exe" Then
                    AppState.ConverterPath = fileInfo.FullName
                    AppState.HasConverter = True
                End If
            Next

            If AppState.HasConverter = True Then
                Exit Sub
            End If

            Dim directory As System.IO.DirectoryInfo
            Dim directoryInfoArray As System.IO.DirectoryInfo() = directoryInfo.GetDirectories()
            For Each directory In directoryInfoArray
                searchConverterInner(directory.FullName)
            Next

            If AppState.HasConverter = True Then
                Exit Sub
            End If
        Catch ex As Exception

        End Try

    End Sub
End Class
