''' <summary>
''' Reports progress as a current count and a total, plus a percent.
''' </summary>
Public Delegate Sub ProgressHandler(ByVal source As ProgressSource, ByVal current As Long, ByVal total As Long, ByVal percent As Integer)

''' <summary>
''' A source of progress reports.
''' </summary>
Public Class ProgressSource
    Public Event Progress As ProgressHandler
End Class
