Imports System.IO
Imports System.Net
Imports System.Web

''' <summary>Drives the running site as a browser does: keeps the session cookie and posts the page's form back.</summary>
Public Class Browser
    ''' <summary>
    ''' One container serves every request, so the ASP.NET session cookie is sent back and all posts
    ''' reach the same session, with Session_Start running only once.
    ''' </summary>
    Private ReadOnly cookies As New CookieContainer()
    Public Property Html As String
    ''' <summary>The form's fields as a browser would post them, by name.</summary>
    Public ReadOnly Property Fields As New Dictionary(Of String, String)

    Public Sub Open()
        Load(WebRequest.Create("http://127.0.0.1:8080/FundTransfer.aspx"))
    End Sub

    ''' <summary>Sets the field whose name ends with $name.</summary>
    Public Sub SetField(ByVal name As String, ByVal value As String)
        ' The closing quote anchors the match, so "uxamount" matches "…$uxamount" but not a longer
        ' name. The name is inserted unescaped into the pattern. If nothing matches, the value is
        ' stored under an empty key.
        Fields(Regex.Match(Html, "name=""([^""]*\$" & name & ")""").Groups(1).Value) = value
    End Sub

    ''' <summary>Selects the grid's row of the account as RadioCheck1/RadioCheck2 do; 0 selects none.</summary>
    Public Sub SelectAccount(ByVal grid As String, ByVal accountId As Integer)
        ' Earlier picks in this grid are dropped, so only one radio is posted. ToList copies the
        ' keys because removing entries while enumerating Keys would throw.
        For Each name As String In Fields.Keys.Where(Function(k) k.Contains("$" & grid & "$") AndAlso k.EndsWith("selectrdo")).ToList()
            Fields.Remove(name)
        Next
        ' Finds the row whose hidden accountId equals the given id and captures that row's name
        ' prefix up to "$ctlNN$". An id of 0 matches no row, so the grid is left with nothing
        ' selected.
        Dim row As Match = Regex.Match(Html, "name=""([^""]*\$" & grid & "\$ctl\d+\$)hidgridaccountId"" value=""" & accountId & """")
        If row.Success Then
            ' The prefix contains $, so it is escaped before being placed back into a pattern. The
            ' radio's own value attribute is what a browser posts.
            Dim radio As Match = Regex.Match(Html, "name=""(" & Regex.Escape(row.Groups(1).Value) & "\w+selectrdo)"" value=""(\w+)""")
            Fields(radio.Groups(1).Value) = radio.Groups(2).Value
        End If
    End Sub

    Public Function SelectedAccount(ByVal grid As String) As String
        Dim radio As String = Fields.Keys.FirstOrDefault(Function(k) k.Contains("$" & grid & "$") AndAlso k.EndsWith("selectrdo"))
        ' Maps the radio's name to its row's hidden field, for example "…$ctl02$selectrdo" to
        ' "…$ctl02$hidgridaccountId", and returns that posted account id.
        Return If(radio Is Nothing, Nothing, Fields(radio.Substring(0, radio.LastIndexOf("$"c) + 1) & "hidgridaccountId"))
    End Function

    Public Function GridAccountNumbers(ByVal grid As String) As List(Of String)
        ' The lazy .*? with Singleline spans lines but stops at the first </table> after the
        ' grid's element id.
        Dim table As String = Regex.Match(Html, "id=""\w+_" & grid & """.*?</table>", RegexOptions.Singleline).Value
        ' Account numbers are read from the left-aligned cells, in row order.
        Return Regex.Matches(table, "<td align=""left"">([^<]*)</td>").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToList()
    End Function

    Public Function Text(ByVal id As String) As String
        ' Takes the text between the element's opening tag and the next '<', then decodes and
        ' trims it. Returns an empty string when the id is absent.
        Return HttpUtility.HtmlDecode(Regex.Match(Html, "id=""\w+_" & id & """[^>]*>([^<]*)<").Groups(1).Value).Trim()
    End Function

    ''' <summary>The message board's text, Nothing while it is hidden.</summary>
    Public Function Message() As String
        ' A hidden board isn't rendered, so the div's id appearing in the page means the board is
        ' visible.
        Return If(Html.Contains("uxMessageBoardDiv"), Text("uxMessageBoard"), Nothing)
    End Function

    Public Sub Click(ByVal button As String)
        ' Works on a copy, so the clicked button is never added to Fields itself.
        Dim posted As New Dictionary(Of String, String)(Fields)
        ' Only the pressed button is posted, as a browser does. Its value is the name minus its
        ' first two characters, for example "uxSubmit" gives "Submit".
        posted(Regex.Match(Html, "name=""([^""]*\$" & button & ")""").Groups(1).Value) = button.Substring(2)
        Dim request As HttpWebRequest = CType(WebRequest.Create("http://127.0.0.1:8080/FundTransfer.aspx"), HttpWebRequest)
        request.Method = "POST"
        request.ContentType = "application/x-www-form-urlencoded"
        Using writer As New StreamWriter(request.GetRequestStream())
            writer.Write(String.Join("&", posted.Select(Function(f) Uri.EscapeDataString(f.Key) & "=" & Uri.EscapeDataString(f.Value))))
        End Using
        Load(request)
    End Sub

    Private Sub Load(ByVal request As HttpWebRequest)
        request.CookieContainer = cookies
        Using response As WebResponse = request.GetResponse(), reader As New StreamReader(response.GetResponseStream())
            Html = reader.ReadToEnd()
        End Using
        ' Fields are rebuilt from each new page, so edits made before a click do not carry over.
        Fields.Clear()
        For Each input As Match In Regex.Matches(Html, "<input ([^>]*)>")
            Dim attributes As Dictionary(Of String, String) = Regex.Matches(input.Groups(1).Value, "(\w+)=""([^""]*)""").Cast(Of Match)().ToDictionary(Function(m) m.Groups(1).Value.ToLower(), Function(m) HttpUtility.HtmlDecode(m.Groups(2).Value))
            Dim type As String = attributes("type")
            ' Mirrors a browser's post: hidden and text inputs always, radios only when checked.
            ' Other input types are left out.
            If type = "hidden" OrElse type = "text" OrElse (type = "radio" AndAlso attributes.ContainsKey("checked")) Then
                Fields(attributes("name")) = If(attributes.ContainsKey("value"), attributes("value"), "")
            End If
        Next
        For Each area As Match In Regex.Matches(Html, "<textarea [^>]*name=""([^""]*)""[^>]*>([^<]*)</textarea>")
            Fields(area.Groups(1).Value) = HttpUtility.HtmlDecode(area.Groups(2).Value).Trim()
        Next
        For Each list As Match In Regex.Matches(Html, "<select name=""([^""]*)""[^>]*>(.*?)</select>", RegexOptions.Singleline)
            Dim selected As Match = Regex.Match(list.Groups(2).Value, "<option selected=""selected"" value=""([^""]*)""")
            ' With no option marked selected, the first option is posted, as a browser does for a
            ' single select.
            If Not selected.Success Then selected = Regex.Match(list.Groups(2).Value, "<option value=""([^""]*)""")
            Fields(list.Groups(1).Value) = selected.Groups(1).Value
        Next
    End Sub
End Class
