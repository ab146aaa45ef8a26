' Stand-in for the commercial Telerik.Web.UI library, which no package registry serves: the grid,
' its columns and settings, with only the members that the Operating Systems page calls.

Namespace Telerik.Web.UI

    Public Enum GridPagerMode
        NextPrev
    End Enum

    Public Enum GridKnownFunction
        Contains
    End Enum

    Public Enum AnimationType
        OutQuint
    End Enum

    Public Class AnimationSettings
        Public Property Type As AnimationType
        Public Property Duration As Integer
    End Class

    Public Class GridNeedDataSourceEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' It carries no item here, unlike Telerik's, whose Item gives the row being bound, so
    ''' ItemDataBound handlers cannot reach the row.
    ''' </summary>
    Public Class GridItemEventArgs
        Inherits EventArgs
    End Class

    Public Class GridCommandEventArgs
        Inherits CommandEventArgs

        Public Sub New(e As CommandEventArgs)
            MyBase.New(e)
        End Sub
    End Class

    ''' <summary>
    ''' The filtering properties are only stored; this grid never filters or renders a filter row,
    ''' whereas Telerik's grid uses them when filtering by column is on.
    ''' </summary>
    Public Class GridTemplateColumn
        Public Property ItemTemplate As ITemplate
        Public Property DataField As String
        Public Property UniqueName As String
        Public Property SortExpression As String
        Public Property HeaderText As String
        Public Property DataType As Type
        Public Property Visible As Boolean = True
        Public Property AllowFiltering As Boolean = True
        Public Property AutoPostBackOnFilter As Boolean
        Public Property CurrentFilterFunction As GridKnownFunction
        Public ReadOnly Property HeaderStyle As New TableItemStyle()
        Public ReadOnly Property ItemStyle As New TableItemStyle()
    End Class

    Public Class GridColumnCollection
        Inherits List(Of GridTemplateColumn)
    End Class

    Public Class GridPagerStyle
        Public Property Mode As GridPagerMode
    End Class

    Public Class GridTableView
        Public Property DataKeyNames As String()
        Public Property ClientDataKeyNames As String() = {}
        Public ReadOnly Property PagerStyle As New GridPagerStyle()
        Public ReadOnly Property Columns As New GridColumnCollection()
    End Class

    Public Class GridGroupingSettings
        Public Property CaseSensitive As Boolean
    End Class

    Public Class GridSelecting
        Public Property AllowRowSelect As Boolean
    End Class

    Public Class GridResizing
        Public Property AllowResizeToFit As Boolean
        Public Property AllowColumnResize As Boolean
        Public Property AllowRowResize As Boolean
        Public Property ResizeGridOnColumnResize As Boolean
        Public Property ClipCellContentOnResize As Boolean
        Public Property EnableRealTimeResize As Boolean
    End Class

    ''' <summary>
    ''' These settings are only stored; no client script reorders, resizes, selects or highlights
    ''' rows, all of which Telerik's client side provides.
    ''' </summary>
    Public Class GridClientSettings
        Public Enum GridColumnsReorderMethod
            Reorder
        End Enum

        Public Property AllowColumnsReorder As Boolean
        Public Property ReorderColumnsOnClient As Boolean
        Public Property ColumnsReorderMethod As GridColumnsReorderMethod
        Public Property EnableRowHoverStyle As Boolean
        Public ReadOnly Property Selecting As New GridSelecting()
        Public ReadOnly Property Resizing As New GridResizing()
    End Class

    ''' <summary>
    ''' The filter menu's skin and animation are stored but nothing renders them.
    ''' </summary>
    Public Class GridFilterMenu
        Public Property Skin As String
        Public Property EnableTheming As Boolean
        Public ReadOnly Property CollapseAnimation As New AnimationSettings()
    End Class

    ' One row of the grid: a naming container that holds its record for the templates' data binding.
    Public Class GridItem
        Inherits TableRow
        Implements INamingContainer, IDataItemContainer

        Public Sub New(dataItem As Object, index As Integer)
            Me.DataItem = dataItem
            DataItemIndex = index
        End Sub

        Public ReadOnly Property DataItem As Object Implements IDataItemContainer.DataItem
        Public ReadOnly Property DataItemIndex As Integer Implements IDataItemContainer.DataItemIndex

        Public ReadOnly Property DisplayIndex As Integer Implements IDataItemContainer.DisplayIndex
            Get
                Return DataItemIndex
            End Get
        End Property

        ' A command raised by a control in the row (the name link) reaches the page as ItemCommand.
        Protected Overrides Function OnBubbleEvent(source As Object, args As EventArgs) As Boolean
            If Not TypeOf args Is CommandEventArgs Then Return False
            CType(Parent, RadGrid).RaiseItemCommand(New GridCommandEventArgs(CType(args, CommandEventArgs)))
            Return True
        End Function
    End Class

    Public Class RadGrid
        Inherits WebControl
        Implements INamingContainer, IPostBackEventHandler

        Public Event NeedDataSource As EventHandler(Of GridNeedDataSourceEventArgs)
        Public Event ItemCommand As EventHandler(Of GridCommandEventArgs)
        Public Event ItemDataBound As EventHandler(Of GridItemEventArgs)

        ' Records in the data source at the last binding, for the pager.
        Private _recordCount As Integer

        Public Property DataSource As Object
        Public Property AllowSorting As Boolean
        Public Property Skin As String
        Public Property AutoGenerateColumns As Boolean
        ''' <summary>
        ''' ShowStatusBar and EnableLinqExpressions are stored only and change nothing here.
        ''' </summary>
        Public Property ShowStatusBar As Boolean
        Public Property EnableLinqExpressions As Boolean
        Public ReadOnly Property MasterTableView As New GridTableView()
        Public ReadOnly Property GroupingSettings As New GridGroupingSettings()
        Public ReadOnly Property ClientSettings As New GridClientSettings()
        Public ReadOnly Property FilterMenu As New GridFilterMenu()

        Public Property AllowPaging As Boolean
            Get
                Return State("AllowPaging", False)
            End Get
            Set(value As Boolean)
                ViewState("AllowPaging") = value
            End Set
        End Property

        Public Property PageSize As Integer
            Get
                Return State("PageSize", 10)
            End Get
            Set(value As Integer)
                ViewState("PageSize") = value
            End Set
        End Property

        Public Property CurrentPageIndex As Integer
            Get
                Return State("CurrentPageIndex", 0)
            End Get
            Set(value As Integer)
                ViewState("CurrentPageIndex") = value
            End Set
        End Property

        Private Property SortExpression As String
            Get
                Return State("SortExpression", "")
            End Get
            Set(value As String)
                ViewState("SortExpression") = value
            End Set
        End Property

        Private Property SortDescending As Boolean
            Get
                Return State("SortDescending", False)
            End Get
            Set(value As Boolean)
                ViewState("SortDescending") = value
            End Set
        End Property

        Private ReadOnly Property PageCount As Integer
            Get
                Return Math.Max(1, CInt(Math.Ceiling(_recordCount / PageSize)))
            End Get
        End Property

        Protected Overrides ReadOnly Property TagKey As HtmlTextWriterTag
            Get
                Return HtmlTextWriterTag.Div
            End Get
        End Property

        Private Function State(Of T)(key As String, fallback As T) As T
            Dim value As Object = ViewState(key)
            Return If(value Is Nothing, fallback, CType(value, T))
        End Function

        ' Every request binds here, after the page's Load and before the postback events, so that the
        ' rows' controls exist when their events are raised.
        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            ' NeedDataSource is raised on every request here, while Telerik's grid raises it only
            ' when it needs data and otherwise restores its rows from view state.
            Rebind()
        End Sub

        Public Sub Rebind()
            RaiseEvent NeedDataSource(Me, New GridNeedDataSourceEventArgs())
            ' DataSource must be a DataTable here, while Telerik's grid takes any enumerable
            ' source.
            Dim view As New DataView(CType(DataSource, DataTable))
            If SortExpression <> "" Then view.Sort = "[" & SortExpression & "]" & If(SortDescending, " DESC", "")
            _recordCount = view.Count
            Dim first As Integer = 0
            Dim last As Integer = view.Count
            If AllowPaging Then
                CurrentPageIndex = Math.Max(0, Math.Min(CurrentPageIndex, PageCount - 1))
                first = CurrentPageIndex * PageSize
                last = Math.Min(first + PageSize, view.Count)
            End If
            Controls.Clear()
            For index As Integer = first To last - 1
                Dim item As New GridItem(view(index), index)
                item.ID = "Item" & (index - first)
                For Each column As GridTemplateColumn In MasterTableView.Columns
                    Dim cell As New TableCell()
                    cell.ApplyStyle(column.ItemStyle)
                    cell.Visible = column.Visible
                    column.ItemTemplate.InstantiateIn(cell)
                    item.Cells.Add(cell)
                Next
                For Each key As String In MasterTableView.ClientDataKeyNames
                    item.Attributes("data-" & key) = Convert.ToString(view(index)(key))
                Next
                Controls.Add(item)
                item.DataBind()
                ' These are empty arguments, so the handler learns nothing about the row just
                ' bound.
                RaiseEvent ItemDataBound(Me, New GridItemEventArgs())
            Next
        End Sub

        Friend Sub RaiseItemCommand(e As GridCommandEventArgs)
            RaiseEvent ItemCommand(Me, e)
        End Sub

        ' The header links post "Sort$<column index>", the pager "Page$Next" or "Page$Prev".
        Public Sub RaisePostBackEvent(eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
            Dim parts() As String = eventArgument.Split("$"c)
            If parts(0) = "Sort" Then
                Dim expression As String = MasterTableView.Columns(CInt(parts(1))).SortExpression
                SortDescending = expression = SortExpression AndAlso Not SortDescending
                SortExpression = expression
            Else
                CurrentPageIndex += If(parts(1) = "Next", 1, -1)
            End If
            Rebind()
        End Sub

        Private Function PostBackLink(text As String, argument As String) As HyperLink
            Return New HyperLink() With {.Text = text, .NavigateUrl = Page.ClientScript.GetPostBackClientHyperlink(Me, argument)}
        End Function

        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            writer.Write("<table class=""rgMasterTable""><thead><tr>")
            Dim visibleColumns As Integer = 0
            For Each column As GridTemplateColumn In MasterTableView.Columns
                If Not column.Visible Then Continue For
                visibleColumns += 1
                Dim header As New TableHeaderCell()
                header.ApplyStyle(column.HeaderStyle)
                Dim text As String = column.HeaderText
                If column.SortExpression <> "" AndAlso column.SortExpression = SortExpression Then text &= If(SortDescending, " &#9660;", " &#9650;")
                If AllowSorting AndAlso column.SortExpression <> "" Then
                    header.Controls.Add(PostBackLink(text, "Sort$" & MasterTableView.Columns.IndexOf(column)))
                Else
                    header.Text = text
                End If
                header.RenderControl(writer)
            Next
            writer.Write("</tr></thead><tbody>")
            RenderChildren(writer)
            writer.Write("</tbody>")
            If AllowPaging Then
                ' Only previous and next links are rendered, whatever PagerStyle.Mode holds, with
                ' no page numbers or page size chooser.
                writer.Write("<tfoot><tr class=""rgPager""><td colspan=""{0}"">", visibleColumns)
                If CurrentPageIndex > 0 Then PostBackLink("&lt; Previous", "Page$Prev").RenderControl(writer)
                writer.Write(" Page {0} of {1} ", CurrentPageIndex + 1, PageCount)
                If CurrentPageIndex < PageCount - 1 Then PostBackLink("Next &gt;", "Page$Next").RenderControl(writer)
                writer.Write("</td></tr></tfoot>")
            End If
            writer.Write("</table>")
        End Sub
    End Class

End Namespace
