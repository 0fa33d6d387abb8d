Imports Pelravia.Bank

' A stand-in for the bank's sign-in service, which isn't here. /SignIn.aspx?UserId=1001 signs that
' user in, checking no password, and goes on to ChangeLoginName.aspx.
Public Class SignIn
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        SessionHelper.User = New User With {.UserId = CInt(Request.QueryString("UserId"))}
        SessionHelper.isNaverChangeLoginName = True
        Response.Redirect("ChangeLoginName.aspx")
    End Sub
End Class
