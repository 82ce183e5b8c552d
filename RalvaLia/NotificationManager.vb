Public Class NotificationSlot
    Public _isActive As Boolean = False
    Public _left As Long
    Public _top As Long
    Private gl_notificationFrm As RalvaLia.notificationFrm

    Public Sub Show(ByVal Ptitle As String, ByVal PmMessage As String, ByVal PTimeAlive As Long, ByVal Pmode As Long, ByVal Preference As NotificationManager, ByVal index As Integer, ByVal left As Integer, ByVal top As Integer, ByRef PtableElement As DownloadTask)
        gl_notificationFrm = New RalvaLia.notificationFrm
        gl_notificationFrm.mTitle = Ptitle
        gl_notificationFrm.mMessage = PmMessage
        gl_notificationFrm.TimeAlive = PTimeAlive
        gl_notificationFrm.mode = Pmode
        gl_notificationFrm.setReference(Preference)
        gl_notificationFrm.setElement(PtableElement)
        gl_notificationFrm.setIndex(index)
        _isActive = True
        gl_notificationFrm.Left = left
        gl_notificationFrm.Top = top

        _left = left
        _top = top

        gl_notificationFrm.Show()
    End Sub

    Public Sub SetTop(ByVal top2 As Long)
        _top = top2
        gl_notificationFrm.Top = top2
    End Sub


End Class

Public Class NotificationManager
    Private mynotifications() As NotificationSlot
    Private currentCountOfNotifications As Long = 0
    Private maxCountOfNotifications As Long

    Public Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Long)

    Public Sub ResetSlots()
        ReDim Me.mynotifications(currentCountOfNotifications)
        currentCountOfNotifications = 0
    End Sub

    Public Sub DeactivateSlot(ByVal index As Integer)
        mynotifications(index)._isActive = False
    End Sub


    Public Sub ShowNotification(ByVal Ptitle As String, ByVal PmMessage As String, ByVal PTimeAlive As Long, ByVal Pmode As Long, ByRef PtableElement As DownloadTask)
        If AppStorage.ShowNotifications = False Then Exit Sub

        'sprawdz czy jakies okno jest gdzies doallnie
        Dim doesAnyOBjectsAlive As Boolean = False
        For i As Integer = 0 To currentCountOfNotifications - 1
            If mynotifications(i)._isActive = True Then
                doesAnyOBjectsAlive = True
            End If
        Next

        If Not doesAnyOBjectsAlive Then 'gdy zadne nie istnieje
            ReDim Me.mynotifications(0)
            currentCountOfNotifications = 0
        End If

        ReDim Preserve Me.mynotifications(currentCountOfNotifications)
        Me.mynotifications(currentCountOfNotifications) = New NotificationSlot

        Dim upper As Long = 0
        upper = My.Computer.Screen.WorkingArea.Bottom

        For i As Integer = 0 To currentCountOfNotifications - 1
            If mynotifications(i)._isActive = True Then 'zmien aby kazdy z nich zawsze byl na gorze

                mynotifications(i).SetTop(mynotifications(i)._top - 118)

            End If
        Next

        Me.mynotifications(currentCountOfNotifications).Show(Ptitle, PmMessage, PTimeAlive, Pmode, Me, currentCountOfNotifications, My.Computer.Screen.WorkingArea.Right - 402 - 10, upper - 118, PtableElement)
        currentCountOfNotifications = currentCountOfNotifications + 1
    End Sub

    Public Sub Shutdown()
    End Sub
End Class
