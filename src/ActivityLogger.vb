''' <summary>
''' The notification mails: the text message through a carrier's mail-to-text gateway, and the
''' HTML report of the result list.
''' </summary>
Public Class ActivityLogger

    Public Structure SmsGateway
        Dim Name As String
        Dim Address As String
    End Structure

    ''' <summary>
    ''' Each carrier's mail-to-text gateway; a text goes to number@Address.
    ''' </summary>
    Public ReadOnly eMailtoSMS() As SmsGateway = {
        Gateway("Alltel", "message.alltel.com"),
        Gateway("AT&T", "txt.att.net"),
        Gateway("Boost Mobile", "myboostmobile.com"),
        Gateway("Cingular", "cingularme.com"),
        Gateway("Nextel", "messaging.nextel.com"),
        Gateway("Sprint PCS", "messaging.sprintpcs.com"),
        Gateway("T-Mobile", "tmomail.net"),
        Gateway("Verizon", "vtext.com"),
        Gateway("Virgin Mobile", "vmobl.com")}

    Private Shared Function Gateway(ByVal name As String, ByVal address As String) As SmsGateway
        Gateway.Name = name
        Gateway.Address = address
    End Function

    ''' <summary>
    ''' Mails the text to the number at the gateway address; a failure goes to the log. Returns
    ''' SendMail's answer (empty when sent).
    ''' </summary>
    Public Function EMailMessage(ByVal provider As String, ByVal number As String, ByVal email As String, ByVal text As String) As String
        Dim result As String = MailSender.SendMail(number & _At & email, Application.ProductName, text)
        If result <> String.Empty Then
            clsIEDocument.SetTextEx("The text message to " & number & " (" & provider & ") was not sent: " & result, 3, -1)
            clsIEDocument.Flush()
        End If
        Return result
    End Function

    ''' <summary>
    ''' Mails the main window's result list as an HTML table to the address, and a copy to
    ''' copyTo when it is set. Returns SendMail's answer for the first mail.
    ''' </summary>
    Public Function SendingHTMLMail(ByVal sendTo As String, ByVal from As String, ByVal copyTo As String, ByVal subject As String) As String
        Dim body As New System.Text.StringBuilder
        body.Append("<html><body><p>" & Web.HttpUtility.HtmlEncode(subject) & "</p>")
        body.Append("<table border=""1""><tr><th>Page</th><th>Title</th></tr>")
        For Each item As ListViewItem In gMainForm.lstAuctions.Items
            If item.SubItems.Count > 1 Then
                body.Append("<tr><td>" & Web.HttpUtility.HtmlEncode(item.Text) & "</td><td>" & Web.HttpUtility.HtmlEncode(item.SubItems(1).Text) & "</td></tr>")
            Else
                body.Append("<tr><td colspan=""2"">&nbsp;</td></tr>")
            End If
        Next
        body.Append("</table><p>" & Web.HttpUtility.HtmlEncode(from) & "</p></body></html>")

        Dim result As String = MailSender.SendMail(sendTo, subject, body.ToString)
        If copyTo <> String.Empty Then MailSender.SendMail(copyTo, subject, body.ToString)
        Return result
    End Function

End Class
