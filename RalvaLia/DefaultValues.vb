Public Class DefaultValues
    Private Shared _flag1 As Boolean
    Private Shared _flag2 As Boolean
    Private Shared _count1 As Integer
    Private Shared _count2 As Integer
    Private Shared _count3 As Integer
    Private Shared _setting1 As Integer = 1
    Private Shared _setting2 As Integer = 4
    Private Shared _setting3 As Integer = 18
    Private Shared _setting4 As Integer = 8
    Private Shared _setting5 As Integer = 9
    ''' <summary>
    ''' Only _defaultTitle is reachable from other classes. It starts as String.Empty.
    ''' </summary>
    Friend Shared _defaultTitle As String = String.Empty

End Class
