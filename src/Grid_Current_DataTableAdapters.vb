Imports Mono.Data.Sqlite

Namespace Grid_Current_DataDataSetTableAdapters

    ''' <summary>
    ''' Reads and writes one table of Grid_Current_DataDataSet in Grid_Current_Data.mdb, in the
    ''' program's startup folder. The file is an SQLite database in place of the Access one, whose
    ''' engine can't be had here. The command builder writes the insert, update and delete SQL,
    ''' each value a parameter.
    ''' </summary>
    Public MustInherit Class Grid_Current_DataTableAdapter
        Inherits System.ComponentModel.Component

        Private ReadOnly tableName As String

        Public Property ClearBeforeFill As Boolean

        Protected Sub New(ByVal tableName As String)
            Me.tableName = tableName
        End Sub

        Private Function NewAdapter() As SqliteDataAdapter
            Dim connection As New SqliteConnection("Data Source=" & IO.Path.Combine(Application.StartupPath, "Grid_Current_Data.mdb"))
            Return New SqliteDataAdapter("SELECT * FROM " & tableName, connection)
        End Function

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            If ClearBeforeFill Then dataTable.Clear()
            Using adapter As SqliteDataAdapter = NewAdapter()
                Return adapter.Fill(dataTable)
            End Using
        End Function

        Public Function Update(ByVal dataTable As DataTable) As Integer
            Using adapter As SqliteDataAdapter = NewAdapter(), builder As New SqliteCommandBuilder(adapter)
                Return adapter.Update(dataTable)
            End Using
        End Function
    End Class

    Public Class IGDATA_MainTableAdapter
        Inherits Grid_Current_DataTableAdapter

        Public Sub New()
            MyBase.New("IGDATA_Main")
        End Sub
    End Class

    Public Class IGDATATableAdapter
        Inherits Grid_Current_DataTableAdapter

        Public Sub New()
            MyBase.New("IGDATA")
        End Sub
    End Class
End Namespace
