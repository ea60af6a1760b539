' Scans every configured website for listings whose titles repeat under different links, and
' reports each pair in the main form's list, in the clsIEDocument log and, if enabled, by e-mail.
' Scan walks the websites table row by row. For each site it fetches result pages through
' PageFetcher, giving a page up to four attempts to hold both a title tag and the entry marker,
' then cuts each entry's link and bold title out of the raw HTML. Titles are compared against the
' site's earlier entries kept in Items, and paging follows the next-page marker. A page that can't
' be read is saved to a log file and ends the whole scan, so the remaining websites are skipped.
Imports Skybound.VisualStyles
Imports System.Web
Imports System.Net.Mail

Module DuplicateScanner
    ''' <summary>
    ''' Counters for the website being scanned: TotalCnt counts every parsed entry and TotalFound
    ''' counts duplicate pairs. Both are reset at the start of each website.
    ''' </summary>
    Private TotalFound, TotalCnt As Integer
    ''' <summary>
    ''' One kept entry of the current website: its decoded title and the text cut from its anchor
    ''' tag, stored as Link.
    ''' </summary>
    Public Structure DuplicateEntry
        Dim Title As String
        Dim Link As String
    End Structure

    ''' <summary>
    ''' Guards against re-entry, since the DoEvents calls below let UI events call Scan again
    ''' mid-run. The Finally in Scan resets it to False on every exit, an exception's too, or
    ''' later calls would return at once.
    ''' </summary>
    Private _AlreadyRunning As Boolean
    ''' <summary>
    ''' Runs on the caller's thread and yields with DoEvents while parsing, so the UI keeps
    ''' responding but can raise events mid-scan. Earlier results are cleared from lstAuctions
    ''' first, and gGlobalFoundDuplicated ends True if any website had a duplicate.
    ''' </summary>
    Public Sub Scan()
        If _AlreadyRunning = True Then Exit Sub
        _AlreadyRunning = True
        Try

            Dim foundAt, RowIndex, LogIndex, i, Page As Integer
            Dim StopScan, Duplicated As Boolean
            Dim savedFile, _PageTitle, Tmp, URL As String
            Dim Items As New List(Of DuplicateEntry)
            Dim ReportMsg As String = String.Empty

            ' With no websites configured, the settings form is opened on the tab titled
            ' "Duplication Page Title" and Scan returns without scanning.
            If AppData.dsSettings.Tables(_Websites_Table).Rows.Count = 0 Then
                MsgBox("No website entries were Found. Please add some website entries before running this checker.", MsgBoxStyle.OkOnly, "No Website Found")

                If gIsSettingsPage = False Then
                    Dim frmSettings As New DupChecker.frmSettings
                    gIsSettingsPage = True
                    frmSettings.Show()
                    ' Setting TopMost and then clearing it brings the new form in front of other
                    ' windows without keeping it always on top.
                    frmSettings.TopMost = True
                    frmSettings.TopMost = False
                    For t As Integer = 0 To frmSettings.SettingsTabs.TabPages.Count - 1
                        If frmSettings.SettingsTabs.TabPages(t).Text = "Duplication Page Title" Then
                            frmSettings.SettingsTabs.SelectedTab = frmSettings.SettingsTabs.TabPages(t)
                        End If
                    Next

                    ' Scan blocks here, pumping messages, until gIsSettingsPage becomes False
                    ' again. The gIsSettingsPage check above keeps a second settings form from
                    ' being opened.
                    Do
                        Windows.Forms.Application.DoEvents()
                    Loop Until gIsSettingsPage = False
                End If

                _AlreadyRunning = False
                Exit Sub
            End If

            gMainForm.lstAuctions.Items.Clear()
            gGlobalFoundDuplicated = False

            ' Items, ReportMsg and the counters are per website, so a title matches only pages of
            ' its own site, and each e-mail body holds that website's entries alone.
            For index = 0 To AppData.dsSettings.Tables(_Websites_Table).Rows.Count - 1
                URL = CStr(AppData.dsSettings.Tables(_Websites_Table).Rows(index).Item("Website_URL"))
                ' Page numbering restarts at 1 for every website, and the number goes into the
                ' request name "Page Content N" below.
                Page = 1
                TotalFound = 0
                TotalCnt = 0
                StopScan = False
                Items.Clear()
                ReportMsg = String.Empty

                clsIEDocument.Flush()
                ' The returned row value is kept in LogIndex, so this progress line can later be
                ' overwritten with empty text.
                LogIndex = clsIEDocument.SetTextEx(_Checking_Titles_Of & " " & URL & " ...", 1, -1)
                AccountValidator.BuildDuplicatedTitleList(URL, False)

                _PageTitle = PageFetcher.RequestPage("Home Page Title", URL)
                _PageTitle = PageFetcher.RequestPage("Page Title", URL)

                ' Without a page title the whole scan stops, not just this website.
                If _PageTitle = String.Empty Or _PageTitle Is Nothing Then
                    clsIEDocument.SetTextEx(_Home_Page_Title_NotFound, 3, -1)
                    clsIEDocument.SetTextEx(_Home_Page_Title_Hint, 3, -1)
                    _AlreadyRunning = False
                    Exit Sub
                Else
                    Do
                        ' Each result page gets up to four fetch attempts (i = 0 to 3). A response
                        ' without "<title>" is retried until the last attempt, which then fails at
                        ' once. A response with "<title>" but no entry marker also moves on to the
                        ' next attempt, and after the fourth such response control falls out of
                        ' the loop to the failure block below.
                        For i = 0 To 3
                            If i > 0 Then
                                RowIndex = clsIEDocument.SetTextEx("[Page " & CStr(i) & "] of " & Page.ToString() & "]", 1, -1)
                            Else
                                RowIndex = clsIEDocument.SetTextEx("[Page " & Page.ToString() & "]", 1, -1)
                            End If

                            Tmp = PageFetcher.RequestPage("Page Content " & Page.ToString(), URL)
                            foundAt = InStr(1, Tmp, "<title>", CompareMethod.Binary)

                            If foundAt = 0 Then
                                If i < 3 Then Continue For

                                ' On this failure path the raw response is saved through
                                ' WriteLogFile and the progress rows are blanked. The file name is
                                ' shown in the log and in a popup, and Scan exits for all
                                ' websites.
                                savedFile = WriteLogFile(_Page_Log_File, Tmp, True)
                                clsIEDocument.Flush()
                                clsIEDocument.SetTextEx(_Empty_String, 1, LogIndex)
                                clsIEDocument.SetTextEx(_Home_Page_Title_NotFound, 3, RowIndex)
                                clsIEDocument.SetTextEx(_Empty_String, 3, -1)
                                clsIEDocument.SetTextEx(_Page_Source_Saved_In & savedFile, 3, -1)
                                clsIEDocument.SetTextEx(vbNewLine & vbNewLine, 3, -1)
                                gPopup.ShowPopup(_Results_Not_Read & savedFile & _End_Quote & vbNewLine & vbNewLine, gPopup.infoForeColor, 3000)
                                _AlreadyRunning = False
                                Exit Sub
                            Else
                                ' Parsing starts only from a response that has both "<title>" and the
                                ' _Result_Entry_Start marker.
                                If InStr(1, Tmp, _Result_Entry_Start, CompareMethod.Binary) <> 0 Then
                                    GoTo parseSnippet
                                End If
                            End If
                        Next

                        ' Reached only when all four attempts returned "<title>" without the entry
                        ' marker. Tmp holds the last response.
                        savedFile = WriteLogFile(_Page_Log_File, Tmp, True)
                        clsIEDocument.Flush()
                        clsIEDocument.SetTextEx(_Empty_String, 1, LogIndex)
                        clsIEDocument.SetTextEx(_Home_Page_Title_NotFound, 3, RowIndex)
                        clsIEDocument.SetTextEx(_Empty_String, 3, -1)
                        clsIEDocument.SetTextEx(_Page_Source_Saved_In & savedFile, 3, -1)
                        clsIEDocument.SetTextEx(vbNewLine & vbNewLine, 3, -1)
                        gPopup.ShowPopup(_Results_Not_Read & savedFile & _End_Quote & vbNewLine & vbNewLine, gPopup.infoForeColor, 3000)
                        _AlreadyRunning = False

                        Exit Sub

