' Stand-in for the ID3COM component (ID3 tag reading and writing over COM), which cannot be had
' here. It hands the real work on to the NuGet package TagLibSharp.
Imports System.Runtime.InteropServices

Namespace ID3COM
    <ComImport(), Guid("1C7E1C1C-4B3F-4E37-9E55-2A6B3F0C7A11"), CoClass(GetType(ID3ComTagClass))>
    Public Interface ID3ComTag
        Sub Link(ByVal fileName As String)
        ReadOnly Property HasV1Tag As Boolean
        ReadOnly Property HasV2Tag As Boolean
        Property Title As String
        Property Artist As String
        Property Album As String
        Property Comment As String
        Property Year As String
        Property Track As Integer
        ''' <summary>The ID3v1 genre number; 255 when there is none.</summary>
        Property Genre As Integer
        Sub SaveV2Tag()
    End Interface

    Public Class ID3ComTagClass
        Implements ID3ComTag

        Private _fileName As String
        Private _tagTypes As TagLib.TagTypes

        Public Sub Link(ByVal fileName As String) Implements ID3ComTag.Link
            Using file As TagLib.File = TagLib.File.Create(fileName, "taglib/mp3", TagLib.ReadStyle.Average)
                _fileName = fileName
                _tagTypes = file.TagTypesOnDisk
                Dim tag As TagLib.Tag = file.Tag
                Title = If(tag.Title, String.Empty)
                Artist = If(tag.FirstPerformer, String.Empty)
                Album = If(tag.Album, String.Empty)
                Comment = If(tag.Comment, String.Empty)
                Year = If(tag.Year = 0, String.Empty, tag.Year.ToString())
                Track = CInt(tag.Track)
                Genre = If(tag.FirstGenre Is Nothing, 255, TagLib.Genres.AudioToIndex(tag.FirstGenre))
            End Using
        End Sub

        Public ReadOnly Property HasV1Tag As Boolean Implements ID3ComTag.HasV1Tag
            Get
                Return (_tagTypes And TagLib.TagTypes.Id3v1) <> 0
            End Get
        End Property

        Public ReadOnly Property HasV2Tag As Boolean Implements ID3ComTag.HasV2Tag
            Get
                Return (_tagTypes And TagLib.TagTypes.Id3v2) <> 0
            End Get
        End Property

        Public Property Title As String Implements ID3ComTag.Title
        Public Property Artist As String Implements ID3ComTag.Artist
        Public Property Album As String Implements ID3ComTag.Album
        Public Property Comment As String Implements ID3ComTag.Comment
        Public Property Year As String Implements ID3ComTag.Year
        Public Property Track As Integer Implements ID3ComTag.Track
        Public Property Genre As Integer Implements ID3ComTag.Genre

        Public Sub SaveV2Tag() Implements ID3ComTag.SaveV2Tag
            Using file As TagLib.File = TagLib.File.Create(_fileName, "taglib/mp3", TagLib.ReadStyle.Average)
                Dim tag As TagLib.Tag = file.GetTag(TagLib.TagTypes.Id3v2, True)
                tag.Title = Title
                tag.Performers = New String() {Artist}
                tag.Album = Album
                tag.Comment = Comment
                tag.Year = CUInt(Val(Year))
                tag.Track = CUInt(Math.Max(Track, 0))
                Dim genreName As String = If(Genre >= 0 AndAlso Genre < 255, TagLib.Genres.IndexToAudio(CByte(Genre)), Nothing)
                tag.Genres = If(genreName Is Nothing, New String() {}, New String() {genreName})
                file.Save()
                _tagTypes = file.TagTypesOnDisk
            End Using
        End Sub
    End Class
End Namespace
