Public Class NoticeTests

    Public Sub New()
        MainWindow()
    End Sub

    <Fact>
    Public Sub TheDeleteLinkOfANoticeDeletesTheFile()
        Dim file As String = Path.GetTempFileName()
        OnUi(Sub()
                 Dim notices As New NotificationManager
                 notices.ShowNotification("name", file, 10, 4, Nothing)
                 Dim notice As notificationFrm = OpenForm(Of notificationFrm)(Function(f) f.mMessage = file)
                 Click(notice.DeleteLabel)
                 Assert.False(notice.Visible)
             End Sub)

        Assert.False(IO.File.Exists(file))
    End Sub

End Class
