''' <summary>
''' Stores the query passed to its constructor in _query; no shown member reads it back.
''' </summary>
Class ManagementObjectSearcher
    Private _query as SelectQuery

    Public Sub New(query As SelectQuery)
        _query = query
    End Sub
End Class

Class ManagementObject

End Class

Class SelectQuery
    Private _queryText As String

    Public Sub New(queryText As String)
        _queryText = queryText
    End Sub
End Class
