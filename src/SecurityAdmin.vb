Namespace Passwordstate

    Public Class SecurityAdmin

        ' Whether the session's user holds the given security admin role.
        Public Shared Function QueryIfSecurityAdminRole(ByVal role As String) As Boolean
            For Each row As DataRow In Common.ReadData().Tables("SecurityAdminRoles").Rows
                If row("UserID") = HttpContext.Current.Session("UserID") AndAlso row("Role") = role Then Return True
            Next
            Return False
        End Function

    End Class

End Namespace
