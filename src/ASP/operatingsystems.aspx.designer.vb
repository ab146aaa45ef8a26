Option Strict On
Option Explicit On

Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports Telerik.Web.UI

Namespace ASP
Public Class admin_hostsoperatingsystems_operatingsystems_aspx
    Inherits Global.admin_hostsoperatingsystems_operatingsystems
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/admin/hostsoperatingsystems/operatingsystems.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/admin/hostsoperatingsystems/operatingsystems.aspx"
            dependencies(1) = "~/admin/hostsoperatingsystems/operatingsystems.aspx.vb"
            __fileDependencies = GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As HtmlControls.HtmlLink
        Dim link As New HtmlControls.HtmlLink()
        link.Href = "~/App_Themes/stylesheet-8000.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlControls.HtmlLink
        Dim link As New HtmlControls.HtmlLink()
        link.Href = "~/App_Themes/Menu.Metro.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlControls.HtmlTitle
        Dim title As New HtmlControls.HtmlTitle()
        Return title
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllitHead() As WebControls.Literal
        Dim literal As New WebControls.Literal()
        litHead = literal
        literal.ID = "litHead"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As RadCodeBlock
        Dim block As New RadCodeBlock()
        block.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control5))
        Return block
    End Function

    Private Sub __Render__control5(writer As HtmlTextWriter, parameterContainer As Control)
        Me.WriteUTF8ResourceString(writer, 0, 349, True)
        writer.Write(Telerik.Web.SkinRegistrar.GetWebResourceUrl(Me.Page, GetType(RadGrid), "Telerik.Web.UI.Skins.Metro.Common.radActionsSprite.png"))
        Me.WriteUTF8ResourceString(writer, 349, 440, True)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadCodeBlock1() As RadCodeBlock
        Dim block As New RadCodeBlock()
        RadCodeBlock1 = block
        block.ID = "RadCodeBlock1"
        Dim parser As IParserAccessor = block
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(789, 1173, False))
        Return block
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHead1() As HtmlControls.HtmlHead
        Dim head As New HtmlControls.HtmlHead("head")
        Head1 = head
        head.ID = "Head1"
        Dim styleLink As HtmlControls.HtmlLink = __BuildControl__control2()
        Dim parser As IParserAccessor = head
        parser.AddParsedSubObject(styleLink)
        Dim menuLink As HtmlControls.HtmlLink = __BuildControl__control3()
        parser.AddParsedSubObject(menuLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/jquery-1.9.1.min.js""></script>" & vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/cs_library-8000.min.js""></script>" & vbCrLf))
        Dim title As HtmlControls.HtmlTitle = __BuildControl__control4()
        parser.AddParsedSubObject(title)
        Dim headLiteral As WebControls.Literal = __BuildControllitHead()
        parser.AddParsedSubObject(headLiteral)
        Dim renderBlock As RadCodeBlock = __BuildControl__control5()
        parser.AddParsedSubObject(renderBlock)
        Dim codeBlock As RadCodeBlock = __BuildControlRadCodeBlock1()
        parser.AddParsedSubObject(codeBlock)
        Return head
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadScriptManager1() As RadScriptManager
        Dim manager As New RadScriptManager()
        RadScriptManager1 = manager
        manager.ID = "RadScriptManager1"
        manager.AsyncPostBackTimeout = 3600
        Return manager
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As AjaxUpdatedControl
        Dim updated As New AjaxUpdatedControl()
        updated.ControlID = "RadGrid1"
        Return updated
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(collection As AjaxUpdatedControlsCollection)
        Dim updated As AjaxUpdatedControl = __BuildControl__control9()
        collection.Add(updated)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As AjaxSetting
        Dim setting As New AjaxSetting()
        setting.AjaxControlID = "RadGrid1"
        __BuildControl__control8(setting.UpdatedControls)
        Return setting
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(collection As AjaxSettingsCollection)
        Dim setting As AjaxSetting = __BuildControl__control7()
        collection.Add(setting)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxManager1() As RadAjaxManager
        Dim manager As New RadAjaxManager()
        RadAjaxManager1 = manager
        manager.ApplyStyleSheetSkin(Me)
        manager.ID = "RadAjaxManager1"
        CType(manager, IAttributeAccessor).SetAttribute("AsyncPostBackTimeout", "3600")
        __BuildControl__control6(manager.AjaxSettings)
        Return manager
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlImage2() As WebControls.Image
        Dim image As New WebControls.Image()
        Image2 = image
        image.ApplyStyleSheetSkin(Me)
        image.ID = "Image2"
        image.ImageUrl = "~/images/black-hosts-os-16.png"
        image.ImageAlign = WebControls.ImageAlign.Baseline
        Return image
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(1, 1)
        literal.TemplateControl = Me
        AddHandler literal.DataBinding, AddressOf __DataBind__control14
        Return literal
    End Function

    Public Sub __DataBind__control14(sender As Object, e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        literal.SetDataBoundString(0, Convert.ToString(Me.Eval("OperatingSystemID"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(container As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control14()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control15(style As WebControls.TableItemStyle)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As GridTemplateColumn
        Dim column As New GridTemplateColumn()
        column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control13), Nothing)
        column.DataField = "OperatingSystemID"
        column.UniqueName = "OperatingSystemID"
        column.SortExpression = "OperatingSystemID"
        column.HeaderText = "OperatingSystemID"
        column.DataType = GetType(Short)
        column.Visible = False
        __BuildControl__control15(column.ItemStyle)
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As RadMenuItem
        Dim menuItem As New RadMenuItem()
        menuItem.ApplyStyleSheetSkin(Me)
        menuItem.FocusedCssClass = "BaseColor"
        menuItem.Text = "Delete"
        menuItem.ImageUrl = "~/images/black-delete-16.png"
        CType(menuItem, IAttributeAccessor).SetAttribute("style", "cursor: pointer;")
        Return menuItem
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(collection As RadMenuItemCollection)
        Dim menuItem As RadMenuItem = __BuildControl__control22()
        collection.Add(menuItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As RadMenuItem
        Dim menuItem As New RadMenuItem()
        menuItem.ApplyStyleSheetSkin(Me)
        menuItem.GroupSettings.OffsetY = 2
        menuItem.GroupSettings.OffsetX = 1
        menuItem.PostBack = False
        CType(menuItem, IAttributeAccessor).SetAttribute("style", "height:18px; margin-top: -2px; cursor: pointer;")
        menuItem.ImageUrl = "~/images/action3.png"
        menuItem.HoveredImageUrl = "~/images/action3_hover.png"
        menuItem.ExpandedImageUrl = "~/images/action3_expanded.png"
        __BuildControl__control21(menuItem.Items)
        Return menuItem
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control19(collection As RadMenuItemCollection)
        Dim menuItem As RadMenuItem = __BuildControl__control20()
        collection.Add(menuItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As RadMenu
        Dim menu As New RadMenu()
        menu.TemplateControl = Me
        menu.ApplyStyleSheetSkin(Me)
        menu.ID = "RadMenu2"
        menu.Skin = "Metro"
        CType(menu, IAttributeAccessor).SetAttribute("style", "padding-left: 15px; z-index: 10;")
        menu.OnClientItemClicking = "onGridMenuClicked2"
        menu.BorderColor = System.Drawing.Color.Transparent
        menu.BackColor = System.Drawing.Color.Transparent
        menu.ForeColor = System.Drawing.Color.Transparent
        menu.ClickToOpen = True
        menu.ExpandAnimation.Duration = 1
        menu.CollapseAnimation.Duration = 1
        CType(menu, IAttributeAccessor).SetAttribute("Value", "RootMenu")
        __BuildControl__control19(menu.Items)
        AddHandler menu.ItemClick, AddressOf RadMenu2_ItemClick
        Return menu
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim menu As RadMenu = __BuildControl__control18()
        parser.AddParsedSubObject(menu)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As GridTemplateColumn
        Dim column As New GridTemplateColumn()
        column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control17), Nothing)
        column.UniqueName = "ActionsColumn"
        column.HeaderText = "Actions"
        column.AllowFiltering = False
        column.HeaderStyle.HorizontalAlign = WebControls.HorizontalAlign.Center
        column.ItemStyle.HorizontalAlign = WebControls.HorizontalAlign.Left
        column.HeaderStyle.Width = New WebControls.Unit(60.0R, WebControls.UnitType.Pixel)
        column.ItemStyle.Width = New WebControls.Unit(60.0R, WebControls.UnitType.Pixel)
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(1, 1)
        AddHandler literal.DataBinding, AddressOf __DataBind__control26
        Return literal
    End Function

    Public Sub __DataBind__control26(sender As Object, e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        literal.SetDataBoundString(0, Convert.ToString(HttpUtility.HtmlEncode(Me.Eval("OperatingSystem").ToString()), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As WebControls.LinkButton
        Dim button As New WebControls.LinkButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "LinkButton1"
        button.CssClass = "GridHyperlink"
        button.CommandName = "EditOS"
        Dim literal As DataBoundLiteralControl = __BuildControl__control26()
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(literal)
        AddHandler button.DataBinding, AddressOf __DataBinding__control25
        Return button
    End Function

    Public Sub __DataBinding__control25(sender As Object, e As EventArgs)
        Dim button As WebControls.LinkButton = CType(sender, WebControls.LinkButton)
        button.CommandArgument = Convert.ToString(Me.Eval("OperatingSystemID"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control24(container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                     "))
        Dim button As WebControls.LinkButton = __BuildControl__control25()
        parser.AddParsedSubObject(button)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As GridTemplateColumn
        Dim column As New GridTemplateColumn()
        column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control24), Nothing)
        column.UniqueName = "OperatingSystem"
        column.DataField = "OperatingSystem"
        column.SortExpression = "OperatingSystem"
        column.HeaderText = "Operating System"
        column.HeaderStyle.HorizontalAlign = WebControls.HorizontalAlign.Left
        column.ItemStyle.HorizontalAlign = WebControls.HorizontalAlign.Left
        column.AutoPostBackOnFilter = True
        column.CurrentFilterFunction = GridKnownFunction.Contains
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                                     ")
        literal.SetStaticString(1, vbCrLf & "                                ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control29
        Return literal
    End Function

    Public Sub __DataBind__control29(sender As Object, e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        literal.SetDataBoundString(0, Convert.ToString(HttpUtility.HtmlEncode(Me.Eval("HostType").ToString()), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control28(container As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control29()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As GridTemplateColumn
        Dim column As New GridTemplateColumn()
        column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control28), Nothing)
        column.UniqueName = "HostType"
        column.DataField = "HostType"
        column.SortExpression = "HostType"
        column.HeaderText = "Host Type"
        column.HeaderStyle.HorizontalAlign = WebControls.HorizontalAlign.Left
        column.ItemStyle.HorizontalAlign = WebControls.HorizontalAlign.Left
        column.AutoPostBackOnFilter = True
        column.CurrentFilterFunction = GridKnownFunction.Contains
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                                ")
        literal.SetStaticString(1, vbCrLf & "                                ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control32
        Return literal
    End Function

    Public Sub __DataBind__control32(sender As Object, e As EventArgs)
        Dim item As GridItem
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        item = CType(literal.BindingContainer, GridItem)
        literal.SetDataBoundString(0, Convert.ToString(IIf(HttpUtility.HtmlEncode(DataBinder.Eval(item.DataItem, "ADAttribute").ToString()) = "", "&nbsp;", HttpUtility.HtmlEncode(Me.Eval("ADAttribute").ToString())), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control31(container As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control32()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As GridTemplateColumn
        Dim column As New GridTemplateColumn()
        column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control31), Nothing)
        column.UniqueName = "ADAttribute"
        column.DataField = "ADAttribute"
        column.SortExpression = "ADAttribute"
        column.HeaderText = "AD Attribute"
        column.HeaderStyle.HorizontalAlign = WebControls.HorizontalAlign.Left
        column.ItemStyle.HorizontalAlign = WebControls.HorizontalAlign.Left
        column.AutoPostBackOnFilter = True
        column.CurrentFilterFunction = GridKnownFunction.Contains
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(1, 1)
        literal.TemplateControl = Me
        AddHandler literal.DataBinding, AddressOf __DataBind__control35
        Return literal
    End Function

    Public Sub __DataBind__control35(sender As Object, e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        literal.SetDataBoundString(0, Convert.ToString(Me.Eval("HeartbeatStartHour"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control34(container As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control35()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control36(style As WebControls.TableItemStyle)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As GridTemplateColumn
        Dim column As New GridTemplateColumn()
        column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control34), Nothing)
        column.DataField = "HeartbeatStartHour"
        column.UniqueName = "HeartbeatStartHour"
        column.SortExpression = "HeartbeatStartHour"
        column.HeaderText = "Heartbeat Start Hour"
        column.DataType = GetType(Short)
        column.HeaderStyle.HorizontalAlign = WebControls.HorizontalAlign.Center
        column.ItemStyle.HorizontalAlign = WebControls.HorizontalAlign.Center
        __BuildControl__control36(column.ItemStyle)
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(1, 1)
        literal.TemplateControl = Me
        AddHandler literal.DataBinding, AddressOf __DataBind__control39
        Return literal
    End Function

    Public Sub __DataBind__control39(sender As Object, e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        literal.SetDataBoundString(0, Convert.ToString(Me.Eval("HeartbeatEndHour"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control38(container As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control39()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control40(style As WebControls.TableItemStyle)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As GridTemplateColumn
        Dim column As New GridTemplateColumn()
        column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control38), Nothing)
        column.DataField = "HeartbeatEndHour"
        column.UniqueName = "HeartbeatEndHour"
        column.SortExpression = "HeartbeatEndHour"
        column.HeaderText = "Heartbeat End Hour"
        column.DataType = GetType(Short)
        column.HeaderStyle.HorizontalAlign = WebControls.HorizontalAlign.Center
        column.ItemStyle.HorizontalAlign = WebControls.HorizontalAlign.Center
        __BuildControl__control40(column.ItemStyle)
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(columns As GridColumnCollection)
        Dim idColumn As GridTemplateColumn = __BuildControl__control12()
        columns.Add(idColumn)
        Dim actionsColumn As GridTemplateColumn = __BuildControl__control16()
        columns.Add(actionsColumn)
        Dim osColumn As GridTemplateColumn = __BuildControl__control23()
        columns.Add(osColumn)
        Dim hostTypeColumn As GridTemplateColumn = __BuildControl__control27()
        columns.Add(hostTypeColumn)
        Dim attributeColumn As GridTemplateColumn = __BuildControl__control30()
        columns.Add(attributeColumn)
        Dim startHourColumn As GridTemplateColumn = __BuildControl__control33()
        columns.Add(startHourColumn)
        Dim endHourColumn As GridTemplateColumn = __BuildControl__control37()
        columns.Add(endHourColumn)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(tableView As GridTableView)
        Dim keyNames(1) As String
        keyNames(0) = "OperatingSystemID"
        keyNames(1) = "Inbuilt"
        tableView.DataKeyNames = keyNames
        keyNames = New String(1) {}
        keyNames(0) = "OperatingSystemID"
        keyNames(1) = "Inbuilt"
        tableView.ClientDataKeyNames = keyNames
        tableView.PagerStyle.Mode = GridPagerMode.NextPrev
        __BuildControl__control11(tableView.Columns)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control41(settings As GridGroupingSettings)
        settings.CaseSensitive = False
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control43(selecting As GridSelecting)
        selecting.AllowRowSelect = False
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control44(resizing As GridResizing)
        resizing.AllowResizeToFit = True
        resizing.AllowColumnResize = True
        resizing.AllowRowResize = False
        resizing.ResizeGridOnColumnResize = False
        resizing.ClipCellContentOnResize = False
        resizing.EnableRealTimeResize = False
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control42(settings As GridClientSettings)
        settings.AllowColumnsReorder = True
        settings.ReorderColumnsOnClient = False
        settings.ColumnsReorderMethod = GridClientSettings.GridColumnsReorderMethod.Reorder
        settings.EnableRowHoverStyle = True
        __BuildControl__control43(settings.Selecting)
        __BuildControl__control44(settings.Resizing)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control46(animation As AnimationSettings)
        animation.Type = AnimationType.OutQuint
        animation.Duration = 200
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control45(filterMenu As GridFilterMenu)
        filterMenu.Skin = "Metro"
        filterMenu.EnableTheming = True
        __BuildControl__control46(filterMenu.CollapseAnimation)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadGrid1() As RadGrid
        Dim grid As New RadGrid()
        RadGrid1 = grid
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "RadGrid1"
        grid.AllowPaging = True
        grid.AllowSorting = True
        grid.Skin = "Metro"
        grid.AutoGenerateColumns = False
        CType(grid, IAttributeAccessor).SetAttribute("AllowColumnResize", "True")
        grid.PageSize = 10
        grid.ShowStatusBar = True
        grid.EnableLinqExpressions = False
        __BuildControl__control10(grid.MasterTableView)
        __BuildControl__control41(grid.GroupingSettings)
        __BuildControl__control42(grid.ClientSettings)
        __BuildControl__control45(grid.FilterMenu)
        Return grid
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlReturnButton() As WebControls.LinkButton
        Dim button As New WebControls.LinkButton()
        ReturnButton = button
        button.ApplyStyleSheetSkin(Me)
        button.ID = "ReturnButton"
        button.CssClass = "stLink"
        button.CausesValidation = False
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("Return Previous Screen"))
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlAddButton() As WebControls.LinkButton
        Dim button As New WebControls.LinkButton()
        AddButton = button
        button.ApplyStyleSheetSkin(Me)
        button.ID = "AddButton"
        button.CssClass = "stLink"
        button.CausesValidation = False
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("Add Operating System"))
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As RadComboBoxItem
        Dim comboItem As New RadComboBoxItem()
        comboItem.ApplyStyleSheetSkin(Me)
        comboItem.Text = "Grid Layout Actions..."
        comboItem.Font.Italic = True
        Return comboItem
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control49() As RadComboBoxItem
        Dim comboItem As New RadComboBoxItem()
        comboItem.ApplyStyleSheetSkin(Me)
        comboItem.Text = "Save Grid Layout"
        comboItem.Value = "Save"
        comboItem.ImageUrl = "/images/black-save-16.png"
        Return comboItem
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control50() As RadComboBoxItem
        Dim comboItem As New RadComboBoxItem()
        comboItem.ApplyStyleSheetSkin(Me)
        comboItem.Text = "Reset to 10 Records"
        comboItem.Value = "10"
        comboItem.ImageUrl = "/images/black-bars-10-16.png"
        Return comboItem
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control51() As RadComboBoxItem
        Dim comboItem As New RadComboBoxItem()
        comboItem.ApplyStyleSheetSkin(Me)
        comboItem.Text = "Reset to 20 Records"
        comboItem.Value = "20"
        comboItem.ImageUrl = "/images/black-bars-20-16.png"
        Return comboItem
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control52() As RadComboBoxItem
        Dim comboItem As New RadComboBoxItem()
        comboItem.ApplyStyleSheetSkin(Me)
        comboItem.Text = "Reset to 30 Records"
        comboItem.Value = "30"
        comboItem.ImageUrl = "/images/black-bars-30-16.png"
        Return comboItem
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control53() As RadComboBoxItem
        Dim comboItem As New RadComboBoxItem()
        comboItem.ApplyStyleSheetSkin(Me)
        comboItem.Text = "Reset to 40 Records"
        comboItem.Value = "40"
        comboItem.ImageUrl = "/images/black-bars-40-16.png"
        Return comboItem
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control54() As RadComboBoxItem
        Dim comboItem As New RadComboBoxItem()
        comboItem.ApplyStyleSheetSkin(Me)
        comboItem.Text = "Reset to 50 Records"
        comboItem.Value = "50"
        comboItem.ImageUrl = "/images/black-bars-50-16.png"
        Return comboItem
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control55() As RadComboBoxItem
        Dim comboItem As New RadComboBoxItem()
        comboItem.ApplyStyleSheetSkin(Me)
        comboItem.Text = "Reset to All Records"
        comboItem.Value = "0"
        comboItem.ImageUrl = "/images/black-bars-all-16.png"
        Return comboItem
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control47(items As RadComboBoxItemCollection)
        Dim headerItem As RadComboBoxItem = __BuildControl__control48()
        items.Add(headerItem)
        Dim saveItem As RadComboBoxItem = __BuildControl__control49()
        items.Add(saveItem)
        Dim tenItem As RadComboBoxItem = __BuildControl__control50()
        items.Add(tenItem)
        Dim twentyItem As RadComboBoxItem = __BuildControl__control51()
        items.Add(twentyItem)
        Dim thirtyItem As RadComboBoxItem = __BuildControl__control52()
        items.Add(thirtyItem)
        Dim fortyItem As RadComboBoxItem = __BuildControl__control53()
        items.Add(fortyItem)
        Dim fiftyItem As RadComboBoxItem = __BuildControl__control54()
        items.Add(fiftyItem)
        Dim allItem As RadComboBoxItem = __BuildControl__control55()
        items.Add(allItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlGridActionsComboBox2() As RadComboBox
        Dim comboBox As New RadComboBox()
        GridActionsComboBox2 = comboBox
        comboBox.ApplyStyleSheetSkin(Me)
        comboBox.ID = "GridActionsComboBox2"
        comboBox.Skin = "Metro"
        comboBox.Width = New WebControls.Unit(160.0R, WebControls.UnitType.Pixel)
        comboBox.AutoPostBack = True
        comboBox.OnClientSelectedIndexChanging = "GridActionsIndexChanging"
        __BuildControl__control47(comboBox.Items)
        Return comboBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDiv1() As HtmlControls.HtmlGenericControl
        Dim div As New HtmlControls.HtmlGenericControl("div")
        Div1 = div
        div.ID = "Div1"
        CType(div, IAttributeAccessor).SetAttribute("style", "display:inline;")
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim returnLink As WebControls.LinkButton = __BuildControlReturnButton()
        parser.AddParsedSubObject(returnLink)
        parser.AddParsedSubObject(New LiteralControl("&nbsp;|&nbsp;" & vbCrLf & "                            "))
        Dim addLink As WebControls.LinkButton = __BuildControlAddButton()
        parser.AddParsedSubObject(addLink)
        parser.AddParsedSubObject(New LiteralControl("&nbsp;|&nbsp;" & vbCrLf & "                            "))
        Dim actionsComboBox As RadComboBox = __BuildControlGridActionsComboBox2()
        parser.AddParsedSubObject(actionsComboBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlMainPanel() As RadAjaxPanel
        Dim panel As New RadAjaxPanel()
        MainPanel = panel
        panel.ApplyStyleSheetSkin(Me)
        panel.ID = "MainPanel"
        panel.Width = New WebControls.Unit(100.0R, WebControls.UnitType.Percentage)
        panel.Height = New WebControls.Unit(100.0R, WebControls.UnitType.Percentage)
        panel.CssClass = "mainPanel"
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div id=""innerPageContainer"" class=""innerPageContainer"" style=""overflow: visible;"">" & vbCrLf & "            <div id=""paddingContainer"" class=""paddingContainer"">" & vbCrLf & "     <div class=""title"">"))
        Dim titleImage As WebControls.Image = __BuildControlImage2()
        parser.AddParsedSubObject(titleImage)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1962, 493, True))
        Dim grid As RadGrid = __BuildControlRadGrid1()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <div style=""margin-top: 8px;"">" & vbCrLf & "                        "))
        Dim buttonsDiv As HtmlControls.HtmlGenericControl = __BuildControlDiv1()
        parser.AddParsedSubObject(buttonsDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                   </div>" & vbCrLf & "             </td>" & vbCrLf & "         </tr>" & vbCrLf & "     </table>" & vbCrLf & "    </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlform1() As HtmlControls.HtmlForm
        Dim form As New HtmlControls.HtmlForm()
        form1 = form
        form.ID = "form1"
        Dim parser As IParserAccessor = form
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     "))
        Dim scriptManager As RadScriptManager = __BuildControlRadScriptManager1()
        parser.AddParsedSubObject(scriptManager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim ajaxManager As RadAjaxManager = __BuildControlRadAjaxManager1()
        parser.AddParsedSubObject(ajaxManager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""outerPageContainer"" class=""outerPageContainer"">" & vbCrLf & "        "))
        Dim panel As RadAjaxPanel = __BuildControlMainPanel()
        parser.AddParsedSubObject(panel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    " & vbCrLf & vbCrLf & "    "))
        Return form
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(pageControl As admin_hostsoperatingsystems_operatingsystems_aspx)
        pageControl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
        InitializeCulture()
        Dim parser As IParserAccessor = pageControl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        Dim head As HtmlControls.HtmlHead = __BuildControlHead1()
        parser.AddParsedSubObject(head)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        Dim form As HtmlControls.HtmlForm = __BuildControlform1()
        parser.AddParsedSubObject(form)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        AddWrappedFileDependencies(__fileDependencies)
        Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1657090729
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
