Namespace ASP

''' <summary>
''' The application class, registered for /global.asax. Fills the session values that the pages read.
''' </summary>
Public Class global_asax
    Inherits System.Web.HttpApplication

    Protected Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
        Session("PageTitle") = ConfigurationManager.AppSettings("PageTitle")
        Session("CustomLogoFileName") = ConfigurationManager.AppSettings("CustomLogoFileName")
        ' The Active Directory account that the web server signed in.
        Session("UnknownUserID") = Request.ServerVariables("REMOTE_USER")
    End Sub
End Class
End Namespace
