' Stand-in for the web server's Windows sign-in, which Mono has not: asks for HTTP Basic credentials,
' checks them against the users that web.config's appSettings list ("SignIn:<user>" holds the
' password) and sets Context.User. A request without valid credentials is challenged and gets no page.
Imports System.Security.Principal
Imports System.Text

Public Class BasicSignInModule
    Implements IHttpModule

    Public Sub Init(application As HttpApplication) Implements IHttpModule.Init
        AddHandler application.AuthenticateRequest, AddressOf Authenticate
    End Sub

    Private Sub Authenticate(sender As Object, e As EventArgs)
        Dim context As HttpContext = CType(sender, HttpApplication).Context
        Dim header As String = context.Request.Headers("Authorization")
        If header IsNot Nothing AndAlso header.StartsWith("Basic ") Then
            Dim credentials As String = Encoding.UTF8.GetString(Convert.FromBase64String(header.Substring(6)))
            Dim separator As Integer = credentials.IndexOf(":"c)
            Dim user As String = credentials.Substring(0, Math.Max(separator, 0))
            Dim password As String = ConfigurationManager.AppSettings("SignIn:" & user)
            If separator > 0 AndAlso password IsNot Nothing AndAlso password = credentials.Substring(separator + 1) Then
                context.User = New GenericPrincipal(New GenericIdentity(user, "Basic"), New String() {})
                Return
            End If
        End If
        context.Response.StatusCode = 401
        context.Response.AddHeader("WWW-Authenticate", "Basic realm=""Operating Systems""")
        context.ApplicationInstance.CompleteRequest()
    End Sub

    Public Sub Dispose() Implements IHttpModule.Dispose
    End Sub
End Class
