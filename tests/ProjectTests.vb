''' <summary>
''' Tests saving, replacing, opening, reloading and deleting projects through the form, checked
''' against two tables. IGDATA_Main holds one row per project, and IGDATA holds one row per line,
''' with the line number appended to Pid. Each test enters data with FormDriver helpers, clicks
''' buttons, and compares the returned messages and the stored rows.
''' </summary>
Public Class ProjectTests
    Inherits FormDriver

    <Fact>
    Public Sub SaveAddsProjectAndAsksBeforeReplacingIt()
        Assert.Equal({"Empty record can not be saved"}, Click(Form.Save_Button))
        EnterMethod1("P1")
        Assert.Equal({"New Record Saved"}, Click(Form.Save_Button))
        Assert.Equal("Substation P1", Saved("SELECT Pdesc FROM IGDATA_Main WHERE Pid = 'P1'"))
        Assert.Equal("500.0000", Saved("SELECT GCR FROM IGDATA WHERE Pid = 'P1-1'"))
        Const Replace As String = "Project Id already exists. Do you want to replace the existing record?"
        EnterMethod1("P1")
        Form.Prdesc.Text = "Changed"
        ' Answering No to the replace prompt must leave the stored description untouched.
        Assert.Equal({Replace}, Answer(Sub() Form.Save_Button.PerformClick(), DialogResult.No))
        Assert.Equal("Substation P1", Saved("SELECT Pdesc FROM IGDATA WHERE Pid = 'P1-1'"))
        Assert.Equal({Replace, "Current Record Record Updated"}, Answer(Sub() Form.Save_Button.PerformClick(), DialogResult.Yes))
        Assert.Equal("Changed", Saved("SELECT Pdesc FROM IGDATA WHERE Pid = 'P1-1'"))
        ' A replace updates the existing project in place rather than adding a second main row.
        Assert.Equal(1L, Saved("SELECT COUNT(*) FROM IGDATA_Main"))
        ' Project P's eleventh line and project P1's first line are kept apart.
        EnterMethod1("P")
        ' Index 10 gives eleven grid rows, and rows 1 to 10 are copied from row 0 so every line is
        ' filled.
        Form.NLines.SelectedIndex = 10
        For row As Integer = 1 To 10
            For column As Integer = 1 To 7
                Form.DGV.Rows(row).Cells(column).Value = Form.DGV.Rows(0).Cells(column).Value
            Next
        Next
        Assert.Equal({"New Record Saved"}, Click(Form.Save_Button))
        ' Eleven lines of P plus the one line of P1 make 12 rows.
        Assert.Equal(12L, Saved("SELECT COUNT(*) FROM IGDATA"))
        ' Selecting by Pid_print finds only P1's row, still "Changed", so saving P's eleven lines
        ' did not overwrite it.
        Assert.Equal("Changed", Saved("SELECT Pdesc FROM IGDATA WHERE Pid_print = 'P1'"))
    End Sub

    <Fact>
    Public Sub OpenListsSavedProjects()
        Assert.Equal({"File is Empty"}, Click(Form.Open_Button))
        EnterMethod1("P1")
        Click(Form.Save_Button)
        Assert.Empty(Click(Form.Open_Button))
        Assert.Equal({"P1"}, Form.Prid.Items.Cast(Of Object))
        Assert.Equal(Drawing.Color.LightPink, Form.Prid.BackColor)
    End Sub

    <Fact>
    Public Sub SavedProjectsOfBothMethodsLoadAfterRestart()
        EnterMethod1("P1")
        Click(Form.Save_Button)
        EnterMethod2("P2")
        Assert.Equal({"New Record Saved"}, Click(Form.Save_Button))
        Assert.Equal("0,20", Saved("SELECT EarthXZ FROM IGDATA WHERE Pid = 'P2-1'"))
        ' Reopening the form ensures the values checked below come from the database rather than
        ' from leftover form state.
        Form.Close()
        Form = OpenForm()
        Click(Form.Open_Button)
        Form.Prid.SelectedIndex = 0
        Assert.Equal({"P1", "Substation P1", "1", "Line A", "2"}, {Form.Prid.Text, Form.Prdesc.Text, Form.RgT.Text, Form.DGV.Rows(0).Cells(1).Value, CStr(Form.DGV.Rows(0).Cells(2).Value)})
        Assert.Equal("500.0000", Form.GCR.Text)
        Form.Prid.SelectedIndex = 1
        Assert.Equal({"50", "100", "Line B"}, {Form.FY.Text, Form.SR.Text, Form.LDGV1.Rows(0).Cells(1).Value})
        Assert.Equal({"Earth Wire-1", "0", "20"}, {Form.LDGV2.Rows(1).Cells(1).Value, Form.LDGV2.Rows(1).Cells(2).Value, Form.LDGV2.Rows(1).Cells(3).Value})
        ' Precision 1 compares the computed value rounded to one decimal place.
        Assert.Equal(480.863, CDbl(Form.GCR.Text), 1)
        ' Once the wire rows have been changed, a project still loads.
        EditCell(Form.LDGV1, 0, 2, "3")
        Form.Prid.SelectedIndex = 0
        ' No answer is given because switching projects must raise no dialog at all.
        Assert.Empty(Answer(Sub() Form.Prid.SelectedIndex = 1))
        Assert.Equal(480.863, CDbl(Form.GCR.Text), 1)
    End Sub

    <Fact>
    Public Sub DeleteRemovesProjectAndItsLines()
        Assert.Equal({"File is Empty"}, Click(Form.Delete_Button))
        EnterMethod1("P1")
        Click(Form.Save_Button)
        ' Right after a save, delete is refused as an empty record, so the project has to be
        ' picked from the opened list first.
        Assert.Equal({"Empty Record can not be deleted"}, Click(Form.Delete_Button))
        Form.Prid.Text = "P9"
        Assert.Equal({"Record does not exists"}, Click(Form.Delete_Button))
        Click(Form.Open_Button)
        Form.Prid.SelectedIndex = 0
        Assert.Equal({"Current Record Record Deleted"}, Click(Form.Delete_Button))
        ' A zero sum shows that both the project row and all of its line rows were removed.
        Assert.Equal(0L, Saved("SELECT COUNT(*) FROM IGDATA_Main") + Saved("SELECT COUNT(*) FROM IGDATA"))
        Assert.Equal("", Form.Prid.Text)
    End Sub
End Class
