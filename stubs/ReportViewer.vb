' Stand-in for the Crystal Reports viewer (CrystalDecisions.Windows.Forms), which no package serves
' here. It lays out no report: RefreshReport shows, as plain read-only text, which report it holds,
' where that report's data is and the selection formula.
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Enum ToolPanelViewType
        None
        GroupTree
        ParameterPanel
    End Enum

    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.UserControl

        Private ReadOnly view As New TextBox With {.Multiline = True, .ReadOnly = True, .Dock = DockStyle.Fill}

        Public Property ActiveViewIndex As Integer
        Public Property ShowGroupTreeButton As Boolean = True
        Public Property ShowParameterPanelButton As Boolean = True
        Public Property ShowTextSearchButton As Boolean = True
        Public Property ToolPanelView As ToolPanelViewType = ToolPanelViewType.GroupTree
        Public Property ReportSource As Object
        Public Property SelectionFormula As String

        Public Sub New()
            Controls.Add(view)
        End Sub

        Public Sub RefreshReport()
            Dim report As ReportClass = TryCast(ReportSource, ReportClass)
            If report Is Nothing Then
                view.Text = ""
                Return
            End If
            Dim lines As New List(Of String) From {
                "Report: " & report.ResourceName,
                "Database: " & report.DataSourceConnections(0).DatabaseName}
            For Each table As Table In report.Database.Tables
                lines.Add("Table " & table.Name & ": " & table.Location)
            Next
            lines.Add("Selection formula: " & SelectionFormula)
            view.Lines = lines.ToArray()
        End Sub
    End Class
End Namespace
