''' <summary>
''' Queues each URL typed into UrlTextBox as a new DownloadTask in AppState.PendingItems, then
''' closes the form. Load clears the box and fills the captions from Messages.Langue.
''' </summary>
Public Class ManualURL

    ''' <summary>
    ''' Each non-empty line becomes a download, its format taken from the URL's extension.
    ''' </summary>
    Private Sub ConfirmButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfirmButton.Click
        For Each line As String In Me.UrlTextBox.Lines
            Dim url As String = line.Trim()
            If url.Length = 0 Then Continue For
            Dim format As String = System.IO.Path.GetExtension(url.Split("?"c)(0)).TrimStart("."c).ToLower()
            AppState.PendingItems.Add(New DownloadTask(0, 0, 0, format, url, String.Empty))
        Next
        Me.Close()
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub ManualURL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The box is cleared on every load, so earlier text never carries over.
        Me.UrlTextBox.Text = String.Empty
        Me.Text = Messages.Langue(79)
        Me.CloseButton.Text = Messages.Langue(46)
        Me.TitleLabel.Text = Messages.Langue(80)
        Me.ConfirmButton.Text = Messages.Langue(81)
    End Sub
End Class
