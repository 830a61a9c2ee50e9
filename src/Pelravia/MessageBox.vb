Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Pelravia.UserControls

    ' Shows a message in the master page's message board (uxMessageBoardDiv).
    Public NotInheritable Class MessageBox

        Public Enum eMessageType
            Information
            [Error]
        End Enum

        ''' <summary>
        ''' Needs a current request whose handler is a Page with a master page that holds
        ''' uxMessageBoardDiv as an HtmlGenericControl, or a cast or null reference throws.
        ''' InnerText HTML-encodes the message, so markup in it shows as plain text.
        ''' </summary>
        Public Shared Sub Show(ByVal message As String, Optional ByVal messageType As eMessageType = eMessageType.Information)
            Dim page As Page = CType(HttpContext.Current.Handler, Page)
            Dim board As HtmlGenericControl = CType(page.Master.FindControl("uxMessageBoardDiv"), HtmlGenericControl)
            board.InnerText = message
            board.Attributes("class") = IIf(messageType = eMessageType.Error, "message error", "message")
            board.Visible = True
        End Sub

        Public Shared Sub AddDeleteConfirmation(ByVal button As Button)
            ' A false result from confirm cancels the postback, so the server-side click runs only
            ' after the user agrees.
            button.OnClientClick = "return confirm('Are you sure you want to delete this record?');"
        End Sub

    End Class

End Namespace
