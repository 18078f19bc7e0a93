Namespace Passwordstate

Public Class Authenticate

    ''' <summary>
    ''' Emails the alert address in appSettings that a logon failed, through system.net/mailSettings.
    ''' </summary>
    Public Shared Sub SendFailedLoginAttemptAlert(ByVal userID As String, ByVal authType As String)
        Using message As New MailMessage(), client As New SmtpClient()
            message.To.Add(ConfigurationManager.AppSettings("FailedLoginAlertEmail"))
            message.Subject = "Failed logon attempt"
            message.Body = "A logon failed for the account " & userID & " (" & authType & " authentication)."
            client.Send(message)
        End Using
    End Sub
End Class
End Namespace
