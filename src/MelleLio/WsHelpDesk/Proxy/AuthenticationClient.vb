Namespace MelleLio.WsHelpDesk.Proxy
    ' The client of the help desk web service's Authentication endpoint, which web.config names.
    Public Class AuthenticationClient
        Inherits ClientBase(Of IAuthentication)
        Implements IAuthentication

        Public Function UpdateLoginName(ByVal userId As Integer, ByVal oldLoginName As String, ByVal newLoginName As String, ByVal confirmNewLoginName As String) As Boolean Implements IAuthentication.UpdateLoginName
            Return Channel.UpdateLoginName(userId, oldLoginName, newLoginName, confirmNewLoginName)
        End Function
    End Class
End Namespace
