Imports System.IO

''' <summary>
''' The program's start, its shared values and the data and log routines the forms call.
''' </summary>
Module Globals

    ' ### main window and run state
    Public gMainForm As frmMain
    Public gPopup As DevelopedComponents.DesktopPopup.DesktopPopup
    ''' <summary>
    ''' True while the settings dialog (or the first-run settings) is open; frmSettings_Closing
    ''' clears it.
    ''' </summary>
    Public gIsSettingsPage As Boolean
    Public gPauseSunday As Boolean
    Public gUpdatingOffers As Boolean
    ''' <summary>
    ''' Set once a run has listed a pair, so the report mails that are switched on go out.
    ''' </summary>
    Public gGlobalFoundDuplicated As Boolean
    Private tray As NotifyIcon

    ' ### files beside the program
    Public Const pDBFileName As String = "DupChecker.xml"
    Public Const gHelpFileName As String = "DupChecker.html"
    Public Const gAppLockFile As String = "DupChecker.lock"

    ' ### addresses
    Public Const gWebsite As String = "http://www.titlechecker.example/"
    Public Const gWebSupport2 As String = "http://www.titlechecker.example/support/ask.html"
    Public Const gItemUrl As String = "http://cgi.ebay.com/"
    Public Const gItemUrlPath As String = "/ws/eBayISAPI.dll?ViewItem&item="
    Public Const gMyEBayUrl As String = "http://my.ebay.com/"
    Public Const gMyEBayUrlPath As String = "/ws/eBayISAPI.dll?MyEbay"
    Public Const gSearchUrl As String = "http://search.ebay.com/"
    Public Const gAnnouncementUrl As String = "http://www2.ebay.com/aw/marketing.shtml"
    Public Const gUrlCurrentTime As String = "http://cgi3.ebay.com/"
    Public Const gUrlCurrentTimePath As String = "/ws/eBayISAPI.dll?TimeShow"
    Public Const gAuctionStatusUrl As String = ""
    Public Const gSearchEngineUrl As String = "http://www.google.com/search?num=10&q=site:"
    Public Const gSignInUrl As String = "http://signin.ebay.com/ws/eBayISAPI.dll?SignIn"

    ' ### tables and texts of the title scan
    Public Const _Websites_Table As String = "Websites"
    Public Const _Settings_Table As String = "Options"
    Public ReadOnly _Report_Email_Column As String = StringTable.GetString(-1273516162)
    Public Const _Checking_Titles_Of As String = "Checking the page titles of"
    Public Const _Home_Page_Title_NotFound As String = "The page title could not be read."
    Public Const _Home_Page_Title_Hint As String = "Check the website address and the connection (Options, Internet and Proxy)."
    Public Const _Page_Log_File As String = "PageSource"
    Public Const _Empty_String As String = ""
    Public Const _Page_Source_Saved_In As String = "The page source was saved in "
    Public Const _Results_Not_Read As String = "The results could not be read; the page is saved in """
    Public Const _End_Quote As String = """."
    ''' <summary>
    ''' Starts each result entry of the search engine's page; the entry's link and title follow it.
    ''' </summary>
    Public Const _Result_Entry_Start As String = "<li class=""g"">"
    ''' <summary>
    ''' Stands on a results page while more pages follow.
    ''' </summary>
    Public Const _Next_Page_Link As String = ">Next</a>"
    Public Const _Quote As String = """"
    Public Const _CSV_Separator As String = """, "
    Public Const Comma As String = ","
    Public Const _Terminate_String As String = " "
    Public Const br As String = "<br>"
    Public Const _At As String = "@"
    Public Const _No_Duplicates_Found As String = "No duplicate titles found; "
    Public Const _Duplicate_Title As String = " duplicate title"
    Public Const _Duplicates_Among As String = " among "
    Public Const _Titles_Checked As String = " title"
    Public Const _End_Of_Result As String = " checked."
    Public Const _Result_Found_Duplications As String = "Title Checker found "

    Public Sub Main()
        Application.EnableVisualStyles()
        gMainForm = New frmMain
        gPopup = gMainForm.DesktopPopup
        Application.Run(gMainForm)
    End Sub

#Region "Data file"
    ''' <summary>
    ''' Loads the data file beside the program into AppData.dsSettings, creating it with the
    ''' defaults when it is absent. A damaged file throws.
    ''' </summary>
    Public Sub GetDBStuff()
        Dim path As String = AppDomain.CurrentDomain.BaseDirectory & pDBFileName
        Dim ds As New DataSet("DupChecker")

        If File.Exists(path) Then
            ds.ReadXml(path, XmlReadMode.ReadSchema)
        End If
        AddDefaults(ds)
        AppData.dsSettings = ds
        AppData.SaveStuff()
    End Sub

    ''' <summary>
    ''' Adds each table, column and the Options row that the file lacks, with their defaults.
    ''' </summary>
    Private Sub AddDefaults(ByVal ds As DataSet)
        Dim options As Object(,) = {
            {StringTable.GetString(-1273516728), "True"}, {StringTable.GetString(-1273516719), "False"},
            {"LogMax", "1000"}, {"UpdateInterval", TCF.OneM},
            {"NotificationUpdates", "False"}, {"NotificationDeletes", "False"}, {"NotificationBackups", "False"},
            {StringTable.GetString(-1273516306), "False"},
            {"eBayUseWPs", "False"}, {"ProxyAddress", ""}, {"ProxyPort", ""},
            {"MailAddress", ""}, {"MailName", ""}, {"MailServer", ""}, {"MailPort", "25"},
            {"MailUsername", ""}, {"MailPassword", ""}, {"MailUsesLegacy", "False"}, {"MailUseEncrypt", "False"},
            {"TextProvider", ""}, {"TextNumber", ""}, {StringTable.GetString(-1273516162), ""},
            {"Enable_Duplication_Email", "False"}, {"Enable_Dup_Email", "False"}, {"Relay_Host_Addr", ""}}

        AddTable(ds, DB.tFormInfo, options)
        AddTable(ds, "eBay", {{"Name", ""}, {"Pass", ""}})
        AddTable(ds, _Websites_Table, {{"Website_URL", ""}})
        AddTable(ds, DB.tLog, {{"Time", ""}, {"Entry", ""}, {"Kind", "1"}, {"Temp", ""}})

        If ds.Tables(DB.tFormInfo).Rows.Count = 0 Then
            ds.Tables(DB.tFormInfo).Rows.Add(ds.Tables(DB.tFormInfo).NewRow)
        End If
    End Sub

    Private Sub AddTable(ByVal ds As DataSet, ByVal name As String, ByVal columns As Object(,))
        If Not ds.Tables.Contains(name) Then ds.Tables.Add(name)
        Dim table As DataTable = ds.Tables(name)
        Dim i As Integer
        For i = 0 To columns.GetUpperBound(0)
            If Not table.Columns.Contains(columns(i, 0)) Then
                table.Columns.Add(columns(i, 0), GetType(String)).DefaultValue = columns(i, 1)
                ' Rows read from an older file take the default too.
                For Each row As DataRow In table.Rows
                    row(columns(i, 0)) = columns(i, 1)
                Next
            End If
        Next
    End Sub

    Public Sub CloseDB()
        If AppData.dsSettings IsNot Nothing Then AppData.SaveStuff()
    End Sub

    ''' <summary>
    ''' Keeps a copy of the data file as loaded at the start in the Backups folder, one a day.
    ''' </summary>
    Public Sub BackupDataFile()
        File.Copy(AppDomain.CurrentDomain.BaseDirectory & pDBFileName, AppDomain.CurrentDomain.BaseDirectory & "Backups\DBBackup" & Format(Now, "yyyyMMdd") & ".xml", True)
    End Sub
#End Region

#Region "Log"
    ''' <summary>
    ''' Fills the main window's log list from the stored log.
    ''' </summary>
    Public Sub BuildLogTable()
        gMainForm.lstLog.BeginUpdate()
        gMainForm.lstLog.Items.Clear()
        For Each row As DataRow In AppData.dsSettings.Tables(DB.tLog).Rows
            clsIEDocument.ShowRow(row, -1)
        Next
        gMainForm.lstLog.EndUpdate()
    End Sub

    Public Sub ClearEBayLog()
        gMainForm.lstLog.Items.Clear()
        AppData.dsSettings.Tables(DB.tLog).Rows.Clear()
        AppData.SaveStuff()
    End Sub

    ''' <summary>
    ''' The log's lines as text, time and entry separated by a tab.
    ''' </summary>
    Private Function LogText() As String
        Dim text As New System.Text.StringBuilder
        For Each item As ListViewItem In gMainForm.lstLog.Items
            text.Append(item.Text & vbTab & item.SubItems(1).Text & vbNewLine)
        Next
        Return text.ToString
    End Function

    Public Sub CopyEBayLog()
        Dim text As String = LogText()
        If text = String.Empty Then Beep() : Exit Sub
        Clipboard.SetText(text)
    End Sub

    ''' <summary>
    ''' Writes the log to LogFiles\Log.txt and asks the shell to open it.
    ''' </summary>
    Public Sub NotePadEBayLog()
        Dim path As String = AppDomain.CurrentDomain.BaseDirectory & "LogFiles\Log.txt"
        Directory.CreateDirectory(AppDomain.CurrentDomain.BaseDirectory & "LogFiles")
        File.WriteAllText(path, LogText())
        SystemHelper.OpenFileOrFolder(path)
    End Sub
#End Region

    ''' <summary>
    ''' Hands the tray menu to a tray icon; double-clicking the icon brings the window back.
    ''' </summary>
    Public Sub CreateTrayIcon()
        tray = New NotifyIcon
        tray.Icon = gMainForm.Icon
        tray.Text = gMainForm.Text
        tray.ContextMenuStrip = gMainForm.TrayMenu
        AddHandler tray.DoubleClick, Sub() gMainForm.ShowGUI()
        tray.Visible = True
    End Sub

End Module

''' <summary>
''' Table and column names of the data file.
''' </summary>
Public NotInheritable Class DB
    Public Const tFormInfo As String = "Options"
    Public Const tLog As String = "Log"
    Public Shared ReadOnly cShowSplash As String = StringTable.GetString(-1273516728)
    Public Shared ReadOnly cUseAutoChecking As String = StringTable.GetString(-1273516719)
    Public Const cAutoCheckFrequency As String = "UpdateInterval"
End Class

''' <summary>
''' Check frequencies. The first eight are the Interval tab's items, in their order; the rest
''' name frequencies that tab does not offer.
''' </summary>
Public NotInheritable Class TCF
    Public Shared ReadOnly OneM As String = StringTable.GetString(-1273527766)
    Public Shared ReadOnly TwoM As String = StringTable.GetString(-1273527781)
    Public Shared ReadOnly FiveM As String = StringTable.GetString(-1273516214)
    Public Shared ReadOnly TwentyFiveM As String = StringTable.GetString(-1273527796)
    Public Shared ReadOnly FiftyM As String = StringTable.GetString(-1273527298)
    Public Shared ReadOnly OneHundredM As String = StringTable.GetString(-1273527327)
    Public Shared ReadOnly TwoHundredM As String = StringTable.GetString(-1273527339)
    Public Shared ReadOnly TicketsFrom15Mto60M As String = StringTable.GetString(-1273527354)
    Public Const TicketsFrom62Mto360M As String = "TicketsFrom62Mto360M"
    Public Const EighteenM As String = "EighteenM"
    Public Const NineteenM As String = "NineteenM"
    Public Const TwentyM As String = "TwentyM"
    Public Const TwentyOneM As String = "TwentyOneM"
    Public Const TwentySevenAndTwentyEightM As String = "TwentySevenAndTwentyEightM"
End Class
