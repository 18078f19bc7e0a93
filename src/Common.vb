Namespace Passwordstate

Public Class Common

    ''' <summary>
    ''' The style tags that a master page would otherwise add: the header and footer colours.
    ''' </summary>
    Public Shared Function ReturnCSSStyling() As String
        Return "<style type=""text/css"">" & Environment.NewLine &
            "#header, #footer { background-color: #1b3a5c; }" & Environment.NewLine &
            "</style>" & Environment.NewLine
    End Function
End Class
End Namespace
