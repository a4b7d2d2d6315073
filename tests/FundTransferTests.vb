Imports MySqlConnector

''' <summary>The Fund Transfer page, driven over HTTP on the site that run.sh starts with the sample accounts.</summary>
Public Class FundTransferTests
    Private Shared Function Query(ByVal sql As String, ByVal remarks As String) As DataTable
        ' Uses a separate MySQL connection to the site's database, so tests check stored rows
        ' directly. Fill opens and closes the connection.
        Using connection As New MySqlConnection("Server=127.0.0.1;Port=3307;Database=dbo;User ID=root")
            Dim command As New MySqlCommand(sql, connection)
            ' Every query binds @Remarks. Each test makes its remarks unique with a Guid, so rows
            ' from earlier runs never match.
            command.Parameters.AddWithValue("@Remarks", remarks)
            Dim result As New DataTable()
            Call New MySqlDataAdapter(command).Fill(result)
            Return result
        End Using
    End Function

    Private Shared Function StoredCount(ByVal remarks As String) As Long
        Return CLng(Query("SELECT COUNT(*) FROM hd_RequestFundTransfer WHERE Remarks = @Remarks", remarks).Rows(0)(0))
    End Function

    ''' <summary>
    ''' fromAccount selects in uxCreditAccountGrid and toAccount in uxDebitAccountgrid. The grid
    ''' names match case-sensitively in Browser's regexes, so the lower-case g must stay.
    ''' </summary>
    Private Shared Function OpenForm(ByVal fromAccount As Integer, ByVal toAccount As Integer, ByVal amount As String, ByVal remarks As String) As Browser
        Dim page As New Browser()
        page.Open()
        page.SelectAccount("uxCreditAccountGrid", fromAccount)
        page.SelectAccount("uxDebitAccountgrid", toAccount)
        page.SetField("uxamount", amount)
        page.SetField("uxRemarks", remarks)
        page.SetField("uxpaymentmode", "2")
        page.SetField("uxfrequency", "69")
        page.SetField("uxschedulepayment", "10")
        page.SetField("uxnoOfpayment", "3")
        ' dd/mm/yyyy as the date picker expects; the test expects it stored as 20 December 2026.
        page.SetField("uxDate", "20/12/2026")
        Return page
    End Function

    <Fact>
    Public Sub PageOpensWithTheCustomersAccounts()
        Dim page As New Browser()
        page.Open()
        Assert.Equal({"0101-100200-01", "0101-100200-02", "0101-100200-03", "0101-100200-04"}, page.GridAccountNumbers("uxCreditAccountGrid"))
        ' The target grid leaves out 0101-100200-03, the account the refusal cases treat as a
        ' Fixed Deposit account.
        Assert.Equal({"0101-100200-01", "0101-100200-02", "0101-100200-04"}, page.GridAccountNumbers("uxDebitAccountgrid"))
        ' Account 1 is selected as the source when the page first opens.
        Assert.Equal("1", page.SelectedAccount("uxCreditAccountGrid"))
        Assert.Equal("0101-100200-01", page.Text("uxlblCreditAccountNo"))
        Assert.Contains("function MaskMoney(e)", page.Html)
        Assert.Null(page.Message())
    End Sub

    <Fact>
    Public Sub SubmitStoresTheRequest()
        Dim remarks As String = "stored " & Guid.NewGuid().ToString()
        Dim page As Browser = OpenForm(1, 4, "100.50", remarks)
        page.Click("uxSubmit")

        Assert.Equal("Record Save successfully.", page.Message())
        Dim stored As DataTable = Query("SELECT * FROM hd_RequestFundTransfer WHERE Remarks = @Remarks", remarks)
        Assert.Equal(1, stored.Rows.Count)
        Dim row As DataRow = stored.Rows(0)
        ' 1, 4, 2, 69, 10 and 3 are the values OpenForm posted. The other columns get values the
        ' test doesn't post.
        Assert.Equal({1, 501, 701, 1001, 1001, 1, 4, 2, 69, 10, 3}, {"RequestTypeId", "OrgElementId", "RequestStatusId", "LoginId", "CreatedBy", "AccountId", "TransferAccountId", "PaymentOptionId", "FrequencyPeriod", "SchedulePaymentDays", "NoOfPayments"}.Select(Function(c) CInt(row(c))))
        ' The posted "100.50" is expected to be stored as the decimal 100.5.
        Assert.Equal(100.5D, CDec(row("Amount")))
        Assert.Equal(New DateTime(2026, 12, 20), CDate(row("StartDate")))
        ' Comparing exactly with Today requires the stored value to have no time of day.
        Assert.Equal(DateTime.Today, CDate(row("RequestDateTime")))
        Assert.Equal("Fund transfer request submitted", row("RequestDetails"))
        ' A successful submit clears the amount, remarks and payment-count fields.
        Assert.Equal({"", "", ""}, {"uxamount", "uxRemarks", "uxnoOfpayment"}.Select(Function(f) page.Fields.Single(Function(k) k.Key.EndsWith("$" & f)).Value))
    End Sub

    <Fact>
    Public Sub SubmitRefusesWhatThePageRulesOut()
        ' Each case breaks a different rule. To = 0 selects no target account. Account 4 with
        ' 300.01 is refused for its balance, so account 4 holds less than that.
        Dim cases = {
            New With {.From = 3, .To = 1, .Amount = "10", .Message = "You cannot perform fund transfer for Fixed Desposit type account."},
            New With {.From = 2, .To = 1, .Amount = "10", .Message = "Insufficient balance of Account number: 0101-100200-02"},
            New With {.From = 1, .To = 1, .Amount = "10", .Message = "Fund transfer cannot be do between same account number."},
            New With {.From = 1, .To = 0, .Amount = "10", .Message = "Select atleast one account into which the amount is to be credited."},
            New With {.From = 4, .To = 1, .Amount = "300.01", .Message = "Insufficient balance of Account number: 0101-100200-04"}}
        For Each refused In cases
            ' Fresh remarks for each case make the zero count apply to this case alone.
            Dim remarks As String = "refused " & Guid.NewGuid().ToString()
            Dim page As Browser = OpenForm(refused.From, refused.To, refused.Amount, remarks)
            page.Click("uxSubmit")
            Assert.Equal(refused.Message, page.Message())
            Assert.Equal(0, StoredCount(remarks))
        Next
    End Sub

    <Fact>
    Public Sub SubmitShowsTheProcedureErrorAndStoresNothing()
        ' A 36-character Guid plus 480 x's gives 516 characters. The expected database error shows
        ' this is too long for Remarks, and the error text comes back through the message board.
        Dim remarks As String = Guid.NewGuid().ToString() & New String("x"c, 480)
        Dim page As Browser = OpenForm(1, 4, "10", remarks)
        page.Click("uxSubmit")
        Assert.Equal("Data too long for column 'Remarks' at row 1", page.Message())
        Assert.Equal(0, StoredCount(remarks))
    End Sub

    <Fact>
    Public Sub CancelResetsTheForm()
        Dim remarks As String = "cancelled " & Guid.NewGuid().ToString()
        Dim page As Browser = OpenForm(4, 2, "25", remarks)
        page.Click("uxCancel")
        Assert.Null(page.Message())
        ' Cancel restores the page's initial state: account 1 as source, no target selected, and
        ' frequency back to 67 even though 69 was posted.
        Assert.Equal("1", page.SelectedAccount("uxCreditAccountGrid"))
        Assert.Null(page.SelectedAccount("uxDebitAccountgrid"))
        Assert.Equal({"", "", "", "67"}, {"uxamount", "uxRemarks", "uxnoOfpayment", "uxfrequency"}.Select(Function(f) page.Fields.Single(Function(k) k.Key.EndsWith("$" & f)).Value))
        Assert.Equal(0, StoredCount(remarks))
    End Sub
End Class
