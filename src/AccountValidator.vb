''' <summary>
''' Signs in with the stored eBay accounts and prepares each website's run.
''' </summary>
Module AccountValidator

    ''' <summary>
    ''' Signs in with the stored account of this name; True when the sign-in service accepts it.
    ''' </summary>
    Public Function TestAccount(ByVal name As String, ByVal showErrors As Boolean) As Boolean
        Dim row As Integer = AppData.Find_Database_Item("eBay", "Name", name)
        If row = -1 Then Return False

        Dim password As String = AppState.Encryption.Decrypt(AppData.dsSettings.Tables("eBay").Rows(row).Item("Pass"))
        PageFetcher.Initialize()
        Dim response As String = PageFetcher.RequestPage(gSignInUrl & "&userid=" & Uri.EscapeDataString(name) & "&pass=" & Uri.EscapeDataString(password), String.Empty)

        If response = String.Empty And showErrors Then
            clsIEDocument.SetTextEx("The sign-in for """ & name & """ was refused or could not be reached.", 3, -1)
            clsIEDocument.Flush()
        End If
        Return response <> String.Empty
    End Function

    ''' <summary>
    ''' Prepares the run of one website: a session of its own. False when the address is not a
    ''' web address.
    ''' </summary>
    Public Function BuildDuplicatedTitleList(ByVal url As String, ByVal showErrors As Boolean) As Boolean
        PageFetcher.Initialize()
        If Uri.IsWellFormedUriString(url, UriKind.Absolute) Then Return True
        If showErrors Then MsgBox("""" & url & """ is not a web address.", MsgBoxStyle.Exclamation, "Website")
        Return False
    End Function

End Module
