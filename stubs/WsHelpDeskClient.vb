' Stand-in for the client of the WsHelpDesk web service, which is not to be had here:
' GetAccountDetails reads the org element's account from dbo.hd_Account instead.
Imports System.Data.Common
Imports Pelravia.Practices.EnterpriseLibrary.Data

Namespace MelleLio.WsHelpDesk.Proxy
    Public Class ClientClient
        Public Function GetAccountDetails(ByVal orgElementId As Integer, ByVal accountId As Integer) As DataSet
            Dim db As Database = New Database("BankHoConnectionString")
            Dim command As DbCommand = db.GetSqlStringCommand("SELECT AccountId, OrgElementId, FullAccountNumber, AccountType, BranchName, Balance, AccountTypeCode FROM dbo.hd_Account WHERE OrgElementId = @OrgElementId AND AccountId = @AccountId")
            db.AddInParameter(command, "@OrgElementId", orgElementId)
            db.AddInParameter(command, "@AccountId", accountId)
            Return db.ExecuteDataSet(command)
        End Function

        Public Sub Close()
        End Sub
    End Class
End Namespace
