Imports Telerik.Web.UI

Namespace Passwordstate

    Public Class GridSetting

        ' Applies the user's saved page size for the grid and screen resolution: 0 turns paging off.
        Public Shared Sub LoadGridSettings(ByVal gridName As String, ByVal screenResolution As String, ByVal grid As RadGrid)
            ' The lookup matches on the session's UserID, so a session with no UserID set finds no
            ' row and the grid keeps its markup settings.
            Dim setting As DataRow = FindSetting(Common.ReadData(), gridName, screenResolution)
            If setting Is Nothing Then Return
            ' A stored 0 turns paging off and leaves the grid's PageSize untouched; a stored 25
            ' turns paging on with 25 rows a page.
            grid.AllowPaging = setting("PageSize") <> 0
            If grid.AllowPaging Then grid.PageSize = setting("PageSize")
        End Sub

        ''' <summary>
        ''' Runs inside ChangeData, so the read, the insert or update, and the write of the file
        ''' happen under the one lock.
        ''' </summary>
        Public Shared Sub SaveGridSettings(ByVal gridName As String, ByVal screenResolution As String, ByVal grid As RadGrid, ByVal pageSize As Integer)
            Common.ChangeData(Sub(data)
                                  Dim setting As DataRow = FindSetting(data, gridName, screenResolution)
                                  ' Rows.Add fills UserID, GridName and ScreenResolution in column
                                  ' order, and the next line sets PageSize.
                                  If setting Is Nothing Then setting = data.Tables("GridSettings").Rows.Add(HttpContext.Current.Session("UserID"), gridName, screenResolution)
                                  setting("PageSize") = pageSize
                              End Sub)
        End Sub

        ''' <summary>
        ''' Returns the first row for the session's user, the grid name and the resolution, or
        ''' Nothing if there is none.
        ''' </summary>
        Private Shared Function FindSetting(ByVal data As DataSet, ByVal gridName As String, ByVal screenResolution As String) As DataRow
            For Each setting As DataRow In data.Tables("GridSettings").Rows
                ' ToString turns a DBNull resolution into "", so a row saved without a resolution
                ' matches an empty screenResolution.
                If setting("UserID") = HttpContext.Current.Session("UserID") AndAlso setting("GridName") = gridName AndAlso setting("ScreenResolution").ToString() = screenResolution Then Return setting
            Next
            Return Nothing
        End Function

    End Class

End Namespace
