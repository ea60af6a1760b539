Public Class ScanTests

    Private Function ResultRows() As List(Of String)
        Dim rows As New List(Of String)
        For Each item As ListViewItem In gMainForm.lstAuctions.Items
            rows.Add(If(item.SubItems.Count > 1, item.Text & " | " & item.SubItems(1).Text, String.Empty))
        Next
        Return rows
    End Function

    Private Function LogLines() As String
        Dim text As New System.Text.StringBuilder
        For Each row As DataRow In AppData.dsSettings.Tables("Log").Rows
            text.AppendLine(CStr(row("Entry")))
        Next
        Return text.ToString
    End Function

    Private Sub ScanSite(ByVal ParamArray urls() As String)
        TestHost.StartProgram()
        TestHost.UseInternet()
        For Each url As String In urls
            AppData.dsSettings.Tables("Websites").Rows.Add(url)
        Next
        DuplicateScanner.Scan()
    End Sub

    <Fact>
    Public Sub AScanListsEveryPairAcrossResultPages()
        ScanSite("http://www.sample.test/")

        Assert.Equal(New List(Of String) From {
            "http://www.sample.test/widgets/blue-large.html | Blue Widget",
            "http://www.sample.test/widgets/blue.html | Blue Widget",
            "",
            "http://www.sample.test/gadgets/e.html | Gadgets & Gizmos",
            "http://www.sample.test/gadgets/a.html | Gadgets & Gizmos",
            "",
            "http://www.sample.test/news.html | Contact Us",
            "http://www.sample.test/contact.html | Contact Us",
            "",
            "http://www.sample.test/widgets/blue-small.html | blue widget",
            "http://www.sample.test/widgets/blue.html | Blue Widget"}, ResultRows())
        Assert.Contains("4" & _Duplicate_Title & GetPluralSuffix(4) & _Duplicates_Among & "14" & _Titles_Checked & GetPluralSuffix(14) & _End_Of_Result, LogLines())
        Assert.Contains("""http://www.sample.test/news.html"", Contact Us", LogLines())
        Assert.DoesNotContain("""http://www.sample.test/widgets/blue.html"", blue widget", LogLines())
        Assert.True(gGlobalFoundDuplicated)
    End Sub

    <Fact>
    Public Sub AHomePageWithoutATitleStopsTheRun()
        ScanSite("http://notitle.sample.test/")

        Assert.Empty(ResultRows())
        Assert.Contains(_Home_Page_Title_NotFound, LogLines())
        Assert.DoesNotContain("[Page 1]", LogLines())
    End Sub

    <Fact>
    Public Sub AResultPageWithoutEntriesSavesItsSourceAndStops()
        For Each old As String In Directory.GetFiles(TestHost.ProgramFolder, "*" & _Page_Log_File & "*")
            File.Delete(old)
        Next
        ScanSite("http://new.sample.test/")

        Dim saved As String = Directory.GetFiles(TestHost.ProgramFolder, "*" & _Page_Log_File & "*").Single
        Assert.Contains("site:http://new.sample.test/", File.ReadAllText(saved))
        Dim line As String = LogLines().Split(vbLf).Single(Function(l) l.StartsWith(_Page_Source_Saved_In)).Trim
        Assert.EndsWith(line.Substring(_Page_Source_Saved_In.Length), saved)
        Assert.Contains(_Results_Not_Read, gPopup.Text)
    End Sub

    <Fact>
    Public Sub TwoWebsitesSharingATitleAreCheckedApart()
        ScanSite("http://www.sample.test/", "http://www.other.test/")

        Assert.Equal(11, ResultRows().Count)
        Assert.Contains(_No_Duplicates_Found & "1" & _Titles_Checked & GetPluralSuffix(1) & _End_Of_Result, LogLines())
    End Sub

    <Fact>
    Public Sub AFailedScanDoesNotBlockTheNext()
        TestHost.StartProgram()
        TestHost.UseInternet()
        AppData.dsSettings.Tables("Websites").Rows.Add("http://www.sample.test/")
        ' A report switch left empty in the data file is no True or False.
        Options()("Enable_Dup_Email") = String.Empty
        Assert.Throws(Of InvalidCastException)(AddressOf DuplicateScanner.Scan)

        Options()("Enable_Dup_Email") = "False"
        DuplicateScanner.Scan()
        Assert.Equal(2, Split(LogLines(), _Duplicates_Among).Length - 1)
    End Sub

    <Fact>
    Public Sub ReportMailsGoOutOnlyWhenSwitchedOn()
        ScanSite("http://www.sample.test/")
        TestHost.UseSmtp()
        Options()(_Report_Email_Column) = "copy@sample.test"
        DuplicateScanner.Scan()

        Options()("Enable_Duplication_Email") = "True"
        Options()("Enable_Dup_Email") = "True"
        DuplicateScanner.Scan()

        Dim mails As String = TestHost.ReceivedMail(_Duplicates_Among)
        Assert.Equal(3, Split(mails, "MESSAGE FOLLOWS").Length - 1)
        Assert.Contains("To: copy@sample.test", mails)
        Assert.Contains("<table", mails)
        Assert.Contains(_Result_Found_Duplications & "4" & _Duplicate_Title, mails)
    End Sub

    <Fact>
    Public Sub TheTimerChecksAtTheChosenInterval()
        TestHost.StartProgram()
        TestHost.UseInternet()
        AppData.dsSettings.Tables("Websites").Rows.Add("http://www.sample.test/")
        Options()(DB.cAutoCheckFrequency) = TCF.TwoM
        ' As the start leaves it: checks begin once the window has loaded.
        GetType(frmMain).GetField("bUpdateOnLoad", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(gMainForm, True)
        Dim tick As Reflection.MethodInfo = GetType(frmMain).GetMethod("tmrCheckForNewOffers_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

        tick.Invoke(gMainForm, {Nothing, EventArgs.Empty})
        Assert.Empty(ResultRows())
        tick.Invoke(gMainForm, {Nothing, EventArgs.Empty})
        Assert.Equal(11, ResultRows().Count)
    End Sub

    <Fact>
    Public Sub WithoutWebsitesTheScanOpensSettingsOnTheWebsitesTab()
        TestHost.StartProgram()

        Using answers As New DialogAnswers("", "[Add]", "http://www.sample.test/", "[OK]")
            DuplicateScanner.Scan()
            Assert.Equal(4, answers.Seen.Count)
        End Using

        Assert.Equal(0, AppData.Find_Database_Item("Websites", "Website_URL", "http://www.sample.test/"))
        Assert.Empty(ResultRows())
    End Sub

End Class
