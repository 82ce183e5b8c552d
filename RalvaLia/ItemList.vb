' Keeps items in an untyped ArrayList, created empty before set_param_list runs.
Partial Public Class ItemList

    Public _items As ArrayList

    Public Sub New()
        _items = New ArrayList()
        set_param_list()
    End Sub

End Class
