Public Class SettingsTests

    ''' <summary>
    ''' Opens Settings on the page of this tree node, as a click on the node does.
    ''' </summary>
    Private Function OpenSettings(ByVal page As String) As frmSettings
        Dim settings As New frmSettings
        settings.Show()
        For Each node As TreeNode In AllNodes(settings.OptionsTree.Nodes)
            If node.Text = page Then settings.OptionsTree.SelectedNode = node
        Next
        Return settings
    End Function

    Private Function AllNodes(ByVal nodes As TreeNodeCollection) As List(Of TreeNode)
        Dim found As New List(Of TreeNode)
        For Each node As TreeNode In nodes
            found.Add(node)
            found.AddRange(AllNodes(node.Nodes))
        Next
        Return found
    End Function

    <Fact>
    Public Sub AnAccountIsAddedWithItsPasswordEncrypted()
        TestHost.StartProgram()
        Dim settings As frmSettings = OpenSettings("eBay Accounts")

        Using answers As New DialogAnswers("testuser", "secret")
            settings.AddAccountButton.PerformClick()
            Assert.Equal(2, answers.Seen.Count)
        End Using

        Dim accounts As DataTable = AppData.dsSettings.Tables("eBay")
        Assert.Equal("testuser", accounts.Rows(0)("Name"))
        Assert.NotEqual("secret", accounts.Rows(0)("Pass"))
        Assert.Equal("secret", AppState.Encryption.Decrypt(accounts.Rows(0)("Pass")))
        settings.Close()
    End Sub

    <Fact>
    Public Sub AnAccountIsModifiedAndRemoved()
        TestHost.StartProgram()
        AppData.dsSettings.Tables("eBay").Rows.Add("first", AppState.Encryption.Encrypt("one"))
        AppData.dsSettings.Tables("eBay").Rows.Add("second", AppState.Encryption.Encrypt("two"))
        Dim settings As frmSettings = OpenSettings("eBay Accounts")

        Using answers As New DialogAnswers("renamed", "three")
            settings.ModifyAccountButton.PerformClick()
            Assert.Equal(2, answers.Seen.Count)
        End Using
        Assert.Equal(-1, AppData.Find_Database_Item("eBay", "Name", "first"))
        Dim row As Integer = AppData.Find_Database_Item("eBay", "Name", "renamed")
        Assert.Equal("three", AppState.Encryption.Decrypt(AppData.dsSettings.Tables("eBay").Rows(row)("Pass")))

        ' Another account's name is refused, as Add refuses it.
        settings.AccountsListControl.SelectedItem = "second"
        Using answers As New DialogAnswers("renamed", "four")
            settings.ModifyAccountButton.PerformClick()
            Assert.Equal(2, answers.Seen.Count)
        End Using
        Assert.Equal(1, AppData.dsSettings.Tables("eBay").Select("Name = 'renamed'").Length)

        settings.RemoveAccountButton.PerformClick()
        Assert.Equal(-1, AppData.Find_Database_Item("eBay", "Name", "second"))
        Assert.Equal(New Object() {"renamed"}, settings.AccountsListControl.Items.Cast(Of Object).ToArray)
        settings.Close()
    End Sub

    <Fact>
    Public Sub ApplyStoresTheTabsAndCancelBringsThemBack()
        TestHost.StartProgram()
        Dim settings As frmSettings = OpenSettings("Proxy")
        settings.UseProxyCheck.Checked = True
        Assert.True(settings.ProxyAddressText.Enabled)
        settings.ProxyAddressText.Text = "proxy.sample.test"
        settings.IntervalsCombo.SelectedIndex = 2
        settings.EmailPasswordText.Text = "mail secret"
        settings.ApplyButton.PerformClick()

        settings.ProxyAddressText.Text = "other.sample.test"
        settings.OkButton.PerformClick()
        settings = OpenSettings("Proxy")
        settings.ProxyAddressText.Text = "third.sample.test"
        settings.CancelButton.PerformClick()

        GetDBStuff()
        Assert.Equal("other.sample.test", Options()("ProxyAddress"))
        Assert.Equal("True", Options()("eBayUseWPs"))
        Assert.Equal(TCF.FiveM, Options()("UpdateInterval"))
        Assert.Equal("mail secret", AppState.Encryption.Decrypt(Options()("MailPassword")))
        Assert.NotEqual("mail secret", Options()("MailPassword"))
    End Sub

    <Fact>
    Public Sub LogLinesAreHeldToTheirBounds()
        TestHost.StartProgram()
        Dim settings As frmSettings = OpenSettings("Log")
        For Each entry As String() In {New String() {"99", StringTable.GetString(-1273520750)}, New String() {"30001", StringTable.GetString(-1273520744)}, New String() {"30000", "30000"}}
            settings.LogLinesText.Text = entry(0)
            settings.ApplyButton.PerformClick()
            Assert.Equal(entry(1), Options()("LogMax"))
        Next
        settings.Close()
    End Sub

    <Fact>
    Public Sub SendTestMailsWhatTheTabHolds()
        TestHost.StartProgram()
        TestHost.UseSmtp()
        Options()("MailServer") = "unused.invalid"
        Dim settings As frmSettings = OpenSettings("E-Mail")
        settings.EmailAddressText.Text = "tab@sample.test"
        settings.EmailServerText.Text = "127.0.0.1"
        settings.EmailServerPortText.Text = TestHost.SmtpPort.ToString

        Using answers As New DialogAnswers("")
            settings.TestMailServerButton.PerformClick()
            Assert.Equal(1, answers.Seen.Count)
        End Using

        Dim mail As String = TestHost.ReceivedMail(StringTable.GetString(-1273502563))
        Assert.Contains("To: tab@sample.test", mail)
        Assert.Contains(StringTable.GetString(-1273502563), mail)
        Assert.Equal("127.0.0.1", Options()("MailServer"))
        settings.Close()
    End Sub

    <Fact>
    Public Sub SendTestTextMailsTheNumberAtTheGateway()
        TestHost.StartProgram()
        TestHost.UseSmtp()
        Dim settings As frmSettings = OpenSettings("Text Messaging")
        settings.CellularProviderCombo.Text = "Custom Site"
        Assert.True(settings.CellularEmailText.Enabled)
        settings.CellularProviderCombo.Text = "Verizon"
        Assert.False(settings.CellularEmailText.Enabled)
        Assert.Equal("vtext.com", settings.CellularEmailText.Text)
        settings.CellularNumberText.Text = "5551234"

        settings.TestSmsButton.PerformClick()

        Dim mail As String = TestHost.ReceivedMail("Testing Mail Server...")
        Assert.Contains("To: 5551234@vtext.com", mail)
        settings.Close()
    End Sub

    <Fact>
    Public Sub SignInAndConnectionAnswerThroughTheProxy()
        TestHost.StartProgram()
        TestHost.UseInternet()
        AppData.dsSettings.Tables("eBay").Rows.Add("testuser", AppState.Encryption.Encrypt("secret"))
        AppData.dsSettings.Tables("eBay").Rows.Add("intruder", AppState.Encryption.Encrypt("guess"))

        Assert.True(AccountValidator.TestAccount("testuser", True))
        Assert.False(AccountValidator.TestAccount("intruder", True))
        Assert.True(PageFetcher.HasStoredSession())

        Options()("ProxyPort") = "1"
        Assert.False(PageFetcher.HasStoredSession())
    End Sub

    <Fact>
    Public Sub StartWithWindowsWritesAndDeletesItsRegistryValue()
        TestHost.StartProgram()
        ' The key the value goes in is there on every system, as it is on Windows.
        Microsoft.Win32.Registry.LocalMachine.CreateSubKey(StringTable.GetString(-1273523379)).Close()
        Dim settings As frmSettings = OpenSettings("General")

        settings.GeneralOptionsList.SetItemChecked(1, True)
        settings.ApplyButton.PerformClick()
        Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(StringTable.GetString(-1273523379))
            Assert.Contains(Application.ExecutablePath, CStr(key.GetValue(StringTable.GetString(-1273523431))))
        End Using

        settings.GeneralOptionsList.SetItemChecked(1, False)
        settings.ApplyButton.PerformClick()
        Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(StringTable.GetString(-1273523379))
            Assert.Null(key.GetValue(StringTable.GetString(-1273523431)))
        End Using
        settings.Close()
    End Sub

End Class
