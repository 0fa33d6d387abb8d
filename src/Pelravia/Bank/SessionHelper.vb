Namespace Pelravia.Bank
    ' What the bank's pages keep of the signed-in user, in the ASP.NET session of the request.
    Public Class SessionHelper
        Public Shared Property User() As User
            Get
                Return HttpContext.Current.Session("User")
            End Get
            Set(ByVal value As User)
                HttpContext.Current.Session("User") = value
            End Set
        End Property

        ' False, as when nobody signed in, until the sign-in sets it.
        Public Shared Property isNaverChangeLoginName() As Boolean
            Get
                Return HttpContext.Current.Session("isNaverChangeLoginName")
            End Get
            Set(ByVal value As Boolean)
                HttpContext.Current.Session("isNaverChangeLoginName") = value
            End Set
        End Property
    End Class
End Namespace
