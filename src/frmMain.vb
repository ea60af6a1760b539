Imports System.IO
Public Class frmMain
    Inherits System.Windows.Forms.Form

    Dim LastMinuteChecked As Integer
    Dim bShowing As Boolean
    Dim bInitWithUpdate As Boolean
    Dim iStartupDelay As Integer
    Dim bUpdateOnLoad As Boolean

    Dim bGUIBusy As Boolean = True

    Private bClose As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            If EnvironmentInfo.IsDropShadowSupported() And Not EnvironmentInfo.IsRemoteSession() Then
                cp.ClassStyle = cp.ClassStyle Or &H20000
            End If
            Return cp
        End Get
    End Property

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ofrmSplash As New frmSplash

        lstAuctions.Columns.Add("Auction #", 100, HorizontalAlignment.Left)
        lstAuctions.Columns.Add("Status", 650, HorizontalAlignment.Left)
        bUpdateOnLoad = True

        Me.Hide()

        ' ### check for existence of the database file
        Dim fi As New FileInfo(System.AppDomain.CurrentDomain.BaseDirectory & pDBFileName)
        If fi.Exists = False Then bInitWithUpdate = True

        ' ### Make sure all the DB and INI stuff is present
        Try
            GetDBStuff()
        Catch exc As Exception

            Dim cm As New cMessageBox
            cm.DefaultNo = True
            cm.Display("Database error: " & vbNewLine & vbNewLine, 4, "Database Error - Duplicate Checker Will Now Quit", 0)
            Do
                System.Windows.Forms.Application.DoEvents()
            Loop Until cm.Results <> 0
            If cm.Results = MsgBoxResult.Yes Then
                If System.IO.File.Exists(System.AppDomain.CurrentDomain.BaseDirectory & pDBFileName) = True Then

                    Dim di As New IO.DirectoryInfo(System.AppDomain.CurrentDomain.BaseDirectory & "Backups")
                    If di.Exists = False Then
                        System.IO.Directory.CreateDirectory(System.AppDomain.CurrentDomain.BaseDirectory & "Backups")
                    End If

                    Dim bf As String = "Backups\BadDBBackup" & Format(Now, "yyyyMMdd") & ".mdf"
                    FileCopy(System.AppDomain.CurrentDomain.BaseDirectory & pDBFileName, System.AppDomain.CurrentDomain.BaseDirectory & bf)
                    System.IO.File.Delete(System.AppDomain.CurrentDomain.BaseDirectory & pDBFileName)
                    GetDBStuff()
                End If
            Else
                End
            End If
        End Try
        If SystemHelper.IsAnotherInstanceRunning() Then
            MsgBox("Do not edit your INI file.", MsgBoxStyle.Critical, "Bad INI")
            End
        End If
        PageFetcher.Initialize()
        Randomize()

        Dim ofrmTtrial As New frmTrial
        ofrmTtrial.ShowDialog()

        If New DirectoryInfo(System.AppDomain.CurrentDomain.BaseDirectory & "Temp").Exists = True Then
            Try
                System.IO.Directory.Delete(System.AppDomain.CurrentDomain.BaseDirectory & "Temp", True)
            Catch

            End Try
        End If
        If New DirectoryInfo(System.AppDomain.CurrentDomain.BaseDirectory & "LogFiles").Exists = False Then
            System.IO.Directory.CreateDirectory(System.AppDomain.CurrentDomain.BaseDirectory & "LogFiles")
        End If
        If New DirectoryInfo(System.AppDomain.CurrentDomain.BaseDirectory & "Temp").Exists = False Then
            System.IO.Directory.CreateDirectory(System.AppDomain.CurrentDomain.BaseDirectory & "Temp")
        End If
        If New DirectoryInfo(System.AppDomain.CurrentDomain.BaseDirectory & "Backups").Exists = False Then
            System.IO.Directory.CreateDirectory(System.AppDomain.CurrentDomain.BaseDirectory & "Backups")
        End If
        Globals.BackupDataFile()
        If AppData.dsSettings.Tables(DB.tFormInfo).Rows(0)(DB.cShowSplash) = True Then ofrmSplash.Show()
        If AppData.dsSettings.Tables(DB.tLog).Rows.Count > 0 Then
            Dim i As Integer
            For i = 0 To AppData.dsSettings.Tables(DB.tLog).Rows.Count - 1
                AppData.dsSettings.Tables(DB.tLog).Rows(i)("Temp") = String.Empty
            Next
        End If
        '### Cleanup Session items in LogTbale if necessary

        Globals.BuildLogTable()
        If lstLog.Items.Count > 0 Then lstLog.EnsureVisible(lstLog.Items.Count - 1)

        '### wait for splash to close
        Do
            System.Windows.Forms.Application.DoEvents()
        Loop Until ofrmSplash.Visible = False

        '### if first time program has been run see if user wants to import previous DCP data, if found
        If bInitWithUpdate Then
            Do
                System.Windows.Forms.Application.DoEvents()
            Loop Until ofrmSplash.Visible = False

            Dim ofPreferences As New frmSettings
            ofPreferences.Show() '### update DB if user got it from previous install
            ofPreferences.TopMost = True
            ofPreferences.TopMost = False

            gIsSettingsPage = True '### Global flag to indicate we are in splash mode for updating DB so code doesn't run
            Do
                System.Windows.Forms.Application.DoEvents()
            Loop Until gIsSettingsPage = False
        End If

        '### Wait for either splash to finish or update to finish (if bInitWithUpdate true)
        If AppData.dsSettings.Tables(DB.tFormInfo).Rows(0)(DB.cShowSplash) = True Then

            ofrmSplash = Nothing
        End If

        tmrCheckForNewOffers.Enabled = True

        ' ### Create the tray icon here (with the tray menu)
        CreateTrayIcon()
        bGUIBusy = False

    End Sub
    Private Sub tmrCheckforUpdates_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdateCheck.Tick
        LastMinuteChecked += 1
        If LastMinuteChecked = 24 Then '### check System Messages every 24 hours
            LastMinuteChecked = 0
            SystemHelper.CheckLicenseExpiry()
        End If
    End Sub
    ' ### events ###
    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.lstLog.Columns.Item(1).Width = Me.lstLog.Size.Width - Me.lstLog.Columns.Item(0).Width - 22
        If WindowState <> FormWindowState.Minimized Then
            If lstLog.Items.Count > 0 Then lstLog.EnsureVisible(lstLog.Items.Count - 1)
        End If

    End Sub
    Private Sub lstLog_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstLog.DoubleClick
        If lstLog.Items.Count = 0 Then Exit Sub

        Dim i As Integer
        Dim auction As String
        Dim loc As Integer
        Dim s As Integer
        '### parse status message to see if a filename is listed (debugging info only)
        i = lstLog.SelectedItems(0).Index
        loc = InStr(1, lstLog.Items(i).SubItems(1).Text, "[[[", CompareMethod.Binary)
        If loc > 0 Then
            auction = Mid(lstLog.Items(i).SubItems(1).Text, loc + 3, 12)
            If Val(auction) > 0 Then
                SystemHelper.OpenFileOrFolder(gItemUrl & SystemHelper.GetFixedText(String.Empty) & gItemUrlPath & auction)
                Exit Sub
            End If
        End If
        For s = i To i + 2
            If s <= lstLog.Items.Count - 1 Then
                auction = lstLog.Items(s).SubItems(1).Text
                loc = InStr(1, auction, """", CompareMethod.Binary)
                If loc > 0 Then
                    Dim xloc As Integer = InStr(loc + 1, auction, """", CompareMethod.Binary)
                    If xloc > 0 Then
                        auction = Mid(auction, loc + 1, xloc - loc - 1)
                        SystemHelper.OpenFileOrFolder(auction)
                    End If
                End If

            End If
        Next s

    End Sub
    Private Sub lstLog_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstLog.GotFocus
        Me.Button1.Focus()

    End Sub
    Private Sub mnuLogClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLogClear.Click
        Globals.ClearEBayLog()

    End Sub

    Private Sub mnuLogCopyToClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLogCopyToClipboard.Click
        Globals.CopyEBayLog()
    End Sub
    Private Sub mnuLogShowInNotepad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLogShowInNotepad.Click
        Globals.NotePadEBayLog()
    End Sub
    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        If lstLog.Items.Count > 0 Then lstLog.EnsureVisible(lstLog.Items.Count - 1)
        If bShowing = True Then Exit Sub
        bShowing = True

        '### Handle instantiation of popup screen and initialize timers and display GUI as appropriate
        Dim i As Integer
        Dim bAllowGUI As Boolean = True
        Dim commandLineArgs As String() = System.Environment.GetCommandLineArgs()
        For i = 0 To UBound(commandLineArgs)
            If commandLineArgs(i).ToString.ToLower = "tray" Then bAllowGUI = False
        Next
        If bAllowGUI = False Then
            Me.Show()
            Me.ShowInTaskbar = True
            Me.WindowState = FormWindowState.Minimized
        Else
            Me.Show()
            Me.ShowInTaskbar = True
            Me.TopMost = True
            Me.TopMost = False
        End If

        If AppData.dsSettings.Tables(DB.tFormInfo).Rows(0)(DB.cUseAutoChecking) = True Then
            SystemHelper.CheckLicenseExpiry()
            tmrUpdateCheck.Enabled = True
        End If

    End Sub

    ' ### menu selections ###
    Private Sub DesktopPopup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DesktopPopup.Click
        Dim auction As String = gMainForm.DesktopPopup.Text
        Dim loc As Integer = InStr(1, auction, """", CompareMethod.Binary)
        If loc > 0 Then
            Dim xloc As Integer = InStr(loc + 1, auction, """", CompareMethod.Binary)
            If xloc > 0 Then
                auction = Mid(auction, loc + 1, xloc - loc - 1)
                Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & auction)
            End If
        End If
    End Sub
    Private Sub mnuOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionsToolStripButton.Click
        Dim ofrmSettings As New frmSettings
        If gIsSettingsPage = False Then
            gIsSettingsPage = True
            ofrmSettings.ShowDialog()

            Do
                System.Windows.Forms.Application.DoEvents()
            Loop Until gIsSettingsPage = False
        End If
    End Sub
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        mnuContents_Click(sender, e)
    End Sub
    Private Sub mnuContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
        If System.IO.File.Exists(System.AppDomain.CurrentDomain.BaseDirectory & gHelpFileName) = True Then
            System.Diagnostics.Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & gHelpFileName)
        End If
    End Sub
    Private Sub mnuAskQuestion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AskAQuestionToolStripMenuItem.Click
        SystemHelper.OpenFileOrFolder(gWebSupport2)
    End Sub
    Private Sub mnuWebSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebSiteToolStripMenuItem.Click
        SystemHelper.OpenFileOrFolder(gWebsite)
    End Sub
    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutCounterOfferToolStripMenuItem.Click
        Dim ofrmAbout As New frmAbout
        ofrmAbout.Show()
        ofrmAbout.TopMost = True
        ofrmAbout.TopMost = False
    End Sub
    Private Sub mnuCheckForUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click
        If SystemHelper.CheckLicenseExpiry() = False Then
            MsgBox("There is no newer version available.", MsgBoxStyle.OkOnly, "No Update Needed")
        End If
    End Sub
    Private Sub mnuMyEBay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyEBayToolStripMenuItem.Click

        SystemHelper.OpenFileOrFolder(gMyEBayUrl & SystemHelper.GetFixedText(String.Empty) & gMyEBayUrlPath)
    End Sub
    Private Sub mnuSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchToolStripMenuItem.Click
        SystemHelper.OpenFileOrFolder(gSearchUrl & SystemHelper.GetFixedText(String.Empty))
    End Sub
    Private Sub mnuAnnounce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SystemAnnouncementsToolStripMenuItem.Click
        SystemHelper.OpenFileOrFolder(gAnnouncementUrl)
    End Sub
    Private Sub mnuCurrentTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CurrentTimeToolStripMenuItem.Click
        SystemHelper.OpenFileOrFolder(gUrlCurrentTime & SystemHelper.GetFixedText(String.Empty) & gUrlCurrentTimePath)
    End Sub
    Private Sub ShowInNotepadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowInNotepadToolStripMenuItem.Click
        Globals.NotePadEBayLog()
    End Sub
    Private Sub CopyToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToClipboardToolStripMenuItem.Click
        Globals.CopyEBayLog()
    End Sub
    Private Sub ClearLogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearLogToolStripMenuItem.Click
        Globals.ClearEBayLog()
    End Sub
    Private Sub ShowEBayResponsesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowEBayResponsesToolStripMenuItem.Click
        SystemHelper.OpenFileOrFolder(System.AppDomain.CurrentDomain.BaseDirectory)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        bClose = True
        Me.Close()

    End Sub

    ' ### close event ###
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If System.IO.File.Exists(System.AppDomain.CurrentDomain.BaseDirectory & gAppLockFile) = True Then
            System.IO.File.Delete(System.AppDomain.CurrentDomain.BaseDirectory & gAppLockFile)
        End If
        CloseDB()
        gIsSettingsPage = False
        Application.ExitThread()

    End Sub
    Private Sub ShowOptions(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        mnuOptions_Click(sender, e)

    End Sub

    ' ### appbar menu exit
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        bClose = True
        Me.Close()
    End Sub

    Public Sub ShowGUI()
        If bGUIBusy = True Then
            Beep()
            Exit Sub
        Else
            Me.Visible = True
            Me.WindowState = FormWindowState.Normal
            Me.ShowInTaskbar = True
            Me.TopMost = True
            Me.TopMost = False
            If lstLog.Items.Count > 0 Then lstLog.EnsureVisible(lstLog.Items.Count - 1)

        End If
    End Sub

    Private Sub cmdCheckBestOffers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        CheckStripButton.Click

        SystemHelper.SetWaitCursor(True)
        DuplicateScanner.Scan()
        SystemHelper.SetWaitCursor(False)

    End Sub

    Private Sub lstAuctions_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstAuctions.DoubleClick
        If gMainForm.lstAuctions.SelectedItems.Count <> 0 Then
            If gMainForm.lstAuctions.SelectedItems(0).Text <> String.Empty Then

                SystemHelper.OpenFileOrFolder(gAuctionStatusUrl & gMainForm.lstAuctions.SelectedItems(0).Text)

            End If
        End If
    End Sub

    Private Sub CheckTitlesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckTitlesToolStripMenuItem.Click
        SystemHelper.SetWaitCursor(True)
        DuplicateScanner.Scan()
        SystemHelper.SetWaitCursor(False)

    End Sub

    Private Sub tmrCheckForNewOffers_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCheckForNewOffers.Tick
        Dim iMinutes As Integer
        If bUpdateOnLoad = True Then
            iStartupDelay = iStartupDelay + 1
            Dim sFreq As String = AppData.dsSettings.Tables(DB.tFormInfo).Rows(0)(DB.cAutoCheckFrequency).ToString
            Select Case sFreq
                Case TCF.OneM
                    iMinutes = 1
                Case TCF.TwoM
                    iMinutes = 2
                Case TCF.FiveM
                    iMinutes = 3
                Case TCF.TwentyFiveM
                    iMinutes = 5
                Case TCF.FiftyM
                    iMinutes = 10
                Case TCF.OneHundredM
                    iMinutes = 15
                Case TCF.TwoHundredM
                    iMinutes = 30
                Case TCF.TicketsFrom15Mto60M
                    iMinutes = 60
                Case TCF.TicketsFrom62Mto360M
                    iMinutes = 120
                Case TCF.EighteenM
                    iMinutes = 360
                Case TCF.NineteenM
                    iMinutes = 720
                Case TCF.TwentyM
                    iMinutes = 720
                Case TCF.TwentyOneM
                    iMinutes = 5040
                Case TCF.TwentySevenAndTwentyEightM
                    iStartupDelay = 1
                    iMinutes = 5040
            End Select
            If iStartupDelay >= iMinutes Then
                iStartupDelay = 0
                If mnuCheckBestOffers.Enabled = True Then
                    If gUpdatingOffers = False Then
                        If PageFetcher.HasStoredSession() Then
                            SystemHelper.SetWaitCursor(True)
                            gPauseSunday = True
                            DuplicateScanner.Scan()
                            gPauseSunday = False
                            SystemHelper.SetWaitCursor(False)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub lstAuctions_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstAuctions.SelectedIndexChanged

    End Sub
End Class
