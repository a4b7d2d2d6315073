Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class helpdesk_master
    Inherits System.Web.UI.MasterPage

    <DebuggerNonUserCode()> _
    Public Sub New()
        ' MasterPage uses this path to resolve its app-relative URLs.
        Me.AppRelativeVirtualPath = "~/HelpDesk.master"
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControluxMessageBoardDiv() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("div")
        __ctrl.ID = "uxMessageBoardDiv"
        __ctrl.Visible = False
        Dim uxMessageBoard As New Label()
        uxMessageBoard.ID = "uxMessageBoard"
        CType(__ctrl, IParserAccessor).AddParsedSubObject(uxMessageBoard)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlCPH_HelpDesk() As ContentPlaceHolder
        Dim __ctrl As New ContentPlaceHolder()
        __ctrl.ID = "CPH_HelpDesk"
        ' The content page supplies a template for CPH_HelpDesk. Without one, the placeholder
        ' stays empty instead of throwing.
        If Me.ContentTemplates IsNot Nothing AndAlso Me.ContentTemplates.Contains("CPH_HelpDesk") Then
            CType(Me.ContentTemplates("CPH_HelpDesk"), ITemplate).InstantiateIn(__ctrl)
        End If
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Registering the placeholder name lets content pages supply templates for it. The name is
        ' lower case, while the control's ID keeps its mixed case.
        Me.ContentPlaceHolders.Add("cph_helpdesk")
        Dim form As New HtmlForm()
        form.ID = "form1"
        ' The board is added before the placeholder, so messages render above the page content
        ' inside the same form.
        CType(form, IParserAccessor).AddParsedSubObject(Me.__BuildControluxMessageBoardDiv())
        CType(form, IParserAccessor).AddParsedSubObject(Me.__BuildControlCPH_HelpDesk())
        Dim __parser As IParserAccessor = Me
        ' Controls render in the order they are added. These literals and the head therefore wrap
        ' the form into a whole document: doctype and html, head, body, form, then the closing
        ' tags.
        __parser.AddParsedSubObject(New LiteralControl("<!DOCTYPE html>" & vbCrLf & "<html>" & vbCrLf))
        __parser.AddParsedSubObject(New HtmlHead())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf))
        __parser.AddParsedSubObject(form)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub
End Class
End Namespace
