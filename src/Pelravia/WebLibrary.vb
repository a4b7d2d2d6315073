Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Pelravia.WebLibrary
    ''' <summary>Shows messages on the message board of the current page's master.</summary>
    Public Class MessageBox
        Public Shared Sub Show(ByVal message As String)
            Dim page As Page = CType(HttpContext.Current.Handler, Page)
            Dim board As Label = CType(page.Master.FindControl("uxMessageBoard"), Label)
            Dim boardDiv As Control = page.Master.FindControl("uxMessageBoardDiv")
            If board.Text.Length > 0 Then
                board.Text &= "<br />"
            End If
            board.Text &= HttpUtility.HtmlEncode(message)
            boardDiv.Visible = True
        End Sub
    End Class

    Public Enum eControlState
        EditState
        LoadState
    End Enum

    Public Class PageHelper
        ''' <summary>EditState empties the controls' text for new input; both states leave them enabled, as the page first shows them.</summary>
        Public Shared Sub ResetControls(ByVal state As eControlState, ByVal ParamArray controls() As WebControl)
            For Each control As WebControl In controls
                If state = eControlState.EditState AndAlso TypeOf control Is ITextControl Then
                    CType(control, ITextControl).Text = String.Empty
                End If
                control.Enabled = True
            Next
        End Sub
    End Class
End Namespace
