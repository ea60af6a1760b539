Imports System.Reflection

''' <summary>
''' The start as Sub Main runs it (trial dialog, splash, first-run Settings, log list), and the
''' trial's day count. The trial file is put back as it was after each test.
''' </summary>
Public Class StartTests
    Implements IDisposable

    Private ReadOnly TrialFile As String = Environment.GetFolderPath(Environment.SpecialFolder.System) & "\" & AppState.Encryption.Decrypt("21eB4C2CEA935600")
    Private ReadOnly TrialBefore As String

    Public Sub New()
        If File.Exists(TrialFile) Then TrialBefore = File.ReadAllText(TrialFile)
        WriteTrial(Now, Now)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If TrialBefore Is Nothing Then File.Delete(TrialFile) Else File.WriteAllText(TrialFile, TrialBefore)
    End Sub

    Private Sub WriteTrial(ByVal firstUse As Date, ByVal lastUse As Date)
        File.WriteAllText(TrialFile, AppState.Encryption.Encrypt(CStr(firstUse) & "|" & CStr(lastUse)))
    End Sub

    ''' <summary>
    ''' Runs the start with the dialogs answered, then closes the window again.
    ''' </summary>
    Private Function Start(ByVal ParamArray answers() As String) As List(Of String)
        gMainForm = New frmMain
        gPopup = gMainForm.DesktopPopup
        Using answering As New DialogAnswers(answers)
            gMainForm.Show()
            Assert.True(gMainForm.Visible)
            gMainForm.Close()
            Application.DoEvents()
            Return answering.Seen
        End Using
    End Function

    <Fact>
    Public Sub AFirstStartCreatesTheDataFileAndOpensSettings()
        If File.Exists(TestHost.DataFile) Then File.Delete(TestHost.DataFile)

        Dim seen As List(Of String) = Start("[Evaluate]", "[OK]")

        Assert.Equal({gMainForm.Text & "BC9E477b: [Evaluate]", "Settings: [OK]"}, seen)
        Assert.True(File.Exists(TestHost.DataFile))
    End Sub

    <Fact>
    Public Sub ALaterStartFillsTheLogList()
        TestHost.StartProgram()
        clsIEDocument.SetTextEx("from the last run", 2, -1)
        clsIEDocument.Flush()

        Dim seen As List(Of String) = Start("[Evaluate]")

        Assert.Single(seen)
        Assert.Equal("from the last run", gMainForm.lstLog.Items(0).SubItems(1).Text)
    End Sub

    <Fact>
    Public Sub ADamagedDataFileIsResetWithABackup()
        File.WriteAllText(TestHost.DataFile, "<DupChecker><Options>")
        Dim backups As String = AppDomain.CurrentDomain.BaseDirectory & "Backups"
        If Directory.Exists(backups) Then Directory.Delete(backups, True)

        Start("[Yes]", "[Evaluate]")

        Assert.Equal("<DupChecker><Options>", File.ReadAllText(Directory.GetFiles(backups, "BadDBBackup*.mdf").Single))
        Assert.Equal("1000", Options()("LogMax"))
        ' The fresh file is kept as the day's backup.
        Assert.Single(Directory.GetFiles(backups, "DBBackup*.xml"))
    End Sub

    Private Function LoadTrial() As frmTrial
        Dim trial As New frmTrial
        GetType(frmTrial).GetMethod("frmTrial_Load", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(trial, {trial, EventArgs.Empty})
        Return trial
    End Function

    <Fact>
    Public Sub TheTrialCountsDaysOfUseAndEnablesEvaluate()
        TestHost.StartProgram()
        WriteTrial(Now.AddDays(-4), Now.AddDays(-1))

        Dim trial As frmTrial = LoadTrial()

        Assert.Equal("9AcfD4ba" & "5" & "9588CDafA5953da49fCfb46C", trial.DaysUsedLabel.Text)
        Assert.True(trial.EnableTimer.Enabled)
        Assert.Contains("|" & CStr(Now).Substring(0, 8), AppState.Encryption.Decrypt(File.ReadAllText(TrialFile)))
    End Sub

    <Fact>
    Public Sub FromDaySixteenEvaluateStaysOff()
        TestHost.StartProgram()
        WriteTrial(Now.AddDays(-15), Now.AddDays(-1))

        Dim trial As frmTrial = LoadTrial()

        Assert.Equal("a79Dd514BB81", trial.DaysUsedLabel.Text)
        Assert.False(trial.EnableTimer.Enabled)
        Assert.False(trial.CmdEvaluate.Enabled)
    End Sub

End Class
