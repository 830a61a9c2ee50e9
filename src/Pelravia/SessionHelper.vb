Imports System.Web

Namespace Pelravia.Bank

    ' The signed-in user, kept in the session.
    Public NotInheritable Class SessionHelper

        Public Shared Property User() As SessionUser
            Get
                ' Gives Nothing until a user is stored, because a missing key reads as Nothing.
                ' Session itself is Nothing outside session-enabled requests.
                Return CType(HttpContext.Current.Session("User"), SessionUser)
            End Get
            Set(ByVal value As SessionUser)
                HttpContext.Current.Session("User") = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Serializable lets out-of-process session stores save it.
    ''' </summary>
    <Serializable()>
    Public Class SessionUser
        Public Property UserId() As Integer
    End Class

End Namespace
