Imports System.Net
Imports System.Text.RegularExpressions

''' <summary>
''' Fetches pages for the program, through the Proxy tab's proxy when it is switched on.
''' </summary>
Module PageFetcher

    Private Cookies As New CookieContainer

    ''' <summary>
    ''' Starts a new session: the cookies of earlier requests are dropped.
    ''' </summary>
    Public Sub Initialize()
        ServicePointManager.Expect100Continue = False
        Cookies = New CookieContainer
    End Sub

    ''' <summary>
    ''' "Home Page Title" and "Page Title" return the title of the page at url; "Page Content N"
    ''' returns page N of the search engine's results for the site url. With url empty, name is
    ''' the address to fetch. Any failure returns String.Empty.
    ''' </summary>
    Public Function RequestPage(ByVal name As String, ByVal url As String) As String
        Try
            If url = String.Empty Then Return Fetch(name)

            If name.StartsWith("Page Content ") Then
                Dim page As Integer = CInt(Mid(name, 14))
                Return Fetch(gSearchEngineUrl & Uri.EscapeDataString(url) & "&start=" & ((page - 1) * 10).ToString)
            End If

            Dim title As Match = Regex.Match(Fetch(url), "<title[^>]*>(.*?)</title>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If title.Success Then Return Web.HttpUtility.HtmlDecode(title.Groups(1).Value.Trim)
            Return String.Empty
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' "Am I Connected?": True when the search engine's page can be fetched.
    ''' </summary>
    Public Function HasStoredSession() As Boolean
        Try
            Fetch(gSearchEngineUrl)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function Fetch(ByVal address As String) As String
        Dim request As HttpWebRequest = CType(WebRequest.Create(address), HttpWebRequest)
        Dim options As DataRow = AppData.dsSettings.Tables(DB.tFormInfo).Rows(0)

        request.CookieContainer = Cookies
        request.Timeout = 30000
        request.UserAgent = "Mozilla/4.0 (compatible; " & Application.ProductName & ")"
        If options.Item("eBayUseWPs") = True Then
            request.Proxy = New WebProxy(CStr(options.Item("ProxyAddress")), CInt(options.Item("ProxyPort")))
        End If

        Using response As WebResponse = request.GetResponse()
            Using reader As New IO.StreamReader(response.GetResponseStream())
                Return reader.ReadToEnd()
            End Using
        End Using
    End Function

End Module
