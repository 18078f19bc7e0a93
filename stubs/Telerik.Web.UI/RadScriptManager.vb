' Stand-in for Telerik's RadScriptManager, a third-party control that no registry here serves.
' ASP.NET's own ScriptManager does the real work: AsyncPostBackTimeout and the AJAX client
' scripts that call the page's pageLoad().
Public Class RadScriptManager
    Inherits System.Web.UI.ScriptManager
End Class
