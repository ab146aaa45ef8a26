Imports System.Web.Hosting

Namespace Passwordstate

    Public Class Common

        Private Shared ReadOnly DataLock As New Object()

        ' Starts the session of the signed-in user on the first page that the user opens.
        Public Shared Sub QuerySessionStatus(ByVal path As String)
            Dim context As HttpContext = HttpContext.Current
            If context.Session("UserID") Is Nothing Then
                context.Session("UserID") = context.User.Identity.Name
                context.Session("PassiveNode") = CBool(ConfigurationManager.AppSettings("PassiveNode"))
            End If
        End Sub

        ' The head's styling: the site's base colour for the class BaseColor.
        Public Shared Function ReturnCSSStyling() As String
            Return "<style type=""text/css"">.BaseColor { background-color: " & ConfigurationManager.AppSettings("BaseColor") & "; color: #ffffff; }</style>"
        End Function

        ' The data store: the XML file that appSettings' DataFile names, read as a DataSet with typed columns.
        Friend Shared Function ReadData() As DataSet
            Dim data As New DataSet("Data")
            Dim table As DataTable = data.Tables.Add("OperatingSystems")
            table.Columns.Add("OperatingSystemID", GetType(Short))
            table.Columns.Add("OperatingSystem", GetType(String))
            table.Columns.Add("HostType", GetType(String))
            table.Columns.Add("ADAttribute", GetType(String))
            table.Columns.Add("HeartbeatStartHour", GetType(Short))
            table.Columns.Add("HeartbeatEndHour", GetType(Short))
            table.Columns.Add("Inbuilt", GetType(Boolean))
            table = data.Tables.Add("SecurityAdminRoles")
            table.Columns.Add("UserID", GetType(String))
            table.Columns.Add("Role", GetType(String))
            table = data.Tables.Add("GridSettings")
            table.Columns.Add("UserID", GetType(String))
            table.Columns.Add("GridName", GetType(String))
            table.Columns.Add("ScreenResolution", GetType(String))
            table.Columns.Add("PageSize", GetType(Integer))
            SyncLock DataLock
                data.ReadXml(DataFile(), XmlReadMode.IgnoreSchema)
            End SyncLock
            Return data
        End Function

        ' Reads the store, makes the change and saves it at once; one change at a time.
        Friend Shared Sub ChangeData(ByVal change As Action(Of DataSet))
            SyncLock DataLock
                Dim data As DataSet = ReadData()
                change(data)
                data.WriteXml(DataFile())
            End SyncLock
        End Sub

        Private Shared Function DataFile() As String
            Return HostingEnvironment.MapPath(ConfigurationManager.AppSettings("DataFile"))
        End Function

    End Class

End Namespace
