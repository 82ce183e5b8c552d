''' <summary>
''' Stand-in for the obfuscator's string table, which is not part of the sources. Each id gives a
''' placeholder made from the id alone, the same text for the same id: no table, no decoding.
''' </summary>
Friend Module StringTable

    Public Function ei(ByVal id As Integer) As String
        Return "[" & id.ToString() & "]"
    End Function

    Public Function GetString(ByVal id As Integer) As String
        Return ei(id)
    End Function

End Module
