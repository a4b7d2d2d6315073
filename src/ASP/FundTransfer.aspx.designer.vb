Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class fundtransfer_aspx
    Inherits Global.FundTransfer
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()> _
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/FundTransfer.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(9) As String
            dependencies(0) = "~/FundTransfer.aspx"
            dependencies(1) = "~/UserControls/VerticalMenu.ascx"
            dependencies(2) = "~/FundTransfer.aspx.vb"
            dependencies(3) = "~/HelpDesk.master"
            dependencies(4) = "~/UserControls/HorizontalMenu.ascx"
            dependencies(5) = "~/UserControls/HorizontalMenu.ascx.vb"
            dependencies(6) = "~/UserControls/VerticalMenu.ascx.vb"
            dependencies(7) = "~/UserControls/PELRAVIADatePicker.ascx.vb"
            dependencies(8) = "~/UserControls/PelraviaDatePicker.ascx"
            dependencies(9) = "~/HelpDesk.master.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        Me.Server.ScriptTimeout = 30000000
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As RadioButton
        Dim __ctrl As New RadioButton()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "uxCrselectrdo"
        __ctrl.AutoPostBack = False
        CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "RadioCheck1(this);")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As HiddenField
        Dim __ctrl As New HiddenField()
        __ctrl.TemplateControl = Me
        __ctrl.ID = "hidgridaccountId"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control6
        Return __ctrl
    End Function

    Public Sub __DataBinding__control6(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As IDataItemContainer
        Dim hidden As HiddenField = CType(sender, HiddenField)
        container = CType(hidden.BindingContainer, IDataItemContainer)
        hidden.Value = Convert.ToString(Me.Eval("AccountId"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control4(ByVal __ctrl As Control)
        Dim radio As RadioButton
        Dim hidden As HiddenField
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        radio = Me.__BuildControl__control5()
        __parser.AddParsedSubObject(radio)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        hidden = Me.__BuildControl__control6()
        __parser.AddParsedSubObject(hidden)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
    End Sub

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control7(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.ForeColor = System.Drawing.Color.FromArgb(39, 80, 148)
        __ctrl.Height = New Unit(23, UnitType.Pixel)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(201, 230, 250)
        __ctrl.BorderColor = System.Drawing.Color.FromArgb(153, 191, 231)
        __ctrl.BorderStyle = BorderStyle.Solid
        __ctrl.BorderWidth = New Unit(1, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control4), Nothing)
        Me.__BuildControl__control7(__ctrl.HeaderStyle)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control9(ByVal __ctrl As TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(201, 230, 250)
        __ctrl.ForeColor = System.Drawing.Color.FromArgb(39, 80, 148)
        __ctrl.BorderColor = System.Drawing.Color.FromArgb(153, 191, 231)
        __ctrl.BorderStyle = BorderStyle.Solid
        __ctrl.BorderWidth = New Unit(1, UnitType.Pixel)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
    End Sub

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control10(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control8() As BoundField
        Dim __ctrl As New BoundField()
        __ctrl.HeaderText = "Account Number"
        __ctrl.DataField = "FullAccountNumber"
        Me.__BuildControl__control9(__ctrl.HeaderStyle)
        Me.__BuildControl__control10(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control12(ByVal __ctrl As TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(201, 230, 250)
        __ctrl.ForeColor = System.Drawing.Color.FromArgb(39, 80, 148)
        __ctrl.BorderColor = System.Drawing.Color.FromArgb(153, 191, 231)
        __ctrl.BorderStyle = BorderStyle.Solid
        __ctrl.BorderWidth = New Unit(1, UnitType.Pixel)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control11() As BoundField
        Dim __ctrl As New BoundField()
        __ctrl.HeaderText = "Account Type"
        __ctrl.DataField = "AccountType"
        Me.__BuildControl__control12(__ctrl.HeaderStyle)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control14(ByVal __ctrl As TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(201, 230, 250)
        __ctrl.ForeColor = System.Drawing.Color.FromArgb(39, 80, 148)
        __ctrl.BorderColor = System.Drawing.Color.FromArgb(153, 191, 231)
        __ctrl.BorderStyle = BorderStyle.Solid
        __ctrl.BorderWidth = New Unit(1, UnitType.Pixel)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control13() As BoundField
        Dim __ctrl As New BoundField()
        __ctrl.HeaderText = "Branch Name"
        __ctrl.DataField = "BranchName"
        Me.__BuildControl__control14(__ctrl.HeaderStyle)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control16(ByVal __ctrl As TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(201, 230, 250)
        __ctrl.ForeColor = System.Drawing.Color.FromArgb(39, 80, 148)
        __ctrl.BorderColor = System.Drawing.Color.FromArgb(153, 191, 231)
        __ctrl.BorderStyle = BorderStyle.Solid
        __ctrl.BorderWidth = New Unit(1, UnitType.Pixel)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
    End Sub

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control17(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Right
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control15() As BoundField
        Dim __ctrl As New BoundField()
        __ctrl.HeaderText = "Balance"
        __ctrl.DataField = "Balance"
        __ctrl.DataFormatString = "{0:#0.00}"
        Me.__BuildControl__control16(__ctrl.HeaderStyle)
        Me.__BuildControl__control17(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
        Dim selectField As TemplateField = Me.__BuildControl__control3()
        __ctrl.Add(selectField)
        Dim accountNumberField As BoundField = Me.__BuildControl__control8()
        __ctrl.Add(accountNumberField)
        Dim accountTypeField As BoundField = Me.__BuildControl__control11()
        __ctrl.Add(accountTypeField)
        Dim branchField As BoundField = Me.__BuildControl__control13()
        __ctrl.Add(branchField)
        Dim balanceField As BoundField = Me.__BuildControl__control15()
        __ctrl.Add(balanceField)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControluxCreditAccountGrid() As GridView
        Dim __ctrl As New GridView()
        uxCreditAccountGrid = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "uxCreditAccountGrid"
        __ctrl.Width = New Unit(100, UnitType.Percentage)
        __ctrl.AutoGenerateColumns = False
        __ctrl.PageSize = 5
        __ctrl.CellPadding = 2
        __ctrl.AllowPaging = True
        Me.__BuildControl__control2(__ctrl.Columns)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControluxlblCreditAccountNo() As Label
        Dim __ctrl As New Label()
        uxlblCreditAccountNo = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "uxlblCreditAccountNo"
        __ctrl.Font.Bold = True
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControluxamount() As TextBox
        Dim __ctrl As New TextBox()
        uxamount = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "uxamount"
        CType(__ctrl, IAttributeAccessor).SetAttribute("onKeyPress", "return MaskMoney(event);")
        __ctrl.AutoPostBack = False
        __ctrl.Font.Size = New FontUnit(New Unit(8, UnitType.Point))
        __ctrl.Height = New Unit(20, UnitType.Pixel)
        __ctrl.Width = New Unit(105, UnitType.Pixel)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControluxreqamount() As RequiredFieldValidator
        Dim __ctrl As New RequiredFieldValidator()
        uxreqamount = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "uxreqamount"
        __ctrl.ControlToValidate = "uxamount"
        __ctrl.Display = ValidatorDisplay.Static
        __ctrl.ErrorMessage = "Enter the Amount."
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControluxRemarks() As TextBox
        Dim __ctrl As New TextBox()
        uxRemarks = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "uxRemarks"
        __ctrl.TextMode = TextBoxMode.MultiLine
        __ctrl.Width = New Unit(223, UnitType.Pixel)
        __ctrl.MaxLength = 500
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControluxvReqRemarks() As RequiredFieldValidator
        Dim __ctrl As New RequiredFieldValidator()
        uxvReqRemarks = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "uxvReqRemarks"
        __ctrl.ControlToValidate = "uxRemarks"
        __ctrl.Display = ValidatorDisplay.Static
        __ctrl.ErrorMessage = "Enter the Remarks."
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlPanel1() As Panel
        Dim __ctrl As New Panel()
        Panel1 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Panel1"
        Dim creditGrid As GridView
        Dim creditLabel As Label
        Dim amountBox As TextBox
        Dim amountValidator As RequiredFieldValidator
        Dim remarksBox As TextBox
        Dim remarksValidator As RequiredFieldValidator
        Dim __parser As IParserAccessor
        __ctrl.Width = New Unit(100, UnitType.Percentage)
        __parser = __ctrl
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 332, True))
        creditGrid = Me.__BuildControluxCreditAccountGrid()
        __parser.AddParsedSubObject(creditGrid)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(332, 719, True))
        creditLabel = Me.__BuildControluxlblCreditAccountNo()
        __parser.AddParsedSubObject(creditLabel)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1051, 523, True))
        amountBox = Me.__BuildControluxamount()
        __parser.AddParsedSubObject(amountBox)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        amountValidator = Me.__BuildControluxreqamount()
        __parser.AddParsedSubObject(amountValidator)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1574, 524, True))
        remarksBox = Me.__BuildControluxRemarks()
        __parser.AddParsedSubObject(remarksBox)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        remarksValidator = Me.__BuildControluxvReqRemarks()
        __parser.AddParsedSubObject(remarksValidator)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2098, 367, True))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control21() As RadioButton
        Dim __ctrl As New RadioButton()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "uxDrselectrdo"
        __ctrl.AutoPostBack = False
        CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "RadioCheck2(this);")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control22() As HiddenField
        Dim __ctrl As New HiddenField()
        __ctrl.TemplateControl = Me
        __ctrl.ID = "hidgridaccountId"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control22
        Return __ctrl
    End Function

    Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As IDataItemContainer
        Dim hidden As HiddenField = CType(sender, HiddenField)
        container = CType(hidden.BindingContainer, IDataItemContainer)
        hidden.Value = Convert.ToString(Me.Eval("AccountId"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control20(ByVal __ctrl As Control)
        Dim radio As RadioButton
        Dim hidden As HiddenField
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        radio = Me.__BuildControl__control21()
        __parser.AddParsedSubObject(radio)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        hidden = Me.__BuildControl__control22()
        __parser.AddParsedSubObject(hidden)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
    End Sub

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control23(ByVal __ctrl As TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(201, 230, 250)
        __ctrl.ForeColor = System.Drawing.Color.FromArgb(39, 80, 148)
        __ctrl.BorderColor = System.Drawing.Color.FromArgb(153, 191, 231)
        __ctrl.BorderStyle = BorderStyle.Solid
        __ctrl.BorderWidth = New Unit(1, UnitType.Pixel)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control19() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control20), Nothing)
        Me.__BuildControl__control23(__ctrl.HeaderStyle)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control25(ByVal __ctrl As TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(201, 230, 250)
        __ctrl.ForeColor = System.Drawing.Color.FromArgb(39, 80, 148)
        __ctrl.BorderColor = System.Drawing.Color.FromArgb(153, 191, 231)
        __ctrl.BorderStyle = BorderStyle.Solid
        __ctrl.BorderWidth = New Unit(1, UnitType.Pixel)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
    End Sub

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control26(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control24() As BoundField
        Dim __ctrl As New BoundField()
        __ctrl.HeaderText = "Account Number"
        __ctrl.DataField = "FullAccountNumber"
        Me.__BuildControl__control25(__ctrl.HeaderStyle)
        Me.__BuildControl__control26(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control28(ByVal __ctrl As TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(201, 230, 250)
        __ctrl.ForeColor = System.Drawing.Color.FromArgb(39, 80, 148)
        __ctrl.BorderColor = System.Drawing.Color.FromArgb(153, 191, 231)
        __ctrl.BorderStyle = BorderStyle.Solid
        __ctrl.BorderWidth = New Unit(1, UnitType.Pixel)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control27() As BoundField
        Dim __ctrl As New BoundField()
        __ctrl.HeaderText = "Account Type"
        __ctrl.DataField = "AccountType"
        Me.__BuildControl__control28(__ctrl.HeaderStyle)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control30(ByVal __ctrl As TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(201, 230, 250)
        __ctrl.ForeColor = System.Drawing.Color.FromArgb(39, 80, 148)
        __ctrl.BorderColor = System.Drawing.Color.FromArgb(153, 191, 231)
        __ctrl.BorderStyle = BorderStyle.Solid
        __ctrl.BorderWidth = New Unit(1, UnitType.Pixel)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control29() As BoundField
        Dim __ctrl As New BoundField()
        __ctrl.HeaderText = "Branch Name"
        __ctrl.DataField = "BranchName"
        Me.__BuildControl__control30(__ctrl.HeaderStyle)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control32(ByVal __ctrl As TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(201, 230, 250)
        __ctrl.ForeColor = System.Drawing.Color.FromArgb(39, 80, 148)
        __ctrl.BorderColor = System.Drawing.Color.FromArgb(153, 191, 231)
        __ctrl.BorderStyle = BorderStyle.Solid
        __ctrl.BorderWidth = New Unit(1, UnitType.Pixel)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
    End Sub

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control33(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Right
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control31() As BoundField
        Dim __ctrl As New BoundField()
        __ctrl.HeaderText = "Balance"
        __ctrl.DataField = "Balance"
        __ctrl.DataFormatString = "{0:#0.00}"
        Me.__BuildControl__control32(__ctrl.HeaderStyle)
        Me.__BuildControl__control33(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control18(ByVal __ctrl As DataControlFieldCollection)
        Dim selectField As TemplateField = Me.__BuildControl__control19()
        __ctrl.Add(selectField)
        Dim accountNumberField As BoundField = Me.__BuildControl__control24()
        __ctrl.Add(accountNumberField)
        Dim accountTypeField As BoundField = Me.__BuildControl__control27()
        __ctrl.Add(accountTypeField)
        Dim branchField As BoundField = Me.__BuildControl__control29()
        __ctrl.Add(branchField)
        Dim balanceField As BoundField = Me.__BuildControl__control31()
        __ctrl.Add(balanceField)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControluxDebitAccountgrid() As GridView
        Dim __ctrl As New GridView()
        uxDebitAccountgrid = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "uxDebitAccountgrid"
        __ctrl.Width = New Unit(100, UnitType.Percentage)
        __ctrl.AutoGenerateColumns = False
        __ctrl.PageSize = 5
        __ctrl.CellPadding = 0
        __ctrl.AllowPaging = True
        __ctrl.CellSpacing = 0
        Me.__BuildControl__control18(__ctrl.Columns)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControluxlblDebitAccountNo() As Label
        Dim __ctrl As New Label()
        uxlblDebitAccountNo = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "uxlblDebitAccountNo"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControluxpnldebitgrid() As Panel
        Dim __ctrl As New Panel()
        uxpnldebitgrid = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "uxpnldebitgrid"
        Dim debitGrid As GridView
        Dim debitLabel As Label
        Dim __parser As IParserAccessor
        __ctrl.Width = New Unit(100, UnitType.Percentage)
        __ctrl.Visible = False
        __parser = __ctrl
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2465, 291, True))
        debitGrid = Me.__BuildControluxDebitAccountgrid()
        __parser.AddParsedSubObject(debitGrid)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2756, 339, True))
        debitLabel = Me.__BuildControluxlblDebitAccountNo()
        __parser.AddParsedSubObject(debitLabel)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        " & vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                            </fieldset>" & vbCrLf & "                       " & vbCrLf & "                        "))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control35() As ListItem
        Dim __ctrl As New ListItem()
        __ctrl.Text = "Pay Now"
        __ctrl.Value = "1"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control36() As ListItem
        Dim __ctrl As New ListItem()
        __ctrl.Text = "Schedule later"
        __ctrl.Value = "2"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control37() As ListItem
        Dim __ctrl As New ListItem()
        __ctrl.Text = "Standing Instruction"
        __ctrl.Value = "3"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control34(ByVal __ctrl As ListItemCollection)
        Dim payNowItem As ListItem = Me.__BuildControl__control35()
        __ctrl.Add(payNowItem)
        Dim scheduleItem As ListItem = Me.__BuildControl__control36()
        __ctrl.Add(scheduleItem)
        Dim standingItem As ListItem = Me.__BuildControl__control37()
        __ctrl.Add(standingItem)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControluxpaymentmode() As RadioButtonList
        Dim __ctrl As New RadioButtonList()
        uxpaymentmode = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "uxpaymentmode"
        __ctrl.AutoPostBack = False
        __ctrl.RepeatDirection = RepeatDirection.Horizontal
        CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "border: none;")
        Me.__BuildControl__control34(__ctrl.Items)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlReqpaymentmode() As RequiredFieldValidator
        Dim __ctrl As New RequiredFieldValidator()
        Reqpaymentmode = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Reqpaymentmode"
        __ctrl.ControlToValidate = "uxpaymentmode"
        __ctrl.Display = ValidatorDisplay.Static
        __ctrl.ErrorMessage = "Select the payment option."
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlPanel3() As Panel
        Dim __ctrl As New Panel()
        Panel3 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Panel3"
        Dim paymentModeList As RadioButtonList
        Dim paymentModeValidator As RequiredFieldValidator
        Dim __parser As IParserAccessor
        __ctrl.Width = New Unit(100, UnitType.Percentage)
        __parser = __ctrl
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3095, 459, True))
        paymentModeList = Me.__BuildControluxpaymentmode()
        __parser.AddParsedSubObject(paymentModeList)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        paymentModeValidator = Me.__BuildControlReqpaymentmode()
        __parser.AddParsedSubObject(paymentModeValidator)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                            </fieldset>" & vbCrLf & "                        "))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control39() As ListItem
        Dim __ctrl As New ListItem()
        __ctrl.Text = "Weeks"
        __ctrl.Value = "67"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control40() As ListItem
        Dim __ctrl As New ListItem()
        __ctrl.Text = "Days"
        __ctrl.Value = "68"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control41() As ListItem
        Dim __ctrl As New ListItem()
        __ctrl.Text = "Months"
        __ctrl.Value = "69"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control42() As ListItem
        Dim __ctrl As New ListItem()
        __ctrl.Text = "Years"
        __ctrl.Value = "70"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control38(ByVal __ctrl As ListItemCollection)
        Dim weeksItem As ListItem = Me.__BuildControl__control39()
        __ctrl.Add(weeksItem)
        Dim daysItem As ListItem = Me.__BuildControl__control40()
        __ctrl.Add(daysItem)
        Dim monthsItem As ListItem = Me.__BuildControl__control41()
        __ctrl.Add(monthsItem)
        Dim yearsItem As ListItem = Me.__BuildControl__control42()
        __ctrl.Add(yearsItem)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControluxfrequency() As DropDownList
        Dim __ctrl As New DropDownList()
        uxfrequency = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "uxfrequency"
        __ctrl.AppendDataBoundItems = True
        __ctrl.Width = New Unit(70, UnitType.Pixel)
        Me.__BuildControl__control38(__ctrl.Items)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control44() As ListItem
        Dim __ctrl As New ListItem()
        __ctrl.Text = "5"
        __ctrl.Value = "5"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control45() As ListItem
        Dim __ctrl As New ListItem()
        __ctrl.Text = "10"
        __ctrl.Value = "10"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control46() As ListItem
        Dim __ctrl As New ListItem()
        __ctrl.Text = "15"
        __ctrl.Value = "15"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control47() As ListItem
        Dim __ctrl As New ListItem()
        __ctrl.Text = "20"
        __ctrl.Value = "20"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control43(ByVal __ctrl As ListItemCollection)
        Dim item5 As ListItem = Me.__BuildControl__control44()
        __ctrl.Add(item5)
        Dim item10 As ListItem = Me.__BuildControl__control45()
        __ctrl.Add(item10)
        Dim item15 As ListItem = Me.__BuildControl__control46()
        __ctrl.Add(item15)
        Dim item20 As ListItem = Me.__BuildControl__control47()
        __ctrl.Add(item20)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControluxschedulepayment() As DropDownList
        Dim __ctrl As New DropDownList()
        uxschedulepayment = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "uxschedulepayment"
        __ctrl.Width = New Unit(70, UnitType.Pixel)
        Me.__BuildControl__control43(__ctrl.Items)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControluxnoOfpayment() As TextBox
        Dim __ctrl As New TextBox()
        uxnoOfpayment = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "uxnoOfpayment"
        CType(__ctrl, IAttributeAccessor).SetAttribute("onKeyPress", "return MaskMoney(event);")
        __ctrl.MaxLength = 3
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlReqNoOfpayment() As RequiredFieldValidator
        Dim __ctrl As New RequiredFieldValidator()
        ReqNoOfpayment = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "ReqNoOfpayment"
        __ctrl.ControlToValidate = "uxnoOfpayment"
        __ctrl.Display = ValidatorDisplay.Static
        __ctrl.ErrorMessage = "Enter the number of payment."
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControluxstartdate() As usercontrols_tssipldatepicker_ascx
        Dim __ctrl As New usercontrols_tssipldatepicker_ascx()
        uxstartdate = __ctrl
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "uxstartdate"
        __ctrl.Enabled = True
        __ctrl.ErrorMessage = "Start Date should not be blank."
        __ctrl.RequiredField = True
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlPanel4() As Panel
        Dim __ctrl As New Panel()
        Panel4 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Panel4"
        Dim frequencyList As DropDownList
        Dim scheduleList As DropDownList
        Dim paymentCountBox As TextBox
        Dim paymentCountValidator As RequiredFieldValidator
        Dim startDatePicker As usercontrols_tssipldatepicker_ascx
        Dim __parser As IParserAccessor
        __ctrl.Width = New Unit(100, UnitType.Percentage)
        __parser = __ctrl
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3554, 592, True))
        frequencyList = Me.__BuildControluxfrequency()
        __parser.AddParsedSubObject(frequencyList)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4146, 514, True))
        scheduleList = Me.__BuildControluxschedulepayment()
        __parser.AddParsedSubObject(scheduleList)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4660, 569, True))
        paymentCountBox = Me.__BuildControluxnoOfpayment()
        __parser.AddParsedSubObject(paymentCountBox)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        paymentCountValidator = Me.__BuildControlReqNoOfpayment()
        __parser.AddParsedSubObject(paymentCountValidator)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5229, 442, True))
        startDatePicker = Me.__BuildControluxstartdate()
        __parser.AddParsedSubObject(startDatePicker)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                            </fieldset>" & vbCrLf & "                        "))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControluxSubmit() As Button
        Dim __ctrl As New Button()
        uxSubmit = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "uxSubmit"
        __ctrl.CssClass = "submit"
        __ctrl.Text = "Submit"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControluxCancel() As Button
        Dim __ctrl As New Button()
        uxCancel = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "uxCancel"
        __ctrl.CssClass = "submit"
        __ctrl.Text = "Cancel"
        __ctrl.CausesValidation = False
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim creditPanel As Panel = Me.__BuildControlPanel1()
        Dim debitPanel As Panel
        Dim paymentModePanel As Panel
        Dim schedulePanel As Panel
        Dim submitButton As Button
        Dim cancelButton As Button
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(creditPanel)
        debitPanel = Me.__BuildControluxpnldebitgrid()
        __parser.AddParsedSubObject(debitPanel)
        paymentModePanel = Me.__BuildControlPanel3()
        __parser.AddParsedSubObject(paymentModePanel)
        schedulePanel = Me.__BuildControlPanel4()
        __parser.AddParsedSubObject(schedulePanel)
        submitButton = Me.__BuildControluxSubmit()
        __parser.AddParsedSubObject(submitButton)
        cancelButton = Me.__BuildControluxCancel()
        __parser.AddParsedSubObject(cancelButton)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
    End Sub

    Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        function RadioCheck1(source) {" & vbCrLf & "            var gridView = document.getElementById('")
        __w.Write(uxCreditAccountGrid.ClientID)
        Me.WriteUTF8ResourceString(__w, 5671, 662, True)
        __w.Write(uxlblCreditAccountNo.ClientID)
        __w.Write("').innerHTML = gridView.rows[k].cells[1].innerHTML + "" "" + gridView.rows[k].cells[2].innerHTML;" & vbCrLf & "                }" & vbCrLf & "            }" & vbCrLf & "        }" & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "        function RadioCheck2(source) {" & vbCrLf & "            var gridView = document.getElementById('")
        __w.Write(uxDebitAccountgrid.ClientID)
        Me.WriteUTF8ResourceString(__w, 6333, 662, True)
        __w.Write(uxlblDebitAccountNo.ClientID)
        Me.WriteUTF8ResourceString(__w, 6995, 1258, True)
        parameterContainer.Controls(0).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 8253, 332, True)
        parameterContainer.Controls(1).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 8585, 296, True)
        parameterContainer.Controls(2).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 8881, 300, True)
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td colspan=""2"" align=""center"">" & vbCrLf & "                        ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                        ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "            " & vbCrLf & "        </fieldset>" & vbCrLf & "    </div>" & vbCrLf)
    End Sub

    <DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As fundtransfer_aspx)
        __ctrl.MasterPageFile = "~/HelpDesk.master"
        __ctrl.Title = "Untitled Page"
        __ctrl.Theme = "bank_theme1"
        Me.InitializeCulture()
        Me.AddContentTemplate("CPH_HelpDesk", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return -2140286505
    End Function

    <DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
