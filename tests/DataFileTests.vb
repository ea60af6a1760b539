Public Class DataFileTests

    <Fact>
    Public Sub FirstLoadCreatesTheFileWithDefaultsAndASaveIsReadBack()
        TestHost.StartProgram()

        Assert.True(File.Exists(TestHost.DataFile))
        Assert.Equal("1000", Options()("LogMax"))
        Assert.Equal(TCF.OneM, Options()(DB.cAutoCheckFrequency))
        Assert.Equal(0, AppData.dsSettings.Tables("Websites").Rows.Count)

        AppData.dsSettings.Tables("Websites").Rows.Add("http://www.sample.test/")
        Options()("LogMax") = "200"
        AppData.SaveStuff()
        GetDBStuff()

        Assert.Equal("200", Options()("LogMax"))
        Assert.Equal(0, AppData.Find_Database_Item("Websites", "Website_URL", "http://www.sample.test/"))
        Assert.Equal(-1, AppData.Find_Database_Item("Websites", "Website_URL", "http://other.test/"))
    End Sub

    <Fact>
    Public Sub ADamagedFileIsRefused()
        TestHost.StartProgram()
        File.WriteAllText(TestHost.DataFile, "<DupChecker><Options>")

        Assert.ThrowsAny(Of Exception)(Sub() GetDBStuff())
    End Sub

    <Fact>
    Public Sub TheCipherRoundTripsAndGivesFileNames()
        Dim encrypted As String = AppState.Encryption.Encrypt("Pass word|15/12/2026")

        Assert.NotEqual("Pass word|15/12/2026", encrypted)
        Assert.Equal("Pass word|15/12/2026", AppState.Encryption.Decrypt(encrypted))
        Assert.Equal(String.Empty, AppState.Encryption.Decrypt(String.Empty))
        Assert.Matches("^[0-9A-Za-z]+$", AppState.Encryption.Decrypt("21eB4C2CEA935600"))
    End Sub

End Class
