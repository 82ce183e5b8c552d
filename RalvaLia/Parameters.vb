''' <summary>
''' A settings form over values shared in NetworkHelpers. The size limit and timeout are written
''' back as soon as their numeric controls change, and the folder as soon as one is browsed. The
''' parameter list is only written when Save is pressed, which then calls SaveSettings and closes
''' the form. Load fills the controls from the kept values and the labels from Messages.Langue.
''' </summary>
Public Class parameters
    ' Building the form sets each control's default, which its handler applies at once: the values
    ' in force are kept first, for Load to show.
    Private ReadOnly storedSizeLimit As Long = NetworkHelpers.SizeLimit
    Private ReadOnly storedTimeout As Long = NetworkHelpers.DefaultTimeout

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' Splits on carriage return only, matching the vbCr that Load appends after each item, so
        ' "a" vbCr "b" vbCr gives "a", "b" and a final empty string.
        NetworkHelpers.ParamList.SetItems(AdsTextBox.Text.Split(vbCr))
        NetworkHelpers.SaveSettings()
        Me.Close()
    End Sub

    Private Sub parameters_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PathTextBox.Text = NetworkHelpers.DataFolder
        ' Setting Value raises ValueChanged, which writes this same kept value back to SizeLimit.
        SizeLimitNumeric.Value = New Decimal(storedSizeLimit)
        TimeoutNumeric.Value = New Decimal(storedTimeout)
        HeaderLabel.Text = Messages.Langue(40)
        SizeLimitLabel.Text = Messages.Langue(41)
        TimeoutLabel.Text = Messages.Langue(42)
        TimeoutUnitLabel.Text = Messages.Langue(43)
        AdsTextBox.Text = String.Empty
        For i = 0 To NetworkHelpers.ParamList._items.Count - 1
            AdsTextBox.Text += NetworkHelpers.ParamList._items(i) + vbCr
        Next
    End Sub

    Private Sub SizeLimitNumeric_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SizeLimitNumeric.ValueChanged
        ' Takes effect at once, without waiting for Save.
        NetworkHelpers.SizeLimit = Convert.ToInt64(SizeLimitNumeric.Value)
    End Sub

    Private Sub BrowseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseButton.Click
        FolderDialog.ShowDialog()
        ' The dialog's result is not checked, and an empty path leaves the current folder in
        ' place.
        If FolderDialog.SelectedPath <> String.Empty Then
            NetworkHelpers.DataFolder = FolderDialog.SelectedPath
        End If
        ' Runs whether or not a folder was picked, and before the text box shows the folder.
        NetworkHelpers.EnsureTrailingSeparator()
        PathTextBox.Text = NetworkHelpers.DataFolder
    End Sub

    Private Sub TimeoutNumeric_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeoutNumeric.ValueChanged
        NetworkHelpers.DefaultTimeout = Convert.ToInt64(TimeoutNumeric.Value)
    End Sub
End Class
