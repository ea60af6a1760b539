''' <summary>
''' The program's name for texts shown to the user.
''' </summary>
Public NotInheritable Class TextHelper

    Public Shared Function GetAppText() As String
        Return Application.ProductName
    End Function

    ''' <summary>
    ''' The program's name followed by the text.
    ''' </summary>
    Public Shared Function GetAppText(ByVal text As String) As String
        Return Application.ProductName & " " & text
    End Function

    ''' <summary>
    ''' True when a developer runs the program under the debugger.
    ''' </summary>
    Public Shared ReadOnly Property IsDeveloperUser As Boolean
        Get
            Return Debugger.IsAttached
        End Get
    End Property

End Class
