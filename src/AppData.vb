''' <summary>
''' The program's data: one DataSet, stored as one file beside the program (tables Options, eBay,
''' Websites and Log). GetDBStuff loads it.
''' </summary>
Module AppData

    Public dsSettings As DataSet

    ''' <summary>
    ''' Returns the index of the first row of the table whose column holds the value, or -1.
    ''' Deleted rows are passed over.
    ''' </summary>
    Public Function Find_Database_Item(ByVal table As String, ByVal column As String, ByVal value As String) As Integer
        Dim i As Integer
        For i = 0 To dsSettings.Tables(table).Rows.Count - 1
            If dsSettings.Tables(table).Rows(i).RowState <> DataRowState.Deleted Then
                If CStr(dsSettings.Tables(table).Rows(i).Item(column)) = value Then Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Writes the data file, schema included.
    ''' </summary>
    Public Sub SaveStuff()
        dsSettings.AcceptChanges()
        dsSettings.WriteXml(AppDomain.CurrentDomain.BaseDirectory & pDBFileName, XmlWriteMode.WriteSchema)
    End Sub

End Module
