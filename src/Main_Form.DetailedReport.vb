' Prints the detailed report for the record named in Prid, selecting the rows whose pid runs from
' Prid-1 through Prid-NOL. It first checks that the bound list and Prid are not empty. It then
' builds both report objects, points the one picked by Methods at the Access file in the startup
' folder, and hands it to the viewer on Print_Form along with a selection formula. Each click
' overwrites the shared fields database_path, myQuery and ok.
Partial Public Class Main_Form

#Region "Print Button"
    Private Sub Print_Button_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Print_Button_2.Click
        database_path = Application.StartupPath & "\Grid_Current_Data.mdb"
        ' Stops before any report object is created when the bound list has no rows.
        If Me.BindingSource2.Count = 0 Then
            ok = MsgBox("File is Empty", MsgBoxStyle.OkOnly, "Grid Current Calculator\Error")
            Exit Sub
        End If
        If Prid.Text = "" Then
            ok = MsgBox("Empty Record can not be printed", MsgBoxStyle.OkOnly, "Grid Current Calculator\Error")
            Prid.BackColor = Color.White
            Prid.Focus()
            Exit Sub
        End If
        Dim report As New DETAILED_1()
        Dim report_2 As New DETAILED_2
        If Methods.SelectedIndex = 0 Then
            ' The data source connection and each table's location are all set to the same file,
            ' so the report reads the local database.
            report.DataSourceConnections.Item(0).SetConnection(",", database_path, False)
            For Each crTable In report.Database.Tables
                crTable.Location = database_path
            Next
            Dim formula As String = ""
            ' NOL must be at least 1. For example, Prid "A" with NOL 2 builds {igdata.pid}
            ' ='A-1'or{igdata.pid} ='A-2'or; quotes in Prid are doubled.
            For i As Integer = 1 To NOL
                formula = formula + "{igdata.pid} ='" + Replace(Prid.Text, "'", "''") + "-" + Trim(Str(i)) + "'or"
            Next

            ' Drops the trailing "or" (two characters); for Prid "A" and NOL 2, the result ends at
            ' ='A-2'.
            myQuery = Mid(formula, 1, Len(formula) - 2)
            With Print_Form.CrystalReportViewer1
                .RefreshReport()
                .SelectionFormula = myQuery
                .ReportSource = report
                ' This second refresh runs after the formula and source are set, so the view
                ' reflects this record.
                .RefreshReport()
            End With
            Print_Form.Show()
        End If


        ' This is a separate If rather than ElseIf; for any index other than 0 or 1, nothing is
        ' shown and both reports are disposed below.
        If Methods.SelectedIndex = 1 Then
            report_2.DataSourceConnections.Item(0).SetConnection(",", database_path, False)
            For Each crTable In report_2.Database.Tables
                crTable.Location = database_path
            Next

            Dim formula As String = ""
            For i As Integer = 1 To NOL
                formula = formula + "{igdata.pid} ='" + Replace(Prid.Text, "'", "''") + "-" + Trim(Str(i)) + "'or"
            Next

            myQuery = Mid(formula, 1, Len(formula) - 2)
            With Print_Form.CrystalReportViewer1
                .RefreshReport()
                .SelectionFormula = myQuery
                .ReportSource = report_2
                .RefreshReport()
            End With
            Print_Form.Show()
        End If
        ' The report that is not shown is disposed.
        If Methods.SelectedIndex <> 0 Then report.Dispose()
        If Methods.SelectedIndex <> 1 Then report_2.Dispose()
    End Sub
#End Region

End Class
