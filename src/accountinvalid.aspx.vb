Imports System.Web
Imports System.Web.Security
Imports System.Web.UI

''' <summary>
''' Needs session state because the title, logo file name and unknown user ID all come from Session.
''' </summary>
Public Class error_accountinvalid
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected WithEvents litHead As System.Web.UI.WebControls.Literal
    Protected WithEvents Head1 As System.Web.UI.HtmlControls.HtmlHead
    Protected WithEvents RadScriptManager1 As Telerik.Web.UI.RadScriptManager
    Protected WithEvents PasswordstateLogo As System.Web.UI.HtmlControls.HtmlImage
    Protected WithEvents Image2 As System.Web.UI.WebControls.Image
    Protected WithEvents LogonButton As System.Web.UI.WebControls.LinkButton
    Protected WithEvents form1 As System.Web.UI.HtmlControls.HtmlForm

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return CType(Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs only on the first display, so the failed-logon alert is sent once and not again
        ' when the logon link posts back.
        If Not Page.IsPostBack Then
            ' If the page does not have a master page, then these lines will add the style tags necessary for styling, completely optional
            litHead.Text = Environment.NewLine & Passwordstate.Common.ReturnCSSStyling()

            ' Needed for the page tiles during Add/Edit
            Page.Title = HttpUtility.HtmlEncode(Session("PageTitle"))

            ' An empty or missing custom logo name falls back to the stock logo.
            If Not CStr(Session("CustomLogoFileName")) = "" Then
                PasswordstateLogo.Attributes("src") = "/images/logos/" + Session("CustomLogoFileName").ToString()
            Else
                PasswordstateLogo.Attributes("src") = "/images/logos/passwordstate_logo.png"
            End If

            ' Send alert email
            Passwordstate.Authenticate.SendFailedLoginAttemptAlert(CStr(Session("UnknownUserID")), "Active Directory")

        End If
    End Sub

    Protected Sub LogonButton_Click(sender As Object, e As EventArgs) Handles LogonButton.Click
        ' Sends the user back to the Active Directory logon page to sign in as someone else.
        Response.Redirect("/logins/loginadan.aspx")
    End Sub


End Class
