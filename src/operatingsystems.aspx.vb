' Admin page that lists operating system records in a grid and lets the user edit, add or delete
' them, and save the grid's paging layout. On first load it checks session status, applies styling
' and stored grid settings, sends users without the matching security admin role to an error page,
' and disables the add and layout controls when the session marks a passive node. The grid gets
' its rows only through NeedDataSource, so handlers that change paging or delete a record call
' Rebind to refresh it. Edit, add and return actions leave for other pages.
Imports System.Web.UI
Imports Telerik.Web
Imports Telerik.Web.UI
Imports System.Web.UI.WebControls
Imports Passwordstate

Partial Class admin_hostsoperatingsystems_operatingsystems
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not Page.IsPostBack Then

            Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)

            litHead.Text = Environment.NewLine & Common.ReturnCSSStyling()

            GridSetting.LoadGridSettings("OperatingSystems", Session("ScreenResolution"), RadGrid1)

            If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Host Types & Operating Systems") Then
                Response.Redirect("/error/nonsecurityadmin.aspx", True)
            End If

            If Session("PassiveNode") = True Then
                GridActionsComboBox2.Enabled = False
                AddButton.Enabled = False
                AddButton.OnClientClick = Nothing
                AddButton.CssClass = "stLink_Disabled"
            End If

        End If

    End Sub

    Protected Sub GridActionsComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadComboBoxSelectedIndexChangedEventArgs) Handles GridActionsComboBox2.SelectedIndexChanged

        Dim GridSelection As String = GridActionsComboBox2.SelectedValue

        ' "0" turns paging off and saves 0. "Save" keeps the current page size. Any other value is
        ' read as a page size: "25" gives 25 rows per page and saves 25.
        If GridSelection = "0" Then
            RadGrid1.AllowPaging = False
        ElseIf GridSelection = "Save" Then
            ' Copies the current page size into the selection so the save below stores that size
            ' unchanged.
            GridSelection = RadGrid1.PageSize
        Else
            RadGrid1.AllowPaging = True
            RadGrid1.PageSize = CInt(GridSelection)
        End If

        GridSetting.SaveGridSettings("OperatingSystems", Session("ScreenResolution"), RadGrid1, CInt(GridSelection))

        ' Going back to the first page keeps the grid off a page index that a larger page size no
        ' longer has.
        RadGrid1.CurrentPageIndex = 0
        RadGrid1.Rebind()

        GridActionsComboBox2.SelectedValue = "Grid Layout Actions..."

        ScriptManager.RegisterStartupScript(Me, Me.GetType, "runJavaScript", "displayPopupMessage('Grid Settings Successfully Saved.');", True)

    End Sub

    Protected Sub RadGrid1_ItemCommand(ByVal source As Object, ByVal e As Telerik.Web.UI.GridCommandEventArgs) Handles RadGrid1.ItemCommand

        If e.CommandName = "EditOS" Then
            Response.Redirect("editoperatingsystem.aspx?operatingsystemid=" & e.CommandArgument)
        End If

    End Sub

    Protected Sub RadMenu2_ItemClick(sender As Object, e As Telerik.Web.UI.RadMenuEventArgs)
        ' The menu item's value holds "¿"-separated fields, and its first field is the operating
        ' system ID used for the delete.
        Dim RowArray() As String = e.Item.Value.Split("¿")
        Dim action As String = e.Item.Text

        If action = "Delete" Then

            Passwordstate.OperatingSystem.DeleteOperatingSystem(CInt(RowArray(0)))
            RadGrid1.Rebind()

        End If
    End Sub

    Protected Sub AddButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddButton.Click

        Response.Redirect("addoperatingsystem.aspx")

    End Sub

    Protected Sub RadGrid1_NeedDataSource(ByVal source As Object, ByVal e As Telerik.Web.UI.GridNeedDataSourceEventArgs) Handles RadGrid1.NeedDataSource

        ' Both filter arguments are empty strings.
        RadGrid1.DataSource = Passwordstate.OperatingSystem.QueryOperatingSystems("", "")

    End Sub

    Protected Sub RadGrid1_ItemDataBound(ByVal sender As Object, ByVal e As GridItemEventArgs) Handles RadGrid1.ItemDataBound

    End Sub

    Protected Sub ReturnButton_Click(sender As Object, e As EventArgs) Handles ReturnButton.Click

        Response.Redirect("default.aspx")

    End Sub
End Class
