Public Class LanguageTests

    <Fact>
    Public Sub TheStartPutsTheLanguageFilesTextsOnTheMainWindow()
        Dim window As MainForm = MainWindow()
        OnUi(Sub()
                 Messages.LoadLangue("English")
                 Messages.setUILang()
                 Assert.Equal("File", window.MenuItem2.Text)
                 Assert.Equal("Exit", window.MenuItem7.Text)
                 Assert.Equal("File name", window.TreeListColumn1.Caption)
                 Assert.Equal("Start capture", window.ToolbarButton1.Text)
                 Assert.Equal("Extract the audio only", window.MenuItem25.Text)
             End Sub)
    End Sub

End Class
