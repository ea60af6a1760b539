''' <summary>
''' The log writer: each line goes to the main window's log list and to the Log table.
''' Kinds: 1 progress, 2 result, 3 error.
''' </summary>
Public NotInheritable Class clsIEDocument

    ''' <summary>
    ''' Appends a line (row -1) or rewrites line row, and returns the line's index. The oldest
    ''' lines go once the log holds LogMax lines.
    ''' </summary>
    Public Shared Function SetTextEx(ByVal text As String, ByVal kind As Integer, ByVal row As Integer) As Integer
        Dim table As DataTable = AppData.dsSettings.Tables(DB.tLog)

        If row < 0 Or row >= table.Rows.Count Then
            Dim logMax As Integer = Val(AppData.dsSettings.Tables(DB.tFormInfo).Rows(0).Item("LogMax"))
            Do While table.Rows.Count > 0 And table.Rows.Count >= logMax
                table.Rows.RemoveAt(0)
                gMainForm.lstLog.Items.RemoveAt(0)
            Loop
            table.Rows.Add(table.NewRow)
            row = table.Rows.Count - 1
        End If

        table.Rows(row).Item("Time") = Format(Now, "yyyy-MM-dd HH:mm:ss")
        table.Rows(row).Item("Entry") = text
        table.Rows(row).Item("Kind") = kind.ToString
        ShowRow(table.Rows(row), row)
        Return row
    End Function

    ''' <summary>
    ''' Ends a batch of lines: the log is stored and the list shows its last line. No line is
    ''' dropped.
    ''' </summary>
    Public Shared Sub Flush()
        AppData.SaveStuff()
        If gMainForm.lstLog.Items.Count > 0 Then gMainForm.lstLog.EnsureVisible(gMainForm.lstLog.Items.Count - 1)
    End Sub

    ''' <summary>
    ''' Shows a Log table row in the log list, appended (index -1) or in place of line index.
    ''' </summary>
    Friend Shared Sub ShowRow(ByVal data As DataRow, ByVal index As Integer)
        Dim item As New ListViewItem(CStr(data.Item("Time")))
        item.SubItems.Add(CStr(data.Item("Entry")))
        Select Case Val(data.Item("Kind"))
            Case 2
                item.ForeColor = Color.DarkBlue
            Case 3
                item.ForeColor = Color.DarkRed
            Case Else
                item.ForeColor = Color.DimGray
        End Select

        If index < 0 Or index >= gMainForm.lstLog.Items.Count Then
            gMainForm.lstLog.Items.Add(item)
        Else
            gMainForm.lstLog.Items(index) = item
        End If
    End Sub

End Class
