' The jobs of the Operating Systems page, run through the started site as a browser runs them. They
' share one site and its data, so they run one at a time; those that change the admin's saved page
' size put it back to the markup's 10.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class OperatingSystemsPageTests

    ''' <summary>
    ''' Each call makes a new client and so starts a new session.
    ''' </summary>
    Private Shared Function Admin() As Browser
        Return New Browser("admin", "admin-password").Open()
    End Function

    Private Shared Function NameLink(page As Browser, name As String) As String
        ' The target sits HTML-encoded inside the link's href; an empty string means no link has
        ' exactly that text.
        Return Regex.Match(page.Html, "__doPostBack\(&#39;(RadGrid1\$Item\d+\$LinkButton1)&#39;,&#39;&#39;\)"">" & Regex.Escape(name) & "<").Groups(1).Value
    End Function

    <Fact>
    Public Sub SignInIsAskedForAndStartsTheSession()
        ' Covers no credentials, a wrong password, and an unknown user with an empty password.
        For Each stranger As Browser In {New Browser("admin", Nothing), New Browser("admin", "wrong"), New Browser("nobody", "")}
            stranger.Open()
            Assert.Equal(401, stranger.Status)
            Assert.DoesNotContain("RadGrid1", stranger.Html)
        Next
        Dim page As Browser = Admin()
        Assert.Equal(200, page.Status)
        Assert.Contains("id=""RadGrid1""", page.Html)
    End Sub

    <Fact>
    Public Sub ListShowsTheDataFileWithTheSiteStyling()
        Dim page As Browser = Admin()
        ' The first ten data rows in file order, with the action column's text "Delete" and a null
        ' AD attribute shown as &nbsp;.
        Dim expected As List(Of String()) = Browser.Data().Tables("OperatingSystems").Rows.Cast(Of DataRow)().Take(10).Select(
            Function(row) {"Delete", row("OperatingSystem"), row("HostType"), If(IsDBNull(row("ADAttribute")), "&nbsp;", row("ADAttribute")), row("HeartbeatStartHour"), row("HeartbeatEndHour")}.Select(Function(value) CStr(value)).ToArray()).ToList()
        Assert.Equal(expected, page.Rows())
        ' Holds only if at least one of the first ten rows has no AD attribute.
        Assert.Contains("&nbsp;", page.Rows().Select(Function(row) row(3)))
        ' For example, 23 names give Ceiling(2.3) = 3, so "Page 1 of 3".
        Assert.Equal(String.Format("Page 1 of {0}", Math.Ceiling(Browser.Names().Count / 10)), page.Pager())
        Assert.NotEqual("", NameLink(page, Browser.Names()(0)))
        Assert.Contains(".BaseColor { background-color: #1e6fb8;", page.Html)
    End Sub

    <Fact>
    Public Sub UserWithoutTheRoleIsRefused()
        ' The viewer signs in successfully but lacks the role, so the site redirects instead of
        ' answering 401.
        Dim page As Browser = New Browser("viewer", "viewer-password").Open()
        Assert.Equal(302, page.Status)
        Assert.Equal("/error/nonsecurityadmin.aspx", page.Location)
        Assert.DoesNotContain("RadGrid1", page.Html)
    End Sub

    <Fact>
    Public Sub PassiveNodeDisablesAddAndTheActionsBox()
        Dim page As Browser = New Browser("admin", "admin-password", "PASSIVE_URL").Open()
        Dim add As String = Regex.Match(page.Html, "<a id=""AddButton""[^>]*>").Value
        Assert.Matches("class=""[^""]*\bstLink_Disabled""", add)
        Assert.DoesNotContain("__doPostBack", add)
        Assert.Matches("<select name=""GridActionsComboBox2""[^>]*disabled=""disabled""", page.Html)
    End Sub

    <Fact>
    Public Sub PageSizeIsAppliedSavedAndConfirmed()
        ' Starting from page 2 shows that a change of size returns the grid to its first page.
        Dim page As Browser = Admin().PostBack("RadGrid1", "Page$Next")
        Try
            page.PostBack("GridActionsComboBox2", selection:="20")
            ' Min covers a data file that holds fewer than 20 rows.
            Assert.Equal(Math.Min(20, Browser.Names().Count), page.Rows().Count)
            Assert.Equal("Page 1 of 1", page.Pager())
            Assert.Equal("20", Browser.SavedPageSize("admin"))
            Assert.Contains("displayPopupMessage('Grid Settings Successfully Saved.');", page.Html)
            Assert.Matches("<option value=""Grid Layout Actions..."" selected", page.Html)
            ' The box's prompt, posted back with another action, changes nothing.
            page.PostBack("RadGrid1", "Sort$2")
            Assert.DoesNotContain("Grid Settings Successfully Saved.", page.Html)
            Assert.Equal("20", Browser.SavedPageSize("admin"))
        Finally
            ' Restoring 10 keeps the other tests' ten-row expectations true whatever fails above.
            page.PostBack("GridActionsComboBox2", selection:="10")
        End Try
    End Sub

    <Fact>
    Public Sub SavedLayoutOpensTheNextSession()
        Try
            Admin().PostBack("GridActionsComboBox2", selection:="0")
            ' A saved 0 turns paging off: the next session shows every row on one page.
            Dim page As Browser = Admin()
            Assert.Equal(Browser.Names().Count, page.Rows().Count)
            Assert.Equal("", page.Pager())
            ' Save Grid Layout keeps the page size, which paging off left at 10.
            page.PostBack("GridActionsComboBox2", selection:="Save")
            Assert.Equal("10", Browser.SavedPageSize("admin"))
            Assert.Equal(10, Admin().Rows().Count)
            ' Another user's saved size stays that user's.
            Assert.Equal("0", Browser.SavedPageSize("viewer"))
        Finally
            ' Runs in a fresh session because the one above may have failed partway.
            Admin().PostBack("GridActionsComboBox2", selection:="10")
        End Try
    End Sub

    <Fact>
    Public Sub PagerMovesThroughThePages()
        Dim page As Browser = Admin().PostBack("RadGrid1", "Page$Next")
        ' Column 1 holds the name; page 2 shows the 11th to 20th names in file order.
        Assert.Equal(Browser.Names().Skip(10).Take(10), page.Rows().Select(Function(row) row(1)))
        Assert.StartsWith("Page 2 of", page.Pager())
        page.PostBack("RadGrid1", "Page$Prev")
        Assert.Equal(Browser.Names().Take(10), page.Rows().Select(Function(row) row(1)))
    End Sub

    <Fact>
    Public Sub HeaderSortsAndASecondClickReverses()
        Dim page As Browser = Admin()
        ' The sort argument is read from the header link so that the column number is not fixed
        ' here.
        Dim sort As String = Regex.Match(page.Html, "&#39;(Sort\$\d+)&#39;\)"">Operating System<").Groups(1).Value
        Dim ascending As List(Of String) = Browser.Names().OrderBy(Function(name) name, StringComparer.OrdinalIgnoreCase).ToList()
        page.PostBack("RadGrid1", sort)
        Assert.Equal(ascending.Take(10), page.Rows().Select(Function(row) row(1)))
        page.PostBack("RadGrid1", sort)
        ' Reversed in place, so the next Take gives the first ten names in descending order.
        ascending.Reverse()
        Assert.Equal(ascending.Take(10), page.Rows().Select(Function(row) row(1)))
    End Sub

    <Fact>
    Public Sub NameLinkEditsThatOperatingSystem()
        Dim page As Browser = Admin()
        ' The second data row, so the test does not depend on the first grid row.
        Dim row As DataRow = Browser.Data().Tables("OperatingSystems").Rows(1)
        page.PostBack(NameLink(page, CStr(row("OperatingSystem"))))
        Assert.Equal(302, page.Status)
        Assert.Equal("/admin/hostsoperatingsystems/editoperatingsystem.aspx?operatingsystemid=" & CStr(row("OperatingSystemID")), page.Location)
    End Sub

    <Fact>
    Public Sub DeleteFromTheActionsMenuRemovesTheOperatingSystem()
        Dim page As Browser = Admin()
        ' The menu's control name uses the same index as the row's position on the page.
        Dim index As Integer = 2
        Dim id As String = page.RowIDs()(index)
        ' What the menu posts once onGridMenuClicked2 has set the item's value: the row's id and Inbuilt.
        page.PostBack(String.Format("RadGrid1$Item{0}$RadMenu2", index), "0-0|" & id & "¿" & Regex.Match(page.Html, "data-OperatingSystemID=""" & id & """ data-Inbuilt=""(\w+)""").Groups(1).Value)
        Assert.Equal(200, page.Status)
        Assert.DoesNotContain(id, page.RowIDs())
        ' The grid fills back up to ten rows, which needs more than ten operating systems left
        ' after the delete.
        Assert.Equal(10, page.Rows().Count)
        Assert.DoesNotContain(id, Browser.Data().Tables("OperatingSystems").Rows.Cast(Of DataRow)().Select(Function(row) CStr(row("OperatingSystemID"))))
    End Sub

    <Theory>
    <InlineData("AddButton", "/admin/hostsoperatingsystems/addoperatingsystem.aspx")>
    <InlineData("ReturnButton", "/admin/hostsoperatingsystems/default.aspx")>
    Public Sub LinksGoToTheirPages(button As String, location As String)
        ' Posts with an empty argument, as a plain button click does.
        Dim page As Browser = Admin().PostBack(button)
        Assert.Equal(302, page.Status)
        Assert.Equal(location, page.Location)
    End Sub

End Class
