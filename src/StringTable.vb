''' <summary>
''' The program's hidden strings. Each id stands for a text that is not part of this source; the
''' id's token stands in its place.
''' </summary>
Public NotInheritable Class StringTable

    Public Shared Function GetString(ByVal id As Integer) As String
        Return id.ToString
    End Function

End Class
