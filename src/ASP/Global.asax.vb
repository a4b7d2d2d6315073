Imports System.Data.Common
Imports Pelravia.Bank
Imports Pelravia.Practices.EnterpriseLibrary.Data

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class global_asax
    Inherits System.Web.HttpApplication

    ''' <summary>
    ''' Runs for each new session: it signs the user in, defaults the selected org element to the
    ''' user's own, and caches that org element's accounts in the session so later requests don't
    ''' query them again.
    ''' </summary>
    Protected Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
        SessionHelper.User = SignInService.SignIn()
        ' Reads User back from the session, so it depends on the sign-in above having stored it
        ' first.
        SessionHelper.SelectedAccountOrgElementId = SessionHelper.User.OrgElementId

        Dim db As Database = New Database("BankHoConnectionString")
        Dim accountCommand As DbCommand = db.GetSqlStringCommand("SELECT AccountId, OrgElementId, FullAccountNumber, AccountType, BranchName, Balance, AccountTypeCode FROM dbo.hd_Account WHERE OrgElementId = @OrgElementId ORDER BY AccountId")
        db.AddInParameter(accountCommand, "@OrgElementId", SessionHelper.User.OrgElementId)
        Dim accounts As DataSet = db.ExecuteDataSet(accountCommand)
        ' Fill names its first table "Table", so renaming it lets the cached list be found as
        ' "Account".
        accounts.Tables(0).TableName = "Account"
        Session("HelpDesk_AccountList") = accounts
    End Sub
End Class
End Namespace