parseSnippet:
                        ' On entry foundAt still holds the "<title>" position from the fetch loop,
                        ' so the first marker search starts just after the title tag.
                        Do
                            ' Each _Result_Entry_Start occurrence starts one entry. The search begins
                            ' after the previous hit, and the loop ends when InStr returns 0.
                            foundAt = InStr(foundAt + 1, Tmp, _Result_Entry_Start, CompareMethod.Binary)
                            Dim aTxt As String = String.Empty
                            Dim tTitle As String = String.Empty

                            If foundAt > 0 Then
                                Dim found2nd As Integer = InStr(foundAt, Tmp, "<a", CompareMethod.Binary)
                                Dim foundEnd As Integer

                                If found2nd > 0 Then
                                    ' Worked example: with "<a" at 100 and the next ">" at 130,
                                    ' aTxt is Mid(Tmp, 107, 23), which is characters 107 to 129.
                                    ' The ">" search starts at found2nd + 7, so the length is
                                    ' never negative, and a length of 0 leaves aTxt empty.
                                    foundEnd = InStr(found2nd + 7, Tmp, ">", CompareMethod.Binary)
                                    If foundEnd > 0 Then aTxt = Mid(Tmp, found2nd + 7, foundEnd - found2nd - 7)
                                End If

                                ' The title is the text of the first "<b>" after the marker, up to
                                ' the following "</b>". It is HTML-decoded so entities such as
                                ' &amp; compare as their characters.
                                found2nd = InStr(foundAt + 1, Tmp, "<b>", CompareMethod.Binary)
                                If found2nd > 0 Then
                                    foundEnd = InStr(found2nd, Tmp, "</b>", CompareMethod.Binary)
                                    If foundEnd > 0 Then
                                        tTitle = Mid(Tmp, found2nd + 14, foundEnd - found2nd - 14)
                                        tTitle = HttpUtility.HtmlDecode(tTitle)
                                    End If
                                End If

                                ' An entry missing either its link or its title means the page
                                ' layout wasn't recognised. The page is then logged and the scan
                                ' ends, as in the fetch failures.
                                If tTitle = String.Empty Or aTxt = String.Empty Then
                                    savedFile = WriteLogFile(_Page_Log_File, Tmp, True)
                                    clsIEDocument.Flush()
                                    clsIEDocument.SetTextEx(_Empty_String, 1, LogIndex)
                                    clsIEDocument.SetTextEx(_Home_Page_Title_NotFound, 3, RowIndex)
                                    clsIEDocument.SetTextEx(_Empty_String, 3, -1)
                                    clsIEDocument.SetTextEx(_Page_Source_Saved_In & savedFile, 3, -1)
                                    clsIEDocument.SetTextEx(vbNewLine & vbNewLine, 3, -1)
                                    gPopup.ShowPopup(_Results_Not_Read & savedFile & _End_Quote & vbNewLine & vbNewLine, gPopup.infoForeColor, 3000)
                                    _AlreadyRunning = False
                                    Exit Sub
                                Else
                                    ' Every well-formed entry counts toward TotalCnt, whether or
                                    ' not it is a duplicate.
                                    TotalCnt = TotalCnt + 1
                                    Duplicated = False

                                    If Items.Count > 0 Then
                                        For Each Item As DuplicateEntry In Items
                                            ' Titles match case-insensitively, and the same link
                                            ' repeated is not a duplicate.
                                            If Item.Title.ToLower = tTitle.ToLower And aTxt <> Item.Link Then
                                                ' TotalFound > 0 means an earlier pair of this
                                                ' website is already listed, so a blank row
                                                ' separates the new pair from it.
                                                If TotalFound > 0 Then
                                                    gMainForm.lstAuctions.Items.Add(String.Empty)
                                                End If

                                                TotalFound = TotalFound + 1
                                                Duplicated = True
                                                gGlobalFoundDuplicated = True
                                                ' Each match adds two rows: the new entry, then the
                                                ' earlier kept entry it repeats.
                                                gMainForm.lstAuctions.Items.Add(aTxt).SubItems.Add(tTitle)
                                                gMainForm.lstAuctions.Items.Add(Item.Link).SubItems.Add(Item.Title)

                                                clsIEDocument.SetTextEx(_Quote & aTxt & _CSV_Separator & tTitle, 3, -1)
                                                clsIEDocument.SetTextEx(_Quote & Item.Link & _CSV_Separator & Item.Title, 3, -1)
                                                clsIEDocument.Flush()

                                                ' Both entries of the pair go into this website's
                                                ' e-mail body, one line each.
                                                ReportMsg = ReportMsg & _Quote & GetFixedText(String.Empty) & Comma & aTxt & _Terminate_String & aTxt & Comma & tTitle & vbNewLine
                                                ReportMsg = ReportMsg & _Quote & GetFixedText(String.Empty) & Comma & aTxt & _Terminate_String & Item.Link & Comma & Item.Title & vbNewLine
                                            End If
                                        Next
                                    End If

                                    ' Only entries not matched as duplicates are kept in Items, so
                                    ' later copies of a title are compared against the kept one.
                                    If Duplicated = False Then
                                        Dim newItem As DuplicateEntry
                                        newItem.Title = tTitle
                                        newItem.Link = aTxt
                                        Items.Add(newItem)
                                    End If
                                End If
                            End If

                            ' Yields to the UI after every entry. The re-entry guard makes any
                            ' Scan call raised here return at once.
                            Windows.Forms.Application.DoEvents()

                        Loop Until foundAt = 0
                        clsIEDocument.SetTextEx(_Empty_String, 1, RowIndex)

                        ' Paging continues while the response contains _Next_Page_Link. Otherwise Page
                        ' becomes 0 and ends the loop.
                        If InStr(1, Tmp, _Next_Page_Link, CompareMethod.Binary) > 0 Then
                            Page = Page + 1
                        Else
                            Page = 0
                        End If

                        If StopScan Then Page = 0
                    Loop Until Page = 0

                    clsIEDocument.SetTextEx(_Empty_String, 1, LogIndex)

                    ' The summary counts cover this website only. For example, TotalFound 2 and
                    ' TotalCnt 30 build the line from "2", the duplicate text, "30" and the titles
                    ' text, with GetPluralSuffix choosing each suffix from its own count. The same
                    ' line also ends the e-mail body.
                    If TotalFound = 0 Then
                        clsIEDocument.SetTextEx(_No_Duplicates_Found & TotalCnt.ToString & _Titles_Checked & GetPluralSuffix(TotalCnt) & _End_Of_Result, 2, -1)
                    Else
                        gPopup.ShowPopup(TotalFound.ToString & _Duplicate_Title & GetPluralSuffix(TotalFound) & _Duplicates_Among & TotalCnt.ToString & _Titles_Checked & GetPluralSuffix(TotalCnt) & _End_Of_Result, gPopup.PopupImages, 8000)
                        clsIEDocument.SetTextEx(TotalFound.ToString & _Duplicate_Title & GetPluralSuffix(TotalFound) & _Duplicates_Among & TotalCnt.ToString & _Titles_Checked & GetPluralSuffix(TotalCnt) & _End_Of_Result, 2, -1)
                        ReportMsg = ReportMsg & vbNewLine & br & TotalFound.ToString & _Duplicate_Title & GetPluralSuffix(TotalFound) & _Duplicates_Among & TotalCnt.ToString & _Titles_Checked & GetPluralSuffix(TotalCnt) & _End_Of_Result
                    End If

                    If TotalFound > 0 Then
                        ' Two separate settings flags can each send a report, and both can fire
                        ' for the same website. Enable_Duplication_Email goes through
                        ' ActivityLogger.SendingHTMLMail with the address, name and report
                        ' columns, while Enable_Dup_Email sends ReportMsg through SendMail.
                        If gGlobalFoundDuplicated AndAlso AppData.dsSettings.Tables(_Settings_Table).Rows(0).Item("Enable_Duplication_Email") = True Then
                            Dim Subject As String = _Result_Found_Duplications & TotalFound.ToString & _Duplicate_Title & GetPluralSuffix(TotalFound)
                            Dim mailer As New ActivityLogger
                            mailer.SendingHTMLMail(CStr(AppData.dsSettings.Tables(_Settings_Table).Rows(0).Item("MailAddress")), CStr(AppData.dsSettings.Tables(_Settings_Table).Rows(0).Item("MailName")), CStr(AppData.dsSettings.Tables(_Settings_Table).Rows(0).Item(_Report_Email_Column)), Subject)
                        End If

                        If gGlobalFoundDuplicated AndAlso AppData.dsSettings.Tables(_Settings_Table).Rows(0).Item("Enable_Dup_Email") = True Then
                            Dim Subject As String = _Result_Found_Duplications & TotalFound.ToString & _Duplicate_Title & GetPluralSuffix(TotalFound)
                            ' SendMail returns an error message instead of throwing. Its result
                            ' isn't examined here, so a failed send doesn't stop the scan.
                            SendMail(CStr(AppData.dsSettings.Tables(_Settings_Table).Rows(0).Item("MailAddress")), Subject, ReportMsg)
                        End If
                    End If
                End If
            Next
        Finally
            _AlreadyRunning = False
        End Try
    End Sub
End Module
