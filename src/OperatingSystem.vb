Namespace Passwordstate

    Public Class OperatingSystem

        ' The operating systems of the given name and host type; an empty filter matches all.
        Public Shared Function QueryOperatingSystems(ByVal operatingSystem As String, ByVal hostType As String) As DataTable
            ' ReadData builds a fresh DataSet on each call, so the deletions below filter only
            ' this copy and never reach the file.
            Dim table As DataTable = Common.ReadData().Tables("OperatingSystems")
            ' Select() returns a snapshot array, so rows can be deleted while the loop runs.
            For Each row As DataRow In table.Select()
                If (operatingSystem <> "" AndAlso row("OperatingSystem") <> operatingSystem) OrElse (hostType <> "" AndAlso row("HostType") <> hostType) Then row.Delete()
            Next
            ' AcceptChanges drops the deleted rows, which leaves only the matches in the returned
            ' table.
            table.AcceptChanges()
            Return table
        End Function

        Public Shared Sub DeleteOperatingSystem(ByVal operatingSystemID As Integer)
            Common.ChangeData(Sub(data)
                                  For Each row As DataRow In data.Tables("OperatingSystems").Select()
                                      ' Every row with the ID is deleted. The file is rewritten
                                      ' even when no row matches.
                                      If row("OperatingSystemID") = operatingSystemID Then row.Delete()
                                  Next
                              End Sub)
        End Sub

    End Class

End Namespace
