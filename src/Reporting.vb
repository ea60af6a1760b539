Namespace Reporting

    ''' <summary>
    ''' One report for the program's makers.
    ''' </summary>
    Public Class ReportData
        Public Subject As String
        Public Summary As String
        Public Body As String
    End Class

    ''' <summary>
    ''' Mails reports to the E-Mail tab's address through MailSender.
    ''' </summary>
    Public Class ReportSender

        ''' <summary>
        ''' Throws when the mail is not sent.
        ''' </summary>
        Public Sub Send(ByVal report As ReportData)
            Dim result As String = MailSender.SendMail(CStr(AppData.dsSettings.Tables(_Settings_Table).Rows(0).Item("MailAddress")), report.Subject, report.Summary & vbNewLine & vbNewLine & report.Body)
            If result <> String.Empty Then Throw New InvalidOperationException(result)
        End Sub

    End Class

End Namespace
