''' <summary>
''' Answers the dialogs a test opens, in turn. A plain answer goes to the next modal dialog: it is
''' typed into the dialog's text box (when it has one) and its OK (accept) button pressed. An
''' answer "[Text]" presses the shown button of that text on any shown window, once it is enabled.
''' </summary>
Public Class DialogAnswers
    Implements IDisposable

    Private ReadOnly Answers As Queue(Of String)
    Private ReadOnly Watch As New Timer With {.Interval = 200}
    Public ReadOnly Seen As New List(Of String)
    ''' <summary>
    ''' The texts of each window answered, its controls' texts joined by " | ".
    ''' </summary>
    Public ReadOnly Texts As New List(Of String)

    Public Sub New(ByVal ParamArray answers() As String)
        Me.Answers = New Queue(Of String)(answers)
        AddHandler Watch.Tick, AddressOf Answer
        Watch.Start()
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        If Answers.Count = 0 Then Exit Sub
        If Answers.Peek.StartsWith("[") Then
            For Each window As Form In Application.OpenForms
                For Each button As Button In AllControls(window).OfType(Of Button)()
                    If "[" & button.Text.Replace("&", "") & "]" = Answers.Peek And window.Visible And button.Visible And button.Enabled Then
                        Seen.Add(window.Text & ": " & Answers.Dequeue)
                        Texts.Add(String.Join(" | ", AllTexts(window)))
                        ' Pressed after this tick, so a dialog that the button opens does not hold the timer.
                        window.BeginInvoke(New MethodInvoker(AddressOf button.PerformClick))
                        Exit Sub
                    End If
                Next
            Next
            Exit Sub
        End If
        For Each dialog As Form In Application.OpenForms
            If dialog.Modal And dialog.Visible Then
                Dim text As String = Answers.Dequeue
                Seen.Add(dialog.Text & ": " & String.Join(" ", AllTexts(dialog)))
                For Each box As TextBox In AllControls(dialog).OfType(Of TextBox)()
                    box.Text = text
                Next
                If dialog.AcceptButton IsNot Nothing Then
                    dialog.AcceptButton.PerformClick()
                Else
                    AllControls(dialog).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "OK").PerformClick()
                End If
                Exit Sub
            End If
        Next
    End Sub

    Private Shared Function AllControls(ByVal parent As Control) As List(Of Control)
        Dim found As New List(Of Control)
        For Each child As Control In parent.Controls
            found.Add(child)
            found.AddRange(AllControls(child))
        Next
        Return found
    End Function

    Private Shared Function AllTexts(ByVal parent As Control) As IEnumerable(Of String)
        Return AllControls(parent).Select(Function(c) c.Text)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Watch.Dispose()
    End Sub
End Class
