''' <summary>
''' Texts for the error dialog's details and for reports.
''' </summary>
Public NotInheritable Class ExceptionFormatter

    ''' <summary>
    ''' The program's version and the system's; with includeMemory, the memory in use too.
    ''' </summary>
    Public Shared Function GetEnvironmentDetails(ByVal includeMemory As Boolean) As String
        Dim builder As New System.Text.StringBuilder
        builder.AppendLine("Application: " & Application.ProductName & " " & Application.ProductVersion)
        builder.AppendLine("Operating system: " & Environment.OSVersion.ToString)
        builder.AppendLine("Runtime: " & Environment.Version.ToString)
        builder.AppendLine("Culture: " & Globalization.CultureInfo.CurrentCulture.Name)
        If includeMemory Then builder.AppendLine("Memory in use: " & (GC.GetTotalMemory(False) \ 1024).ToString & " KB")
        Return builder.ToString
    End Function

    ''' <summary>
    ''' The exception's type, message and stack trace, then each inner exception in turn, then
    ''' the environment.
    ''' </summary>
    Public Shared Function FormatException(ByVal exception As Exception) As String
        Dim builder As New System.Text.StringBuilder
        Dim current As Exception = exception
        Do While current IsNot Nothing
            If current IsNot exception Then builder.AppendLine("Inner exception:")
            builder.AppendLine(current.GetType.FullName & ": " & current.Message)
            If current.StackTrace IsNot Nothing Then builder.AppendLine(current.StackTrace)
            builder.AppendLine()
            current = current.InnerException
        Loop
        builder.Append(GetEnvironmentDetails(True))
        Return builder.ToString
    End Function

    ''' <summary>
    ''' True for a build made without optimization (a debug build).
    ''' </summary>
    Public Shared Function IsDevelopmentBuild() As Boolean
        Dim debuggable As DebuggableAttribute = Attribute.GetCustomAttribute(GetType(ExceptionFormatter).Assembly, GetType(DebuggableAttribute))
        Return debuggable IsNot Nothing AndAlso debuggable.IsJITOptimizerDisabled
    End Function

End Class
