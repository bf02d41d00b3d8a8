' Validates the line and coordinate data entered for the second method, resizes the input grids
' when the line count changes, fills the results table and percentage labels, and prints a stored
' record through a report viewer. Both calculate buttons and a switch to tab 2 or 3 run the same
' chain: check_Errors_1, then a check for the chosen method, then that method's calculation and
' results routines. Each check reports failure by setting the shared chk flag, which callers reset
' to 0 beforehand and test afterwards, so a failed check stops the chain before any calculation.
' The results routines read the arrays Irr, Iri, Ier and Iei and the values FIrr, FIri, FIer,
' FIei, Igr and Igi, so do_calculations_1 or do_calculations_2 must run first. NOL, the line
' count, links the grid rows, the results rows and the print filter.
Partial Public Class Main_Form

#Region "Checking For Errors"

#Region "Method 2 missing data entry"

    ''' <summary>
    ''' Validates LDGV1 for the chosen number of lines, then LDGV2 for NOLPE rows. Each failure
    ''' shows a message, sets chk to 1, selects tab 1 and leaves at once, so only the first fault
    ''' found is reported in each run.
    ''' </summary>
    Private Sub Check_Errors_3()
        Try

            ' A negative SelectedIndex means no line count is chosen, so the method stops before
            ' any row is indexed.
            If (NLines.SelectedIndex < 0) Then
                ok = MsgBox("Number of transmission lines and feeders cannot be null. Error in the entry.", vbOKOnly, "Grid Current Calculations\Error")
                chk = 1 : GCTBC.SelectTab(1) : Exit Sub
            End If
            ' NOL is set here as well, so the later calculation and results use the same count of
            ' rows that was checked; SelectedIndex 0 gives one line.
            NOL = NLines.SelectedIndex + 1
            For i = 1 To NLines.SelectedIndex + 1
                ' Convert.ToString turns a cell value of Nothing into an empty string, so a blank
                ' cell is caught here. The description in cell 1 only has to be non-empty, while
                ' cells 2 to 9 must also pass check_numeric, where a result of 1 counts as a
                ' failure.
                If (Convert.ToString(LDGV1.Rows(i - 1).Cells(1).Value) = "") Then
                    ok = MsgBox("Line Description cannot be null. Error in the entry.", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1 : GCTBC.SelectTab(1) : Exit Sub
                ElseIf (Convert.ToString(LDGV1.Rows(i - 1).Cells(2).Value) = "" Or check_numeric(LDGV1.Rows(i - 1).Cells(2).Value) = 1) Then
                    ok = MsgBox("No. of phase conductors cannot be null. Error in the entry.", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1 : GCTBC.SelectTab(1) : Exit Sub
                ElseIf (Convert.ToString(LDGV1.Rows(i - 1).Cells(3).Value) = "" Or check_numeric(LDGV1.Rows(i - 1).Cells(3).Value) = 1) Then
                    ok = MsgBox("No. of earth wires cannot be null. Error in the entry.", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1 : GCTBC.SelectTab(1) : Exit Sub
                ElseIf (Convert.ToString(LDGV1.Rows(i - 1).Cells(4).Value) = "" Or check_numeric(LDGV1.Rows(i - 1).Cells(4).Value) = 1) Then
                    ok = MsgBox("Rc - Resistance of the earth wire cannot be null. Error in the entry.", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1 : GCTBC.SelectTab(1) : Exit Sub
                ElseIf (Convert.ToString(LDGV1.Rows(i - 1).Cells(5).Value) = "" Or check_numeric(LDGV1.Rows(i - 1).Cells(5).Value) = 1) Then
                    ok = MsgBox("GMR - Gemetric Mean Radius of the earth wire cannot be null. Error in the entry.", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1 : GCTBC.SelectTab(1) : Exit Sub
                ElseIf (Convert.ToString(LDGV1.Rows(i - 1).Cells(6).Value) = "" Or check_numeric(LDGV1.Rows(i - 1).Cells(6).Value) = 1) Then
                    ok = MsgBox("Ls - Average span length of the line cannot be null. Error in the entry.", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1 : GCTBC.SelectTab(1) : Exit Sub
                ElseIf (Convert.ToString(LDGV1.Rows(i - 1).Cells(7).Value) = "" Or check_numeric(LDGV1.Rows(i - 1).Cells(7).Value) = 1) Then
                    ok = MsgBox("Rt - Average tower footing resistance cannot be null. Error in the entry.", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1 : GCTBC.SelectTab(1) : Exit Sub
                ElseIf (Convert.ToString(LDGV1.Rows(i - 1).Cells(8).Value) = "" Or check_numeric(LDGV1.Rows(i - 1).Cells(8).Value) = 1) Then
                    ok = MsgBox("Ir - Real Part Value cannot be null. Error in the entry.", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1 : GCTBC.SelectTab(1) : Exit Sub
                ElseIf (Convert.ToString(LDGV1.Rows(i - 1).Cells(9).Value) = "" Or check_numeric(LDGV1.Rows(i - 1).Cells(9).Value) = 1) Then
                    ok = MsgBox("Ir - Imaginary Part Value cannot be null. Error in the entry.", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1 : GCTBC.SelectTab(1) : Exit Sub
                End If
            Next
            ' This second pass starts only after every row has passed the checks above, and it
            ' covers the numeric columns 2 to 9. In each cell a count above 1 from decimal_pt,
            ' plus or minus is rejected, tested in that order. A count of exactly 1 from both plus
            ' and minus is rejected too.
            For i = 1 To NLines.SelectedIndex + 1
                For j = 2 To 9
                    If decimal_pt(LDGV1.Rows(i - 1).Cells(j).Value) > 1 Then
                        ok = MsgBox("Decimal point cannot be more than ONE", vbOKOnly, "Grid Current Calculations\Error")
                        chk = 1 : GCTBC.SelectTab(1) : Exit Sub
                    ElseIf plus(LDGV1.Rows(i - 1).Cells(j).Value) > 1 Then
                        ok = MsgBox("Plus symbol cannot be more than ONE", vbOKOnly, "Grid Current Calculations\Error")
                        chk = 1 : GCTBC.SelectTab(1) : Exit Sub
                    ElseIf minus(LDGV1.Rows(i - 1).Cells(j).Value) > 1 Then
                        ok = MsgBox("Minus symbol cannot be more than ONE", vbOKOnly, "Grid Current Calculations\Error")
                        chk = 1 : GCTBC.SelectTab(1) : Exit Sub
                    ElseIf ((plus(LDGV1.Rows(i - 1).Cells(j).Value) = 1) And (minus(LDGV1.Rows(i - 1).Cells(j).Value) = 1)) Then
                        ok = MsgBox("Both Plus and Minus symbols cannot be used together", vbOKOnly, "Grid Current Calculations\Error")
                        chk = 1 : GCTBC.SelectTab(1) : Exit Sub
                    End If
                Next
            Next

            ' This loop runs to NOLPE, not to NOL. IsDBNull matches only DBNull.Value, so a cell
            ' holding Nothing is passed on to check_numeric.
            For i = 1 To NOLPE
                If (IsDBNull(LDGV2.Rows(i - 1).Cells(2).Value) = True Or check_numeric(LDGV2.Rows(i - 1).Cells(2).Value) = 1) Then
                    ok = MsgBox("X Co-ordinate cannot be null. Error in the entry.", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1 : GCTBC.SelectTab(1) : Exit Sub
                ElseIf (IsDBNull(LDGV2.Rows(i - 1).Cells(3).Value) = True Or check_numeric(LDGV2.Rows(i - 1).Cells(3).Value) = 1) Then
                    ok = MsgBox("Z Co-ordinate cannot be null. Error in the entry.", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1 : GCTBC.SelectTab(1) : Exit Sub
                End If
            Next

            ' The X cell (2) goes through the same four rules as the LDGV1 columns, then the Z
            ' cell (3). When both cells have faults, only the X fault is reported.
            For i = 1 To NOLPE
                If decimal_pt(LDGV2.Rows(i - 1).Cells(2).Value) > 1 Then
                    ok = MsgBox("Decimal point cannot be more than ONE", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1 : GCTBC.SelectTab(1) : Exit Sub
                ElseIf plus(LDGV2.Rows(i - 1).Cells(2).Value) > 1 Then
                    ok = MsgBox("Plus symbol cannot be more than ONE", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1 : GCTBC.SelectTab(1) : Exit Sub
                ElseIf minus(LDGV2.Rows(i - 1).Cells(2).Value) > 1 Then
                    ok = MsgBox("Minus symbol cannot be more than ONE", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1 : GCTBC.SelectTab(1) : Exit Sub
                ElseIf ((plus(LDGV2.Rows(i - 1).Cells(2).Value) = 1) And (minus(LDGV2.Rows(i - 1).Cells(2).Value) = 1)) Then
                    ok = MsgBox("Both Plus and Minus symbols cannot be used together", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1 : GCTBC.SelectTab(1) : Exit Sub
                ElseIf decimal_pt(LDGV2.Rows(i - 1).Cells(3).Value) > 1 Then
                    ok = MsgBox("Decimal point cannot be more than ONE", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1 : GCTBC.SelectTab(1) : Exit Sub
                ElseIf plus(LDGV2.Rows(i - 1).Cells(3).Value) > 1 Then
                    ok = MsgBox("Plus symbol cannot be more than ONE", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1 : GCTBC.SelectTab(1) : Exit Sub
                ElseIf minus(LDGV2.Rows(i - 1).Cells(3).Value) > 1 Then
                    ok = MsgBox("Minus symbol cannot be more than ONE", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1 : GCTBC.SelectTab(1) : Exit Sub
                ElseIf ((plus(LDGV2.Rows(i - 1).Cells(3).Value) = 1) And (minus(LDGV2.Rows(i - 1).Cells(3).Value) = 1)) Then
                    ok = MsgBox("Both Plus and Minus symbols cannot be used together", vbOKOnly, "Grid Current Calculations\Error")
                    chk = 1 : GCTBC.SelectTab(1) : Exit Sub
                End If
            Next

        Catch ex As Exception
            ' Any exception also counts as a validation failure, so the caller does not go on to
            ' calculate. This includes a grid with fewer rows than NLines or NOLPE calls for,
            ' where Rows(i - 1) throws.
            ok = MsgBox(ex.Message, vbOKOnly, "Grid Current Calculations\Error")
            chk = 1 : GCTBC.SelectTab(1)
        End Try
    End Sub

#End Region

#End Region

#Region "GCTBC"

    ''' <summary>
    ''' Sets the row count of the grid for the chosen method: DGV when Methods is 0, LDGV1 when it
    ''' is 1. It writes the numbers 1 to n in column 0. Only the method 1 branch updates NOL here. A
    ''' cleared selection (index -1) is ignored by the empty first branch.
    ''' </summary>
    Private Sub NLines_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NLines.SelectedIndexChanged
        If (NLines.SelectedIndex < 0) Then
        Else
            If (Methods.SelectedIndex = 0) Then
                If (NLines.SelectedIndex >= 0) Then
                    DGV.RowCount = NLines.SelectedIndex + 1
                    For i As Integer = 1 To NLines.SelectedIndex + 1
                        DGV.Rows(i - 1).Cells(0).Value = i
                    Next
                End If
            End If
            If (Methods.SelectedIndex = 1) Then
                If (NLines.SelectedIndex >= 0) Then
                    LDGV1.RowCount = NLines.SelectedIndex + 1
                    NOL = NLines.SelectedIndex + 1
                    For i As Integer = 1 To NLines.SelectedIndex + 1
                        LDGV1.Rows(i - 1).Cells(0).Value = i
                    Next

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' On entering tab 2 or 3, the handler runs the full check and calculate chain again, so the
    ''' results shown match the current inputs. When a calculate button moves the form to tab 2 from
    ''' another tab, this handler runs the same chain once more.
    ''' </summary>
    Private Sub GCTBC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GCTBC.SelectedIndexChanged
        If (GCTBC.SelectedIndex = 2 Or GCTBC.SelectedIndex = 3) Then

            If (Methods.SelectedIndex = 0) Then
                ' chk is reset before each check, so a value left from an earlier run cannot stop
                ' the chain.
                chk = 0 : Call check_Errors_1() : If (chk = 1) Then Exit Sub
                chk = 0 : Call check_Errors_2() : If (chk = 1) Then Exit Sub
                Call do_calculations_1() : Call results_1()
            End If

            If (Methods.SelectedIndex = 1) Then
                chk = 0 : Call check_Errors_1() : If (chk = 1) Then Exit Sub
                chk = 0 : Call Check_Errors_3() : If (chk = 1) Then Exit Sub
                Call do_calculations_2() : Call results_2()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills NOL line rows plus one extra row for the totals. Each line row gets its number, the
    ''' description from DGV, and two magnitudes: one from Irr/Iri in column 2 and one from Ier/Iei
    ''' in column 3.
    ''' </summary>
    Private Sub results_1()

        Show_DGV.RowCount = NOL + 1
        Dim i As Integer
        Dim Im_NOL, Im_Let, TotIm_NOL, TotIm_Let As Double
        TotIm_NOL = 0 : TotIm_Let = 0

        For i = 0 To NOL - 1
            Im_NOL = 0 : Im_Let = 0
            Show_DGV.Rows(i).Cells(0).Value = i + 1
            Show_DGV.Rows(i).Cells(1).Value = DGV.Rows(i).Cells(1).Value
            Im_NOL = find_magnitude(Irr(i), Iri(i))
            Im_Let = find_magnitude(Ier(i), Iei(i))

            ' Values are rounded to four places, with midpoints away from zero, before they are
            ' formatted. For example, 2.71828 becomes 2.7183. The format always shows at least one
            ' integer digit and four decimals, so 0.5 is shown as "0.5000".
            Im_NOL = Math.Round(Im_NOL, 4, MidpointRounding.AwayFromZero)
            Im_Let = Math.Round(Im_Let, 4, MidpointRounding.AwayFromZero)
            Show_DGV.Rows(i).Cells(2).Value = Format(Im_NOL, "#######0.0000")
            Show_DGV.Rows(i).Cells(3).Value = Format(Im_Let, "#######0.0000")
        Next
        ' The totals are magnitudes of FIrr/FIri and FIer/FIei. They are not sums of the rounded
        ' row values above, so the total row need not equal the sum of the rows shown.
        TotIm_NOL = find_magnitude(FIrr, FIri)
        TotIm_Let = find_magnitude(FIer, FIei)
        TotIm_NOL = Math.Round(TotIm_NOL, 4, MidpointRounding.AwayFromZero)
        TotIm_Let = Math.Round(TotIm_Let, 4, MidpointRounding.AwayFromZero)
        ' After the For loop, i equals NOL, so this row is the extra last row; its column 0 stays
        ' unset.
        Show_DGV.Rows(i).Cells(1).Value = "TOTAL"
        Show_DGV.Rows(i).Cells(2).Value = Format(TotIm_NOL, "#######0.0000")
        Show_DGV.Rows(i).Cells(3).Value = Format(TotIm_Let, "#######0.0000")
        ' T_Im_Gr is a Single, so it holds fewer significant digits than the Double totals.
        Dim T_Im_Gr As Single = find_magnitude(Igr, Igi)
        ' RS1 gives TotIm_Let as a percentage of TotIm_NOL, so 25 and 100 give "25.00 %". RS3
        ' gives T_Im_Gr as a percentage of the same total, with no space before %. A total of zero
        ' gives Infinity or NaN from floating division and does not throw.
        RS1.Text = Format(((TotIm_Let / TotIm_NOL) * 100), "####0.00") & " %"
        RS2.Text = Format(T_Im_Gr, "#########0.00") & " A"
        RS3.Text = Format(((T_Im_Gr / TotIm_NOL) * 100), "####0.00") & "%"
    End Sub

    ''' <summary>
    ''' Matches results_1 line for line, except that the descriptions come from LDGV1; a change to
    ''' one routine should be made to both.
    ''' </summary>
    Private Sub results_2()

        Show_DGV.RowCount = NOL + 1
        Dim i As Integer
        Dim Im_NOL, Im_Let, TotIm_NOL, TotIm_Let As Double
        TotIm_NOL = 0 : TotIm_Let = 0

        For i = 0 To NOL - 1
            Im_NOL = 0 : Im_Let = 0
            Show_DGV.Rows(i).Cells(0).Value = i + 1
            Show_DGV.Rows(i).Cells(1).Value = LDGV1.Rows(i).Cells(1).Value
            Im_NOL = find_magnitude(Irr(i), Iri(i))
            Im_Let = find_magnitude(Ier(i), Iei(i))

            Im_NOL = Math.Round(Im_NOL, 4, MidpointRounding.AwayFromZero)
            Im_Let = Math.Round(Im_Let, 4, MidpointRounding.AwayFromZero)
            Show_DGV.Rows(i).Cells(2).Value = Format(Im_NOL, "#######0.0000")
            Show_DGV.Rows(i).Cells(3).Value = Format(Im_Let, "#######0.0000")
        Next
        TotIm_NOL = find_magnitude(FIrr, FIri)
        TotIm_Let = find_magnitude(FIer, FIei)
        TotIm_NOL = Math.Round(TotIm_NOL, 4, MidpointRounding.AwayFromZero)
        TotIm_Let = Math.Round(TotIm_Let, 4, MidpointRounding.AwayFromZero)
        Show_DGV.Rows(i).Cells(1).Value = "TOTAL"
        Show_DGV.Rows(i).Cells(2).Value = Format(TotIm_NOL, "#######0.0000")
        Show_DGV.Rows(i).Cells(3).Value = Format(TotIm_Let, "#######0.0000")
        Dim T_Im_Gr As Single = find_magnitude(Igr, Igi)
        RS1.Text = Format(((TotIm_Let / TotIm_NOL) * 100), "####0.00") & " %"
        RS2.Text = Format(T_Im_Gr, "#########0.00") & " A"
        RS3.Text = Format(((T_Im_Gr / TotIm_NOL) * 100), "####0.00") & "%"
    End Sub

