Imports Pelravia.DataService
Imports Pelravia.UserControls
Imports Pelravia.BusinessEntity.serviceclass
Imports Pelravia.UserControls.PELRAVIAControls
Imports System.Linq
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Data.Common
Imports Pelravia.Practices.EnterpriseLibrary.Data
Imports System.Data
Imports MelleLio.WsHelpDesk.Proxy
Imports Pelravia.Bank
Imports Pelravia.WebLibrary
Imports System.Text
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Class FundTransfer
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs on every request. On the first load only, it binds both account grids from session. On
    ''' every load it hides the master page's message board and blanks its label, so a message from
    ''' an earlier round trip does not stay on screen. Any exception is shown through MessageBox
    ''' rather than rethrown.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            If Not IsPostBack Then
                Call BindAccountGrid()
            End If


            Dim uxDivMaster As Control = Me.Master.FindControl("uxMessageBoardDiv")
            If uxDivMaster.Visible = True Then
                Dim uxMessageBoard As Label = DirectCast(Me.Master.FindControl("uxMessageBoard"), Label)
                uxMessageBoard.Text = String.Empty
                uxDivMaster.Visible = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clear rebinds both grids from the session DataSet, so row selections go back to the first
    ''' credit row and the entered values are reset.
    ''' </summary>
    Protected Sub uxCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxCancel.Click
        Call Clear()


    End Sub

    ''' <summary>
    ''' Runs validation, then looks up the request type id and the status text. Inside one
    ''' transaction it reads the selected accounts from both grids, checks the balance and calls the
    ''' save procedure. It commits on success and rolls back on any exception.
    ''' </summary>
    Protected Sub uxSubmit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxSubmit.Click
        Dim db As Database = New Database("BankHoConnectionString") ' Initilization the database from web.config
        ' validation returns False when a rule fails and also when it catches an exception,
        ' because its return value is then never assigned.
        If Not validation() Then
            Exit Sub
        End If

        Dim sqllist As New StringBuilder
        ' The LIKE match may return several rows; only the first row's first column is used later,
        ' for @p_RequestType.
        sqllist.Append("SELECT RequestTypeId FROM dbo.hd_RequestType where requestType like '%Fund Transfer%'")
        Dim dbgetrequestType As DbCommand
        Dim dbgetrequestStatus As DbCommand

        Dim Dsrequeststatus As DataSet
        dbgetrequestType = db.GetSqlStringCommand(sqllist.ToString()) ' Initilization of the creating command of the SQLstring

        Dim getRequesttype As DataSet = db.ExecuteDataSet(dbgetrequestType)
        sqllist = New StringBuilder
        ' The same status id, 701, is sent as @p_RequestStatusId, so @p_RequestDetails carries the
        ' StatusText of the status being saved.
        sqllist.Append(String.Format("SELECT StatusText FROM dbo.hd_RequestStatus WHERE RequestStatusId={0}", 701))
        dbgetrequestStatus = db.GetSqlStringCommand(sqllist.ToString()) ' Initilization of the creating command of the SQLstring

        Dsrequeststatus = db.ExecuteDataSet(dbgetrequestStatus)

        ' The Using block disposes the connection, and the Finally block also closes it
        ' explicitly; both lookups above ran before this connection was opened.
        Using con As DbConnection = db.CreateConnection() ' Initilization the connection from the SQL
            con.Open() 'To open the connection
            Dim tran As DbTransaction = con.BeginTransaction( _
                                                        ) ' Begin the trasaction 
            Try
                ' Both start as new, empty HiddenFields. If no row is checked, Value stays empty,
                ' CInt throws when the parameters are built, and the Catch rolls back and shows
                ' the message.
                Dim hdnfrom As HiddenField = New HiddenField()
                Dim hdnTo As HiddenField = New HiddenField()
                Dim adOptions As New AdDataAccessOptions()
                ' If several rows were checked, the last one wins. This grid's selected row
                ' becomes @p_TransferAccountId.
                For index As Integer = 0 To uxDebitAccountgrid.Rows.Count - 1
                    Dim rbRow As RadioButton = DirectCast(uxDebitAccountgrid.Rows(index).Cells(0).FindControl( _
                                                          "uxDrselectrdo"), RadioButton)
                    If (rbRow.Checked) Then
                        hdnTo = DirectCast(uxDebitAccountgrid.Rows(index).Cells(0).FindControl("hidgridaccountId"), _
                                           HiddenField)
                    End If

                Next


                ' This grid's selected row supplies @p_AccountId, the account the money leaves.
                ' Cells(4) holds its balance: a balance of 500 with an amount of 750 shows the
                ' message and stops.
                For index As Integer = 0 To uxCreditAccountGrid.Rows.Count - 1
                    Dim rbRow As RadioButton = DirectCast(uxCreditAccountGrid.Rows(index).Cells(0).FindControl( _
                                                          "uxCrselectrdo"), RadioButton)
                    If (rbRow.Checked) Then
                        hdnfrom = DirectCast(uxCreditAccountGrid.Rows(index).Cells(0).FindControl("hidgridaccountId"), _
                                             HiddenField)

                        If (Decimal.Parse(uxCreditAccountGrid.Rows(index).Cells(4).Text) < Decimal.Parse(uxamount.Text)) Then
                            MessageBox.Show("Insufficient balance of Account number: " & uxCreditAccountGrid.Rows(index).Cells(1).Text)
                            ' Exit Sub still runs the Finally block, which closes the connection;
                            ' no commit is made.
                            Exit Sub
                        End If


                    End If
                Next

                Dim storedProcedureParameters As New Dictionary(Of String, Object) ' Create a parameter of the Dictionary

                ' Formatting to dd/MMM/yyyy and parsing back keeps only the date, with a midnight
                ' time, and relies on the current culture reading back the month abbreviation it
                ' wrote.
                storedProcedureParameters.Add("@p_RequestDateTime", Convert.ToDateTime( _
                                              Now.ToString("dd/MMM/yyyy")))
                storedProcedureParameters.Add("@p_RequestType", _
                                              CInt(getRequesttype.Tables(0).Rows(0).Item(0).ToString()))
                storedProcedureParameters.Add("@p_OrgElementId", SessionHelper.User.OrgElementId)
                storedProcedureParameters.Add("@p_RequestDetails", Dsrequeststatus.Tables(0).Rows(0).Item(0).ToString())
                storedProcedureParameters.Add("@p_RequestStatusId", 701)
                storedProcedureParameters.Add("@p_LoginId", SessionHelper.User.UserId)
                storedProcedureParameters.Add("@p_AccountId", CInt(hdnfrom.Value))
                'For the parameter AccountId
                storedProcedureParameters.Add("@p_TransferAccountId", CInt(hdnTo.Value))
                storedProcedureParameters.Add("@p_Amount", Double.Parse(uxamount.Text()))
                storedProcedureParameters.Add("@p_Remarks", uxRemarks.Text())
                storedProcedureParameters.Add("@p_PaymentOptionId", CInt(uxpaymentmode.SelectedValue))
                storedProcedureParameters.Add("@p_Startdate", Convert.ToDateTime(uxstartdate.Text))
                storedProcedureParameters.Add("@p_FrequencyPeriod", CInt(uxfrequency.SelectedValue))
                storedProcedureParameters.Add("@p_SchedulePaymentDays", CInt(uxschedulepayment.SelectedValue))
                storedProcedureParameters.Add("@p_NoOfPayments", CInt(uxnoOfpayment.Text))
                storedProcedureParameters.Add("@p_CreatedBy", SessionHelper.User.UserId) ' For the parameter CreatedBy
                storedProcedureParameters.Add("@error", String.Empty) ' For the parameter error



                With adOptions
                    .StoredProcedureName = "pr_hd_saveRequestFundTransfer" ' For the storedProcedureName
                    .StoredProcedureParamList = storedProcedureParameters ' For the Assign Parameter 
                    .Transaction = tran
                    ' The connection string name matches the one used for db, and the open
                    ' transaction is passed in so the procedure runs inside it.
                    .ConnectionInfo = New AdConnectionInfo("BankHoConnectionString") ' To given the Connection String
                End With
                AdDataAccessComponent.Execute(adOptions)
                If Not String.IsNullOrEmpty(CType(storedProcedureParameters("@error"), String)) Then
                    Throw New ApplicationException(CType(storedProcedureParameters("@error"), String))
                End If
                tran.Commit()
                MessageBox.Show("Record Save successfully.")
                Call Clear()

            Catch ex As Exception
                ' Once committed or rolled back, an ADO.NET transaction has no Connection, so an
                ' exception thrown by Clear after Commit skips Rollback.
                If Not tran.Connection Is Nothing Then tran.Rollback() 'To Rollback (Undo) the variable
                MessageBox.Show(ex.Message)

            Finally
                tran = Nothing 'Assign nothing to the tran
                db = Nothing ' Assing nothing to the db

                con.Close() '  To close the connection of the SQL
            End Try
        End Using
        
    End Sub
    ''' <summary>
    ''' These values are used as uxfrequency list values; Clear restores Weeks, value 67.
    ''' </summary>
    Public Enum ePeriodUnit

        Weeks = 67

        Days = 68

        Months = 69

        Years = 70

    End Enum
    ''' <summary>
    ''' Order matters only in that the grids are rebound first; the controls are then reset to edit
    ''' state, Submit to load state, and frequency to Weeks.
    ''' </summary>
    Public Sub Clear()
        Call BindAccountGrid()

        PageHelper.ResetControls(eControlState.EditState, uxRemarks, uxlblDebitAccountNo, uxnoOfpayment, uxamount)
        PageHelper.ResetControls(eControlState.LoadState, uxSubmit)
        uxfrequency.SelectedValue = CStr(ePeriodUnit.Weeks)

    End Sub

    ''' <summary>
    ''' Requires the session key to hold a DataSet whose "Account" table has at least one row, since
    ''' Rows(0) is read for both the preselected radio button and the label. The credit grid lists
    ''' every account. The debit grid lists only accounts whose type code is not 75, the code
    ''' validation rejects.
    ''' </summary>
    Public Sub BindAccountGrid()

        Dim ds As DataSet = DirectCast(Session("HelpDesk_AccountList"), DataSet)

        Me.uxCreditAccountGrid.DataSource = ds.Tables("Account")
        Me.uxCreditAccountGrid.DataBind()
        Dim readCrRadio As RadioButton

        readCrRadio = DirectCast(uxCreditAccountGrid.Rows(0).Cells(0).FindControl("uxCrselectrdo"), RadioButton)
        readCrRadio.Checked = True

        ' Column index 2 of the first account row is shown as the credit account number, matching
        ' the preselected first grid row.
        Me.uxlblCreditAccountNo.Text = ds.Tables("Account").Rows(0)(2).ToString()
        Dim dvView As DataView
        dvView = New DataView(ds.Tables("Account"))
        ' For example, this yields the filter text "accounttypecode <>75", which leaves out
        ' fixed-deposit rows.
        dvView.RowFilter = String.Format("accounttypecode <>{0}  ", 75)
        Me.uxpnldebitgrid.Visible = True
        Me.uxDebitAccountgrid.DataSource = dvView
        Me.uxDebitAccountgrid.DataBind()

    End Sub

    ''' <summary>
    ''' Checks the selected credit row against several rules and shows one message per failed rule.
    ''' It keeps checking after a failure, so several messages can appear in one submit.
    ''' </summary>
    Public Function validation() As Boolean

        Try
            Dim isValid As Boolean = True
            Dim debitCount As Integer = 0

            For outer As Integer = 0 To uxCreditAccountGrid.Rows.Count - 1
                Dim readCrRadio As RadioButton
                readCrRadio = DirectCast(uxCreditAccountGrid.Rows(outer).Cells(0).FindControl("uxCrselectrdo"), RadioButton)
                If (readCrRadio.Checked) Then
                    Dim hdnFromAccountId As HiddenField = DirectCast(uxCreditAccountGrid.Rows(outer).Cells(0).FindControl("hidgridaccountId"), HiddenField)

                    ' The service client is closed in Finally even when GetAccountDetails throws;
                    ' that exception then reaches the outer Catch.
                    Dim addclient As New ClientClient
                    Dim dsdetails As DataSet
                    Try
                        dsdetails = addclient.GetAccountDetails(SessionHelper.SelectedAccountOrgElementId, CInt(hdnFromAccountId.Value))
                    Finally
                        addclient.Close()
                    End Try

                    Dim iAccType As Integer
                    ' The type code comes from the service, not from the grid row, so the session
                    ' copy cannot hide a fixed-deposit account.
                    iAccType = CInt(dsdetails.Tables(0).Rows(0)("AccountTypeCode").ToString())
                    If iAccType = 75 Then
                        MessageBox.Show("You cannot perform fund transfer for Fixed Desposit type account.")
                        isValid = False
                    End If

                    ' Only a zero balance is rejected here; the balance is compared with the
                    ' entered amount later, in uxSubmit_Click.
                    If (Decimal.Parse(uxCreditAccountGrid.Rows(outer).Cells(4).Text) = 0) Then
                        MessageBox.Show(("Insufficient balance of Account number: " & uxCreditAccountGrid.Rows(outer).Cells(1).Text))
                        isValid = False
                    End If

                    For inner As Integer = 0 To uxDebitAccountgrid.Rows.Count - 1

                        Dim readDrRadio As RadioButton

                        readDrRadio = DirectCast(uxDebitAccountgrid.Rows(inner).Cells(0).FindControl("uxDrselectrdo"), RadioButton)
                        If (readDrRadio.Checked) Then
                            ' Counts checked debit rows; zero means no target account, which the
                            ' check after the loop reports.
                            debitCount = debitCount + 1
                            Dim hdnToAccountId As HiddenField = DirectCast(uxDebitAccountgrid.Rows(inner).Cells(0).FindControl("hidgridaccountId"), HiddenField)
                            If hdnFromAccountId.Value = hdnToAccountId.Value Then
                                MessageBox.Show("Fund transfer cannot be do between same account number.")
                                isValid = False
                            Else
                                ' When source and target differ, Submit is put back into its load
                                ' state.
                                PageHelper.ResetControls(eControlState.LoadState, uxSubmit)
                            End If

                        End If


                    Next

                    If debitCount <= 0 Then
                        MessageBox.Show("Select atleast one account into which the amount is to be credited.")
                        isValid = False
                    End If
                End If
            Next
            ' Assigning to the function name sets the return value; when the Catch runs, this line
            ' is skipped and False is returned.
            validation = isValid

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

End Class
