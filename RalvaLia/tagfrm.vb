''' <summary>
''' Loads the ID3 tag fields of the file named by filetoedit into text boxes and a genre combo, lets
''' the user edit them, and writes them back as a version 2 tag. The caller must set filetoedit
''' before the form loads, because Load links the shared tag object to that path. Any error during
''' loading shows its message and closes the form. The first button copies every field back, saves
''' and closes. The second button closes without writing.
''' </summary>
Public Class tagfrm

    Dim theTag As ID3COM.ID3ComTag
    Public indexTag As Integer
    Public filetoedit As String

    Public Sub New()
        theTag = New ID3COM.ID3ComTagClass
        InitializeComponent()
    End Sub

    Private Sub tagfrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            theTag.Link(filetoedit)

            Dim hasTag As Boolean
            hasTag = theTag.HasV1Tag
            If hasTag = False Then
                hasTag = theTag.HasV2Tag
            End If

            Me.titleText.Text = theTag.Title
            Me.albumText.Text = theTag.Album
            Me.artistText.Text = theTag.Artist
            ' The combo item position is the genre number here and on save, so reordering items
            ' changes what gets written. A number past the list (255: none) shows item 1.
            If theTag.Genre < Me.genreText.Items.Count Then
                Me.genreText.SelectedIndex = theTag.Genre
            Else
                Me.genreText.SelectedIndex = 1
            End If

            Me.TrackText.Text = theTag.Track
            Me.yearText.Text = theTag.Year
            Me.commentText.Text = theTag.Comment

            ' An empty year falls back to the current year, so saving writes a year even when the
            ' file had none.
            If Me.yearText.Text = String.Empty Then
                Me.yearText.Text = Now.Year.ToString
            End If

            If Me.genreText.Text = String.Empty Then
                Me.genreText.SelectedIndex = 1
            End If
        Catch ex1 As Exception
            MsgBox(ex1.Message.ToString())
            Me.Close()
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        theTag.Title = Me.titleText.Text
        theTag.Album = Me.albumText.Text
        theTag.Artist = Me.artistText.Text
        theTag.Genre = Me.genreText.SelectedIndex
        ' Val turns non-numeric track text into 0 instead of throwing, and "7/12" gives 7.
        theTag.Track = Val(Me.TrackText.Text)
        theTag.Year = Me.yearText.Text
        theTag.Comment = Me.commentText.Text
        theTag.SaveV2Tag()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
