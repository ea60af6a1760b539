''' <summary>
''' Reports progress as a current count and a total, plus a percent.
''' </summary>
Public Delegate Sub ProgressHandler(ByVal source As p, ByVal current As Long, ByVal total As Long, ByVal percent As Integer)
