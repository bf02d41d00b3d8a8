''' <summary>
''' Tests that the summary and detailed print buttons refuse to print when no project is saved or
''' the id is blank, and otherwise open a report preview for a project saved under each method.
''' Print saves one project per method, reopens the list, then for each list entry clicks the button
''' and reads the preview's first viewer control. Expected builds the text that control should show.
''' </summary>
Public Class PrintTests
    Inherits FormDriver

    ' Saves and reopens a project of each method, then prints each with the button; returns what
    ' the preview's viewer shows for each.
    Private Function Print(ByVal button As Button) As List(Of String)
        EnterMethod1("P1")
        Click(Form.Save_Button)
        EnterMethod2("P2")
        Click(Form.Save_Button)
        Click(Form.Open_Button)
        Dim shown As New List(Of String)
        For index As Integer = 0 To 1
            Form.Prid.SelectedIndex = index
            ' Click returns the messages shown, so an empty list means printing went straight to
            ' the preview.
            Assert.Empty(Click(button))
            ' Single fails unless exactly one preview is open, which is why each preview is closed
            ' before the next entry is printed.
            Dim preview As Print_Form = Application.OpenForms.OfType(Of Print_Form).Single()
            shown.Add(preview.CrystalReportViewer1.Controls(0).Text)
            preview.Close()
        Next
        Return shown
    End Function

    ''' <summary>
    ''' The database path serves as both the database and the table location, and the formula
    ''' selects the project's first line, so id P1 gives {igdata.pid} ='P1-1'.
    ''' </summary>
    Private Shared Function Expected(ByVal report As String, ByVal id As String) As String
        Dim location As String = Application.StartupPath & "\Grid_Current_Data.mdb"
        Return String.Join(Environment.NewLine, {"Report: " & report & ".rpt", "Database: " & location, "Table IGDATA: " & location,
                                    "Selection formula: {igdata.pid} ='" & id & "-1'"})
    End Function

    <Fact>
    Public Sub SummaryReportOfEachMethod()
        Assert.Equal({"File is Empty"}, Click(Form.Print_Button_1))
        ' Entry 0 is P1, saved by method 1, so it uses the _1 report; entry 1 is P2 from method 2,
        ' so it uses the _2 report.
        Assert.Equal({Expected("SUMMARY_1", "P1"), Expected("SUMMARY_2", "P2")}, Print(Form.Print_Button_1))
        Form.Prid.Text = ""
        Assert.Equal({"Empty Record can not be printed"}, Click(Form.Print_Button_1))
    End Sub

    <Fact>
    Public Sub DetailedReportOfEachMethod()
        Assert.Equal({"File is Empty"}, Click(Form.Print_Button_2))
        Assert.Equal({Expected("DETAILED_1", "P1"), Expected("DETAILED_2", "P2")}, Print(Form.Print_Button_2))
        Form.Prid.Text = ""
        Assert.Equal({"Empty Record can not be printed"}, Click(Form.Print_Button_2))
    End Sub
End Class
