''' <summary>
''' Shown on the first start, while no language is stored: lists the lang\*.lng files and stores
''' the chosen name under the section and key that NetworkHelpers.Initialize reads.
''' </summary>
Public Class FirstLanguage

    Private Sub FirstLanguage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LanguageList.Items.Clear()
        Dim folder As String = Application.StartupPath & "\lang\"
        If AppStorage.DirectoryExists(folder) Then
            For Each file As String In System.IO.Directory.GetFiles(folder, "*.lng")
                LanguageList.Items.Add(System.IO.Path.GetFileNameWithoutExtension(file))
            Next
        End If
        If LanguageList.Items.Count > 0 Then LanguageList.SelectedIndex = 0
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        If LanguageList.SelectedItem Is Nothing Then Return
        AppStorage.WriteIniValue(StringTable.ei(-2117261824), StringTable.ei(-2117261707), CStr(LanguageList.SelectedItem))
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
