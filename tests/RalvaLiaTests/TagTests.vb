Public Class TagTests

    Private Shared Function Copy(ByVal name As String) As String
        ' Named as the program names an MP3 it makes: its extension is a StringTable placeholder.
        Dim target As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & StringTable.ei(-2117260956))
        File.Copy(Path.Combine(DataDir, name), target)
        Return target
    End Function

    <Fact>
    Public Sub TagfrmReadsAndSavesTheTagsOfAnMp3()
        Dim file As String = Copy("tagged.mp3")
        OnUi(Sub()
                 Dim editor As New tagfrm
                 editor.filetoedit = file
                 editor.Show()
                 Assert.Equal("Sine", editor.titleText.Text)
                 Assert.Equal("Tester", editor.artistText.Text)
                 editor.titleText.Text = "Square"
                 editor.albumText.Text = "Waves"
                 editor.Controls.OfType(Of Button)().Single(Function(b) b.Text = "Enregistrer").PerformClick()
             End Sub)

        OnUi(Sub()
                 Dim reread As New tagfrm
                 reread.filetoedit = file
                 reread.Show()
                 Assert.Equal(New String() {"Square", "Tester", "Waves"}, New String() {reread.titleText.Text, reread.artistText.Text, reread.albumText.Text})
                 reread.Close()
             End Sub)
    End Sub

    Private Shared Function ShowTags(ByVal file As String, ByVal genre As String, ByVal year As UInteger) As tagfrm
        Using mp3 As TagLib.File = TagLib.File.Create(file, "taglib/mp3", TagLib.ReadStyle.Average)
            mp3.Tag.Genres = New String() {genre}
            mp3.Tag.Year = year
            mp3.Save()
        End Using
        Dim editor As tagfrm = Nothing
        OnUi(Sub()
                 editor = New tagfrm
                 editor.filetoedit = file
                 editor.Show()
             End Sub)
        Return editor
    End Function

    <Fact>
    Public Sub TagfrmShowsGenresByTheirStandardNumberAndTheFieldsAfterAGenrePastItsList()
        Dim file As String = Copy("tagged.mp3")
        Assert.Equal("Chanson", ShowTags(file, "Chanson", 0).genreText.Text)
        Assert.Equal("2001", ShowTags(file, "Goa", 2001).yearText.Text)
    End Sub

    <Fact>
    Public Sub Id3TagReaderBuildsTheNameFromArtistAndTitleOrKeepsTheGivenOne()
        Dim reader As New Id3TagReader
        Assert.Equal("Tester" & StringTable.GetString(-2117260942) & "Sine" & StringTable.GetString(-2117260956), reader.GetArtistAndTitle(Copy("tagged.mp3"), "given.mp3"))
        Assert.Equal("given.mp3", reader.GetArtistAndTitle(Copy("untagged.mp3"), "given.mp3"))
    End Sub

End Class
