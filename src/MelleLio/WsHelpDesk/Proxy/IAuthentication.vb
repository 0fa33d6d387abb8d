Namespace MelleLio.WsHelpDesk.Proxy
    ' The contract of the help desk web service's Authentication endpoint.
    <ServiceContract()>
    Public Interface IAuthentication
        <OperationContract()>
        Function UpdateLoginName(ByVal userId As Integer, ByVal oldLoginName As String, ByVal newLoginName As String, ByVal confirmNewLoginName As String) As Boolean
    End Interface
End Namespace
