' Shows and edits the program's settings dialog, backed by AppData.dsSettings. On load, xLoadLists
' fills the option lists, the navigation tree, the interval and provider combos, and the account
' and website lists; xLoadSettings then copies stored values and a registry value into the
' controls. Picking a node in the tree selects the tab page whose text matches, and Descriptions
' fills that page's help label. Accounts and websites are written to dsSettings as soon as they
' are added or removed, while xSaveSettings copies the other controls back and calls
' AppData.SaveStuff. Cancel swaps in the copy kept in ldOldData and saves it.
Imports Microsoft.Win32

''' <summary>
''' This dialog edits AppData.dsSettings in place. Account changes apply at once, while other tabs
''' are copied in by xSaveSettings on OK, Apply or a send test.
''' </summary>
Public Class frmSettings

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Adds an extra window class style bit only when EnvironmentInfo reports that drop shadows are
    ''' supported and the session is not remote; otherwise the base parameters are returned
    ''' unchanged.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            If EnvironmentInfo.IsDropShadowSupported() And Not EnvironmentInfo.IsRemoteSession() Then
                cp.ClassStyle = cp.ClassStyle Or &H20000
            End If

            Return cp
        End Get
    End Property
    ''' <summary>
    ''' Name of the tab to open on, set by the caller before the form loads. It is compared with tab
    ''' page text ignoring case and outer spaces, and an empty value falls back to "General".
    ''' </summary>
    Public StartingTab As String
    Private ldLoading As Boolean
    ''' <summary>
    ''' Whether the startup registry value existed when it was last read or written. xSaveSettings
    ''' compares the checkbox against it so that the registry is touched only when the user changed
    ''' that box.
    ''' </summary>
    Private blnStartWithWindows As Boolean = False
    ''' <summary>
    ''' This holds a copy of AppData.dsSettings taken at load and after each Apply; Cancel
    ''' restores it.
    ''' </summary>
    Private ldOldData As DataSet
    ''' <summary>
    ''' Order matters here: the lists must be filled before the starting tab is chosen, and the
    ''' snapshot is taken last, so that it holds the stored values rather than anything edited
    ''' later.
    ''' </summary>
    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set form's Icon
        Me.Icon = gMainForm.Icon

        ' Set other stuff
        Me.HideLabel.Size = New Size(Me.SettingsTabs.Size.Width, 5)
        ' The tab control is moved 16 pixels up, so its top edge lies outside the client area, and
        ' a 5-pixel label as wide as the tab control is laid along the top at the same left
        ' offset.
        Me.HideLabel.Location = New Point(152, 0)
        Me.SettingsTabs.Location = New Point(152, -16)

        ' Fill lists
        xLoadLists()

        ' In VB a string that is Nothing also compares equal to String.Empty, so an unset
        ' StartingTab becomes "General" too.
        If StartingTab = String.Empty Then
            StartingTab = "General"
        End If

        Dim i As Integer
        ' Every page is checked and the last match wins. If nothing matches, the page set in the
        ' designer stays selected, yet Descriptions still receives the unmatched name.
        For i = 0 To Me.SettingsTabs.TabPages.Count - 1
            If Me.SettingsTabs.TabPages(i).Text.ToLower.Trim = StartingTab.ToLower.Trim Then
                Me.SettingsTabs.SelectedTab = Me.SettingsTabs.TabPages(i)
            End If
        Next

        ' Set descriptions
        Descriptions(StartingTab)

        ' Set old data copy (used for canceling)
        ldOldData = AppData.dsSettings.Copy
    End Sub

    ''' <summary>
    ''' Tree node text must equal a tab page's Text exactly, with case and spaces counted, unlike
    ''' the trimmed, case-insensitive match done at load. A node with no matching page leaves the
    ''' current page shown.
    ''' </summary>
    Private Sub treeOptions_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles OptionsTree.AfterSelect
        Dim i As Integer
        For i = 0 To Me.SettingsTabs.TabPages.Count - 1
            If Me.SettingsTabs.TabPages(i).Text = e.Node.Text Then
                Me.SettingsTabs.SelectedTab = Me.SettingsTabs.TabPages(i)
            End If
        Next
        Descriptions(e.Node.Text)
        ' Focus returns to the tree after the page changes, so arrow keys keep moving through the
        ' nodes.
        Me.OptionsTree.Focus()
    End Sub

    ''' <summary>
    ''' Fills the help label of the page named by Text. The case labels must match the node texts
    ''' added in xLoadLists, and a name with no case does nothing. The handlers it calls get Nothing
    ''' for both sender and event args, since the locals are never assigned, so those handlers must
    ''' not read either one.
    ''' </summary>
    Public Sub Descriptions(ByVal Text As String)
        Dim sender As Object
        Dim e As System.Windows.Forms.TreeViewEventArgs
        Select Case Text

            Case "Log"
                Me.LogDescriptionLabel.Text = StringTable.GetString(-1273522899)

            Case "General"
                ' The handler reads GeneralOptionsList.SelectedIndex itself, so with no selection
                ' (-1) it shows the overview text.
                GeneralOptionsList_SelectedIndexChanged(sender, e)

            Case "Notifications"
                lstNotifications_SelectedIndexChanged(sender, e)

            Case "eBay Accounts"
                ' eBay Account Info
                lsteBayAccounts_GotFocus(sender, e)

            Case "Interval"
                ' Load Interval Info
                IntervalsCombo_SelectedIndexChanged(sender, e)

            Case "Text Messaging"
                CellularProviderCombo_MouseEnter(sender, e)

            Case "Proxy"
                ' Load Proxy Info
                UseProxyCheck_MouseEnter(sender, e)

            Case "Internet"
                ' Load Internet Info
                InternetDescriptionLabel.Text = "Test whether there is a valid internet connection."

            Case "Duplication Page Title"
                Me.MonitoringLabel.Text = "The websites whose page titles are checked for duplicates. Add the address of each site's home page."

            Case "E-Mail"
                EmailNameText_MouseEnter(sender, e)
                ' The E-Mail page also puts the cursor in the name box.
                Me.EmailNameText.Focus()
        End Select
    End Sub

    Private Sub IntervalsCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IntervalsCombo.SelectedIndexChanged
        Me.IntervalsDescriptionLabel.Text = "Determine whether or not tabs should respond to certain actions."
    End Sub

    Private Sub GeneralOptionsList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GeneralOptionsList.SelectedIndexChanged
        ' Indexes follow the item order added in xLoadLists: 0 Visibility, 1 Colors, 2 Advanced.
        ' With no selection (-1) the first text is shown.
        Select Case GeneralOptionsList.SelectedIndex
            Case -1, 0
                Me.GeneralDescriptionLabel.Text = "Determine whether you wish to see the search bar, the sorting bar, and the logged items list on the main window."
            Case 1
                Me.GeneralDescriptionLabel.Text = "Highlight rows as they are added, many colors take a high amount of processor resources"
            Case 2
                Me.GeneralDescriptionLabel.Text = "Can run with windows OS, run minimized, auto update, configure 3rd party backup"
        End Select
    End Sub

    Private Sub lstNotifications_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotificationsList.SelectedIndexChanged
        ' Indexes follow the four NotificationsList items added in xLoadLists. With no selection
        ' (-1) the general text is shown.
        Select Case NotificationsList.SelectedIndex
            Case -1, 0
                Me.NotificationsDescriptionLabel.Text = "Determine how to be notified when items are updated or deleted."
            Case 1
                Me.NotificationsDescriptionLabel.Text = "Can show updates on any window (not just the main window)"
            Case 2
                Me.NotificationsDescriptionLabel.Text = "Save the last items viewed when the program starts back up."
            Case 3
                Me.NotificationsDescriptionLabel.Text = StringTable.GetString(-1273523505)
        End Select
    End Sub

    ' Loads account into the eBay account list
    Public Sub ShowAccounts()
        ' Keeps the selected name so the selection can be restored after the list is rebuilt from
        ' the account table.
        Dim strOld As String

        If AccountsListControl.Items.Count > 0 Then
            strOld = AccountsListControl.SelectedItem
        End If

        AccountsListControl.Items.Clear()

        Dim i As Integer
        If AppData.dsSettings.Tables("eBay").Rows.Count > 0 Then
            For i = 0 To AppData.dsSettings.Tables("eBay").Rows.Count - 1
                AccountsListControl.Items.Add(AppData.dsSettings.Tables("eBay").Rows(i).Item("Name"))
            Next i

            ' The first account is selected by default. The loop below moves the selection to the
            ' earlier name if it is still in the table.
            AccountsListControl.SelectedIndex = 0
        Else
            ' With an empty table the three buttons that need a selected account are disabled, and
            ' the method returns before the reselect step.
            RemoveAccountButton.Enabled = False
            ModifyAccountButton.Enabled = False
            TestAccountButton.Enabled = False
            Exit Sub
        End If

        ' Example: before the refill the list is A, B, C with B selected. After the refill A is
        ' selected, and the loop then finds B at index 1 and selects it.
        If strOld <> String.Empty Then
            For i = 0 To AccountsListControl.Items.Count - 1
                If AccountsListControl.Items(i) = strOld Then AccountsListControl.SelectedIndex = i : Exit For
            Next
        End If
    End Sub

    ' Add eBay Account
    Private Sub cmdeBayAccountAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddAccountButton.Click
        Dim retval As String
        ' A cancelled InputBox returns an empty string, which the If below treats as "do nothing".
        retval = InputBox("What type of eBay account will it connect to?", "A&dd", String.Empty)
        If retval <> String.Empty Then
            ' Account names are kept unique, since Remove, Modify and Test find an account's row
            ' by its name.
            If AppData.Find_Database_Item("eBay", "Name", retval) > -1 Then
                MsgBox("This name has already been used.", , "A&dd")
            Else
                Dim GetInput As New cInputBox
                GetInput.Display("A&dd", "What is the password?", String.Empty)
                ' Puts the custom input box into password mode before it is shown modally; Results
                ' is read once the dialog closes.
                GetInput.Password()
                GetInput.ShowDialog()
                Dim ps As String = GetInput.Results

                ' An empty password abandons the add, so no row is created.
                If ps <> String.Empty Then
                    Dim i As Integer
                    Dim nDataRow As DataRow = AppData.dsSettings.Tables("eBay").NewRow
                    nDataRow.Item("Name") = retval
                    ' Only the encrypted password is stored in the row. Modify decrypts it again
                    ' to prefill its box.
                    nDataRow.Item("Pass") = AppState.Encryption.Encrypt(ps)
                    AppData.dsSettings.Tables("eBay").Rows.Add(nDataRow)

                    AccountsListControl.Items.Add(retval)

                    For i = 0 To AccountsListControl.Items.Count - 1
                        If AccountsListControl.Items(i) = retval Then AccountsListControl.SelectedIndex = i : Exit For
                    Next

                    ' The list may have been empty before this add, with these buttons disabled by
                    ' ShowAccounts or Remove, so they are enabled again here.
                    ModifyAccountButton.Enabled = True
                    RemoveAccountButton.Enabled = True
                    TestAccountButton.Enabled = True
                End If
            End If
        End If
    End Sub

    ' Cancel setting changes
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        ' Swaps in the snapshot taken at load or at the last Apply and saves it. This also undoes
        ' account and website changes, which were written to dsSettings as soon as they were made,
        ' and it restores every other setting that was saved since that snapshot, such as by a
        ' mail or text test.
        AppData.dsSettings = ldOldData
        AppData.SaveStuff()
        Me.Close()
    End Sub

    ' Accept setting changes
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        ' Saves first so the controls are written back while the form still exists.
        xSaveSettings()
        Me.Close()
    End Sub

    ' Remove eBay Account
    Private Sub cmdeBayAccountRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveAccountButton.Click
        If AccountsListControl.SelectedIndex = -1 Then
            Beep() : Exit Sub
        End If

        Dim i As Integer = AccountsListControl.SelectedIndex
        ' The row is found by name, not by list position, because the list and the table need not
        ' share the same order.
        Dim nDataRow As Integer = AppData.Find_Database_Item("eBay", "Name", AccountsListControl.SelectedItem)
        AppData.dsSettings.Tables("eBay").Rows(nDataRow).Delete()
        AccountsListControl.Items.RemoveAt(AccountsListControl.SelectedIndex)

        ' Selection falls back one place. Example: with four accounts, removing index 2 selects
        ' index 1, and removing index 0 selects the new index 0.
        If AppData.dsSettings.Tables("eBay").Rows.Count > 0 Then
            If i = 0 Then
                AccountsListControl.SelectedIndex = 0
            Else
                AccountsListControl.SelectedIndex = i - 1
            End If
        Else
            ' No accounts remain, so the buttons that need a selection are disabled.
            RemoveAccountButton.Enabled = False
            ModifyAccountButton.Enabled = False
            TestAccountButton.Enabled = False
        End If
    End Sub

    Private Sub cmdeBayAccountModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifyAccountButton.Click
        If AccountsListControl.SelectedIndex = -1 Then
            Beep() : Exit Sub
        End If

        ' The original name is kept so the duplicate check below lets the user keep the same name.
        Dim strOrig As String = AccountsListControl.SelectedItem
        Dim nDataRow As Integer = AppData.Find_Database_Item("eBay", "Name", strOrig)

        Dim strName As String
        Dim strPass As String

        If nDataRow <> -1 Then
            strName = AppData.dsSettings.Tables("eBay").Rows(nDataRow).Item("Name")
            strPass = AppData.dsSettings.Tables("eBay").Rows(nDataRow).Item("Pass")
            ' The stored password is decrypted so it can prefill the password box.
            strPass = AppState.Encryption.Decrypt(strPass)

            ' The prompt is prefilled with the current name. A cancelled InputBox returns an empty
            ' string, which the ElseIf below ignores.
            strName = InputBox("What type of eBay account will it connect to?", "Modif&y", strName)

            ' As in Add, another account's name is refused, so that names stay unique.
            If strName <> strOrig AndAlso AppData.Find_Database_Item("eBay", "Name", strName) > -1 Then
                MsgBox("This name has already been used.", , "Modif&y")
            ElseIf strName <> String.Empty Then
                Dim GetInput As New cInputBox
                GetInput.Display("Modif&y", "What is the password?", strPass)
                GetInput.Password()
                GetInput.ShowDialog()
                strPass = GetInput.Results

                ' An empty password leaves the account unchanged.
                If strPass <> String.Empty Then

                    ' The edit is done as a delete and a new add, so the account moves to the end
                    ' of both the table and the list. It is then selected again by its new name.
                    AppData.dsSettings.Tables("eBay").Rows(nDataRow).Delete()
                    AccountsListControl.Items.RemoveAt(AccountsListControl.SelectedIndex)

                    Dim i As Integer
                    Dim nnDataRow As DataRow = AppData.dsSettings.Tables("eBay").NewRow
                    nnDataRow.Item("Name") = strName
                    nnDataRow.Item("Pass") = AppState.Encryption.Encrypt(strPass)
                    AppData.dsSettings.Tables("eBay").Rows.Add(nnDataRow)

                    AccountsListControl.Items.Add(strName)

                    For i = 0 To AccountsListControl.Items.Count - 1
                        If AccountsListControl.Items(i) = strName Then AccountsListControl.SelectedIndex = i : Exit For
                    Next
                End If
            End If
        End If
    End Sub

    ' Loads the website entries into the website list
    Public Sub ShowWebsites()
        ' Rebuilds the list from the website table in row order, so list index and row index match
        ' right after this call.
        MonitoringList.Items.Clear()
        Dim i As Integer
        For i = 0 To AppData.dsSettings.Tables(_Websites_Table).Rows.Count - 1
            MonitoringList.Items.Add(AppData.dsSettings.Tables(_Websites_Table).Rows(i).Item("Website_URL"))
        Next i
        ' Remove is allowed only when there is at least one entry. The first entry is selected by
        ' default.
        RemoveWebsiteButton.Enabled = MonitoringList.Items.Count > 0
        If MonitoringList.Items.Count > 0 Then MonitoringList.SelectedIndex = 0
    End Sub

    ' Add website entry
    Private Sub cmdWebsiteAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddWebsiteButton.Click
        Dim retval As String
        retval = Trim(InputBox("What is the address of the website's home page?", "A&dd", "http://"))
        ' Like account names, entries are kept unique, so Remove can find rows by address.
        If retval <> String.Empty And retval <> "http://" Then
            If AppData.Find_Database_Item(_Websites_Table, "Website_URL", retval) > -1 Then
                MsgBox("This website has already been added.", , "A&dd")
            Else
                ' Rows.Add with one value fills the row's first column with the address.
                AppData.dsSettings.Tables(_Websites_Table).Rows.Add(retval)
                ShowWebsites()
                ' The new row was added last and ShowWebsites lists rows in order, so the last
                ' list item is the new site.
                MonitoringList.SelectedIndex = MonitoringList.Items.Count - 1
            End If
        End If
    End Sub

    ' Remove website entry
    Private Sub cmdWebsiteRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveWebsiteButton.Click
        If MonitoringList.SelectedIndex = -1 Then
            Beep() : Exit Sub
        End If

        Dim i As Integer = MonitoringList.SelectedIndex
        ' The row is found by address, which stays unambiguous because Add refuses duplicates.
        AppData.dsSettings.Tables(_Websites_Table).Rows.RemoveAt(AppData.Find_Database_Item(_Websites_Table, "Website_URL", MonitoringList.SelectedItem))
        ShowWebsites()
        ' Example: removing index 3 selects index 2, and removing index 0 selects the new first
        ' entry, since Math.Max keeps the index at 0 or above.
        If MonitoringList.Items.Count > 0 Then MonitoringList.SelectedIndex = Math.Max(0, i - 1)
    End Sub

#Region "Load Settings"
    Private Sub xLoadLists()
        ' Set for the duration of the fill and cleared at the end, once xLoadSettings has run.
        ldLoading = True

        ' Load Options
        GeneralOptionsList.Items.Clear()
        GeneralOptionsList.Items.Add("Visibility")
        GeneralOptionsList.Items.Add("Colors")
        GeneralOptionsList.Items.Add("Advanced")

        NotificationsList.Items.Clear()
        NotificationsList.Items.Add("New items")
        NotificationsList.Items.Add("Changes and Removals")
        NotificationsList.Items.Add("Database Backup")
        ' The order here matters: xLoadSettings, xSaveSettings and the description handlers refer
        ' to these items by index 0 to 3.
        NotificationsList.Items.Add(StringTable.GetString(-1273523091))

        ' Load other lists
        OptionsTree.Nodes.Clear()
        OptionsTree.Nodes.Add("General")
        ' Top-level nodes are indexed in the order they were added, so index 0 is "General" and
        ' index 1 is "Notifications".
        With OptionsTree.Nodes(0)
            .Nodes.Add("Interval")
            .Nodes.Add("Log")
        End With
        OptionsTree.Nodes.Add("Notifications")
        With OptionsTree.Nodes(1)
            .Nodes.Add("E-Mail")
            .Nodes.Add("Text Messaging")
        End With
        OptionsTree.Nodes.Add("eBay Accounts")
        OptionsTree.Nodes.Add("Internet")
        ' Index 2 is the third top-level node, "eBay Accounts", so "Proxy" is placed under that
        ' node.
        OptionsTree.Nodes(2).Nodes.Add("Proxy")
        OptionsTree.Nodes.Add("Duplication Page Title")
        OptionsTree.ExpandAll()

        ' Load intervals
        IntervalsCombo.Items.Clear()
        ' Each item's text is matched against the stored UpdateInterval value in xLoadSettings and
        ' stored back as the selected item in xSaveSettings.
        IntervalsCombo.Items.Add(StringTable.GetString(-1273527766))
        IntervalsCombo.Items.Add(StringTable.GetString(-1273527781))
        IntervalsCombo.Items.Add(StringTable.GetString(-1273516214))
        IntervalsCombo.Items.Add(StringTable.GetString(-1273527796))
        IntervalsCombo.Items.Add(StringTable.GetString(-1273527298))
        IntervalsCombo.Items.Add(StringTable.GetString(-1273527327))
        IntervalsCombo.Items.Add(StringTable.GetString(-1273527339))
        IntervalsCombo.Items.Add(StringTable.GetString(-1273527354))

        ' Load eBay accounts
        ShowAccounts()
        ShowWebsites()

        'Load cellular providers
        CellularProviderCombo.Items.Clear()
        Dim i As Integer
        Dim b As New ActivityLogger
        ' The provider names come from the eMailtoSMS array on an ActivityLogger instance. Two
        ' fixed entries are added after them, and only "Custom Site" enables a typed address, as
        ' set in SetCheckStatus.
        For i = 0 To UBound(b.eMailtoSMS)
            CellularProviderCombo.Items.Add(b.eMailtoSMS(i).Name)
        Next i
        CellularProviderCombo.Items.Add("Canada")
        CellularProviderCombo.Items.Add("Custom Site")

        ' Load extra variables
        SetWebProxyStatus()
        xLoadSettings()
        ldLoading = False
    End Sub

    ' Loads the settings
    Private Sub xLoadSettings()
        ' Load Options (General)
        GeneralOptionsList.SetItemChecked(0, AppData.dsSettings.Tables("Options").Rows(0).Item(StringTable.GetString(-1273516728)))
        ' General item 2 is loaded from the stored options here; item 1 is set from the registry
        ' below.
        GeneralOptionsList.SetItemChecked(2, AppData.dsSettings.Tables("Options").Rows(0).Item(StringTable.GetString(-1273516719)))

        Dim i As Integer
        Dim strPassword As String
        Try
            ' If the key cannot be opened, regKey is Nothing and GetValue throws. The empty Catch
            ' then leaves item 1 and blnStartWithWindows unchanged.
            Dim regKey As RegistryKey = Registry.LocalMachine.OpenSubKey(StringTable.GetString(-1273523379), True)
            ' The check mirrors whether the named value exists under the key, whatever its
            ' contents.
            If regKey.GetValue(StringTable.GetString(-1273523431)) Is Nothing Then
                GeneralOptionsList.SetItemChecked(1, False)
                blnStartWithWindows = False
            Else
                GeneralOptionsList.SetItemChecked(1, True)
                blnStartWithWindows = True
            End If
            regKey.Close()
        Catch ex As Exception
        End Try

        ' Load Options (Log)
        LogLinesText.Text = AppData.dsSettings.Tables("Options").Rows(0).Item("LogMax")

        ' Load Options (Interval)
        For i = 0 To IntervalsCombo.Items.Count - 1
            ' Every item is compared with the stored value. If none matches, the line below
            ' selects the first item, so a missing or unknown stored value still leaves a valid
            ' selection.
            If IntervalsCombo.Items(i) = AppData.dsSettings.Tables("Options").Rows(0).Item("UpdateInterval") Then IntervalsCombo.SelectedIndex = i
        Next i
        If IntervalsCombo.SelectedIndex = -1 Then IntervalsCombo.SelectedIndex = 0

        ' Load Options (Notifications)
        NotificationsList.SetItemChecked(0, AppData.dsSettings.Tables("Options").Rows(0).Item("NotificationUpdates"))
        NotificationsList.SetItemChecked(1, AppData.dsSettings.Tables("Options").Rows(0).Item("NotificationDeletes"))
        NotificationsList.SetItemChecked(2, AppData.dsSettings.Tables("Options").Rows(0).Item("NotificationBackups"))
        NotificationsList.SetItemChecked(3, AppData.dsSettings.Tables("Options").Rows(0).Item(StringTable.GetString(-1273516306)))

        ' Load Proxy Settings
        UseProxyCheck.Checked = AppData.dsSettings.Tables("Options").Rows(0).Item("eBayUseWPs")
        ProxyAddressText.Text = AppData.dsSettings.Tables("Options").Rows(0).Item("ProxyAddress")
        ProxyPortText.Text = AppData.dsSettings.Tables("Options").Rows(0).Item("ProxyPort")

        ' Load EMail Settings
        EmailNameText.Text = AppData.dsSettings.Tables("Options").Rows(0).Item("MailName")
        EmailAddressText.Text = AppData.dsSettings.Tables("Options").Rows(0).Item("MailAddress")
        EmailServerText.Text = AppData.dsSettings.Tables("Options").Rows(0).Item("MailServer")
        EmailUsernameText.Text = AppData.dsSettings.Tables("Options").Rows(0).Item("MailUsername")
        EmailServerPortText.Text = AppData.dsSettings.Tables("Options").Rows(0).Item("MailPort")
        strPassword = AppData.dsSettings.Tables("Options").Rows(0).Item("MailPassword")
        ' The mail password is kept encrypted in the table and decrypted only for display.
        EmailPasswordText.Text = AppState.Encryption.Decrypt(strPassword)
        UseOldEmailMethodCheck.Checked = AppData.dsSettings.Tables("Options").Rows(0).Item("MailUsesLegacy")
        MailEnableSslCheck.Checked = AppData.dsSettings.Tables("Options").Rows(0).Item("MailUseEncrypt")

        ' Load cellular provider settings
        For i = 0 To CellularProviderCombo.Items.Count - 1
            ' Selecting a provider raises SelectedIndexChanged, which overwrites CellularEmailText
            ' with that provider's address.
            If CellularProviderCombo.Items(i) = AppData.dsSettings.Tables("Options").Rows(0).Item("TextProvider") Then CellularProviderCombo.SelectedIndex = i
        Next i
        If CellularProviderCombo.SelectedIndex = -1 Then CellularProviderCombo.SelectedIndex = 0

        CellularNumberText.Text = AppData.dsSettings.Tables("Options").Rows(0).Item("TextNumber")
        ' This load must come after the provider is selected. Otherwise the change handler would
        ' replace the stored address.
        CellularEmailText.Text = AppData.dsSettings.Tables("Options").Rows(0).Item(StringTable.GetString(-1273516162))
        ' Sets whether the address box can be edited, based on the provider now selected.
        SetCheckStatus()
    End Sub

#End Region

    ' Saves the settings
    Private Sub xSaveSettings()
        ' The opposite of xLoadSettings: General items 0 and 2 go back to the same two option
        ' columns.
        AppData.dsSettings.Tables("Options").Rows(0).Item(StringTable.GetString(-1273516728)) = GeneralOptionsList.GetItemChecked(0)
        AppData.dsSettings.Tables("Options").Rows(0).Item(StringTable.GetString(-1273516719)) = GeneralOptionsList.GetItemChecked(2)

        ' The registry is written only when the box differs from the last known state. On failure
        ' the flag stays as it was, so the next save tries again.
        If GeneralOptionsList.GetItemChecked(1) <> blnStartWithWindows Then
            Try
                Dim regKey As RegistryKey = Registry.LocalMachine.OpenSubKey(StringTable.GetString(-1273523379), True)
                If GeneralOptionsList.GetItemChecked(1) Then
                    ' The stored value is built from two fixed strings around
                    ' Application.ExecutablePath.
                    regKey.SetValue(StringTable.GetString(-1273523431), StringTable.GetString(-1273520911) & Application.ExecutablePath & StringTable.GetString(-1273520903))
                Else
                    regKey.DeleteValue(StringTable.GetString(-1273523431))
                End If
                regKey.Close()
                blnStartWithWindows = GeneralOptionsList.GetItemChecked(1)
            Catch ex As Exception
                ' If the registry change fails, a Yes/No prompt asks whether to open a file or
                ' folder; the error itself is not shown.
                If MsgBox(StringTable.GetString(-1273520937), MsgBoxStyle.YesNo, StringTable.GetString(-1273521150)) = MsgBoxResult.Yes Then
                    SystemHelper.OpenFileOrFolder(StringTable.GetString(-1273520662))
                End If
            End Try
        End If

        AppData.dsSettings.Tables("Options").Rows(0).Item("UpdateInterval") = IntervalsCombo.SelectedItem

        ' Val reads only leading digits, so text such as "abc" gives 0. Example: "50" gives 50,
        ' which is below 100, so the box is replaced with a stored fallback string before saving.
        ' Above 30000, another fallback is used.
        If Val(LogLinesText.Text) < 100 Then
            LogLinesText.Text = StringTable.GetString(-1273520750)
        End If
        If Val(LogLinesText.Text) > 30000 Then
            LogLinesText.Text = StringTable.GetString(-1273520744)
        End If
        AppData.dsSettings.Tables("Options").Rows(0).Item("LogMax") = LogLinesText.Text

        AppData.dsSettings.Tables("Options").Rows(0).Item("NotificationUpdates") = NotificationsList.GetItemChecked(0)
        AppData.dsSettings.Tables("Options").Rows(0).Item("NotificationDeletes") = NotificationsList.GetItemChecked(1)
        AppData.dsSettings.Tables("Options").Rows(0).Item("NotificationBackups") = NotificationsList.GetItemChecked(2)
        AppData.dsSettings.Tables("Options").Rows(0).Item(StringTable.GetString(-1273516306)) = NotificationsList.GetItemChecked(3)

        ' The proxy and mail check states are stored as text ("True"/"False"), while the
        ' notification checks above are stored as Booleans.
        AppData.dsSettings.Tables("Options").Rows(0).Item("eBayUseWPs") = UseProxyCheck.Checked.ToString
        AppData.dsSettings.Tables("Options").Rows(0).Item("ProxyAddress") = ProxyAddressText.Text
        AppData.dsSettings.Tables("Options").Rows(0).Item("ProxyPort") = ProxyPortText.Text

        AppData.dsSettings.Tables("Options").Rows(0).Item("MailAddress") = EmailAddressText.Text
        AppData.dsSettings.Tables("Options").Rows(0).Item("MailName") = EmailNameText.Text
        AppData.dsSettings.Tables("Options").Rows(0).Item("MailServer") = EmailServerText.Text
        AppData.dsSettings.Tables("Options").Rows(0).Item("MailPort") = EmailServerPortText.Text
        AppData.dsSettings.Tables("Options").Rows(0).Item("MailUsername") = EmailUsernameText.Text
        ' An empty password box stores an empty string rather than an encrypted value.
        If EmailPasswordText.Text <> String.Empty Then
            AppData.dsSettings.Tables("Options").Rows(0).Item("MailPassword") = AppState.Encryption.Encrypt(EmailPasswordText.Text)
        Else
            AppData.dsSettings.Tables("Options").Rows(0).Item("MailPassword") = String.Empty
        End If
        AppData.dsSettings.Tables("Options").Rows(0).Item("MailUsesLegacy") = UseOldEmailMethodCheck.Checked.ToString
        AppData.dsSettings.Tables("Options").Rows(0).Item("MailUseEncrypt") = MailEnableSslCheck.Checked.ToString

        ' The combo's Text is saved, and xLoadSettings matches it against item text on the next
        ' load.
        AppData.dsSettings.Tables("Options").Rows(0).Item("TextProvider") = CellularProviderCombo.Text
        AppData.dsSettings.Tables("Options").Rows(0).Item("TextNumber") = CellularNumberText.Text
        AppData.dsSettings.Tables("Options").Rows(0).Item(StringTable.GetString(-1273516162)) = CellularEmailText.Text

        ' Persists the whole settings DataSet, including account and website changes made earlier.
        AppData.SaveStuff()
    End Sub

    Private Sub frmSettings_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Clears the shared flag on every close path, whether OK, Cancel or the title bar.
        gIsSettingsPage = False
    End Sub

#Region "Proxy Tab"
    Private Sub UseProxyCheck_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles UseProxyCheck.MouseEnter
        Me.ProxyDescriptionLabel.Text = StringTable.GetString(-1273520756)
    End Sub

    Private Sub ProxyAddressText_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProxyAddressText.MouseEnter
        Me.ProxyDescriptionLabel.Text = StringTable.GetString(-1273520399)
    End Sub

    Private Sub ProxyPortText_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProxyPortText.MouseEnter
        Me.ProxyDescriptionLabel.Text = StringTable.GetString(-1273520460)
    End Sub

    Private Sub ProxyAddressLabel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.ProxyDescriptionLabel.Text = StringTable.GetString(-1273520514)
    End Sub

    Private Sub ProxyPortLabel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.ProxyDescriptionLabel.Text = StringTable.GetString(-1273520599)
    End Sub

    Private Sub ProxySettingsBox_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.ProxyDescriptionLabel.Text = StringTable.GetString(-1273520192)
    End Sub
#End Region

    ' eBay Account list focus
    Private Sub lsteBayAccounts_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccountsListControl.GotFocus
        ' Runs on focus and is also called by Descriptions when the accounts page is chosen.
        Me.AccountsDescriptionLabel.Text = "A list of all eBay accounts on this computer."
    End Sub

    Private Sub ConnectionButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectionButton.Click
        ' The result depends only on whether PageFetcher holds a stored session; no request is
        ' sent here.
        If PageFetcher.HasStoredSession() Then
            MsgBox(StringTable.GetString(-1273520368), , "Am I Connected?")
        Else
            MsgBox(StringTable.GetString(-1273521961), , "Am I Connected?")
        End If
    End Sub

    Private Sub ApplyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplyButton.Click
        ' After saving, the snapshot is refreshed, so a later Cancel goes back only to this point.
        xSaveSettings()
        ldOldData = AppData.dsSettings.Copy
    End Sub

    Private Sub TestAccountButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestAccountButton.Click
        If AccountsListControl.SelectedIndex = -1 Then
            Beep() : Exit Sub
        End If

        ' The cursor is reset in both branches before the message box, so the wait cursor is not
        ' shown while the box is open.
        Me.Cursor = Cursors.WaitCursor
        ' The account is passed by its list text, which is the name stored in its row.
        If AccountValidator.TestAccount(AccountsListControl.SelectedItem, True) Then
            Me.Cursor = Cursors.Default
            MsgBox(StringTable.GetString(-1273522081), , StringTable.GetString(-1273522164))
        Else
            Me.Cursor = Cursors.Default
            MsgBox(StringTable.GetString(-1273521669), , StringTable.GetString(-1273522164))
        End If
    End Sub

    Private Sub chkUseProxy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UseProxyCheck.CheckedChanged
        SetWebProxyStatus()
    End Sub
    ''' <summary>
    ''' The proxy address and port, with their labels, are enabled only while the proxy checkbox is
    ''' ticked.
    ''' </summary>
    Private Sub SetWebProxyStatus()
        Dim b As Boolean = UseProxyCheck.Checked
        ProxyAddressText.Enabled = b
        ProxyPortText.Enabled = b
        ProxyAddressLabel.Enabled = b
        ProxyPortLabel.Enabled = b
    End Sub

    Private Sub EmailNameText_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmailNameText.MouseEnter
        Me.EmailDescriptionLabel.Text = StringTable.GetString(-1273521779)
    End Sub

    Private Sub EmailAddressText_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmailAddressText.MouseEnter
        Me.EmailDescriptionLabel.Text = StringTable.GetString(-1273521878)
    End Sub

    Private Sub EmailServerText_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmailServerText.MouseEnter
        Me.EmailDescriptionLabel.Text = StringTable.GetString(-1273521445)
    End Sub

    Private Sub EmailUsernameText_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmailUsernameText.MouseEnter
        Me.EmailDescriptionLabel.Text = StringTable.GetString(-1273521158)
    End Sub

    Private Sub EmailPasswordText_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmailPasswordText.MouseEnter
        Me.EmailDescriptionLabel.Text = StringTable.GetString(-1273521158)
    End Sub

    Private Sub MailEnableSslCheck_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MailEnableSslCheck.MouseEnter
        Me.EmailDescriptionLabel.Text = StringTable.GetString(-1273521336)
    End Sub

    Private Sub cmdTestMailServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestMailServerButton.Click
        ' The address, server and port must all be filled in. The first empty one beeps, gets
        ' focus, and stops the test.
        If EmailAddressText.Text = String.Empty Then Beep() : EmailAddressText.Focus() : Exit Sub
        If EmailServerText.Text = String.Empty Then Beep() : EmailServerText.Focus() : Exit Sub
        If EmailServerPortText.Text = String.Empty Then Beep() : EmailServerPortText.Focus() : Exit Sub

        ' Everything on the form is saved before the test mail is sent, so these settings stay
        ' saved even if the user later clicks Cancel.
        Me.xSaveSettings()

        ' The wait cursor is set through Cursor.Current, which lasts only while this handler runs.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim str As String = MailSender.SendMail(EmailAddressText.Text, StringTable.GetString(-1273502544), StringTable.GetString(-1273502563))
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Arrow

        ' An empty return string is treated as success. Any other string is the error text, which
        ' is logged and then shown through clsIEDocument.
        If str = String.Empty Then
            MsgBox(StringTable.GetString(-1273502686), , StringTable.GetString(-1273502246))
            Exit Sub
        End If

        SystemHelper.WriteLogFile(StringTable.GetString(-1273502262), str, True)
        clsIEDocument.SetTextEx(StringTable.GetString(-1273502275) & str, 3, -1)
        clsIEDocument.SetTextEx(StringTable.GetString(-1273502330), 3, -1)
    End Sub

    Private Sub EmailServerPortText_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmailServerPortText.MouseEnter
        Me.EmailDescriptionLabel.Text = StringTable.GetString(-1273502444)
    End Sub

    Private Sub cmdTestSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestSmsButton.Click
        Dim ps As New ActivityLogger
        ' Settings are saved before the test message, as in the mail test, and the message uses
        ' the provider, number and address now on the form.
        xSaveSettings()
        ps.EMailMessage(CellularProviderCombo.Text, CellularNumberText.Text, CellularEmailText.Text, "Testing Mail Server...")
    End Sub

    Private Sub cboCellularProvider_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CellularProviderCombo.SelectedIndexChanged
        Dim a As Integer
        Dim cProvider As New ActivityLogger
        ' The address is cleared first, so a provider with no entry in eMailtoSMS, such as the two
        ' fixed items unless the array also holds them, leaves it empty.
        CellularEmailText.Text = String.Empty
        For a = 0 To UBound(cProvider.eMailtoSMS)
            If cProvider.eMailtoSMS(a).Name = CellularProviderCombo.Text Then
                CellularEmailText.Text = cProvider.eMailtoSMS(a).Address
                ' Stops at the first name match, so the earlier entry wins if a name appears
                ' twice.
                Exit For
            End If
        Next
        SetCheckStatus()
    End Sub

    Private Sub CellularProviderCombo_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CellularProviderCombo.MouseEnter
        Me.TextMessagingDescriptionLabel.Text = StringTable.GetString(-1273502107)
        ' Each Text Messaging hover text ends with the same shared suffix.
        Me.TextMessagingDescriptionLabel.Text = Me.TextMessagingDescriptionLabel.Text & StringTable.GetString(-1273501769)
    End Sub

    Private Sub CellularNumberText_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CellularNumberText.MouseEnter
        Me.TextMessagingDescriptionLabel.Text = StringTable.GetString(-1273501875)
        Me.TextMessagingDescriptionLabel.Text = Me.TextMessagingDescriptionLabel.Text & StringTable.GetString(-1273501769)
    End Sub

    Private Sub txtCellularEmail_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CellularEmailText.MouseEnter
        Me.TextMessagingDescriptionLabel.Text = "E-Mail address for cellular phone."
        Me.TextMessagingDescriptionLabel.Text = Me.TextMessagingDescriptionLabel.Text & StringTable.GetString(-1273501769)
    End Sub

    Private Sub SetCheckStatus()
        ' The address box can be edited only for "Custom Site". Every other provider fills it from
        ' the array and greys it out.
        If CellularProviderCombo.Text = "Custom Site" Then
            TextMessagingEmailLabel.ForeColor = Color.Black
            CellularEmailText.Enabled = True
        Else
            TextMessagingEmailLabel.ForeColor = Color.Gray
            CellularEmailText.Enabled = False
        End If
    End Sub

End Class
