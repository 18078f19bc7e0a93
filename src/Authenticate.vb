Namespace Passwordstate

Public Class Authenticate

    ''' <summary>
    ''' Emails the alert address in appSettings that a logon failed, through system.net/mailSettings.
    ''' </summary>
    Public Shared Sub SendFailedLoginAttemptAlert(ByVal UserID As String, ByVal AuthType As String)
        Using message As New MailMessage(), client As New SmtpClient()
            message.To.Add(ConfigurationManager.AppSettings("FailedLoginAlertEmail"))
            message.Subject = "Failed logon attempt"
            message.Body = "A logon failed for the account " & UserID & " (" & AuthType & " authentication)."
            client.Send(message)
        End Using
    End Sub
End Class
End Namespace
