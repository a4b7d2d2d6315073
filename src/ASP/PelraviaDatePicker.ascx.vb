Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class usercontrols_tssipldatepicker_ascx
    Inherits System.Web.UI.UserControl

    ''' <summary>
    ''' The properties below use these fields directly. Until FrameworkInitialize has created them,
    ''' any property access throws NullReferenceException.
    ''' </summary>
    Protected uxDate As TextBox
    Protected uxReqDate As RequiredFieldValidator

    Public Property Text() As String
        Get
            Return uxDate.Text
        End Get
        Set(ByVal value As String)
            uxDate.Text = value
        End Set
    End Property

    Public Property Enabled() As Boolean
        Get
            Return uxDate.Enabled
        End Get
        Set(ByVal value As Boolean)
            uxDate.Enabled = value
        End Set
    End Property

    Public Property ErrorMessage() As String
        Get
            Return uxReqDate.ErrorMessage
        End Get
        Set(ByVal value As String)
            uxReqDate.ErrorMessage = value
        End Set
    End Property

    ''' <summary>
    ''' With the validator disabled, an empty date passes validation. Enabled is the only switch
    ''' this control offers for requiring a date.
    ''' </summary>
    Public Property RequiredField() As Boolean
        Get
            Return uxReqDate.Enabled
        End Get
        Set(ByVal value As Boolean)
            uxReqDate.Enabled = value
        End Set
    End Property

    <DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        uxDate = New TextBox()
        uxDate.ID = "uxDate"
        ' The box is a fixed 90 pixels wide, which is enough for a dd/mm/yyyy date.
        uxDate.Width = New Unit(90, UnitType.Pixel)
        uxReqDate = New RequiredFieldValidator()
        uxReqDate.ID = "uxReqDate"
        ' The validator finds its target by ID, so this string must stay equal to uxDate's ID.
        uxReqDate.ControlToValidate = "uxDate"
        ' Static display reserves the message's space even when the field is valid, so the layout
        ' doesn't shift when the error appears.
        uxReqDate.Display = ValidatorDisplay.Static
        Dim __parser As IParserAccessor = Me
        __parser.AddParsedSubObject(uxDate)
        ' The hint sits between the box and the validator and tells users the expected format. For
        ' example, the tests post 20/12/2026.
        __parser.AddParsedSubObject(New LiteralControl(" (dd/mm/yyyy) "))
        __parser.AddParsedSubObject(uxReqDate)
    End Sub
End Class
End Namespace
