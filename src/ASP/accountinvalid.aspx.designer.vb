Option Strict On
Option Explicit On


Namespace ASP

'''<summary>
'''error_accountinvalid_aspx class.
'''</summary>
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class error_accountinvalid_aspx
    Inherits Global.error_accountinvalid

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/error/accountinvalid.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/error/accountinvalid.aspx"
            dependencies(1) = "~/error/accountinvalid.aspx.vb"
            __fileDependencies = GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        Server.ScriptTimeout = 30000000
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    Private Function __BuildControl__control2() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
        Return ctrl
    End Function

    Private Function __BuildControl__control3() As Global.System.Web.UI.HtmlControls.HtmlLink
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlLink()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("rel", "shortcut icon")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "image/x-icon")
        ctrl.Href = "~/images/favicon.ico"
        Return ctrl
    End Function

    Private Function __BuildControl__control4() As Global.System.Web.UI.HtmlControls.HtmlLink
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlLink()
        ctrl.Href = "~/App_Themes/stylesheet-8000.css"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    Private Function __BuildControl__control5() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/jquery-3.3.1.min.js""></script>" & vbCrLf & "    ")
        Return ctrl
    End Function

    Private Function __BuildControl__control6() As Global.System.Web.UI.HtmlControls.HtmlTitle
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlTitle()
        Return ctrl
    End Function

    Private Function __BuildControllitHead() As Global.System.Web.UI.WebControls.Literal
        Dim ctrl As New Global.System.Web.UI.WebControls.Literal()
        litHead = ctrl
        ctrl.ID = "litHead"
        Return ctrl
    End Function

    Private Function __BuildControl__control7() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "<style type=""text/css"">" & vbCrLf &
            "html, body, form " & vbCrLf &
            "{" & vbCrLf &
            "height:100%;" & vbCrLf &
            "margin:0;" & vbCrLf &
            "padding:0;" & vbCrLf &
            "overflow:hidden;" & vbCrLf &
            "}" & vbCrLf &
            vbCrLf &
            "#wrapper {" & vbCrLf &
            "width: 100%;" & vbCrLf &
            "height: 100%;" & vbCrLf &
            "margin: auto;" & vbCrLf &
            "position: relative;" & vbCrLf &
            "}" & vbCrLf &
            vbCrLf &
            "#content {" & vbCrLf &
            "position:absolute;" & vbCrLf &
            "bottom: 40px !important;" & vbCrLf &
            "width:100%;" & vbCrLf &
            "overflow: none;" & vbCrLf &
            "}" & vbCrLf &
            vbCrLf &
            "#footer {" & vbCrLf &
            "height: 40px !important;" & vbCrLf &
            "width:100%;" & vbCrLf &
            "position:absolute;" & vbCrLf &
            "bottom:0;" & vbCrLf &
            "color: #fff;" & vbCrLf &
            "}   " & vbCrLf &
            "        " & vbCrLf &
            "</style>" & vbCrLf &
            "<script type=""text/javascript"">" & vbCrLf &
            vbCrLf &
            "    function pageLoad() {" & vbCrLf &
            vbCrLf &
            "        //Resize the header based on logo size" & vbCrLf &
            "        resizeHeader();" & vbCrLf &
            "    }" & vbCrLf &
            vbCrLf &
            "    //The following function will resize the height of the header based on the logo size, and also position the various text items at the bottom of the logo" & vbCrLf &
            "    function resizeHeader() {" & vbCrLf &
            vbCrLf &
            "        //Set the css top property for Content to be the same as the header height" & vbCrLf &
            "        var contentTop = parseInt($(""#header"").css(""height""));" & vbCrLf &
            "        $(""#content"").css(""top"", contentTop);" & vbCrLf &
            vbCrLf &
            "        //Set the width of the TD the logo sits in, so that the following TD is left aligned to it" & vbCrLf &
            "        $(""#logoTD"").css(""width"", $(""#PasswordstateLogo"").width());" & vbCrLf &
            "    }" & vbCrLf &
            "</script>" & vbCrLf)
        Return ctrl
    End Function

    Private Function __BuildControlHead1() As Global.System.Web.UI.HtmlControls.HtmlHead
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlHead("head")
        Head1 = ctrl
        ctrl.ID = "Head1"
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(__BuildControl__control3())
        parser.AddParsedSubObject(__BuildControl__control4())
        parser.AddParsedSubObject(__BuildControl__control5())
        parser.AddParsedSubObject(__BuildControl__control6())
        parser.AddParsedSubObject(__BuildControllitHead())
        parser.AddParsedSubObject(__BuildControl__control7())
        Return ctrl
    End Function

    Private Function __BuildControl__control8() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "<body class=""PageBackground"">" & vbCrLf)
        Return ctrl
    End Function

    Private Function __BuildControlRadScriptManager1() As Global.Telerik.Web.UI.RadScriptManager
        Dim ctrl As New Global.Telerik.Web.UI.RadScriptManager()
        RadScriptManager1 = ctrl
        ctrl.ID = "RadScriptManager1"
        ctrl.AsyncPostBackTimeout = 3600
        Return ctrl
    End Function

    Private Function __BuildControlPasswordstateLogo() As Global.System.Web.UI.HtmlControls.HtmlImage
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlImage()
        PasswordstateLogo = ctrl
        ctrl.ID = "PasswordstateLogo"
        ctrl.Src = "/images/logos/passwordstate_logo.png"
        ctrl.Alt = "Passwordstate Home Page"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "float: left; border-style: none; margin-left: -3px; padding-right: 10px;")
        Return ctrl
    End Function

    Private Function __BuildControlImage2() As Global.System.Web.UI.WebControls.Image
        Dim ctrl As New Global.System.Web.UI.WebControls.Image()
        Image2 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Image2"
        ctrl.ImageUrl = "~/images/black-error-16.png"
        ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.Baseline
        Return ctrl
    End Function

    Private Function __BuildControlLogonButton() As Global.System.Web.UI.WebControls.LinkButton
        Dim ctrl As New Global.System.Web.UI.WebControls.LinkButton()
        LogonButton = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "LogonButton"
        ctrl.CssClass = "stLink2"
        ctrl.Text = "Log On As Different User"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "vertical-align: middle;")
        Return ctrl
    End Function

    Private Function __BuildControlform1() As Global.System.Web.UI.HtmlControls.HtmlForm
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlForm()
        form1 = ctrl
        ctrl.ID = "form1"
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(__BuildControlRadScriptManager1())
        parser.AddParsedSubObject(__BuildControlPasswordstateLogo())
        parser.AddParsedSubObject(__BuildControlImage2())
        parser.AddParsedSubObject(__BuildControlLogonButton())
        ctrl.SetRenderMethodDelegate(New Global.System.Web.UI.RenderMethod(AddressOf __Renderform1))
        Return ctrl
    End Function

    Private Sub __Renderform1(ByVal __w As Global.System.Web.UI.HtmlTextWriter, ByVal parameterContainer As Global.System.Web.UI.Control)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(0).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 0, 468, True)
        parameterContainer.Controls(1).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 468, 574, True)
        parameterContainer.Controls(2).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 1042, 510, True)
        Response.Write(Global.System.Web.HttpUtility.HtmlEncode(Session("UnknownUserID")))
        Me.WriteUTF8ResourceString(__w, 1552, 318, True)
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf)
    End Sub

    Private Function __BuildControl__control9() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl("            " & vbCrLf & "</body>" & vbCrLf & "</html>")
        Return ctrl
    End Function

    Private Sub __BuildControlTree(ByVal __ctrl As error_accountinvalid_aspx)
        __ctrl.ViewStateEncryptionMode = Global.System.Web.UI.ViewStateEncryptionMode.Always
        InitializeCulture()
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(__BuildControl__control2())
        parser.AddParsedSubObject(__BuildControlHead1())
        parser.AddParsedSubObject(__BuildControl__control8())
        parser.AddParsedSubObject(__BuildControlform1())
        parser.AddParsedSubObject(__BuildControl__control9())
    End Sub

    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        AddWrappedFileDependencies(__fileDependencies)
        Request.ValidateInput()
    End Sub

    Public Overrides Function GetTypeHashCode() As Integer
        Return -1252809797
    End Function

    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
