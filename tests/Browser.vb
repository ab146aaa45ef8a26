' A browser's side of the started site: credentials, the session cookie, and postbacks of the page's form.
Public Class Browser

    ''' <summary>
    ''' Both Open and PostBack send to this path, relative to the client's base address, so every
    ''' test stays on the one page.
    ''' </summary>
    Private Const PagePath As String = "/admin/hostsoperatingsystems/operatingsystems.aspx"
    ''' <summary>
    ''' Kept for the whole life of the Browser, so the cookie container of its handler carries the
    ''' session cookie from one request to the next.
    ''' </summary>
    Private ReadOnly _client As HttpClient

    ''' <summary>
    ''' Status, Location and Html describe only the last response; each Send overwrites all three,
    ''' and PostBack builds its form from Html, so Open must run before the first PostBack.
    ''' </summary>
    Public Property Status As Integer
    Public Property Location As String
    Public Property Html As String

    ' The site that SITE_URL names, or the one that the given variable names.
    Public Sub New(user As String, password As String, Optional site As String = "SITE_URL")
        ' With redirects off, a 302 stays visible in Status and Location instead of being
        ' followed.
        _client = New HttpClient(New HttpClientHandler() With {.AllowAutoRedirect = False}) With {.BaseAddress = New Uri(Environment.GetEnvironmentVariable(site))}
        ' A Nothing password sends no Authorization header at all, while an empty one still sends
        ' Basic credentials, for example "nobody:" encoded.
        If password IsNot Nothing Then _client.DefaultRequestHeaders.Authorization = New Headers.AuthenticationHeaderValue("Basic", Convert.ToBase64String(Encoding.UTF8.GetBytes(user & ":" & password)))
    End Sub

    Public Function Open() As Browser
        Return Send(New HttpRequestMessage(HttpMethod.Get, PagePath))
    End Function

    ' Posts the form as __doPostBack(target, argument) does, with the box's selection or the one given.
    Public Function PostBack(target As String, Optional argument As String = "", Optional selection As String = Nothing) As Browser
        ' Keyed by field name, so a later field with the same name replaces an earlier one, and
        ' the event fields set below replace any hidden ones.
        Dim fields As New Dictionary(Of String, String)
        ' The pattern matches only hidden inputs whose attributes come in this exact order: type,
        ' name, id, value.
        For Each hidden As Match In Regex.Matches(Html, "<input type=""hidden"" name=""([^""]+)"" id=""[^""]*"" value=""([^""]*)""")
            ' Decoded here because the page HTML-encodes values and the form step below
            ' URL-encodes them again.
            fields(hidden.Groups(1).Value) = WebUtility.HtmlDecode(hidden.Groups(2).Value)
        Next
        ' The lookahead skips a disabled box, and Singleline lets the lazy match cross lines to
        ' the first option marked selected.
        Dim box As Match = Regex.Match(Html, "<select name=""GridActionsComboBox2""(?![^>]*disabled)[^>]*>.*?<option value=""([^""]*)"" selected", RegexOptions.Singleline)
        ' A given selection replaces the page's selected option, but when the box is missing or
        ' disabled no value is posted, even if one was given.
        If box.Success Then fields("GridActionsComboBox2") = If(selection, WebUtility.HtmlDecode(box.Groups(1).Value))
        fields("__EVENTTARGET") = target
        fields("__EVENTARGUMENT") = argument
        Dim form As String = String.Join("&", fields.Select(Function(field) WebUtility.UrlEncode(field.Key) & "=" & WebUtility.UrlEncode(field.Value)))
        Return Send(New HttpRequestMessage(HttpMethod.Post, PagePath) With {.Content = New StringContent(form, Encoding.UTF8, "application/x-www-form-urlencoded")})
    End Function

    Private Function Send(request As HttpRequestMessage) As Browser
        ' Blocks on the task, so each call returns only when the whole response has been read.
        Dim response As HttpResponseMessage = _client.SendAsync(request).Result
        Status = CInt(response.StatusCode)
        ' OriginalString keeps a relative redirect exactly as the site sent it, such as
        ' "/error/nonsecurityadmin.aspx".
        Location = If(response.Headers.Location Is Nothing, Nothing, response.Headers.Location.OriginalString)
        ' Read for every status, so after a 302 or 401 Html holds that response's body.
        Html = response.Content.ReadAsStringAsync().Result
        Return Me
    End Function

    ' The grid's rows: each its cells' text (actions, name, host type, AD attribute, start and end hour).
    Public Function Rows() As List(Of String())
        ' Only rows whose id is RadGrid1_Item plus a number are taken, which leaves out header and
        ' pager rows; inner tags are stripped but entities such as &nbsp; stay as text.
        Return Regex.Matches(Html, "<tr id=""RadGrid1_Item\d+"".*?</tr>", RegexOptions.Singleline).Cast(Of Match)().Select(
            Function(row) Regex.Matches(row.Value, "<td[^>]*>(.*?)</td>", RegexOptions.Singleline).Cast(Of Match)().Select(
                Function(cell) Regex.Replace(cell.Groups(1).Value, "<[^>]+>", "").Trim()).ToArray()).ToList()
    End Function

    Public Function RowIDs() As List(Of String)
        ' Ids are returned in page order, so an index here matches the same index in Rows.
        Return Regex.Matches(Html, "data-OperatingSystemID=""(\d+)""").Cast(Of Match)().Select(Function(id) id.Groups(1).Value).ToList()
    End Function

    Public Function Pager() As String
        ' Returns an empty string when the page shows no pager.
        Return Regex.Match(Html, "Page \d+ of \d+").Value
    End Function

    ' The data file of the site under test, as the site holds it now.
    Public Shared Function Data() As DataSet
        ' The file is read again on every call, so it shows any save the site has just made.
        Dim store As New DataSet()
        store.ReadXml(Environment.GetEnvironmentVariable("SITE_DATA"))
        Return store
    End Function

    Public Shared Function Names() As List(Of String)
        ' Names come in file order, which the tests compare with the grid's unsorted order.
        Return Data().Tables("OperatingSystems").Rows.Cast(Of DataRow)().Select(Function(row) CStr(row("OperatingSystem"))).ToList()
    End Function

    Public Shared Function SavedPageSize(user As String) As String
        ' Returns Nothing when the user has no saved row and throws when the user has more than
        ' one.
        Return Data().Tables("GridSettings").Rows.Cast(Of DataRow)().Where(Function(row) CStr(row("UserID")) = user).Select(Function(row) CStr(row("PageSize"))).SingleOrDefault()
    End Function

End Class
