Imports System.Net
Imports System.Net.Http
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' Opens the page from the started site and posts its form back as a browser does: every text,
''' hidden and checked field and each list's selected option, with the changes a test makes.
''' </summary>
Friend Class PageClient
    Public Const Url As String = "http://127.0.0.1:8080/FrontDesk/OPVisitSearch.aspx"
    Private Shared ReadOnly Http As New HttpClient()

    Public Property Html As String
    Public Property Response As HttpResponseMessage
    Public ReadOnly Fields As New Dictionary(Of String, String)

    Public Shared Function Open() As PageClient
        Dim page As New PageClient
        page.Load(Http.GetAsync(Url).Result)
        Return page
    End Function

    ''' <summary>Posts the form as a click on a submit button, named by its field and value.</summary>
    Public Sub Submit(ByVal button As String, ByVal value As String)
        Dim form As New Dictionary(Of String, String)(Fields)
        form(button) = value
        Post(form)
    End Sub

    ''' <summary>Posts the form as the __doPostBack of a control with its argument.</summary>
    Public Sub PostBack(ByVal target As String, Optional ByVal argument As String = "")
        Dim form As New Dictionary(Of String, String)(Fields)
        form("__EVENTTARGET") = target
        form("__EVENTARGUMENT") = argument
        Post(form)
    End Sub

    Private Sub Post(ByVal form As Dictionary(Of String, String))
        Dim body As String = String.Join("&", form.Select(Function(f) WebUtility.UrlEncode(f.Key) & "=" & WebUtility.UrlEncode(f.Value)))
        Load(Http.PostAsync(Url, New StringContent(body, Encoding.UTF8, "application/x-www-form-urlencoded")).Result)
    End Sub

    Private Sub Load(ByVal answer As HttpResponseMessage)
        Response = answer
        Html = answer.Content.ReadAsStringAsync().Result
        If Not Html.Contains("<form") Then Return
        Fields.Clear()
        For Each input As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim type As String = Attribute(input.Value, "type")
            Dim name As String = Attribute(input.Value, "name")
            If name Is Nothing OrElse type = "submit" OrElse type = "button" Then Continue For
            If type = "checkbox" AndAlso Attribute(input.Value, "checked") Is Nothing Then Continue For
            Fields(name) = If(Attribute(input.Value, "value"), If(type = "checkbox", "on", ""))
        Next
        For Each list As Match In Regex.Matches(Html, "<select\b([^>]*)>(.*?)</select>", RegexOptions.Singleline)
            Dim options = Regex.Matches(list.Groups(2).Value, "<option\b[^>]*>").Cast(Of Match)().Select(Function(o) o.Value).ToList()
            Dim chosen As String = If(options.FirstOrDefault(Function(o) Attribute(o, "selected") IsNot Nothing), options.FirstOrDefault())
            Fields(Attribute(list.Groups(1).Value, "name")) = If(chosen Is Nothing, "", Attribute(chosen, "value"))
        Next
    End Sub

    Private Shared Function Attribute(ByVal tag As String, ByVal name As String) As String
        Dim found As Match = Regex.Match(tag, "\s" & name & "=""([^""]*)""")
        Return If(found.Success, WebUtility.HtmlDecode(found.Groups(1).Value), Nothing)
    End Function

    ''' <summary>The options of a list, as "value=text".</summary>
    Public Function Options(ByVal list As String) As List(Of String)
        Dim body As String = Regex.Match(Html, "<select\b[^>]*name=""" & list & """[^>]*>(.*?)</select>", RegexOptions.Singleline).Groups(1).Value
        Return Regex.Matches(body, "<option\b[^>]*value=""([^""]*)""[^>]*>(.*?)</option>", RegexOptions.Singleline).Cast(Of Match)().
            Select(Function(o) WebUtility.HtmlDecode(o.Groups(1).Value & "=" & o.Groups(2).Value.Trim())).ToList()
    End Function

    ''' <summary>The text of each cell, row by row, of the table with this id (the header row first); none when it isn't there.</summary>
    Public Shared Function Grid(ByVal html As String, ByVal id As String) As List(Of String())
        Dim rows As New List(Of String())
        Dim start As Integer = html.IndexOf("id=""" & id & """")
        If start < 0 Then Return rows
        Dim table As String = html.Substring(start, html.IndexOf("</table>", start) - start)
        For Each row As Match In Regex.Matches(table, "<tr\b[^>]*>(.*?)</tr>", RegexOptions.Singleline)
            If row.Value.Contains("<table") OrElse row.Value.Contains("__doPostBack") Then Continue For
            rows.Add(Regex.Matches(row.Groups(1).Value, "<t[dh]\b[^>]*>(.*?)</t[dh]>", RegexOptions.Singleline).Cast(Of Match)().
                Select(Function(c) WebUtility.HtmlDecode(Regex.Replace(c.Groups(1).Value, "<[^>]*>", "")).Trim()).ToArray())
        Next
        Return rows
    End Function

    ''' <summary>The messages that the server's scripts show with ShowError.</summary>
    Public Function Errors() As List(Of String)
        Return Regex.Matches(Html, "ShowError\('Warning','([^']*)'\)").Cast(Of Match)().Select(Function(m) m.Groups(1).Value.Trim()).ToList()
    End Function
End Class
