Namespace Pelravia.Bank
    Public Class User
        ''' <summary>
        ''' Set from the UserId query value of SignIn.aspx, through SessionHelper.User.
        ''' </summary>
        Public Property UserId() As Integer
    End Class
End Namespace
