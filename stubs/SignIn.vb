' Stand-in for the bank's sign-in service (not rebuilt): SignIn.ashx?LoginId=... signs in a user of the
' WsHelpDesk seed (stubs/WsHelpDesk.xml) with no password and opens UploadFile.aspx; an unknown login id is refused.
Imports System.Web
Imports System.Web.SessionState
Imports MelleLio.WsHelpDesk.Proxy
Imports Pelravia.Bank

Public Class SignInHandler
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable() As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim user As DataRow
        SyncLock Data
            user = FindOne("Users", "LoginId = " & Quote(context.Request("LoginId") & ""))
        End SyncLock
        If user Is Nothing Then
            context.Response.StatusCode = 403
            context.Response.Write("Unknown login id.")
            Return
        End If
        SessionHelper.User = New SessionUser With {.UserId = Val(user("UserId"))}
        context.Session("ParentLoginId") = user("ParentLoginId").ToString()
        context.Response.Redirect("UploadFile.aspx")
    End Sub

End Class
