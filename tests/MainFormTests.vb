Imports System.Reflection

Public Class MainFormTests
    Inherits FormDriver

    <Fact>
    Public Sub CheckErrorsGivesEachMessageThenMovesToInput()
        ' The steps build on each other: each one fixes the field that the previous message named,
        ' so the next check in order is reported. Method 1 passes once Rg is valid. Switching to
        ' method 2 then also demands frequency and soil resistivity. A blank earth resistance is
        ' reported as zero.
        Dim steps As New List(Of KeyValuePair(Of Action, String)) From {
            New KeyValuePair(Of Action, String)(Sub() Form.Prid.Text = "", "Enter a valid Project Id"),
            New KeyValuePair(Of Action, String)(Sub() Form.Prid.Text = " P1", "Project Id should not begin with space"),
            New KeyValuePair(Of Action, String)(Sub() Form.Prid.Text = "P1", "Enter a valid Project Description"),
            New KeyValuePair(Of Action, String)(Sub() Form.Prdesc.Text = "Substation", "Select method to be used for grid current calculations"),
            New KeyValuePair(Of Action, String)(Sub() Form.Methods.SelectedIndex = 0, "Earth resistance of substation cannot be zero. Error in the entry."),
            New KeyValuePair(Of Action, String)(Sub() Form.RgT.Text = "1.2.3", "Decimal point cannot be more than ONE"),
            New KeyValuePair(Of Action, String)(Sub() Form.RgT.Text = "1.5", Nothing),
            New KeyValuePair(Of Action, String)(Sub() Form.Methods.SelectedIndex = 1, "Frequency cannot be zero. Error in the entry."),
            New KeyValuePair(Of Action, String)(Sub() Form.FY.Text = "50", "Soil Resistivity cannot be zero. Error in the entry."),
            New KeyValuePair(Of Action, String)(Sub() Form.SR.Text = "100", Nothing)}
        For Each [step] In steps
            ' Going back to tab 0 before each check shows where the check leaves the form: tab 1
            ' when it passes, tab 0 when it fails.
            Form.GCTBC.SelectedIndex = 0
            [step].Key.Invoke()
            Dim texts As List(Of String) = Click(Form.Check_Errors_Button)
            If [step].Value Is Nothing Then
                Assert.Empty(texts)
                Assert.Equal(1, Form.GCTBC.SelectedIndex)
            Else
                Assert.Equal({[step].Value}, texts)
                Assert.Equal(0, Form.GCTBC.SelectedIndex)
            End If
        Next
    End Sub

    <Fact>
    Public Sub MethodShowsItsGroupsAndLineCountSizesItsGrid()
        Form.Methods.SelectedIndex = 1
        Assert.True(Form.GB5.Visible And Form.GB6.Visible)
        Form.GCTBC.SelectedIndex = 1
        Assert.True(Form.Method_2.Visible And Not Form.Method_1.Visible)
        Form.NLines.SelectedIndex = 2
        ' NLines index n gives n + 1 rows, numbered from 1 in column 0, so index 2 gives rows 1, 2
        ' and 3.
        Assert.Equal({1, 2, 3}, Form.LDGV1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value))
        Form.Methods.SelectedIndex = 0
        Assert.True(Form.Method_1.Visible And Not Form.Method_2.Visible)
        Form.GCTBC.SelectedIndex = 0
        Assert.False(Form.GB5.Visible Or Form.GB6.Visible)
        ' Changing the method clears the line count, so the newly chosen grid stays empty until a
        ' count is picked again.
        Assert.Equal(-1, Form.NLines.SelectedIndex)
        Form.NLines.SelectedIndex = 1
        Assert.Equal({1, 2}, Form.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value))
    End Sub

    <Fact>
    Public Sub GridEditResetsBadEntriesAndConductorCountsBuildWireRows()
        EnterDetails("P1", 0)
        Form.NLines.SelectedIndex = 0
        ' Each rejected text (a letter, a second point, a doubled or mixed sign) is replaced by
        ' the number 0. A valid signed decimal such as -2.5 is kept as typed.
        For Each bad As String In {"abc", "1.2.3", "++5", "--5", "+-5"}
            EditCell(Form.DGV, 0, 2, bad)
            Assert.Equal(0, Form.DGV.Rows(0).Cells(2).Value)
        Next
        EditCell(Form.DGV, 0, 2, "-2.5")
        Assert.Equal("-2.5", Form.DGV.Rows(0).Cells(2).Value)

        Form.Methods.SelectedIndex = 1
        Form.NLines.SelectedIndex = 1
        EditCell(Form.LDGV1, 0, 2, "2")
        EditCell(Form.LDGV1, 0, 3, "1")
        EditCell(Form.LDGV1, 1, 3, "1")
        Assert.Equal({"Phase Conductor-1", "Phase Conductor-2", "Earth Wire-1", "Earth Wire-1"}, Form.LDGV2.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value))
        Assert.Equal({1, 1, 1, 2}, Form.LDGV2.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value))
        ' Wire grid cells are reset to 0 in the same way as line grid cells.
        EditCell(Form.LDGV2, 0, 2, "x")
        Assert.Equal(0, Form.LDGV2.Rows(0).Cells(2).Value)
        ' Editing the line grid keeps the wire co-ordinates already entered.
        EditCell(Form.LDGV2, 3, 3, "7")
        EditCell(Form.LDGV1, 1, 4, "0.5")
        Assert.Equal("7", Form.LDGV2.Rows(3).Cells(3).Value)
    End Sub

    <Fact>
    Public Sub NumberBoxesTakeOnlyDigitsPointAndBackspace()
        ' OnKeyPress is protected, so it is reached through reflection. A Handled value of True
        ' means the key was refused.
        Dim onKeyPress As MethodInfo = GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each box As TextBox In {Form.RgT, Form.FY, Form.SR}
            For Each key As Char In "5.a-" & ControlChars.Back
                Dim press As New KeyPressEventArgs(key)
                onKeyPress.Invoke(box, {press})
                ' Only the letter and the minus sign are refused, so these boxes take no sign,
                ' unlike the grid cells.
                Assert.Equal(key = "a"c Or key = "-"c, press.Handled)
            Next
        Next
    End Sub

    <Fact>
    Public Sub MissingEntryGivesItsMessageAndNoResults()
        EnterMethod1("P1")
        Form.DGV.Rows(0).Cells(6).Value = ""
        Assert.Equal({"Ir - Real Part Value cannot be null. Error in the entry."}, Click(Form.Calculate_Button_1))
        ' A failed check still moves the form to tab 1, and GCR keeps 12345678.9999 instead of a
        ' result.
        Assert.Equal(1, Form.GCTBC.SelectedIndex)
        Assert.Equal("12345678.9999", Form.GCR.Text)
        ' A calculation leaves numbers in the grid; the checks still read every cell after it.
        EnterMethod1("P1")
        Click(Form.Calculate_Button_1)
        Form.DGV.Rows(0).Cells(4).Value = ""
        ' The second pass shows that a blank cell is caught even after a successful calculation
        ' has written back into the grid.
        Assert.Equal({"Zm - Real Part Value cannot be null. Error in the entry."}, Click(Form.Calculate_Button_1))
        Assert.Equal(1, Form.GCTBC.SelectedIndex)
    End Sub

    <Fact>
    Public Sub LineChecksOfMethod1GiveTheirMessages()
        ' Each key is also the entry: "1" and "2" are columns to blank, "5x" goes into column 5,
        ' and the malformed numbers go into column 4. Text that is not a number counts as null,
        ' while a malformed number gets its own symbol message.
        Dim cases As New Dictionary(Of String, String) From {
            {"1", "Line Description cannot be null. Error in the entry."},
            {"2", "Ze - Real Part Value cannot be null. Error in the entry."},
            {"5x", "Zm - Imaginary Part Value cannot be null. Error in the entry."},
            {"1.2.3", "Decimal point cannot be more than ONE"},
            {"++1", "Plus symbol cannot be more than ONE"},
            {"--1", "Minus symbol cannot be more than ONE"},
            {"+-1", "Both Plus and Minus symbols cannot be used together"}}
        EnterDetails("P1", 0)
        ' With no line count chosen, the missing count is reported before any line is read.
        Assert.Equal({"Number of transmission lines and feeders cannot be null. Error in the entry."}, Click(Form.Calculate_Button_1))
        For Each entry In cases
            EnterMethod1("P1")
            Select Case entry.Key
                Case "1", "2"
                    Form.DGV.Rows(0).Cells(CInt(entry.Key)).Value = ""
                Case "5x"
                    Form.DGV.Rows(0).Cells(5).Value = "5x"
                Case Else
                    Form.DGV.Rows(0).Cells(4).Value = entry.Key
            End Select
            Assert.Equal({entry.Value}, Click(Form.Calculate_Button_1))
        Next
    End Sub

    <Fact>
    Public Sub LineChecksOfMethod2GiveTheirMessages()
        EnterMethod2("P2")
        Form.LDGV1.Rows(0).Cells(2).Value = ""
        Assert.Equal({"No. of phase conductors cannot be null. Error in the entry."}, Click(Form.Calculate_Button_2))
        EnterMethod2("P2")
        Form.LDGV1.Rows(0).Cells(6).Value = "+-300"
        Assert.Equal({"Both Plus and Minus symbols cannot be used together"}, Click(Form.Calculate_Button_2))
        EnterMethod2("P2")
        ' In LDGV2, column 2 is the X co-ordinate and column 3 the Y co-ordinate, and they are
        ' checked like the line cells.
        Form.LDGV2.Rows(1).Cells(2).Value = "a"
        Assert.Equal({"X Co-ordinate cannot be null. Error in the entry."}, Click(Form.Calculate_Button_2))
        Form.LDGV2.Rows(1).Cells(2).Value = "0"
        Form.LDGV2.Rows(1).Cells(3).Value = "2.0.0"
        Assert.Equal({"Decimal point cannot be more than ONE"}, Click(Form.Calculate_Button_2))
        ' A cleared cell holds DBNull.
        EnterMethod2("P2")
        Form.LDGV1.Rows(0).Cells(1).Value = DBNull.Value
        ' DBNull counts as missing, just as an empty string does.
        Assert.Equal({"Line Description cannot be null. Error in the entry."}, Click(Form.Calculate_Button_2))
        Assert.Equal(1, Form.GCTBC.SelectedIndex)
    End Sub

    <Fact>
    Public Sub NotationsOfBothMethodsShowTheNotationsBox()
        ' Both notation links, one for each method, open the same single notations box.
        For Each link As Label In {Form.Hlp, Form.Hlp1}
            Dim texts As List(Of String) = Click(link)
            Assert.Single(texts)
            Assert.StartsWith("Rc  :  Resistance of the earth wire", texts(0))
        Next
    End Sub

    <Fact>
    Public Sub WindowKeepsItsSize()
        Dim designed As Drawing.Size = Form.Size
        Form.Size = New Drawing.Size(500, 400)
        ' Any resize is undone, so the form keeps its designed size.
        Assert.Equal(designed, Form.Size)
    End Sub

    <Fact>
    Public Sub NewClearsTheForm()
        EnterMethod1("P1")
        Click(Form.Calculate_Button_1)
        Click(Form.New_Button)
        ' New clears the text fields and the results, deselects the method, empties both grids and
        ' returns to tab 0.
        Assert.Equal({"", "", "", ""}, {Form.Prid.Text, Form.Prdesc.Text, Form.RgT.Text, Form.GCR.Text})
        Assert.Equal(-1, Form.Methods.SelectedIndex)
        Assert.Equal(0, Form.DGV.RowCount + Form.Show_DGV.RowCount)
        Assert.Equal(0, Form.GCTBC.SelectedIndex)
    End Sub
End Class
