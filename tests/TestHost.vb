Imports System.Diagnostics

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Sets up the program as Sub Main does, without running it: a main window (not shown) and a
''' fresh data file. Starts the stand-in internet and an SMTP server on this machine when a test
''' asks for them.
''' </summary>
Public Module TestHost

    Public ReadOnly DataFile As String = AppDomain.CurrentDomain.BaseDirectory & pDBFileName
    ''' <summary>
    ''' The folder the program writes its files in (under the test runner, BaseDirectory has no
    ''' closing separator).
    ''' </summary>
    Public ReadOnly ProgramFolder As String = Path.GetDirectoryName(DataFile)
    Public Const InternetPort As Integer = 18899
    Public Const SmtpPort As Integer = 18825
    Private Internet As Process
    Private Smtp As Process
    Private ReadOnly Mails As New System.Text.StringBuilder

    ''' <summary>
    ''' A new main window and a data file with the defaults.
    ''' </summary>
    Public Sub StartProgram()
        If File.Exists(DataFile) Then File.Delete(DataFile)
        gMainForm = New frmMain
        gPopup = gMainForm.DesktopPopup
        GetDBStuff()
    End Sub

    Public Function Options() As DataRow
        Return AppData.dsSettings.Tables("Options").Rows(0)
    End Function

    Public Function RepoFolder() As String
        Dim folder As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until Directory.Exists(Path.Combine(folder.FullName, "stubs"))
            folder = folder.Parent
        Loop
        Return folder.FullName
    End Function

    ''' <summary>
    ''' Starts stubs/internet.py once and points the Proxy settings at it.
    ''' </summary>
    Public Sub UseInternet()
        If Internet Is Nothing Then
            Internet = StartPython(Path.Combine(RepoFolder(), "stubs", "internet.py") & " " & InternetPort, InternetPort, False)
        End If
        Options()("eBayUseWPs") = "True"
        Options()("ProxyAddress") = "127.0.0.1"
        Options()("ProxyPort") = InternetPort.ToString
    End Sub

    ''' <summary>
    ''' Starts Python's debugging SMTP server once and points the E-Mail settings at it.
    ''' </summary>
    Public Sub UseSmtp()
        If Smtp Is Nothing Then
            Smtp = StartPython("-u -W ignore -m smtpd -n -c DebuggingServer 127.0.0.1:" & SmtpPort, SmtpPort, True)
            AddHandler Smtp.OutputDataReceived, Sub(sender, e)
                                                    SyncLock Mails
                                                        Mails.AppendLine(e.Data)
                                                    End SyncLock
                                                End Sub
            Smtp.BeginOutputReadLine()
        End If
        SyncLock Mails : Mails.Clear() : End SyncLock
        Options()("MailServer") = "127.0.0.1"
        Options()("MailPort") = SmtpPort.ToString
        Options()("MailAddress") = "owner@sample.test"
    End Sub

    ''' <summary>
    ''' What the SMTP server received since UseSmtp, after waiting for the text to arrive.
    ''' </summary>
    Public Function ReceivedMail(ByVal expected As String) As String
        Dim until As Date = Now.AddSeconds(10)
        Do
            SyncLock Mails
                If Mails.ToString.Contains(expected) Or Now > until Then Return Mails.ToString
            End SyncLock
            Threading.Thread.Sleep(100)
        Loop
    End Function

    ''' <summary>
    ''' Starts a Python server and waits until it takes connections; it ends with the tests.
    ''' </summary>
    Private Function StartPython(ByVal arguments As String, ByVal port As Integer, ByVal readOutput As Boolean) As Process
        Dim info As New ProcessStartInfo("python3", arguments)
        info.UseShellExecute = False
        info.RedirectStandardOutput = readOutput
        Dim started As Process = Process.Start(info)
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub(sender, e) If Not started.HasExited Then started.Kill()
        Dim until As Date = Now.AddSeconds(15)
        Do
            Try
                Using client As New Net.Sockets.TcpClient("127.0.0.1", port)
                End Using
                Return started
            Catch ex As Net.Sockets.SocketException When Now < until
                Threading.Thread.Sleep(100)
            End Try
        Loop
    End Function

End Module
