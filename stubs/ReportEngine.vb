' Stand-in for the Crystal Reports engine (CrystalDecisions.CrystalReports.Engine), which no
' package serves here. A report keeps what the program hands it: the connection and the location of
' its tables. It reads no report file and lays out nothing.
Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportClass
        Inherits System.ComponentModel.Component

        Public ReadOnly Property DataSourceConnections As New DataSourceConnections
        Public ReadOnly Property Database As New Database

        ' The report file that the report class names.
        Public Overridable Property ResourceName As String
    End Class

    Public Class DataSourceConnections
        Inherits List(Of ConnectionInfo)

        Public Sub New()
            Add(New ConnectionInfo)
        End Sub
    End Class

    Public Class ConnectionInfo
        Public Property ServerName As String
        Public Property DatabaseName As String
        Public Property IntegratedSecurity As Boolean

        Public Sub SetConnection(ByVal server As String, ByVal database As String, ByVal useIntegratedSecurity As Boolean)
            ServerName = server
            DatabaseName = database
            IntegratedSecurity = useIntegratedSecurity
        End Sub
    End Class

    Public Class Database
        ' The program's reports read the one table IGDATA.
        Public ReadOnly Property Tables As New List(Of Table) From {New Table With {.Name = "IGDATA"}}
    End Class

    Public Class Table
        Public Property Name As String
        Public Property Location As String
    End Class
End Namespace
