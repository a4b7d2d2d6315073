Imports System.Web

Namespace Pelravia.Bank
    ''' <summary>The signed-in user of the session.</summary>
    Public Class UserInfo
        Public Property UserId As Integer
        Public Property OrgElementId As Integer
    End Class

    ''' <summary>What the help desk keeps of the signed-in customer in the session.</summary>
    Public Class SessionHelper
        ''' <summary>
        ''' Returns Nothing until a user has been stored, because a missing session key casts to
        ''' Nothing. Both properties need HttpContext.Current and its session, so they only work
        ''' inside a request.
        ''' </summary>
        Public Shared Property User() As UserInfo
            Get
                Return CType(HttpContext.Current.Session("HelpDesk_User"), UserInfo)
            End Get
            Set(ByVal value As UserInfo)
                HttpContext.Current.Session("HelpDesk_User") = value
            End Set
        End Property

        Public Shared Property SelectedAccountOrgElementId() As Integer
            Get
                ' CInt(Nothing) is 0, so reading before any assignment gives 0 rather than
                ' throwing.
                Return CInt(HttpContext.Current.Session("HelpDesk_SelectedAccountOrgElementId"))
            End Get
            Set(ByVal value As Integer)
                HttpContext.Current.Session("HelpDesk_SelectedAccountOrgElementId") = value
            End Set
        End Property
    End Class
End Namespace
