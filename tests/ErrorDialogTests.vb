Public Class ErrorDialogTests

    Private ReadOnly AppName As String = StringTable.GetString(-1273500179)

    <Fact>
    Public Sub ShowMessageShowsItsTextsWithDefaultDetails()
        Dim result As DialogResult
        Using answers As New DialogAnswers("[" & StringTable.GetString(-1273519893) & "]")
            result = ErrorDialog.ShowMessage("Title of " & AppName, "Summary", "Message of " & AppName)

            Dim shown As String = answers.Texts.Single
            Assert.Contains("Title of " & TextHelper.GetAppText() & " | Summary | Message of " & TextHelper.GetAppText(), shown)
            Assert.Contains(StringTable.GetString(-1273500267), shown)
            Assert.Contains("Operating system: ", shown)
        End Using
        Assert.Equal(DialogResult.OK, result)
    End Sub

    <Theory>
    <InlineData(MessageBoxButtons.YesNoCancel, -1273499993, DialogResult.Yes)>
    <InlineData(MessageBoxButtons.YesNo, -1273499983, DialogResult.No)>
    <InlineData(MessageBoxButtons.AbortRetryIgnore, -1273499953, DialogResult.Ignore)>
    <InlineData(MessageBoxButtons.RetryCancel, -1273499942, DialogResult.Retry)>
    Public Sub EachLayoutReturnsThePressedButton(ByVal buttons As MessageBoxButtons, ByVal pressed As Integer, ByVal expected As DialogResult)
        Using answers As New DialogAnswers("[" & StringTable.GetString(pressed) & "]")
            Assert.Equal(expected, ErrorDialog.ShowMessageWithDetails("Title", "Summary", "Message", "Details given", buttons, MessageBoxIcon.Question, DefaultButton.None))
            Assert.Contains("Message | Details given", answers.Texts.Single)
        End Using
    End Sub

    <Fact>
    Public Sub AnExceptionsDetailsCarryItsTypeAndInnerException()
        Dim failure As New InvalidOperationException("outer failure", New IOException("inner failure"))
        Using answers As New DialogAnswers("[" & StringTable.GetString(-1273519886) & "]")
            Assert.Equal(DialogResult.Cancel, ErrorDialog.ShowExceptionMessage("Title", "Summary", "Message", failure, MessageBoxButtons.OKCancel, MessageBoxIcon.Error, DefaultButton.Button2))

            Dim shown As String = answers.Texts.Single
            Assert.Contains("System.InvalidOperationException: outer failure", shown)
            Assert.Contains("Inner exception:" & Environment.NewLine & "System.IO.IOException: inner failure", shown)
        End Using
    End Sub

End Class
