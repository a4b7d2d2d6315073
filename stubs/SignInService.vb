' Stand-in for the bank's sign-in service, which is not to be had here: the signed-in
' user and the customer's org element are the ones named in Web.config's appSettings.
Imports System.Configuration

Namespace Pelravia.Bank
    Public Class SignInService
        Public Shared Function SignIn() As UserInfo
            Dim user As New UserInfo()
            user.UserId = CInt(ConfigurationManager.AppSettings("SignIn.UserId"))
            user.OrgElementId = CInt(ConfigurationManager.AppSettings("SignIn.OrgElementId"))
            Return user
        End Function
    End Class
End Namespace
