' Sends one HTML e-mail using the SMTP server, port, credentials and encryption choice stored in
' the first row of the settings table. SendMail builds the MailMessage, sets up an SmtpClient from
' those settings, and reports failures through its return value instead of throwing.
Imports System.Net.Mail

Module MailSender
    ''' <summary>
    ''' Returns an empty string on success and the exception's message on any failure, including an
    ''' unparsable address, a missing setting or an SMTP error. Recipients is parsed as a single
    ''' MailAddress.
    ''' </summary>
    Public Function SendMail(ByVal Recipients As String, ByVal Subject As String, ByVal Body As String) As String
        Dim ErrMsg As String

        Try
            Using mail As New MailMessage()
                Dim From As String

                ' With a relay host set, the sender is Relay_Host_Addr, _At, MailAddress and
                ' _Terminate_String joined together. Otherwise MailAddress alone is the sender.
                If Not (AppData.dsSettings.Tables(_Settings_Table).Rows(0).Item("Relay_Host_Addr") = String.Empty) Then
                    From = CStr(AppData.dsSettings.Tables(_Settings_Table).Rows(0).Item("Relay_Host_Addr") & _At & AppData.dsSettings.Tables(_Settings_Table).Rows(0).Item("MailAddress") & _Terminate_String)
                Else
                    From = CStr(AppData.dsSettings.Tables(_Settings_Table).Rows(0).Item("MailAddress"))
                End If

                mail.From = New MailAddress(From)
                mail.To.Add(New MailAddress(Recipients))
                mail.Subject = Subject
                mail.Body = Body
                mail.IsBodyHtml = True

                Using SmtpServer As New SmtpClient()

                    SmtpServer.Host = CStr(AppData.dsSettings.Tables(_Settings_Table).Rows(0).Item("MailServer"))
                    SmtpServer.Port = CInt(AppData.dsSettings.Tables(_Settings_Table).Rows(0).Item("MailPort"))

                    ' Credentials are set only when a user name is stored, and the stored password
                    ' is decrypted first. Without a user name the client keeps its default
                    ' credential setting.
                    If Not (AppData.dsSettings.Tables(_Settings_Table).Rows(0).Item("MailUsername") = String.Empty) Then
                        Dim SMTPUserInfo As New System.Net.NetworkCredential(CStr(AppData.dsSettings.Tables(_Settings_Table).Rows(0).Item("MailUsername")), AppState.Encryption.Decrypt(CStr(AppData.dsSettings.Tables(_Settings_Table).Rows(0).Item("MailPassword"))))
                        SmtpServer.UseDefaultCredentials = False
                        SmtpServer.Credentials = SMTPUserInfo
                    End If

                    If AppData.dsSettings.Tables(_Settings_Table).Rows(0).Item("MailUseEncrypt") = True Then
                        SmtpServer.EnableSsl = True
                    End If

                    ' Both Using blocks dispose the client and the message even when Send throws.
                    SmtpServer.Send(mail)
                End Using
            End Using
            ErrMsg = String.Empty
        Catch ex As Exception
            ErrMsg = ex.Message
        End Try

        Return ErrMsg
    End Function
End Module
