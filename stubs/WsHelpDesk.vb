Imports MelleLio.WsHelpDesk.Proxy

' A stand-in for the help desk's WsHelpDesk web service, which isn't here: its Authentication
' endpoint, listening at the address that the site's web.config gives its client, with the users
' (id and login name, a line each) of a data file.
' Usage: Stubs.exe web.config users.txt
Module WsHelpDesk
    Sub Main(ByVal args() As String)
        Dim address As String = XDocument.Load(args(0))...<endpoint>.@address
        For Each line As String In IO.File.ReadAllLines(args(1))
            Dim fields() As String = line.Split(" "c)
            Authentication.LoginNames(CInt(fields(0))) = fields(1)
        Next
        Dim host As New ServiceHost(GetType(Authentication))
        host.AddServiceEndpoint(GetType(IAuthentication), New BasicHttpBinding() With {.HostNameComparisonMode = HostNameComparisonMode.Exact}, address)
        host.Open()
        Console.WriteLine("WsHelpDesk stand-in at " & address)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module

' A refusal is an exception whose message reaches the client as the fault's.
<ServiceBehavior(IncludeExceptionDetailInFaults:=True)>
Public Class Authentication
    Implements IAuthentication

    Public Shared ReadOnly LoginNames As New Dictionary(Of Integer, String)

    Public Function UpdateLoginName(ByVal userId As Integer, ByVal oldLoginName As String, ByVal newLoginName As String, ByVal confirmNewLoginName As String) As Boolean Implements IAuthentication.UpdateLoginName
        If oldLoginName = String.Empty OrElse newLoginName = String.Empty OrElse confirmNewLoginName = String.Empty Then
            Throw New Exception("Enter the old, new and confirming login names.")
        End If
        If newLoginName <> confirmNewLoginName Then Throw New Exception("The new login name and its confirmation differ.")
        SyncLock LoginNames
            If Not LoginNames.ContainsKey(userId) Then Return False
            If LoginNames(userId) <> oldLoginName Then Throw New Exception("The old login name is not yours.")
            For Each user As KeyValuePair(Of Integer, String) In LoginNames
                If user.Key <> userId AndAlso user.Value = newLoginName Then Throw New Exception("The login name " & newLoginName & " is taken.")
            Next
            LoginNames(userId) = newLoginName
        End SyncLock
        Return True
    End Function
End Class
