Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EBayToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContentsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AskAQuestionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WebSiteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents AboutCounterOfferToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents CheckForUpdatesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MyEBayToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SystemAnnouncementsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CurrentTimeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowInNotepadToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CopyToClipboardToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ClearLogToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ShowEBayResponsesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TrayMenu As ContextMenuStrip
    Friend WithEvents mnuCheckBestOffers As ToolStripMenuItem
    Friend WithEvents mnuChecking As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents mnuExit As ToolStripMenuItem
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents OptionsToolStripButton As ToolStripButton
    Friend WithEvents HelpToolStripButton As ToolStripButton
    Friend WithEvents lstAuctions As ListView
    Friend WithEvents Tabs As TabControl
    Friend WithEvents CheckStripButton As ToolStripButton
    Friend WithEvents ToolsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CheckTitlesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private components As System.ComponentModel.IContainer
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents tmrUpdateCheck As System.Windows.Forms.Timer
    Friend WithEvents tmrCheckForNewOffers As System.Windows.Forms.Timer
    Friend WithEvents tmrBusy As System.Windows.Forms.Timer
    Friend WithEvents imgTrayIcons As System.Windows.Forms.ImageList
    Friend WithEvents TimeStamp As System.Windows.Forms.ColumnHeader
    Friend WithEvents Description As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabLog As System.Windows.Forms.TabControl
    Friend WithEvents imgToolbar As System.Windows.Forms.ImageList
    Friend WithEvents mnuLog As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuLogShowInNotepad As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLogCopyToClipboard As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLogClear As System.Windows.Forms.MenuItem
    Friend WithEvents DesktopPopup As DevelopedComponents.DesktopPopup.DesktopPopup
    Friend WithEvents lstLog As System.Windows.Forms.ListView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    'IMPORTANT: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.tmrUpdateCheck = New System.Windows.Forms.Timer(Me.components)
        Me.tmrCheckForNewOffers = New System.Windows.Forms.Timer(Me.components)
        Me.tmrBusy = New System.Windows.Forms.Timer(Me.components)
        Me.TabLog = New System.Windows.Forms.TabControl()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.imgTrayIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.lstLog = New System.Windows.Forms.ListView()
        Me.TimeStamp = New System.Windows.Forms.ColumnHeader()
        Me.Description = New System.Windows.Forms.ColumnHeader()
        Me.mnuLog = New System.Windows.Forms.ContextMenu()
        Me.mnuLogShowInNotepad = New System.Windows.Forms.MenuItem()
        Me.mnuLogCopyToClipboard = New System.Windows.Forms.MenuItem()
        Me.mnuLogClear = New System.Windows.Forms.MenuItem()
        Me.imgToolbar = New System.Windows.Forms.ImageList(Me.components)
        Me.DesktopPopup = New DevelopedComponents.DesktopPopup.DesktopPopup()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.CheckStripButton = New System.Windows.Forms.ToolStripButton()
        Me.OptionsToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckTitlesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EBayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MyEBayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SystemAnnouncementsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CurrentTimeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowInNotepadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowEBayResponsesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.AskAQuestionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebSiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutCounterOfferToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrayMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCheckBestOffers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChecking = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.lstAuctions = New System.Windows.Forms.ListView()
        Me.Tabs = New System.Windows.Forms.TabControl()
        Me.ToolStrip.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.TrayMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrUpdateCheck
        '
        Me.tmrUpdateCheck.Interval = 3600000 '1 Hour
        '
        'tmrCheckForNewOffers
        '
        Me.tmrCheckForNewOffers.Interval = 60000
        '
        'tmrBusy
        '
        Me.tmrBusy.Interval = 25
        '
        'TabLog
        '
        Me.TabLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabLog.Location = New System.Drawing.Point(5, 340)
        Me.TabLog.Name = "TabLog"
        Me.TabLog.SelectedIndex = 0
        Me.TabLog.Size = New System.Drawing.Size(777, 99)
        Me.TabLog.TabIndex = 4
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(24, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 8
        Me.Button1.TabStop = False
        Me.Button1.Text = "Button1"
        '
        'imgTrayIcons
        '
        Me.imgTrayIcons.ImageStream = CType(resources.GetObject("imgTrayIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTrayIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.imgTrayIcons.Images.SetKeyName(0, "0.bmp")
        Me.imgTrayIcons.Images.SetKeyName(1, "1.bmp")
        Me.imgTrayIcons.Images.SetKeyName(2, "2.bmp")
        Me.imgTrayIcons.Images.SetKeyName(3, "3.bmp")
        Me.imgTrayIcons.Images.SetKeyName(4, "4.bmp")
        Me.imgTrayIcons.Images.SetKeyName(5, "5.bmp")
        Me.imgTrayIcons.Images.SetKeyName(6, "6.bmp")
        Me.imgTrayIcons.Images.SetKeyName(7, "7.bmp")
        Me.imgTrayIcons.Images.SetKeyName(8, "8.bmp")
        Me.imgTrayIcons.Images.SetKeyName(9, "9.bmp")
        Me.imgTrayIcons.Images.SetKeyName(10, "10.bmp")
        Me.imgTrayIcons.Images.SetKeyName(11, "11.bmp")
        Me.imgTrayIcons.Images.SetKeyName(12, "12.bmp")
        Me.imgTrayIcons.Images.SetKeyName(13, "13.bmp")
        Me.imgTrayIcons.Images.SetKeyName(14, "14.bmp")
        Me.imgTrayIcons.Images.SetKeyName(15, "15.bmp")
        Me.imgTrayIcons.Images.SetKeyName(16, "16.bmp")
        Me.imgTrayIcons.Images.SetKeyName(17, "17.bmp")
        Me.imgTrayIcons.Images.SetKeyName(18, "18.bmp")
        Me.imgTrayIcons.Images.SetKeyName(19, "19.bmp")
        Me.imgTrayIcons.Images.SetKeyName(20, "20.bmp")
        Me.imgTrayIcons.Images.SetKeyName(21, "21.bmp")
        Me.imgTrayIcons.Images.SetKeyName(22, "22.bmp")
        Me.imgTrayIcons.Images.SetKeyName(23, "23.bmp")
        Me.imgTrayIcons.Images.SetKeyName(24, "24.bmp")
        Me.imgTrayIcons.Images.SetKeyName(25, "25.bmp")
        Me.imgTrayIcons.Images.SetKeyName(26, "26.bmp")
        Me.imgTrayIcons.Images.SetKeyName(27, "27.bmp")
        Me.imgTrayIcons.Images.SetKeyName(28, "24.bmp")
        Me.imgTrayIcons.Images.SetKeyName(29, "25.bmp")
        Me.imgTrayIcons.Images.SetKeyName(30, "26.bmp")
        Me.imgTrayIcons.Images.SetKeyName(31, "27.bmp")
        Me.imgTrayIcons.Images.SetKeyName(32, "24.bmp")
        Me.imgTrayIcons.Images.SetKeyName(33, "25.bmp")
        Me.imgTrayIcons.Images.SetKeyName(34, "26.bmp")
        Me.imgTrayIcons.Images.SetKeyName(35, "27.bmp")
        Me.imgTrayIcons.Images.SetKeyName(36, "27.bmp")
        '
        'lstLog
        '
        Me.lstLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstLog.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.TimeStamp, Me.Description})
        Me.lstLog.ContextMenu = Me.mnuLog
        Me.lstLog.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstLog.FullRowSelect = True
        Me.lstLog.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstLog.Location = New System.Drawing.Point(5, 340)
        Me.lstLog.MultiSelect = False
        Me.lstLog.Name = "lstLog"
        Me.lstLog.Size = New System.Drawing.Size(774, 97)
        Me.lstLog.TabIndex = 3
        Me.lstLog.TabStop = False
        Me.lstLog.UseCompatibleStateImageBehavior = False
        Me.lstLog.View = System.Windows.Forms.View.Details
        '
        'TimeStamp
        '
        Me.TimeStamp.Text = "Date/Time"
        Me.TimeStamp.Width = 110
        '
        'Description
        '
        Me.Description.Text = "Log Entry"
        Me.Description.Width = 200
        '
        'mnuLog
        '
        Me.mnuLog.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuLogShowInNotepad, Me.mnuLogCopyToClipboard, Me.mnuLogClear})
        '
        'mnuLogShowInNotepad
        '
        Me.mnuLogShowInNotepad.Index = 0
        Me.mnuLogShowInNotepad.Text = "&Show In Notepad"
        '
        'mnuLogCopyToClipboard
        '
        Me.mnuLogCopyToClipboard.Index = 1
        Me.mnuLogCopyToClipboard.Text = "&Copy To Clipboard"
        '
        'mnuLogClear
        '
        Me.mnuLogClear.Index = 2
        Me.mnuLogClear.Text = "C&lear Log"
        '
        'imgToolbar
        '
        Me.imgToolbar.ImageStream = CType(resources.GetObject("imgToolbar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgToolbar.TransparentColor = System.Drawing.Color.Transparent
        Me.imgToolbar.Images.SetKeyName(0, "")
        Me.imgToolbar.Images.SetKeyName(1, "")
        Me.imgToolbar.Images.SetKeyName(2, "")
        Me.imgToolbar.Images.SetKeyName(3, "")
        Me.imgToolbar.Images.SetKeyName(4, "")
        '
        'DesktopPopup
        '
        Me.DesktopPopup.BackgroundGradientColors.Color1 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.DesktopPopup.BackgroundGradientColors.Color2 = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.DesktopPopup.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DesktopPopup.CanBeMoved = False
        Me.DesktopPopup.CustomButton1Options.ImageIndex = -1
        Me.DesktopPopup.CustomButton1Options.ToolTip = ""
        Me.DesktopPopup.CustomButton2Options.ImageIndex = -1
        Me.DesktopPopup.CustomButton2Options.ToolTip = ""
        Me.DesktopPopup.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.DesktopPopup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DesktopPopup.HighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.DesktopPopup.Icon = CType(resources.GetObject("DesktopPopup.Icon"), System.Drawing.Icon)
        Me.DesktopPopup.Image = Nothing
        Me.DesktopPopup.ImageList = Nothing
        Me.DesktopPopup.Opacity = 0.93R
        Me.DesktopPopup.PopupLocation = New System.Drawing.Point(411, 380)
        Me.DesktopPopup.PopupSize = New System.Drawing.Size(330, 90)
        Me.DesktopPopup.SelectColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.DesktopPopup.SizeGripGradientColors.Color1 = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.DesktopPopup.SizeGripGradientColors.Color2 = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.DesktopPopup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DesktopPopup.TextBehavior = DevelopedComponents.DesktopPopup.TextBehavior.MultiLine
        '
        'ToolStrip
        '
        Me.ToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.CheckStripButton, Me.OptionsToolStripButton, Me.HelpToolStripButton})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(786, 39)
        Me.ToolStrip.TabIndex = 9
        Me.ToolStrip.Text = "ToolStrip"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(10, 36)
        Me.ToolStripLabel1.Text = " "
        '
        'CheckStripButton
        '
        Me.CheckStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CheckStripButton.Image = CType(resources.GetObject("CheckStripButton.Image"), System.Drawing.Image)
        Me.CheckStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CheckStripButton.Name = "CheckStripButton"
        Me.CheckStripButton.Size = New System.Drawing.Size(36, 36)
        Me.CheckStripButton.Text = "Check against Best Offers job list"
        '
        'OptionsToolStripButton
        '
        Me.OptionsToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OptionsToolStripButton.Image = CType(resources.GetObject("OptionsToolStripButton.Image"), System.Drawing.Image)
        Me.OptionsToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OptionsToolStripButton.Name = "OptionsToolStripButton"
        Me.OptionsToolStripButton.Size = New System.Drawing.Size(36, 36)
        Me.OptionsToolStripButton.Text = "Preferences"
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(36, 36)
        Me.HelpToolStripButton.Text = "Help"
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.EBayToolStripMenuItem, Me.LogToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(786, 24)
        Me.MenuStrip.TabIndex = 10
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem, Me.ToolStripSeparator5, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Image = CType(resources.GetObject("OptionsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(122, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckTitlesToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'CheckTitlesToolStripMenuItem
        '
        Me.CheckTitlesToolStripMenuItem.Image = CType(resources.GetObject("CheckTitlesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CheckTitlesToolStripMenuItem.Name = "CheckTitlesToolStripMenuItem"
        Me.CheckTitlesToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.CheckTitlesToolStripMenuItem.Text = "Check Titles"
        '
        'EBayToolStripMenuItem
        '
        Me.EBayToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MyEBayToolStripMenuItem, Me.SearchToolStripMenuItem, Me.SystemAnnouncementsToolStripMenuItem, Me.CurrentTimeToolStripMenuItem})
        Me.EBayToolStripMenuItem.Name = "EBayToolStripMenuItem"
        Me.EBayToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.EBayToolStripMenuItem.Text = "eBay"
        '
        'MyEBayToolStripMenuItem
        '
        Me.MyEBayToolStripMenuItem.Name = "MyEBayToolStripMenuItem"
        Me.MyEBayToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.MyEBayToolStripMenuItem.Text = "My eBay"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.SearchToolStripMenuItem.Text = "Search"
        '
        'SystemAnnouncementsToolStripMenuItem
        '
        Me.SystemAnnouncementsToolStripMenuItem.Name = "SystemAnnouncementsToolStripMenuItem"
        Me.SystemAnnouncementsToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.SystemAnnouncementsToolStripMenuItem.Text = "System Announcements"
        '
        'CurrentTimeToolStripMenuItem
        '
        Me.CurrentTimeToolStripMenuItem.Name = "CurrentTimeToolStripMenuItem"
        Me.CurrentTimeToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.CurrentTimeToolStripMenuItem.Text = "Current Time"
        '
        'LogToolStripMenuItem
        '
        Me.LogToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowInNotepadToolStripMenuItem, Me.CopyToClipboardToolStripMenuItem, Me.ClearLogToolStripMenuItem, Me.ToolStripSeparator3, Me.ShowEBayResponsesToolStripMenuItem})
        Me.LogToolStripMenuItem.Name = "LogToolStripMenuItem"
        Me.LogToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.LogToolStripMenuItem.Text = "Check"
        '
        'ShowInNotepadToolStripMenuItem
        '
        Me.ShowInNotepadToolStripMenuItem.Image = CType(resources.GetObject("ShowInNotepadToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ShowInNotepadToolStripMenuItem.Name = "ShowInNotepadToolStripMenuItem"
        Me.ShowInNotepadToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ShowInNotepadToolStripMenuItem.Text = "&Show In Notepad"
        '
        'CopyToClipboardToolStripMenuItem
        '
        Me.CopyToClipboardToolStripMenuItem.Name = "CopyToClipboardToolStripMenuItem"
        Me.CopyToClipboardToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.CopyToClipboardToolStripMenuItem.Text = "Copy To Clipboard"
        '
        'ClearLogToolStripMenuItem
        '
        Me.ClearLogToolStripMenuItem.Name = "ClearLogToolStripMenuItem"
        Me.ClearLogToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ClearLogToolStripMenuItem.Text = "C&lear Log"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(186, 6)
        '
        'ShowEBayResponsesToolStripMenuItem
        '
        Me.ShowEBayResponsesToolStripMenuItem.Name = "ShowEBayResponsesToolStripMenuItem"
        Me.ShowEBayResponsesToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ShowEBayResponsesToolStripMenuItem.Text = "Show eBay Responses"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.ToolStripSeparator2, Me.AskAQuestionToolStripMenuItem, Me.CheckForUpdatesToolStripMenuItem, Me.WebSiteToolStripMenuItem, Me.ToolStripSeparator1, Me.AboutCounterOfferToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Image = CType(resources.GetObject("ContentsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.ContentsToolStripMenuItem.Text = "Content&s"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(172, 6)
        '
        'AskAQuestionToolStripMenuItem
        '
        Me.AskAQuestionToolStripMenuItem.Image = CType(AppResources.GetAskQuestionImage(), System.Drawing.Image)
        Me.AskAQuestionToolStripMenuItem.Name = "AskAQuestionToolStripMenuItem"
        Me.AskAQuestionToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.AskAQuestionToolStripMenuItem.Text = "&Ask a Question..."
        '
        'CheckForUpdatesToolStripMenuItem
        '
        Me.CheckForUpdatesToolStripMenuItem.Name = "CheckForUpdatesToolStripMenuItem"
        Me.CheckForUpdatesToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.CheckForUpdatesToolStripMenuItem.Text = "Check For Updates"
        '
        'WebSiteToolStripMenuItem
        '
        Me.WebSiteToolStripMenuItem.Name = "WebSiteToolStripMenuItem"
        Me.WebSiteToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.WebSiteToolStripMenuItem.Text = "Web Site"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(172, 6)
        '
        'AboutCounterOfferToolStripMenuItem
        '
        Me.AboutCounterOfferToolStripMenuItem.Name = "AboutCounterOfferToolStripMenuItem"
        Me.AboutCounterOfferToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.AboutCounterOfferToolStripMenuItem.Text = "&About Duplicate Checker"
        '
        'TrayMenu
        '
        Me.TrayMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCheckBestOffers, Me.mnuChecking, Me.ToolStripSeparator6, Me.mnuExit})
        Me.TrayMenu.Name = "TrayMenu"
        Me.TrayMenu.Size = New System.Drawing.Size(188, 76)
        '
        'mnuCheckBestOffers
        '
        Me.mnuCheckBestOffers.Name = "mnuCheckBestOffers"
        Me.mnuCheckBestOffers.Size = New System.Drawing.Size(187, 22)
        Me.mnuCheckBestOffers.Text = "&Check All In List"
        '
        'mnuChecking
        '
        Me.mnuChecking.Name = "mnuChecking"
        Me.mnuChecking.Size = New System.Drawing.Size(187, 22)
        Me.mnuChecking.Text = "Form1 is &Enabled"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(184, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(187, 22)
        Me.mnuExit.Text = "Exit"
        '
        'lstAuctions
        '
        Me.lstAuctions.AllowColumnReorder = True
        Me.lstAuctions.AllowDrop = True
        Me.lstAuctions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstAuctions.FullRowSelect = True
        Me.lstAuctions.HideSelection = False
        Me.lstAuctions.Location = New System.Drawing.Point(5, 76)
        Me.lstAuctions.Name = "lstAuctions"
        Me.lstAuctions.Size = New System.Drawing.Size(773, 255)
        Me.lstAuctions.TabIndex = 12
        Me.lstAuctions.UseCompatibleStateImageBehavior = False
        Me.lstAuctions.View = System.Windows.Forms.View.Details
        '
        'Tabs
        '
        Me.Tabs.AllowDrop = True
        Me.Tabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tabs.ItemSize = New System.Drawing.Size(125, 18)
        Me.Tabs.Location = New System.Drawing.Point(5, 76)
        Me.Tabs.Name = "Tabs"
        Me.Tabs.SelectedIndex = 0
        Me.Tabs.Size = New System.Drawing.Size(776, 258)
        Me.Tabs.TabIndex = 11
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(786, 443)
        Me.Controls.Add(Me.lstAuctions)
        Me.Controls.Add(Me.Tabs)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.lstLog)
        Me.Controls.Add(Me.TabLog)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "frmMain"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Title Checker"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.TrayMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
