Imports System.Reflection

Public Class MainWindowTests

    Private ReadOnly Opened As String = Path.Combine(Path.GetTempPath(), "dupchecker-tests-opened.txt")

    ''' <summary>
    ''' Puts the shell stand-in on the PATH; what the program asks it to open is recorded.
    ''' </summary>
    Public Sub New()
        TestHost.StartProgram()
        ' A window handle, as a shown window has (the list's selection and closing need one).
        Assert.NotEqual(IntPtr.Zero, gMainForm.Handle)
        If File.Exists(Opened) Then File.Delete(Opened)
        Environment.SetEnvironmentVariable("SHELL_OPEN_LOG", Opened)
        Dim shell As String = Path.Combine(TestHost.RepoFolder(), "stubs", "shell")
        If Not Environment.GetEnvironmentVariable("PATH").StartsWith(shell) Then
            Environment.SetEnvironmentVariable("PATH", shell & ":" & Environment.GetEnvironmentVariable("PATH"))
        End If
    End Sub

    Private Function OpenedSoFar() As String
        Dim until As Date = Now.AddSeconds(5)
        Do Until File.Exists(Opened) Or Now > until
            Threading.Thread.Sleep(100)
        Loop
        Return If(File.Exists(Opened), File.ReadAllText(Opened), String.Empty)
    End Function

    Private Sub Handle(ByVal handler As String)
        GetType(frmMain).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(gMainForm, {gMainForm, EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub TheLogIsShownCopiedAndCleared()
        clsIEDocument.SetTextEx("first line", 1, -1)
        clsIEDocument.SetTextEx("second line", 3, -1)
        clsIEDocument.Flush()

        Handle("mnuLogShowInNotepad_Click")
        Dim shown As String = OpenedSoFar()
        Assert.Contains("Log.txt", shown)
        Assert.Contains("second line", File.ReadAllText(AppDomain.CurrentDomain.BaseDirectory & "LogFiles\Log.txt"))

        Handle("CopyToClipboardToolStripMenuItem_Click")
        Assert.Contains("first line" & vbNewLine, Clipboard.GetText)

        Handle("ClearLogToolStripMenuItem_Click")
        Assert.Equal(0, gMainForm.lstLog.Items.Count)
        GetDBStuff()
        Assert.Equal(0, AppData.dsSettings.Tables("Log").Rows.Count)
    End Sub

    <Fact>
    Public Sub DoubleClickingALogLineOpensTheQuotedName()
        Dim saved As String = Path.Combine(TestHost.ProgramFolder, "saved page.txt")
        File.WriteAllText(saved, "page")
        clsIEDocument.SetTextEx("The page was saved in """ & saved & """.", 3, -1)
        Assert.NotEqual(IntPtr.Zero, gMainForm.lstLog.Handle)
        gMainForm.lstLog.Items(0).Selected = True

        Handle("lstLog_DoubleClick")

        Assert.Equal(saved & vbLf, OpenedSoFar())
    End Sub

    <Fact>
    Public Sub ExitStoresTheData()
        Options()("LogMax") = "777"

        Handle("ExitToolStripMenuItem_Click")
        ' The quit message that Exit posts ends here, not in a later test's dialog.
        Application.DoEvents()

        GetDBStuff()
        Assert.Equal("777", Options()("LogMax"))
    End Sub

End Class
