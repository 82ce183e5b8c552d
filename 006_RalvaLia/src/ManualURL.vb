Public Class ManualURL

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each load clears the links and replaces the designer captions with Messages texts.
    ''' </summary>
    Private Sub ManualURL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.UrlTextBox.Text = String.Empty
        Me.Text = Messages.jr(79)
        Me.CloseButton.Text = Messages.jr(46)
        Me.TitleLabel.Text = Messages.jr(80)
        Me.ConfirmButton.Text = Messages.jr(81)
    End Sub
End Class
