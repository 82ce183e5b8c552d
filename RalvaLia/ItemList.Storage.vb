Partial Public Class ItemList

    ''' <summary>
    ''' The list is kept through AppStorage: its count and one key an item, in this section.
    ''' </summary>
    Private Const Section As String = "ParamList"

    ''' <summary>
    ''' Loads the stored list into _items.
    ''' </summary>
    Public Sub set_param_list()
        _items.Clear()
        Dim count As Integer = CInt(Val(AppStorage.ReadIniValue(Section, "Count")))
        For index As Integer = 0 To count - 1
            _items.Add(AppStorage.ReadIniValue(Section, index.ToString()))
        Next
    End Sub

    ''' <summary>
    ''' Replaces the list with items and saves it. An INI value holds no line break, so line feeds
    ''' are left out.
    ''' </summary>
    Public Sub SetItems(ByVal items As String())
        _items.Clear()
        For Each item As String In items
            _items.Add(item.Replace(vbLf, String.Empty))
        Next
        For index As Integer = 0 To _items.Count - 1
            AppStorage.WriteIniValue(Section, index.ToString(), CStr(_items(index)))
        Next
        AppStorage.WriteIniValue(Section, "Count", _items.Count.ToString())
    End Sub

End Class
