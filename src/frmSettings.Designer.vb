Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents LogTab As System.Windows.Forms.TabPage
    Friend WithEvents LogDescriptionBox As System.Windows.Forms.GroupBox
    Friend WithEvents LogDescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents LogLinesBox As System.Windows.Forms.GroupBox
    Friend WithEvents LogLinesText As System.Windows.Forms.TextBox
    Friend WithEvents LogLinesLabel As System.Windows.Forms.Label
    Friend WithEvents NotificationsTab As System.Windows.Forms.TabPage
    Friend WithEvents NotificationsDescriptionBox As System.Windows.Forms.GroupBox
    Friend WithEvents NotificationsDescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents NotificationsListBox As System.Windows.Forms.GroupBox
    Friend WithEvents NotificationsList As System.Windows.Forms.CheckedListBox
    Friend WithEvents ProxyTab As System.Windows.Forms.TabPage
    Friend WithEvents ProxyDescriptionBox As System.Windows.Forms.GroupBox
    Friend WithEvents ProxyDescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents ProxySettingsBox As System.Windows.Forms.GroupBox
    Friend WithEvents ProxyPortLabel As System.Windows.Forms.Label
    Friend WithEvents UseProxyCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ProxyPortText As System.Windows.Forms.TextBox
    Friend WithEvents ProxyAddressText As System.Windows.Forms.TextBox
    Friend WithEvents ProxyAddressLabel As System.Windows.Forms.Label
    Friend WithEvents GeneralTab As System.Windows.Forms.TabPage
    Friend WithEvents GeneralDescriptionBox As System.Windows.Forms.GroupBox
    Friend WithEvents GeneralDescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents GeneralOptionsBox As System.Windows.Forms.GroupBox
    Friend WithEvents GeneralOptionsList As System.Windows.Forms.CheckedListBox
    Friend WithEvents AccountsTab As System.Windows.Forms.TabPage
    Friend WithEvents AccountsDescriptionBox As System.Windows.Forms.GroupBox
    Friend WithEvents AccountsDescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents AccountsListBox As System.Windows.Forms.GroupBox
    Friend WithEvents TestAccountButton As System.Windows.Forms.Button
    Friend WithEvents AddAccountButton As System.Windows.Forms.Button
    Friend WithEvents RemoveAccountButton As System.Windows.Forms.Button
    Friend WithEvents ModifyAccountButton As System.Windows.Forms.Button
    Friend WithEvents AccountsListControl As System.Windows.Forms.ListBox
    Friend WithEvents ConnectionTab As System.Windows.Forms.TabPage
    Friend WithEvents ConnectionBox As System.Windows.Forms.GroupBox
    Friend WithEvents ConnectionLabel As System.Windows.Forms.Label
    Friend WithEvents ConnectionButton As System.Windows.Forms.Button
    Friend WithEvents InternetBox As System.Windows.Forms.GroupBox
    Friend WithEvents InternetDescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents SettingsTabs As System.Windows.Forms.TabControl
    Friend WithEvents MonitoringBox As System.Windows.Forms.GroupBox
    Friend WithEvents MonitoringLabel As System.Windows.Forms.Label
    Friend WithEvents MonitoringListBox As System.Windows.Forms.GroupBox
    Friend WithEvents MonitoringList As System.Windows.Forms.CheckedListBox
    Friend WithEvents MonitoringTab As System.Windows.Forms.TabPage
    Friend WithEvents AddWebsiteButton As System.Windows.Forms.Button
    Friend WithEvents RemoveWebsiteButton As System.Windows.Forms.Button
    Friend WithEvents IntervalsTab As System.Windows.Forms.TabPage
    Friend WithEvents IntervalsDescriptionBox As System.Windows.Forms.GroupBox
    Friend WithEvents IntervalsDescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents IntervalsBox As System.Windows.Forms.GroupBox
    Friend WithEvents IntervalsCombo As System.Windows.Forms.ComboBox
    Friend WithEvents IntervalsLabel As System.Windows.Forms.Label
    Friend WithEvents TextMessagingTab As System.Windows.Forms.TabPage
    Friend WithEvents TextMessagingDescriptionBox As System.Windows.Forms.GroupBox
    Friend WithEvents TextMessagingDescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents TextMessagingBox As System.Windows.Forms.GroupBox
    Friend WithEvents TextMessagingEmailLabel As System.Windows.Forms.Label
    Friend WithEvents CellularEmailText As System.Windows.Forms.TextBox
    Friend WithEvents TestSmsButton As System.Windows.Forms.Button
    Friend WithEvents CellularProviderLabel As System.Windows.Forms.Label
    Friend WithEvents CellularProviderCombo As System.Windows.Forms.ComboBox
    Friend WithEvents CellularNumberLabel As System.Windows.Forms.Label
    Friend WithEvents CellularNumberText As System.Windows.Forms.TextBox
    Friend WithEvents MailTab As System.Windows.Forms.TabPage
    Friend WithEvents MailServerBox As System.Windows.Forms.GroupBox
    Friend WithEvents MailEnableSslCheck As System.Windows.Forms.CheckBox
    Friend WithEvents MailPortLabel As System.Windows.Forms.Label
    Friend WithEvents EmailServerPortText As System.Windows.Forms.TextBox
    Friend WithEvents UseOldEmailMethodCheck As System.Windows.Forms.CheckBox
    Friend WithEvents TestMailServerButton As System.Windows.Forms.Button
    Friend WithEvents EmailServerLabel As System.Windows.Forms.Label
    Friend WithEvents EmailPasswordLabel As System.Windows.Forms.Label
    Friend WithEvents EmailUsernameLabel As System.Windows.Forms.Label
    Friend WithEvents EmailServerText As System.Windows.Forms.TextBox
    Friend WithEvents EmailPasswordText As System.Windows.Forms.TextBox
    Friend WithEvents EmailUsernameText As System.Windows.Forms.TextBox
    Friend WithEvents EmailAddressLabel As System.Windows.Forms.Label
    Friend WithEvents EmailAddressText As System.Windows.Forms.TextBox
    Friend WithEvents EmailNameLabel As System.Windows.Forms.Label
    Friend WithEvents EmailNameText As System.Windows.Forms.TextBox
    Friend WithEvents EmailDescriptionBox As System.Windows.Forms.GroupBox
    Friend WithEvents EmailDescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents ApplyButton As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents OptionsTree As System.Windows.Forms.TreeView
    Friend WithEvents HideLabel As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.OptionsTree = New System.Windows.Forms.TreeView
        Me.OkButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.HideLabel = New System.Windows.Forms.Label
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.ApplyButton = New System.Windows.Forms.Button
        Me.LogTab = New System.Windows.Forms.TabPage
        Me.LogDescriptionBox = New System.Windows.Forms.GroupBox
        Me.LogDescriptionLabel = New System.Windows.Forms.Label
        Me.LogLinesBox = New System.Windows.Forms.GroupBox
        Me.LogLinesText = New System.Windows.Forms.TextBox
        Me.LogLinesLabel = New System.Windows.Forms.Label
        Me.NotificationsTab = New System.Windows.Forms.TabPage
        Me.NotificationsDescriptionBox = New System.Windows.Forms.GroupBox
        Me.NotificationsDescriptionLabel = New System.Windows.Forms.Label
        Me.NotificationsListBox = New System.Windows.Forms.GroupBox
        Me.NotificationsList = New System.Windows.Forms.CheckedListBox
        Me.ProxyTab = New System.Windows.Forms.TabPage
        Me.ProxyDescriptionBox = New System.Windows.Forms.GroupBox
        Me.ProxyDescriptionLabel = New System.Windows.Forms.Label
        Me.ProxySettingsBox = New System.Windows.Forms.GroupBox
        Me.ProxyPortLabel = New System.Windows.Forms.Label
        Me.UseProxyCheck = New System.Windows.Forms.CheckBox
        Me.ProxyPortText = New System.Windows.Forms.TextBox
        Me.ProxyAddressText = New System.Windows.Forms.TextBox
        Me.ProxyAddressLabel = New System.Windows.Forms.Label
        Me.GeneralTab = New System.Windows.Forms.TabPage
        Me.GeneralDescriptionBox = New System.Windows.Forms.GroupBox
        Me.GeneralDescriptionLabel = New System.Windows.Forms.Label
        Me.GeneralOptionsBox = New System.Windows.Forms.GroupBox
        Me.GeneralOptionsList = New System.Windows.Forms.CheckedListBox
        Me.AccountsTab = New System.Windows.Forms.TabPage
        Me.AccountsDescriptionBox = New System.Windows.Forms.GroupBox
        Me.AccountsDescriptionLabel = New System.Windows.Forms.Label
        Me.AccountsListBox = New System.Windows.Forms.GroupBox
        Me.TestAccountButton = New System.Windows.Forms.Button
        Me.AddAccountButton = New System.Windows.Forms.Button
        Me.RemoveAccountButton = New System.Windows.Forms.Button
        Me.ModifyAccountButton = New System.Windows.Forms.Button
        Me.AccountsListControl = New System.Windows.Forms.ListBox
        Me.ConnectionTab = New System.Windows.Forms.TabPage
        Me.ConnectionBox = New System.Windows.Forms.GroupBox
        Me.ConnectionLabel = New System.Windows.Forms.Label
        Me.ConnectionButton = New System.Windows.Forms.Button
        Me.InternetBox = New System.Windows.Forms.GroupBox
        Me.InternetDescriptionLabel = New System.Windows.Forms.Label
        Me.SettingsTabs = New System.Windows.Forms.TabControl
        Me.IntervalsTab = New System.Windows.Forms.TabPage
        Me.IntervalsDescriptionBox = New System.Windows.Forms.GroupBox
        Me.IntervalsDescriptionLabel = New System.Windows.Forms.Label
        Me.IntervalsBox = New System.Windows.Forms.GroupBox
        Me.IntervalsCombo = New System.Windows.Forms.ComboBox
        Me.IntervalsLabel = New System.Windows.Forms.Label
        Me.TextMessagingTab = New System.Windows.Forms.TabPage
        Me.TextMessagingDescriptionBox = New System.Windows.Forms.GroupBox
        Me.TextMessagingDescriptionLabel = New System.Windows.Forms.Label
        Me.TextMessagingBox = New System.Windows.Forms.GroupBox
        Me.TextMessagingEmailLabel = New System.Windows.Forms.Label
        Me.CellularEmailText = New System.Windows.Forms.TextBox
        Me.TestSmsButton = New System.Windows.Forms.Button
        Me.CellularProviderLabel = New System.Windows.Forms.Label
        Me.CellularProviderCombo = New System.Windows.Forms.ComboBox
        Me.CellularNumberLabel = New System.Windows.Forms.Label
        Me.CellularNumberText = New System.Windows.Forms.TextBox
        Me.MailTab = New System.Windows.Forms.TabPage
        Me.MailServerBox = New System.Windows.Forms.GroupBox
        Me.MailEnableSslCheck = New System.Windows.Forms.CheckBox
        Me.MailPortLabel = New System.Windows.Forms.Label
        Me.EmailServerPortText = New System.Windows.Forms.TextBox
        Me.UseOldEmailMethodCheck = New System.Windows.Forms.CheckBox
        Me.TestMailServerButton = New System.Windows.Forms.Button
        Me.EmailServerLabel = New System.Windows.Forms.Label
        Me.EmailPasswordLabel = New System.Windows.Forms.Label
        Me.EmailUsernameLabel = New System.Windows.Forms.Label
        Me.EmailServerText = New System.Windows.Forms.TextBox
        Me.EmailPasswordText = New System.Windows.Forms.TextBox
        Me.EmailUsernameText = New System.Windows.Forms.TextBox
        Me.EmailAddressLabel = New System.Windows.Forms.Label
        Me.EmailAddressText = New System.Windows.Forms.TextBox
        Me.EmailNameLabel = New System.Windows.Forms.Label
        Me.EmailNameText = New System.Windows.Forms.TextBox
        Me.EmailDescriptionBox = New System.Windows.Forms.GroupBox
        Me.EmailDescriptionLabel = New System.Windows.Forms.Label
        Me.MonitoringBox = New System.Windows.Forms.GroupBox
        Me.MonitoringLabel = New System.Windows.Forms.Label
        Me.MonitoringListBox = New System.Windows.Forms.GroupBox
        Me.MonitoringList = New System.Windows.Forms.CheckedListBox
        Me.MonitoringTab = New System.Windows.Forms.TabPage
        Me.AddWebsiteButton = New System.Windows.Forms.Button
        Me.RemoveWebsiteButton = New System.Windows.Forms.Button
        Me.LogTab.SuspendLayout()
        Me.LogDescriptionBox.SuspendLayout()
        Me.LogLinesBox.SuspendLayout()
        Me.NotificationsTab.SuspendLayout()
        Me.NotificationsDescriptionBox.SuspendLayout()
        Me.NotificationsListBox.SuspendLayout()
        Me.ProxyTab.SuspendLayout()
        Me.ProxyDescriptionBox.SuspendLayout()
        Me.ProxySettingsBox.SuspendLayout()
        Me.GeneralTab.SuspendLayout()
        Me.GeneralDescriptionBox.SuspendLayout()
        Me.GeneralOptionsBox.SuspendLayout()
        Me.AccountsTab.SuspendLayout()
        Me.AccountsDescriptionBox.SuspendLayout()
        Me.AccountsListBox.SuspendLayout()
        Me.ConnectionTab.SuspendLayout()
        Me.ConnectionBox.SuspendLayout()
        Me.InternetBox.SuspendLayout()
        Me.SettingsTabs.SuspendLayout()
        Me.IntervalsTab.SuspendLayout()
        Me.IntervalsDescriptionBox.SuspendLayout()
        Me.IntervalsBox.SuspendLayout()
        Me.TextMessagingTab.SuspendLayout()
        Me.TextMessagingDescriptionBox.SuspendLayout()
        Me.TextMessagingBox.SuspendLayout()
        Me.MailTab.SuspendLayout()
        Me.MailServerBox.SuspendLayout()
        Me.EmailDescriptionBox.SuspendLayout()
        Me.MonitoringBox.SuspendLayout()
        Me.MonitoringListBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'OptionsTree
        '
        Me.OptionsTree.Location = New System.Drawing.Point(8, 8)
        Me.OptionsTree.Name = "treeOptions"
        Me.OptionsTree.Size = New System.Drawing.Size(136, 368)
        Me.OptionsTree.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(278, 352)
        Me.OkButton.Name = "cmdOK"
        Me.OkButton.Size = New System.Drawing.Size(72, 24)
        Me.OkButton.TabIndex = 2
        Me.OkButton.Text = "OK"
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(358, 352)
        Me.CancelButton.Name = "cmdCancel"
        Me.CancelButton.Size = New System.Drawing.Size(72, 24)
        Me.CancelButton.TabIndex = 3
        Me.CancelButton.Text = "Cancel"
        '
        'HideLabel
        '
        Me.HideLabel.Location = New System.Drawing.Point(472, 360)
        Me.HideLabel.Name = "lblHide"
        Me.HideLabel.Size = New System.Drawing.Size(32, 16)
        Me.HideLabel.TabIndex = 8
        '
        'ApplyButton
        '
        Me.ApplyButton.Location = New System.Drawing.Point(436, 352)
        Me.ApplyButton.Name = "cmdApply"
        Me.ApplyButton.Size = New System.Drawing.Size(72, 24)
        Me.ApplyButton.TabIndex = 4
        Me.ApplyButton.Text = "Apply"
        '
        'LogTab
        '
        Me.LogTab.Controls.Add(Me.LogDescriptionBox)
        Me.LogTab.Controls.Add(Me.LogLinesBox)
        Me.LogTab.Location = New System.Drawing.Point(4, 25)
        Me.LogTab.Name = "TabPage9"
        Me.LogTab.Size = New System.Drawing.Size(352, 331)
        Me.LogTab.TabIndex = 16
        Me.LogTab.Text = "Log"
        Me.LogTab.UseVisualStyleBackColor = True
        '
        'LogDescriptionBox
        '
        Me.LogDescriptionBox.Controls.Add(Me.LogDescriptionLabel)
        Me.LogDescriptionBox.Location = New System.Drawing.Point(4, 64)
        Me.LogDescriptionBox.Name = "GroupBox18"
        Me.LogDescriptionBox.Size = New System.Drawing.Size(344, 264)
        Me.LogDescriptionBox.TabIndex = 12
        Me.LogDescriptionBox.TabStop = False
        Me.LogDescriptionBox.Text = "Information"
        '
        'LogDescriptionLabel
        '
        Me.LogDescriptionLabel.Location = New System.Drawing.Point(8, 16)
        Me.LogDescriptionLabel.Name = "lblDescriptionLog"
        Me.LogDescriptionLabel.Size = New System.Drawing.Size(320, 224)
        Me.LogDescriptionLabel.TabIndex = 5
        '
        'LogLinesBox
        '
        Me.LogLinesBox.Controls.Add(Me.LogLinesText)
        Me.LogLinesBox.Controls.Add(Me.LogLinesLabel)
        Me.LogLinesBox.Location = New System.Drawing.Point(4, 1)
        Me.LogLinesBox.Name = "GroupBox19"
        Me.LogLinesBox.Size = New System.Drawing.Size(344, 55)
        Me.LogLinesBox.TabIndex = 11
        Me.LogLinesBox.TabStop = False
        Me.LogLinesBox.Text = "Log"
        '
        'LogLinesText
        '
        Me.LogLinesText.Location = New System.Drawing.Point(200, 22)
        Me.LogLinesText.Name = "txtLogLines"
        Me.LogLinesText.Size = New System.Drawing.Size(48, 21)
        Me.LogLinesText.TabIndex = 0
        '
        'LogLinesLabel
        '
        Me.LogLinesLabel.AutoSize = True
        Me.LogLinesLabel.Location = New System.Drawing.Point(8, 24)
        Me.LogLinesLabel.Name = "Label19"
        Me.LogLinesLabel.Size = New System.Drawing.Size(178, 13)
        Me.LogLinesLabel.TabIndex = 0
        Me.LogLinesLabel.Text = "Keep the last __ lines of the log:"
        '
        'NotificationsTab
        '
        Me.NotificationsTab.Controls.Add(Me.NotificationsDescriptionBox)
        Me.NotificationsTab.Controls.Add(Me.NotificationsListBox)
        Me.NotificationsTab.Location = New System.Drawing.Point(4, 25)
        Me.NotificationsTab.Name = "TabPage2"
        Me.NotificationsTab.Size = New System.Drawing.Size(352, 331)
        Me.NotificationsTab.TabIndex = 1
        Me.NotificationsTab.Text = "Notifications"
        Me.NotificationsTab.UseVisualStyleBackColor = True
        '
        'NotificationsDescriptionBox
        '
        Me.NotificationsDescriptionBox.Controls.Add(Me.NotificationsDescriptionLabel)
        Me.NotificationsDescriptionBox.Location = New System.Drawing.Point(4, 160)
        Me.NotificationsDescriptionBox.Name = "GroupBox3"
        Me.NotificationsDescriptionBox.Size = New System.Drawing.Size(344, 168)
        Me.NotificationsDescriptionBox.TabIndex = 12
        Me.NotificationsDescriptionBox.TabStop = False
        Me.NotificationsDescriptionBox.Text = "Information"
        '
        'NotificationsDescriptionLabel
        '
        Me.NotificationsDescriptionLabel.Location = New System.Drawing.Point(8, 16)
        Me.NotificationsDescriptionLabel.Name = "lblDescriptionNotifications"
        Me.NotificationsDescriptionLabel.Size = New System.Drawing.Size(320, 136)
        Me.NotificationsDescriptionLabel.TabIndex = 5
        '
        'NotificationsListBox
        '
        Me.NotificationsListBox.Controls.Add(Me.NotificationsList)
        Me.NotificationsListBox.Location = New System.Drawing.Point(4, 1)
        Me.NotificationsListBox.Name = "GroupBox4"
        Me.NotificationsListBox.Size = New System.Drawing.Size(344, 151)
        Me.NotificationsListBox.TabIndex = 11
        Me.NotificationsListBox.TabStop = False
        Me.NotificationsListBox.Text = "Notifications"
        '
        'NotificationsList
        '
        Me.NotificationsList.Location = New System.Drawing.Point(8, 16)
        Me.NotificationsList.Name = "lstNotifications"
        Me.NotificationsList.Size = New System.Drawing.Size(328, 116)
        Me.NotificationsList.TabIndex = 0
        '
        'ProxyTab
        '
        Me.ProxyTab.Controls.Add(Me.ProxyDescriptionBox)
        Me.ProxyTab.Controls.Add(Me.ProxySettingsBox)
        Me.ProxyTab.Location = New System.Drawing.Point(4, 25)
        Me.ProxyTab.Name = "TabPage10"
        Me.ProxyTab.Size = New System.Drawing.Size(352, 331)
        Me.ProxyTab.TabIndex = 9
        Me.ProxyTab.Text = "Proxy"
        Me.ProxyTab.UseVisualStyleBackColor = True
        '
        'ProxyDescriptionBox
        '
        Me.ProxyDescriptionBox.Controls.Add(Me.ProxyDescriptionLabel)
        Me.ProxyDescriptionBox.Location = New System.Drawing.Point(4, 121)
        Me.ProxyDescriptionBox.Name = "GroupBox20"
        Me.ProxyDescriptionBox.Size = New System.Drawing.Size(344, 207)
        Me.ProxyDescriptionBox.TabIndex = 18
        Me.ProxyDescriptionBox.TabStop = False
        Me.ProxyDescriptionBox.Text = "Information"
        '
        'ProxyDescriptionLabel
        '
        Me.ProxyDescriptionLabel.Location = New System.Drawing.Point(8, 16)
        Me.ProxyDescriptionLabel.Name = "lblDescriptionProxy"
        Me.ProxyDescriptionLabel.Size = New System.Drawing.Size(320, 104)
        Me.ProxyDescriptionLabel.TabIndex = 5
        '
        'ProxySettingsBox
        '
        Me.ProxySettingsBox.Controls.Add(Me.ProxyPortLabel)
        Me.ProxySettingsBox.Controls.Add(Me.UseProxyCheck)
        Me.ProxySettingsBox.Controls.Add(Me.ProxyPortText)
        Me.ProxySettingsBox.Controls.Add(Me.ProxyAddressText)
        Me.ProxySettingsBox.Controls.Add(Me.ProxyAddressLabel)
        Me.ProxySettingsBox.Location = New System.Drawing.Point(4, 2)
        Me.ProxySettingsBox.Name = "GroupBox21"
        Me.ProxySettingsBox.Size = New System.Drawing.Size(344, 113)
        Me.ProxySettingsBox.TabIndex = 17
        Me.ProxySettingsBox.TabStop = False
        Me.ProxySettingsBox.Text = "Proxy"
        '
        'ProxyPortLabel
        '
        Me.ProxyPortLabel.Location = New System.Drawing.Point(8, 82)
        Me.ProxyPortLabel.Name = "lblProxyPort"
        Me.ProxyPortLabel.Size = New System.Drawing.Size(72, 16)
        Me.ProxyPortLabel.TabIndex = 17
        Me.ProxyPortLabel.Text = "Proxy Port:"
        Me.ProxyPortLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'UseProxyCheck
        '
        Me.UseProxyCheck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.UseProxyCheck.Location = New System.Drawing.Point(9, 24)
        Me.UseProxyCheck.Name = "chkUseProxy"
        Me.UseProxyCheck.Size = New System.Drawing.Size(167, 16)
        Me.UseProxyCheck.TabIndex = 0
        Me.UseProxyCheck.Text = "Use Internet Proxy?"
        '
        'ProxyPortText
        '
        Me.ProxyPortText.Location = New System.Drawing.Point(88, 80)
        Me.ProxyPortText.Name = "txtProxyPort"
        Me.ProxyPortText.Size = New System.Drawing.Size(48, 21)
        Me.ProxyPortText.TabIndex = 2
        '
        'ProxyAddressText
        '
        Me.ProxyAddressText.Location = New System.Drawing.Point(88, 56)
        Me.ProxyAddressText.Name = "txtProxyAddress"
        Me.ProxyAddressText.Size = New System.Drawing.Size(240, 21)
        Me.ProxyAddressText.TabIndex = 1
        '
        'ProxyAddressLabel
        '
        Me.ProxyAddressLabel.Location = New System.Drawing.Point(8, 58)
        Me.ProxyAddressLabel.Name = "lblProxyAddress"
        Me.ProxyAddressLabel.Size = New System.Drawing.Size(72, 16)
        Me.ProxyAddressLabel.TabIndex = 4
        Me.ProxyAddressLabel.Text = "Proxy Address:"
        Me.ProxyAddressLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GeneralTab
        '
        Me.GeneralTab.Controls.Add(Me.GeneralDescriptionBox)
        Me.GeneralTab.Controls.Add(Me.GeneralOptionsBox)
        Me.GeneralTab.Location = New System.Drawing.Point(4, 25)
        Me.GeneralTab.Name = "TabPage1"
        Me.GeneralTab.Size = New System.Drawing.Size(352, 331)
        Me.GeneralTab.TabIndex = 0
        Me.GeneralTab.Text = "General"
        Me.GeneralTab.UseVisualStyleBackColor = True
        '
        'GeneralDescriptionBox
        '
        Me.GeneralDescriptionBox.Controls.Add(Me.GeneralDescriptionLabel)
        Me.GeneralDescriptionBox.Location = New System.Drawing.Point(4, 201)
        Me.GeneralDescriptionBox.Name = "GroupBox2"
        Me.GeneralDescriptionBox.Size = New System.Drawing.Size(344, 127)
        Me.GeneralDescriptionBox.TabIndex = 10
        Me.GeneralDescriptionBox.TabStop = False
        Me.GeneralDescriptionBox.Text = "Information"
        '
        'GeneralDescriptionLabel
        '
        Me.GeneralDescriptionLabel.Location = New System.Drawing.Point(8, 16)
        Me.GeneralDescriptionLabel.Name = "lblDescriptionGeneral"
        Me.GeneralDescriptionLabel.Size = New System.Drawing.Size(320, 101)
        Me.GeneralDescriptionLabel.TabIndex = 5
        '
        'GeneralOptionsBox
        '
        Me.GeneralOptionsBox.Controls.Add(Me.GeneralOptionsList)
        Me.GeneralOptionsBox.Location = New System.Drawing.Point(4, 1)
        Me.GeneralOptionsBox.Name = "GroupBox1"
        Me.GeneralOptionsBox.Size = New System.Drawing.Size(344, 194)
        Me.GeneralOptionsBox.TabIndex = 9
        Me.GeneralOptionsBox.TabStop = False
        Me.GeneralOptionsBox.Text = "General"
        '
        'GeneralOptionsList
        '
        Me.GeneralOptionsList.Location = New System.Drawing.Point(8, 16)
        Me.GeneralOptionsList.Name = "lstGeneral"
        Me.GeneralOptionsList.Size = New System.Drawing.Size(328, 164)
        Me.GeneralOptionsList.TabIndex = 0
        '
        'AccountsTab
        '
        Me.AccountsTab.Controls.Add(Me.AccountsDescriptionBox)
        Me.AccountsTab.Controls.Add(Me.AccountsListBox)
        Me.AccountsTab.Location = New System.Drawing.Point(4, 25)
        Me.AccountsTab.Name = "TabPage4"
        Me.AccountsTab.Size = New System.Drawing.Size(352, 331)
        Me.AccountsTab.TabIndex = 3
        Me.AccountsTab.Text = "eBay Accounts"
        Me.AccountsTab.UseVisualStyleBackColor = True
        '
        'AccountsDescriptionBox
        '
        Me.AccountsDescriptionBox.Controls.Add(Me.AccountsDescriptionLabel)
        Me.AccountsDescriptionBox.Location = New System.Drawing.Point(4, 204)
        Me.AccountsDescriptionBox.Name = "GroupBox7"
        Me.AccountsDescriptionBox.Size = New System.Drawing.Size(344, 124)
        Me.AccountsDescriptionBox.TabIndex = 0
        Me.AccountsDescriptionBox.TabStop = False
        Me.AccountsDescriptionBox.Text = "Information"
        '
        'AccountsDescriptionLabel
        '
        Me.AccountsDescriptionLabel.Location = New System.Drawing.Point(8, 16)
        Me.AccountsDescriptionLabel.Name = "lblDescriptioneBayAccounts"
        Me.AccountsDescriptionLabel.Size = New System.Drawing.Size(320, 104)
        Me.AccountsDescriptionLabel.TabIndex = 5
        '
        'AccountsListBox
        '
        Me.AccountsListBox.Controls.Add(Me.TestAccountButton)
        Me.AccountsListBox.Controls.Add(Me.AddAccountButton)
        Me.AccountsListBox.Controls.Add(Me.RemoveAccountButton)
        Me.AccountsListBox.Controls.Add(Me.ModifyAccountButton)
        Me.AccountsListBox.Controls.Add(Me.AccountsListControl)
        Me.AccountsListBox.Location = New System.Drawing.Point(4, 2)
        Me.AccountsListBox.Name = "GroupBox8"
        Me.AccountsListBox.Size = New System.Drawing.Size(344, 196)
        Me.AccountsListBox.TabIndex = 1
        Me.AccountsListBox.TabStop = False
        Me.AccountsListBox.Text = "eBay Accounts"
        '
        'TestAccountButton
        '
        Me.TestAccountButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.TestAccountButton.Location = New System.Drawing.Point(270, 156)
        Me.TestAccountButton.Name = "cmdTestAccount"
        Me.TestAccountButton.Size = New System.Drawing.Size(64, 24)
        Me.TestAccountButton.TabIndex = 5
        Me.TestAccountButton.Text = "&Test"
        '
        'AddAccountButton
        '
        Me.AddAccountButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.AddAccountButton.Location = New System.Drawing.Point(8, 156)
        Me.AddAccountButton.Name = "cmdAccountAdd"
        Me.AddAccountButton.Size = New System.Drawing.Size(64, 24)
        Me.AddAccountButton.TabIndex = 2
        Me.AddAccountButton.Text = "A&dd"
        '
        'RemoveAccountButton
        '
        Me.RemoveAccountButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RemoveAccountButton.Location = New System.Drawing.Point(78, 156)
        Me.RemoveAccountButton.Name = "cmdAccountRemove"
        Me.RemoveAccountButton.Size = New System.Drawing.Size(64, 24)
        Me.RemoveAccountButton.TabIndex = 3
        Me.RemoveAccountButton.Text = "&Remove"
        '
        'ModifyAccountButton
        '
        Me.ModifyAccountButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ModifyAccountButton.Location = New System.Drawing.Point(146, 156)
        Me.ModifyAccountButton.Name = "cmdAccountModify"
        Me.ModifyAccountButton.Size = New System.Drawing.Size(64, 24)
        Me.ModifyAccountButton.TabIndex = 4
        Me.ModifyAccountButton.Text = "Modif&y"
        '
        'AccountsListControl
        '
        Me.AccountsListControl.Location = New System.Drawing.Point(8, 16)
        Me.AccountsListControl.Name = "lsteBayAccounts"
        Me.AccountsListControl.Size = New System.Drawing.Size(326, 134)
        Me.AccountsListControl.TabIndex = 0
        '
        'ConnectionTab
        '
        Me.ConnectionTab.Controls.Add(Me.ConnectionBox)
        Me.ConnectionTab.Controls.Add(Me.InternetBox)
        Me.ConnectionTab.Location = New System.Drawing.Point(4, 25)
        Me.ConnectionTab.Name = "TabPage16"
        Me.ConnectionTab.Size = New System.Drawing.Size(352, 331)
        Me.ConnectionTab.TabIndex = 15
        Me.ConnectionTab.Text = "Internet"
        Me.ConnectionTab.UseVisualStyleBackColor = True
        '
        'ConnectionBox
        '
        Me.ConnectionBox.Controls.Add(Me.ConnectionLabel)
        Me.ConnectionBox.Controls.Add(Me.ConnectionButton)
        Me.ConnectionBox.Location = New System.Drawing.Point(4, 2)
        Me.ConnectionBox.Name = "GroupBox32"
        Me.ConnectionBox.Size = New System.Drawing.Size(344, 86)
        Me.ConnectionBox.TabIndex = 17
        Me.ConnectionBox.TabStop = False
        Me.ConnectionBox.Text = "Internet"
        '
        'ConnectionLabel
        '
        Me.ConnectionLabel.AutoSize = True
        Me.ConnectionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConnectionLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ConnectionLabel.Location = New System.Drawing.Point(16, 24)
        Me.ConnectionLabel.Name = "Label21"
        Me.ConnectionLabel.Size = New System.Drawing.Size(44, 13)
        Me.ConnectionLabel.TabIndex = 15
        Me.ConnectionLabel.Text = "General"
        '
        'ConnectionButton
        '
        Me.ConnectionButton.Location = New System.Drawing.Point(16, 42)
        Me.ConnectionButton.Name = "cmdConnected"
        Me.ConnectionButton.Size = New System.Drawing.Size(112, 24)
        Me.ConnectionButton.TabIndex = 0
        Me.ConnectionButton.Text = "Am I Connected?"
        '
        'InternetBox
        '
        Me.InternetBox.Controls.Add(Me.InternetDescriptionLabel)
        Me.InternetBox.Location = New System.Drawing.Point(4, 96)
        Me.InternetBox.Name = "GroupBox33"
        Me.InternetBox.Size = New System.Drawing.Size(344, 232)
        Me.InternetBox.TabIndex = 16
        Me.InternetBox.TabStop = False
        Me.InternetBox.Text = "Information"
        '
        'InternetDescriptionLabel
        '
        Me.InternetDescriptionLabel.Location = New System.Drawing.Point(8, 16)
        Me.InternetDescriptionLabel.Name = "lblDescriptionInternet"
        Me.InternetDescriptionLabel.Size = New System.Drawing.Size(320, 200)
        Me.InternetDescriptionLabel.TabIndex = 5
        '
        'SettingsTabs
        '
        Me.SettingsTabs.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.SettingsTabs.Controls.Add(Me.ConnectionTab)
        Me.SettingsTabs.Controls.Add(Me.AccountsTab)
        Me.SettingsTabs.Controls.Add(Me.GeneralTab)
        Me.SettingsTabs.Controls.Add(Me.ProxyTab)
        Me.SettingsTabs.Controls.Add(Me.NotificationsTab)
        Me.SettingsTabs.Controls.Add(Me.LogTab)
        Me.SettingsTabs.Controls.Add(Me.IntervalsTab)
        Me.SettingsTabs.Controls.Add(Me.TextMessagingTab)
        Me.SettingsTabs.Controls.Add(Me.MailTab)
        Me.SettingsTabs.Controls.Add(Me.MonitoringTab)
        Me.SettingsTabs.ItemSize = New System.Drawing.Size(20, 21)
        Me.SettingsTabs.Location = New System.Drawing.Point(152, 0)
        Me.SettingsTabs.Name = "Pane"
        Me.SettingsTabs.SelectedIndex = 0
        Me.SettingsTabs.Size = New System.Drawing.Size(360, 360)
        Me.SettingsTabs.TabIndex = 1
        Me.SettingsTabs.TabStop = False
        '
        'IntervalsTab
        '
        Me.IntervalsTab.Controls.Add(Me.IntervalsDescriptionBox)
        Me.IntervalsTab.Controls.Add(Me.IntervalsBox)
        Me.IntervalsTab.Location = New System.Drawing.Point(4, 25)
        Me.IntervalsTab.Name = "TabPage3"
        Me.IntervalsTab.Padding = New System.Windows.Forms.Padding(3)
        Me.IntervalsTab.Size = New System.Drawing.Size(352, 331)
        Me.IntervalsTab.TabIndex = 17
        Me.IntervalsTab.Text = "Interval"
        Me.IntervalsTab.UseVisualStyleBackColor = True
        '
        'IntervalsDescriptionBox
        '
        Me.IntervalsDescriptionBox.Controls.Add(Me.IntervalsDescriptionLabel)
        Me.IntervalsDescriptionBox.Location = New System.Drawing.Point(4, 65)
        Me.IntervalsDescriptionBox.Name = "GroupBox5"
        Me.IntervalsDescriptionBox.Size = New System.Drawing.Size(344, 264)
        Me.IntervalsDescriptionBox.TabIndex = 12
        Me.IntervalsDescriptionBox.TabStop = False
        Me.IntervalsDescriptionBox.Text = "Information"
        '
        'IntervalsDescriptionLabel
        '
        Me.IntervalsDescriptionLabel.Location = New System.Drawing.Point(8, 16)
        Me.IntervalsDescriptionLabel.Name = "lblDescriptionIntervals"
        Me.IntervalsDescriptionLabel.Size = New System.Drawing.Size(320, 224)
        Me.IntervalsDescriptionLabel.TabIndex = 5
        '
        'IntervalsBox
        '
        Me.IntervalsBox.Controls.Add(Me.IntervalsCombo)
        Me.IntervalsBox.Controls.Add(Me.IntervalsLabel)
        Me.IntervalsBox.Location = New System.Drawing.Point(4, 2)
        Me.IntervalsBox.Name = "GroupBox6"
        Me.IntervalsBox.Size = New System.Drawing.Size(344, 55)
        Me.IntervalsBox.TabIndex = 11
        Me.IntervalsBox.TabStop = False
        Me.IntervalsBox.Text = "Interval"
        '
        'IntervalsCombo
        '
        Me.IntervalsCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IntervalsCombo.ItemHeight = 13
        Me.IntervalsCombo.Location = New System.Drawing.Point(186, 21)
        Me.IntervalsCombo.Name = "cboIntervals"
        Me.IntervalsCombo.Size = New System.Drawing.Size(88, 21)
        Me.IntervalsCombo.TabIndex = 0
        '
        'IntervalsLabel
        '
        Me.IntervalsLabel.AutoSize = True
        Me.IntervalsLabel.Location = New System.Drawing.Point(8, 24)
        Me.IntervalsLabel.Name = "Label3"
        Me.IntervalsLabel.Size = New System.Drawing.Size(134, 13)
        Me.IntervalsLabel.TabIndex = 0
        Me.IntervalsLabel.Text = "Check for updates every:"
        '
        'TextMessagingTab
        '
        Me.TextMessagingTab.Controls.Add(Me.TextMessagingDescriptionBox)
        Me.TextMessagingTab.Controls.Add(Me.TextMessagingBox)
        Me.TextMessagingTab.Location = New System.Drawing.Point(4, 25)
        Me.TextMessagingTab.Name = "TabPage5"
        Me.TextMessagingTab.Size = New System.Drawing.Size(352, 331)
        Me.TextMessagingTab.TabIndex = 18
        Me.TextMessagingTab.Text = "Text Messaging"
        Me.TextMessagingTab.UseVisualStyleBackColor = True
        '
        'TextMessagingDescriptionBox
        '
        Me.TextMessagingDescriptionBox.Controls.Add(Me.TextMessagingDescriptionLabel)
        Me.TextMessagingDescriptionBox.Location = New System.Drawing.Point(4, 160)
        Me.TextMessagingDescriptionBox.Name = "GroupBox11"
        Me.TextMessagingDescriptionBox.Size = New System.Drawing.Size(344, 168)
        Me.TextMessagingDescriptionBox.TabIndex = 22
        Me.TextMessagingDescriptionBox.TabStop = False
        Me.TextMessagingDescriptionBox.Text = "Information"
        '
        'TextMessagingDescriptionLabel
        '
        Me.TextMessagingDescriptionLabel.Location = New System.Drawing.Point(8, 16)
        Me.TextMessagingDescriptionLabel.Name = "lblDescriptionTextMessaging"
        Me.TextMessagingDescriptionLabel.Size = New System.Drawing.Size(320, 120)
        Me.TextMessagingDescriptionLabel.TabIndex = 5
        '
        'TextMessagingBox
        '
        Me.TextMessagingBox.Controls.Add(Me.TextMessagingEmailLabel)
        Me.TextMessagingBox.Controls.Add(Me.CellularEmailText)
        Me.TextMessagingBox.Controls.Add(Me.TestSmsButton)
        Me.TextMessagingBox.Controls.Add(Me.CellularProviderLabel)
        Me.TextMessagingBox.Controls.Add(Me.CellularProviderCombo)
        Me.TextMessagingBox.Controls.Add(Me.CellularNumberLabel)
        Me.TextMessagingBox.Controls.Add(Me.CellularNumberText)
        Me.TextMessagingBox.Location = New System.Drawing.Point(4, 2)
        Me.TextMessagingBox.Name = "GroupBox12"
        Me.TextMessagingBox.Size = New System.Drawing.Size(344, 150)
        Me.TextMessagingBox.TabIndex = 21
        Me.TextMessagingBox.TabStop = False
        Me.TextMessagingBox.Text = "Text Messaging"
        '
        'TextMessagingEmailLabel
        '
        Me.TextMessagingEmailLabel.Location = New System.Drawing.Point(8, 52)
        Me.TextMessagingEmailLabel.Name = "lblTextMessagingEmail"
        Me.TextMessagingEmailLabel.Size = New System.Drawing.Size(72, 16)
        Me.TextMessagingEmailLabel.TabIndex = 22
        Me.TextMessagingEmailLabel.Text = "Email:"
        Me.TextMessagingEmailLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CellularEmailText
        '
        Me.CellularEmailText.Location = New System.Drawing.Point(88, 50)
        Me.CellularEmailText.Name = "txtCellularEmail"
        Me.CellularEmailText.Size = New System.Drawing.Size(240, 21)
        Me.CellularEmailText.TabIndex = 21
        '
        'TestSmsButton
        '
        Me.TestSmsButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.TestSmsButton.Location = New System.Drawing.Point(248, 112)
        Me.TestSmsButton.Name = "cmdTestSMS"
        Me.TestSmsButton.Size = New System.Drawing.Size(80, 24)
        Me.TestSmsButton.TabIndex = 2
        Me.TestSmsButton.Text = "&Send Test"
        '
        'CellularProviderLabel
        '
        Me.CellularProviderLabel.Location = New System.Drawing.Point(8, 26)
        Me.CellularProviderLabel.Name = "Label10"
        Me.CellularProviderLabel.Size = New System.Drawing.Size(72, 16)
        Me.CellularProviderLabel.TabIndex = 20
        Me.CellularProviderLabel.Text = "Provider:"
        Me.CellularProviderLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CellularProviderCombo
        '
        Me.CellularProviderCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CellularProviderCombo.ItemHeight = 13
        Me.CellularProviderCombo.Location = New System.Drawing.Point(88, 24)
        Me.CellularProviderCombo.Name = "cboCellularProvider"
        Me.CellularProviderCombo.Size = New System.Drawing.Size(240, 21)
        Me.CellularProviderCombo.Sorted = True
        Me.CellularProviderCombo.TabIndex = 0
        '
        'CellularNumberLabel
        '
        Me.CellularNumberLabel.Location = New System.Drawing.Point(8, 82)
        Me.CellularNumberLabel.Name = "Label2"
        Me.CellularNumberLabel.Size = New System.Drawing.Size(72, 16)
        Me.CellularNumberLabel.TabIndex = 18
        Me.CellularNumberLabel.Text = "Cellular Number:"
        Me.CellularNumberLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CellularNumberText
        '
        Me.CellularNumberText.Location = New System.Drawing.Point(88, 80)
        Me.CellularNumberText.Name = "txtCellularNumber"
        Me.CellularNumberText.Size = New System.Drawing.Size(120, 21)
        Me.CellularNumberText.TabIndex = 1
        '
        'MailTab
        '
        Me.MailTab.Controls.Add(Me.MailServerBox)
        Me.MailTab.Controls.Add(Me.EmailDescriptionBox)
        Me.MailTab.Location = New System.Drawing.Point(4, 25)
        Me.MailTab.Name = "TabPage6"
        Me.MailTab.Size = New System.Drawing.Size(352, 331)
        Me.MailTab.TabIndex = 19
        Me.MailTab.Text = "E-Mail"
        Me.MailTab.UseVisualStyleBackColor = True
        '
        'MailServerBox
        '
        Me.MailServerBox.Controls.Add(Me.MailEnableSslCheck)
        Me.MailServerBox.Controls.Add(Me.MailPortLabel)
        Me.MailServerBox.Controls.Add(Me.EmailServerPortText)
        Me.MailServerBox.Controls.Add(Me.UseOldEmailMethodCheck)
        Me.MailServerBox.Controls.Add(Me.TestMailServerButton)
        Me.MailServerBox.Controls.Add(Me.EmailServerLabel)
        Me.MailServerBox.Controls.Add(Me.EmailPasswordLabel)
        Me.MailServerBox.Controls.Add(Me.EmailUsernameLabel)
        Me.MailServerBox.Controls.Add(Me.EmailServerText)
        Me.MailServerBox.Controls.Add(Me.EmailPasswordText)
        Me.MailServerBox.Controls.Add(Me.EmailUsernameText)
        Me.MailServerBox.Controls.Add(Me.EmailAddressLabel)
        Me.MailServerBox.Controls.Add(Me.EmailAddressText)
        Me.MailServerBox.Controls.Add(Me.EmailNameLabel)
        Me.MailServerBox.Controls.Add(Me.EmailNameText)
        Me.MailServerBox.Location = New System.Drawing.Point(4, 2)
        Me.MailServerBox.Name = "GroupBox34"
        Me.MailServerBox.Size = New System.Drawing.Size(344, 240)
        Me.MailServerBox.TabIndex = 21
        Me.MailServerBox.TabStop = False
        Me.MailServerBox.Text = "E-Mail"
        '
        'MailEnableSslCheck
        '
        Me.MailEnableSslCheck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.MailEnableSslCheck.Location = New System.Drawing.Point(88, 179)
        Me.MailEnableSslCheck.Name = "chkMailEnableSSL"
        Me.MailEnableSslCheck.Size = New System.Drawing.Size(231, 18)
        Me.MailEnableSslCheck.TabIndex = 6
        Me.MailEnableSslCheck.Text = "(INCOMING)  Mail server requires TLS/SSL"
        '
        'MailPortLabel
        '
        Me.MailPortLabel.Location = New System.Drawing.Point(11, 157)
        Me.MailPortLabel.Name = "Label4"
        Me.MailPortLabel.Size = New System.Drawing.Size(69, 18)
        Me.MailPortLabel.TabIndex = 34
        Me.MailPortLabel.Text = "Server &Port:"
        Me.MailPortLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EmailServerPortText
        '
        Me.EmailServerPortText.Location = New System.Drawing.Point(88, 154)
        Me.EmailServerPortText.Name = "txtEmailServerPort"
        Me.EmailServerPortText.Size = New System.Drawing.Size(46, 21)
        Me.EmailServerPortText.TabIndex = 5
        '
        'UseOldEmailMethodCheck
        '
        Me.UseOldEmailMethodCheck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.UseOldEmailMethodCheck.Location = New System.Drawing.Point(16, 214)
        Me.UseOldEmailMethodCheck.Name = "chkUseOldEmailMethod"
        Me.UseOldEmailMethodCheck.Size = New System.Drawing.Size(56, 18)
        Me.UseOldEmailMethodCheck.TabIndex = 28
        Me.UseOldEmailMethodCheck.Text = "&Legacy"
        Me.UseOldEmailMethodCheck.Visible = False
        '
        'TestMailServerButton
        '
        Me.TestMailServerButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.TestMailServerButton.Location = New System.Drawing.Point(248, 210)
        Me.TestMailServerButton.Name = "cmdTestMailServer"
        Me.TestMailServerButton.Size = New System.Drawing.Size(80, 24)
        Me.TestMailServerButton.TabIndex = 7
        Me.TestMailServerButton.Text = "&Send Test"
        '
        'EmailServerLabel
        '
        Me.EmailServerLabel.Location = New System.Drawing.Point(8, 109)
        Me.EmailServerLabel.Name = "Label30"
        Me.EmailServerLabel.Size = New System.Drawing.Size(72, 16)
        Me.EmailServerLabel.TabIndex = 32
        Me.EmailServerLabel.Text = "Pa&ssword:"
        Me.EmailServerLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EmailPasswordLabel
        '
        Me.EmailPasswordLabel.Location = New System.Drawing.Point(8, 133)
        Me.EmailPasswordLabel.Name = "Label31"
        Me.EmailPasswordLabel.Size = New System.Drawing.Size(72, 16)
        Me.EmailPasswordLabel.TabIndex = 31
        Me.EmailPasswordLabel.Text = "&Username:"
        Me.EmailPasswordLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EmailUsernameLabel
        '
        Me.EmailUsernameLabel.Location = New System.Drawing.Point(8, 85)
        Me.EmailUsernameLabel.Name = "Label32"
        Me.EmailUsernameLabel.Size = New System.Drawing.Size(72, 16)
        Me.EmailUsernameLabel.TabIndex = 30
        Me.EmailUsernameLabel.Text = "&Server:"
        Me.EmailUsernameLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EmailServerText
        '
        Me.EmailServerText.Location = New System.Drawing.Point(88, 83)
        Me.EmailServerText.Name = "txtEmailServer"
        Me.EmailServerText.Size = New System.Drawing.Size(240, 21)
        Me.EmailServerText.TabIndex = 2
        '
        'EmailPasswordText
        '
        Me.EmailPasswordText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.EmailPasswordText.Location = New System.Drawing.Point(88, 131)
        Me.EmailPasswordText.Name = "txtEmailPassword"
        Me.EmailPasswordText.PasswordChar = Global.Microsoft.VisualBasic.ChrW(108)
        Me.EmailPasswordText.Size = New System.Drawing.Size(240, 20)
        Me.EmailPasswordText.TabIndex = 4
        '
        'EmailUsernameText
        '
        Me.EmailUsernameText.Location = New System.Drawing.Point(88, 107)
        Me.EmailUsernameText.Name = "txtEmailUsername"
        Me.EmailUsernameText.Size = New System.Drawing.Size(240, 21)
        Me.EmailUsernameText.TabIndex = 3
        '
        'EmailAddressLabel
        '
        Me.EmailAddressLabel.Location = New System.Drawing.Point(8, 50)
        Me.EmailAddressLabel.Name = "Label28"
        Me.EmailAddressLabel.Size = New System.Drawing.Size(72, 16)
        Me.EmailAddressLabel.TabIndex = 23
        Me.EmailAddressLabel.Text = "Proxy Address:"
        Me.EmailAddressLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EmailAddressText
        '
        Me.EmailAddressText.Location = New System.Drawing.Point(88, 48)
        Me.EmailAddressText.Name = "txtEmailAddress"
        Me.EmailAddressText.Size = New System.Drawing.Size(240, 21)
        Me.EmailAddressText.TabIndex = 1
        '
        'EmailNameLabel
        '
        Me.EmailNameLabel.Location = New System.Drawing.Point(8, 26)
        Me.EmailNameLabel.Name = "Label29"
        Me.EmailNameLabel.Size = New System.Drawing.Size(72, 16)
        Me.EmailNameLabel.TabIndex = 21
        Me.EmailNameLabel.Text = "Nam&e:"
        Me.EmailNameLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EmailNameText
        '
        Me.EmailNameText.Location = New System.Drawing.Point(88, 24)
        Me.EmailNameText.Name = "txtEmailName"
        Me.EmailNameText.Size = New System.Drawing.Size(240, 21)
        Me.EmailNameText.TabIndex = 0
        '
        'EmailDescriptionBox
        '
        Me.EmailDescriptionBox.Controls.Add(Me.EmailDescriptionLabel)
        Me.EmailDescriptionBox.Location = New System.Drawing.Point(4, 246)
        Me.EmailDescriptionBox.Name = "GroupBox13"
        Me.EmailDescriptionBox.Size = New System.Drawing.Size(344, 82)
        Me.EmailDescriptionBox.TabIndex = 20
        Me.EmailDescriptionBox.TabStop = False
        Me.EmailDescriptionBox.Text = "Information"
        '
        'EmailDescriptionLabel
        '
        Me.EmailDescriptionLabel.Location = New System.Drawing.Point(8, 16)
        Me.EmailDescriptionLabel.Name = "lblDescriptionEmail"
        Me.EmailDescriptionLabel.Size = New System.Drawing.Size(320, 62)
        Me.EmailDescriptionLabel.TabIndex = 5
        '
        'MonitoringBox
        '
        Me.MonitoringBox.Controls.Add(Me.MonitoringLabel)
        Me.MonitoringBox.Location = New System.Drawing.Point(4, 160)
        Me.MonitoringBox.Name = "GroupBox9"
        Me.MonitoringBox.Size = New System.Drawing.Size(344, 168)
        Me.MonitoringBox.TabIndex = 12
        Me.MonitoringBox.TabStop = False
        Me.MonitoringBox.Text = "Information"
        '
        'MonitoringLabel
        '
        Me.MonitoringLabel.Location = New System.Drawing.Point(8, 16)
        Me.MonitoringLabel.Name = "Label1"
        Me.MonitoringLabel.Size = New System.Drawing.Size(320, 136)
        Me.MonitoringLabel.TabIndex = 5
        '
        'MonitoringListBox
        '
        Me.MonitoringListBox.Controls.Add(Me.MonitoringList)
        Me.MonitoringListBox.Controls.Add(Me.AddWebsiteButton)
        Me.MonitoringListBox.Controls.Add(Me.RemoveWebsiteButton)
        Me.MonitoringListBox.Location = New System.Drawing.Point(4, 1)
        Me.MonitoringListBox.Name = "GroupBox10"
        Me.MonitoringListBox.Size = New System.Drawing.Size(344, 151)
        Me.MonitoringListBox.TabIndex = 11
        Me.MonitoringListBox.TabStop = False
        Me.MonitoringListBox.Text = "Websites"
        '
        'MonitoringList
        '
        Me.MonitoringList.Location = New System.Drawing.Point(8, 16)
        Me.MonitoringList.Name = "CheckedListBox1"
        Me.MonitoringList.Size = New System.Drawing.Size(328, 94)
        Me.MonitoringList.TabIndex = 0
        '
        'AddWebsiteButton
        '
        Me.AddWebsiteButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.AddWebsiteButton.Location = New System.Drawing.Point(8, 118)
        Me.AddWebsiteButton.Name = "cmdWebsiteAdd"
        Me.AddWebsiteButton.Size = New System.Drawing.Size(64, 24)
        Me.AddWebsiteButton.TabIndex = 1
        Me.AddWebsiteButton.Text = "A&dd"
        '
        'RemoveWebsiteButton
        '
        Me.RemoveWebsiteButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RemoveWebsiteButton.Location = New System.Drawing.Point(78, 118)
        Me.RemoveWebsiteButton.Name = "cmdWebsiteRemove"
        Me.RemoveWebsiteButton.Size = New System.Drawing.Size(64, 24)
        Me.RemoveWebsiteButton.TabIndex = 2
        Me.RemoveWebsiteButton.Text = "&Remove"
        '
        'MonitoringTab
        '
        Me.MonitoringTab.Controls.Add(Me.MonitoringBox)
        Me.MonitoringTab.Controls.Add(Me.MonitoringListBox)
        Me.MonitoringTab.Location = New System.Drawing.Point(4, 25)
        Me.MonitoringTab.Name = "MonitoringTab"
        Me.MonitoringTab.Size = New System.Drawing.Size(352, 331)
        Me.MonitoringTab.TabIndex = 18
        Me.MonitoringTab.Text = "Duplication Page Title"
        Me.MonitoringTab.UseVisualStyleBackColor = True
        '
        'frmSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(512, 384)
        Me.Controls.Add(Me.ApplyButton)
        Me.Controls.Add(Me.HideLabel)
        Me.Controls.Add(Me.SettingsTabs)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.OptionsTree)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.LogTab.ResumeLayout(False)
        Me.LogDescriptionBox.ResumeLayout(False)
        Me.LogLinesBox.ResumeLayout(False)
        Me.LogLinesBox.PerformLayout()
        Me.NotificationsTab.ResumeLayout(False)
        Me.NotificationsDescriptionBox.ResumeLayout(False)
        Me.NotificationsListBox.ResumeLayout(False)
        Me.ProxyTab.ResumeLayout(False)
        Me.ProxyDescriptionBox.ResumeLayout(False)
        Me.ProxySettingsBox.ResumeLayout(False)
        Me.ProxySettingsBox.PerformLayout()
        Me.GeneralTab.ResumeLayout(False)
        Me.GeneralDescriptionBox.ResumeLayout(False)
        Me.GeneralOptionsBox.ResumeLayout(False)
        Me.AccountsTab.ResumeLayout(False)
        Me.AccountsDescriptionBox.ResumeLayout(False)
        Me.AccountsListBox.ResumeLayout(False)
        Me.ConnectionTab.ResumeLayout(False)
        Me.ConnectionBox.ResumeLayout(False)
        Me.ConnectionBox.PerformLayout()
        Me.InternetBox.ResumeLayout(False)
        Me.SettingsTabs.ResumeLayout(False)
        Me.IntervalsTab.ResumeLayout(False)
        Me.IntervalsDescriptionBox.ResumeLayout(False)
        Me.IntervalsBox.ResumeLayout(False)
        Me.IntervalsBox.PerformLayout()
        Me.TextMessagingTab.ResumeLayout(False)
        Me.TextMessagingDescriptionBox.ResumeLayout(False)
        Me.TextMessagingBox.ResumeLayout(False)
        Me.TextMessagingBox.PerformLayout()
        Me.MailTab.ResumeLayout(False)
        Me.MailServerBox.ResumeLayout(False)
        Me.MailServerBox.PerformLayout()
        Me.EmailDescriptionBox.ResumeLayout(False)
        Me.MonitoringBox.ResumeLayout(False)
        Me.MonitoringListBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