#End Region

#Region "Buttons --> Calculate - Print - Help"
    ''' <summary>
    ''' Chain for method 0; tab 2 is shown only when both checks pass.
    ''' </summary>
    Private Sub Calculate_Button_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calculate_Button_1.Click
        chk = 0 : Call check_Errors_1() : If (chk = 1) Then Exit Sub

        chk = 0 : Call check_Errors_2() : If (chk = 1) Then Exit Sub
        Call do_calculations_1() : Call results_1()
        GCTBC.SelectTab(2)
    End Sub


    ''' <summary>
    ''' Chain for method 1, using Check_Errors_3 in place of check_Errors_2; tab 2 is shown only
    ''' when both checks pass.
    ''' </summary>
    Private Sub Calculate_Button_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calculate_Button_2.Click

        chk = 0 : Call check_Errors_1() : If (chk = 1) Then Exit Sub

        chk = 0 : Call Check_Errors_3() : If (chk = 1) Then Exit Sub
        Call do_calculations_2() : Call results_2()
        GCTBC.SelectTab(2)


    End Sub


    Private Sub Help_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help_Button.Click
        Help_Form.Show()
    End Sub

    ''' <summary>
    ''' Prints the record named in Prid from the .mdb file in the application's startup folder. It
    ''' refuses when BindingSource2 is empty or Prid is blank, and in that case whitens Prid and
    ''' gives it focus.
    ''' </summary>
    Private Sub Print_Button_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Print_Button_1.Click

        database_path = Application.StartupPath & "\Grid_Current_Data.mdb"
        If BindingSource2.Count = 0 Then
            ok = MsgBox("File is Empty", vbOKOnly, "Grid Current Calculator\Error")
        ElseIf (Prid.Text = "") Then
            ok = MsgBox("Empty Record can not be printed", vbOKOnly, "Grid Current Calculator\Error")
            Prid.BackColor = Color.White
            Prid.Focus()
        Else
            ' Both reports are created, but only the one matching Methods.SelectedIndex is bound
            ' and shown; the other is disposed.
            Dim report As SUMMARY_1 = New SUMMARY_1
            Dim report_2 As SUMMARY_2 = New SUMMARY_2
            If Methods.SelectedIndex = 0 Then
                ' The connection and every table location are pointed at database_path, so the
                ' report reads the database next to the executable.
                report.DataSourceConnections.Item(0).SetConnection(",", database_path, False)
                For Each crTable In report.Database.Tables
                    crTable.Location = database_path
                Next
                Dim formula As String = ""
                For i = 1 To NOL
                    ' Builds one equality term per line. The record id is the Prid text, a dash
                    ' and the line number. Quotes are doubled to keep the text a valid report
                    ' string literal, and Trim drops the leading space Str puts before a positive
                    ' number. For Prid "A" and NOL 2 this gives {igdata.pid} ='A-1'or{igdata.pid}
                    ' ='A-2'or.
                    formula += "{igdata.pid} ='" & Replace(Prid.Text, "'", "''") & "-" & Trim(Str(i)) & "'or"
                Next
                ' Removes the trailing "or" (two characters), so "...'A-2'or" becomes "...'A-2'".
                myQuery = Mid(formula, 1, Len(formula) - 2)
                Print_Form.CrystalReportViewer1.RefreshReport()
                ' The selection formula is set, then the report source is assigned and the viewer
                ' refreshed, so the records shown are only those of this Prid.
                Print_Form.CrystalReportViewer1.SelectionFormula = myQuery
                Print_Form.CrystalReportViewer1.ReportSource = report
                Print_Form.CrystalReportViewer1.RefreshReport()
                Print_Form.Show()
            End If

            If Methods.SelectedIndex = 1 Then
                report_2.DataSourceConnections.Item(0).SetConnection(",", database_path, False)
                For Each crTable In report_2.Database.Tables
                    crTable.Location = database_path
                Next
                Dim formula As String = ""
                For i = 1 To NOL
                    formula += "{igdata.pid} ='" & Replace(Prid.Text, "'", "''") & "-" & Trim(Str(i)) & "'or"
                Next
                myQuery = Mid(formula, 1, Len(formula) - 2)
                Print_Form.CrystalReportViewer1.RefreshReport()
                Print_Form.CrystalReportViewer1.SelectionFormula = myQuery
                Print_Form.CrystalReportViewer1.ReportSource = report_2
                Print_Form.CrystalReportViewer1.RefreshReport()
                Print_Form.Show()
            End If
            ' Disposes whichever report was not shown. If Methods is neither 0 nor 1, both reports
            ' are disposed and nothing is shown.
            If Methods.SelectedIndex <> 0 Then report.Dispose()
            If Methods.SelectedIndex <> 1 Then report_2.Dispose()


        End If

    End Sub

#End Region

End Class
