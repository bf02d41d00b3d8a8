' Validates the form's entries before grid current calculations, and reconfigures the form when
' the calculation method changes. Each check routine stops at the first bad entry: it shows a
' message box, sets the shared chk flag to 1, moves focus or the tab control to the offending
' input, and exits. Because of this, callers must clear chk to 0 first and test it afterwards.
' check_Errors_1 covers the project details, the earth resistance, and the frequency and soil
' resistivity that method index 1 needs, and stores the parsed values in Rg, f and R.
' check_Errors_2 covers the per-line impedance and current grid, and small counting helpers
' support both routines.
Option Explicit On
Partial Public Class Main_Form

    ''' <summary>
    ''' Index 0 shows only GB4 and Method_1 and clears DGV. Index 1 also shows GB5 and GB6 with
    ''' Method_2 and clears LDGV1 and LDGV2. Both branches clear NLines and Show_DGV, so rows typed
    ''' under one method never carry over to the other, and the line count must be chosen again.
    ''' </summary>
    Private Sub Methods_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Methods.SelectedIndexChanged
        If Methods.SelectedIndex = 0 Then
            GB4.Visible = True
            GB5.Visible = False
            GB6.Visible = False
            GBInput.Text = "STEP 5:"
            Method_1.Text = "STEP 6:"
            Method_1.Visible = True
            Method_2.Visible = False
            optionL.Text = "GRID CURRENT CALCULATIONS USING EARTH WIRE IMPEDANCES"
            ' Setting -1 leaves no line count selected, and check_Errors_2 rejects that state
            ' until the user picks one.
            NLines.SelectedIndex = -1
            DGV.Refresh()
            DGV.RowCount = 0
            Show_DGV.Refresh()
            Show_DGV.RowCount = 0
        End If
        If Methods.SelectedIndex = 1 Then
            GB4.Visible = True
            GB5.Visible = True
            GB6.Visible = True
            GBInput.Text = "STEP 7:"
            Method_2.Text = "STEP 8:"
            Method_1.Visible = False
            Method_2.Visible = True
            optionL.Text = "GRID CURRENT CALCULATIONS USING LINE CONDUCTOR GEOMETRY"
            NLines.SelectedIndex = -1
            LDGV1.Refresh()
            LDGV1.RowCount = 0
            LDGV2.Refresh()
            LDGV2.RowCount = 0
            Show_DGV.Refresh()
            Show_DGV.RowCount = 0
        End If
    End Sub
    Private Sub Check_Errors_Button_Click(sender As System.Object, e As System.EventArgs) Handles Check_Errors_Button.Click
        ' The checks set chk to 1 but never back to 0, so it must be cleared here, or one earlier
        ' failure would stop every later attempt.
        chk = 0
        check_Errors_1()
        If chk = 1 Then
            Exit Sub
        End If
        ' This is reached only when every check passed; it moves to tab 1, the tab that
        ' check_Errors_2 reports its grid errors against.
        GCTBC.SelectTab(1)
    End Sub

    ''' <summary>
    ''' The checks run in a fixed order and the first failure ends the routine, so at most one
    ''' message appears per click.
    ''' </summary>
    Private Sub check_Errors_1()
        If Prid.Text = "" Then
            ok = MsgBox("Enter a valid Project Id", vbOKOnly, "Grid Current Calculations\Error")
            chk = 1
            Prid.Focus()
            GCTBC.SelectTab(0)
            Exit Sub
        End If
        ' LSet pads or cuts the text to one character, giving its first character. " abc" yields "
        ' " and is rejected, while "abc " passes because only the start is tested.
        If LSet(Prid.Text, 1) = " " Then
            ok = MsgBox("Project Id should not begin with space", vbOKOnly, "Grid Current Calculations\Error")
            chk = 1
            Prid.Focus()
            GCTBC.SelectTab(0)
            Exit Sub
        End If
        If Prdesc.Text = "" Then
            ok = MsgBox("Enter a valid Project Description", vbOKOnly, "Grid Current Calculations\Error")
            chk = 1
            Prdesc.Focus()
            GCTBC.SelectTab(0)
            Exit Sub
        End If
        If LSet(Prdesc.Text, 1) = " " Then
            ok = MsgBox("Project Description should not begin with space", vbOKOnly, "Grid Current Calculations\Error")
            chk = 1
            Prdesc.Focus()
            Exit Sub
        End If
        If Methods.SelectedIndex < 0 Then
            ok = MsgBox("Select method to be used for grid current calculations", vbOKOnly, "Grid Current Calculations\Error")
            chk = 1
            GCTBC.SelectTab(0)
            Exit Sub
        End If
        ' Val reads the leading number and ignores the rest. Blank or non-numeric text such as
        ' "abc" gives 0 and is rejected here, while "12abc" gives 12 and passes.
        If Val(RgT.Text) = 0 Then
            ok = MsgBox("Earth resistance of substation cannot be zero. Error in the entry.", vbOKOnly, "Grid Current Calculations\Error")
            chk = 1
            RgT.Focus()
            GCTBC.SelectTab(0)
            Exit Sub
        End If
        ' Val would read "1.2.3" as 1.2 without complaint, but decimal_pt counts two points there,
        ' so the entry is refused instead.
        If decimal_pt(RgT.Text) > 1 Then
            ok = MsgBox("Decimal point cannot be more than ONE", vbOKOnly, "Grid Current Calculations\Error")
            chk = 1
            RgT.Focus()
            GCTBC.SelectTab(0)
            Exit Sub
        End If
        ' Rg is assigned only after both checks on RgT pass, so this routine never stores zero in
        ' it.
        Rg = Val(RgT.Text)
        ' Frequency and soil resistivity are required only for method index 1; with index 0 these
        ' checks are skipped.
        If Methods.SelectedIndex = 1 And Val(FY.Text) = 0 Then
            ok = MsgBox("Frequency cannot be zero. Error in the entry.", vbOKOnly, "Grid Current Calculations\Error")
            chk = 1
            FY.Focus()
            GCTBC.SelectTab(0)
            Exit Sub
        End If
        If Methods.SelectedIndex = 1 And decimal_pt(FY.Text) > 1 Then
            ok = MsgBox("Decimal point cannot be more than ONE", vbOKOnly, "Grid Current Calculations\Error")
            chk = 1
            FY.Focus()
            GCTBC.SelectTab(0)
            Exit Sub
        End If
        ' f is taken from FY whatever the method, so with method index 0 a blank box leaves it at
        ' 0.
        f = Val(FY.Text)
        If Methods.SelectedIndex = 1 And Val(SR.Text) = 0 Then
            ok = MsgBox("Soil Resistivity cannot be zero. Error in the entry.", vbOKOnly, "Grid Current Calculations\Error")
            chk = 1
            SR.Focus()
            GCTBC.SelectTab(0)
            Exit Sub
        End If
        If Methods.SelectedIndex = 1 And decimal_pt(SR.Text) > 1 Then
            ok = MsgBox("Decimal point cannot be more than ONE", vbOKOnly, "Grid Current Calculations\Error")
            chk = 1
            SR.Focus()
            GCTBC.SelectTab(0)
            Exit Sub
        End If
        ' As with f, R is read even when method index 0 skipped the soil resistivity checks.
        R = Val(SR.Text)
    End Sub

    ''' <summary>
    ''' Validates one row of DGV per selected line, then the decimal point and sign counts of each
    ''' numeric cell; every failure reports against tab 1.
    ''' </summary>
    Private Sub check_Errors_2()
        ' Any exception ends the checks with its message and sets chk to 1.
        Try
            If (NLines.SelectedIndex < 0) Then
                ok = MsgBox("Number of transmission lines and feeders cannot be null. Error in the entry.", vbOKOnly, "Grid Current Calculations\Error")
                chk = 1
                GCTBC.SelectTab(1)
                Exit Sub
            End If
            ' SelectedIndex is zero-based, so index 0 means one line. If the grid holds fewer than
            ' NOL rows, the out-of-range row access ends in the Catch below.
            NOL = NLines.SelectedIndex + 1
            For i = 1 To NOL
                If Convert.ToString(DGV.Rows(i - 1).Cells(1).Value) = "" Then
                    ok = MsgBox("Line Description cannot be null. Error in the entry.", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1
                    GCTBC.SelectTab(1)
                    Exit Sub
                End If
                ' Column 1 holds the description, and columns 2 to 7 hold the real and imaginary
                ' parts of Ze, Zm and Ir. The "null" messages also fire for cells with letters or
                ' spaces, because check_numeric returns 1 for them. A failing Ze real part is
                ' overwritten with 0 before its message is shown.
                If Convert.ToString(DGV.Rows(i - 1).Cells(2).Value) = "" Or check_numeric(DGV.Rows(i - 1).Cells(2).Value) = 1 Then
                    DGV.Rows(i - 1).Cells(2).Value = 0
                    ok = MsgBox("Ze - Real Part Value cannot be null. Error in the entry.", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1
                    GCTBC.SelectTab(1)
                    Exit Sub
                End If
                If Convert.ToString(DGV.Rows(i - 1).Cells(3).Value) = "" Or check_numeric(DGV.Rows(i - 1).Cells(3).Value) = 1 Then
                    ok = MsgBox("Ze - Imaginary Part Value cannot be null. Error in the entry.", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1
                    GCTBC.SelectTab(1)
                    Exit Sub
                End If
                If Convert.ToString(DGV.Rows(i - 1).Cells(4).Value) = "" Or check_numeric(DGV.Rows(i - 1).Cells(4).Value) = 1 Then
                    ok = MsgBox("Zm - Real Part Value cannot be null. Error in the entry.", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1
                    GCTBC.SelectTab(1)
                    Exit Sub
                End If
                If Convert.ToString(DGV.Rows(i - 1).Cells(5).Value) = "" Or check_numeric(DGV.Rows(i - 1).Cells(5).Value) = 1 Then
                    ok = MsgBox("Zm - Imaginary Part Value cannot be null. Error in the entry.", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1
                    GCTBC.SelectTab(1)
                    Exit Sub
                End If
                If Convert.ToString(DGV.Rows(i - 1).Cells(6).Value) = "" Or check_numeric(DGV.Rows(i - 1).Cells(6).Value) = 1 Then
                    ok = MsgBox("Ir - Real Part Value cannot be null. Error in the entry.", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1
                    GCTBC.SelectTab(1)
                    Exit Sub
                End If
                If Convert.ToString(DGV.Rows(i - 1).Cells(7).Value) = "" Or check_numeric(DGV.Rows(i - 1).Cells(7).Value) = 1 Then
                    ok = MsgBox("Ir - Imaginary Part Value cannot be null. Error in the entry.", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1
                    GCTBC.SelectTab(1)
                    Exit Sub
                End If
            Next
            ' The earlier pass rejected only foreign characters, so the counts are checked here.
            ' "1..5", "++2" and "+-3" all fail, while "-2.5" has one minus and one point and
            ' passes.
            For i = 1 To NLines.SelectedIndex + 1
                For j = 2 To 7
                    If decimal_pt(DGV.Rows(i - 1).Cells(j).Value) > 1 Then
                        ok = MsgBox("Decimal point cannot be more than ONE", vbOKOnly, "Grid Current Calculations\Error")
                        chk = 1
                        GCTBC.SelectTab(1)
                        Exit Sub
                    End If
                    If plus(DGV.Rows(i - 1).Cells(j).Value) > 1 Then
                        ok = MsgBox("Plus symbol cannot be more than ONE", vbOKOnly, "Grid Current Calculations\Error")
                        chk = 1
                        GCTBC.SelectTab(1)
                        Exit Sub
                    End If
                    If minus(DGV.Rows(i - 1).Cells(j).Value) > 1 Then
                        ok = MsgBox("Minus symbol cannot be more than ONE", vbOKOnly, "Grid Current Calculations\Error")
                        chk = 1
                        GCTBC.SelectTab(1)
                        Exit Sub
                    End If
                    If plus(DGV.Rows(i - 1).Cells(j).Value) = 1 And minus(DGV.Rows(i - 1).Cells(j).Value) = 1 Then
                        ok = MsgBox("Both Plus and Minus symbols cannot be used together", vbOKOnly, "Grid Current Calculations\Error")
                        chk = 1
                        GCTBC.SelectTab(1)
                        Exit Sub
                    End If
                Next
            Next
            For i = 1 To NLines.SelectedIndex + 1
                For j = 2 To 7
                    If plus(DGV.Rows(i - 1).Cells(j).Value) > 1 Then
                        ok = MsgBox("Plus symbol cannot be more than ONE", vbOKOnly, "Grid Current Calculations\Error")
                        chk = 1
                        GCTBC.SelectTab(1)
                        Exit Sub
                    End If
                Next
            Next
            For i = 1 To NLines.SelectedIndex + 1
                For j = 2 To 7
                    If minus(DGV.Rows(i - 1).Cells(j).Value) > 1 Then
                        ok = MsgBox("Minus symbol cannot be more than ONE", vbOKOnly, "Grid Current Calculations\Error")
                        chk = 1
                        GCTBC.SelectTab(1)
                        Exit Sub
                    End If
                Next
            Next
        Catch ex As Exception
            ' Shows the exception text, such as the index error from a missing row, in place of a
            ' field-specific message.
            ok = MsgBox(ex.Message, vbOKOnly, "Grid Current Calculations\Error")
            chk = 1
            GCTBC.SelectTab(1)
        End Try
    End Sub

    ''' <summary>
    ''' Returns 1 when the value holds a character that cannot be part of a number, else 0. Signs
    ''' and points pass in any count: decimal_pt, plus and minus give their own messages.
    ''' </summary>
    Private Function check_numeric(ByVal value As Object) As Integer
        For Each c As Char In Convert.ToString(value)
            ' An empty string skips the loop and returns 0, which is why callers test for ""
            ' separately. Exponent forms such as "1e3" and embedded spaces return 1.
            If Not (Char.IsDigit(c) Or c = "." Or c = "+" Or c = "-") Then Return 1
        Next
        Return 0
    End Function

    ' How many '.', '+' and '-' the value holds; an empty cell (Nothing) holds none.
    Private Function decimal_pt(ByVal value As Object) As Integer
        ' Split yields one more piece than there are separators, so "1.2.3" splits into three
        ' pieces and gives 2.
        Return Split(Convert.ToString(value), ".").Length - 1
    End Function

    Private Function plus(ByVal value As Object) As Integer
        Return Split(Convert.ToString(value), "+").Length - 1
    End Function

    Private Function minus(ByVal value As Object) As Integer
        ' Position is not considered, so "5-" counts one minus just as "-5" does.
        Return Split(Convert.ToString(value), "-").Length - 1
    End Function
End Class
