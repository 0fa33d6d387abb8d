' Lets the signed-in user change their login name through a call to AuthenticationClient. A
' session flag, SessionHelper.isNaverChangeLoginName, decides whether the form is usable.
' Page_Load disables the inputs whenever that flag is false. A successful change clears the flag,
' which locks the form for the rest of the session.
Imports Pelravia.Bank
Imports Pelravia.WebLibrary
Imports MelleLio.WsHelpDesk.Proxy

Public Class ChangeLoginName
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected WithEvents uxMessage As System.Web.UI.WebControls.Label
    Protected WithEvents uxOldLoginName As System.Web.UI.WebControls.TextBox
    Protected WithEvents uxNewLoginName As System.Web.UI.WebControls.TextBox
    Protected WithEvents uxConfirmNewLoginName As System.Web.UI.WebControls.TextBox
    Protected WithEvents uxChangeLoginName As System.Web.UI.WebControls.Button
    Protected WithEvents uxClear As System.Web.UI.WebControls.Button
    Protected WithEvents uxCancel As System.Web.UI.WebControls.Button
    Protected WithEvents form1 As System.Web.UI.HtmlControls.HtmlForm

    Protected Shadows ReadOnly Property Profile() As Web.Profile.DefaultProfile
        Get
            Return Context.Profile
        End Get
    End Property

    Protected Shadows ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return Context.ApplicationInstance
        End Get
    End Property
    Protected Sub uxChangeLoginName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxChangeLoginName.Click
        ' Starts as False so that, if the service call throws, the success branch is skipped and
        ' only the error message changes.
        Dim isUpdated As Boolean = False
        Dim client As New AuthenticationClient
        uxMessage.Text = String.Empty
        Try

            ' All three entries are trimmed and sent with the session user's id; the page never
            ' compares new and confirm itself.
            isUpdated = client.UpdateLoginName(SessionHelper.User.UserId, uxOldLoginName.Text.Trim, uxNewLoginName.Text.Trim, uxConfirmNewLoginName.Text.Trim)
            ' Close runs here only when the call returns. If it throws, the channel may be faulted,
            ' so the Catch aborts the client instead.
            client.Close()
            If isUpdated Then

                uxMessage.Text = "Login Name changed successfully."
                PageHelper.ResetControls(eControlState.Disabled, uxOldLoginName, uxNewLoginName, uxConfirmNewLoginName, uxClear, uxChangeLoginName)
                ' With the flag cleared, every later Page_Load disables the inputs again, so the
                ' form stays locked after further postbacks.
                SessionHelper.isNaverChangeLoginName = False
                uxCancel.Text = "Close"
            End If
        Catch ex As Exception
            uxMessage.Text = ex.Message
            client.Abort()
            ' Focus goes back to the first box so the user can retry.
            uxOldLoginName.Focus()
        End Try
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        uxMessage.Text = String.Empty
        ' Page_Load runs before the click handlers on each postback.
        If Not SessionHelper.isNaverChangeLoginName Then
            PageHelper.ResetControls(eControlState.Disabled, uxOldLoginName, uxNewLoginName, uxConfirmNewLoginName, uxClear, uxChangeLoginName)
        End If
    End Sub

    Protected Sub uxClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxClear.Click
        ' Only the three text boxes are reset; button states are left as they are.
        PageHelper.ResetControls(eControlState.Reset, uxOldLoginName, uxNewLoginName, uxConfirmNewLoginName)
    End Sub
End Class
