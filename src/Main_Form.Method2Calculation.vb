' Computes how a ground fault current divides between the station grid and the earth wires of
' several connected lines, and handles the form's grid-input cleanup, reset and save buttons.
' do_calculations_2 reads per-line data from LDGV1 and wire coordinates from LDGV2, derives each
' line's impedances, then solves a complex linear system for the current returned through each
' line's earth wires. The grid current is the total line current minus those returns. It shares
' form-level fields such as NOL, chk and the impedance arrays with the rest of Main_Form, and
' Save_Button_Click runs the checks and calculation for the selected method before saving.
Imports System.Math

Partial Public Class Main_Form

    Private Sub do_calculations_2()
        Dim row, col, ew, ph, wireRow, piv, maxRow, size As Integer, factor, valA, valB, valC As Single, mag, ang, realPart, imagPart As Double

        Rg = Val(RgT.Text)
        R = Val(SR.Text)
        f = Val(FY.Text)
        ' NOL is one more than the zero-based selection, so index 0 means one line; every per-line
        ' array below is sized from it.
        NOL = NLines.SelectedIndex + 1

        ReDim Rc(NOL), GMR(NOL), Ls(NOL), Rt(NOL), GMD(NOL)
        ReDim Zgr(NOL), Zgi(NOL), Zsr(NOL), Zsi(NOL), Zgmr(NOL), Zgmi(NOL), Zer(NOL), Zei(NOL), Zmr(NOL), Zmi(NOL), Irr(NOL), Iri(NOL), Ier(NOL), Iei(NOL)
        ' A, B and X hold the complex NOL×NOL system rewritten as a real system twice the size,
        ' with real parts in the first NOL slots and imaginary parts in the next NOL.
        ReDim Br(NOL), Bi(NOL), Ar(NOL, NOL), Ai(NOL, NOL), A(NOL * 2, NOL * 2), B(NOL * 2), X(NOL * 2)
        ReDim ssp(NOL), sse(NOL)
        ' wireRow walks LDGV2 once across all lines, so its rows must be ordered by line number
        ' with each line's phase wires before its earth wires; a row whose line number is not
        ' row+1 is not consumed and leaves that coordinate at zero.
        wireRow = 0
        For row = 0 To NOL - 1
            ssp(row) = ""
            sse(row) = ""
            nphw = LDGV1.Rows(row).Cells(2).Value
            ReDim Xph(nphw), Zph(nphw)
            For col = 0 To nphw - 1
                If (LDGV2.Rows(wireRow).Cells(0).Value = row + 1) Then
                    Xph(col) = LDGV2.Rows(wireRow).Cells(2).Value
                    Zph(col) = LDGV2.Rows(wireRow).Cells(3).Value
                    ' Coordinates are collected as a comma-terminated list, e.g. wires at (1,2)
                    ' and (3,4) give "1,2,3,4,".
                    ssp(row) = ssp(row) & Trim(Str(Xph(col))) & "," & Trim(Str(Zph(col))) & ","
                    wireRow = wireRow + 1
                End If
            Next
            nsw = LDGV1.Rows(row).Cells(3).Value
            ReDim Xew(nsw), Zew(nsw)
            For col = 0 To nsw - 1
                If (LDGV2.Rows(wireRow).Cells(0).Value = row + 1) Then
                    Xew(col) = LDGV2.Rows(wireRow).Cells(2).Value
                    Zew(col) = LDGV2.Rows(wireRow).Cells(3).Value
                    sse(row) = sse(row) & Trim(Str(Xew(col))) & "," & Trim(Str(Zew(col))) & ","
                    wireRow = wireRow + 1
                End If
            Next
            rekm = LDGV1.Rows(row).Cells(4).Value
            gmrew = LDGV1.Rows(row).Cells(5).Value
            spanl = LDGV1.Rows(row).Cells(6).Value
            tfr = LDGV1.Rows(row).Cells(7).Value
            Irp = LDGV1.Rows(row).Cells(8).Value
            Iip = LDGV1.Rows(row).Cells(9).Value
            ' gms starts at 1 because it is built as a product.
            gms = 1
            distew = 0

            ' Geometric mean distance multiplies every earth-to-phase wire distance and takes the
            ' root of the pair count; with 3 phase wires and 2 earth wires, six distances are
            ' multiplied and the product is raised to 1/6.
            For ew = 0 To nsw - 1
                For ph = 0 To nphw - 1
                    valA = Sqrt((Xew(ew) - Xph(ph)) ^ 2 + (Zew(ew) - Zph(ph)) ^ 2)
                    gms = gms * valA
                Next
            Next
            gms = gms ^ (1 / (nphw * nsw))

            ' With more than one earth wire, the first two set the bundle spacing and resistance
            ' is split evenly, e.g. 0.4 over 2 wires gives 0.2.
            If nsw > 1 Then
                distew = Sqrt((Xew(0) - Xew(1)) ^ 2 + (Zew(0) - Zew(1)) ^ 2) ' earth wire separation
                gmrew = Sqrt(gmrew * distew) ' gmr of bundle conductor
                rekm = rekm / nsw
            End If
            Rc(row) = rekm
            GMR(row) = gmrew
            Ls(row) = spanl
            Rt(row) = tfr
            Irr(row) = Irp
            Iri(row) = Iip
            GMD(row) = gms
            ' Derived values are written back to LDGV1 beside the inputs.
            LDGV1.Rows(row).Cells(10).Value = Rc(row)
            LDGV1.Rows(row).Cells(11).Value = GMR(row)
            LDGV1.Rows(row).Cells(12).Value = GMD(row)

            ' De is the equivalent earth-return depth from R and f; e.g. R=100, f=50 gives
            ' 658.368×√2 ≈ 931.
            De = 658.368 * Sqrt(R / f)
            ' Self impedance per unit length is conductor resistance plus the earth-return term
            ' 0.000987·f, with a reactance growing as log10(De/GMR).
            realPart = Rc(row) + 0.000987 * f
            imagPart = 0.0028938 * f * Log10(De / GMR(row))
            Zgr(row) = realPart
            Zgi(row) = imagPart
            ' Span impedance scales the per-unit-length value by Ls/1000, e.g. 2.5 with Ls=300
            ' gives 0.75.
            Zsr(row) = Zgr(row) * Ls(row) / 1000
            Zsi(row) = Zgi(row) * Ls(row) / 1000
            ' The square root of Zs·Rt is taken in polar form: root of the magnitude product and
            ' half the angle, which is converted from degrees.
            mag = find_magnitude(Zsr(row), Zsi(row))
            ang = find_phase_angle(Zsr(row), Zsi(row))
            valA = Sqrt(mag * Rt(row))
            valB = ang * 3.14159 / 180
            realPart = valA * Cos(valB / 2)
            imagPart = valA * Sin(valB / 2)
            Zer(row) = 0.5 * Zsr(row) + realPart
            Zei(row) = 0.5 * Zsi(row) + imagPart
            ' Mutual impedance uses the same earth-return form with GMD in place of GMR and no
            ' conductor resistance.
            Zgmr(row) = 0.000987 * f
            Zgmi(row) = 0.0028938 * f * Log10(De / GMD(row))
            ' |Zg|² is the denominator of the complex division Ze/Zg below; a zero value stops the
            ' calculation with chk set to 1.
            valA = Zgr(row) ^ 2 + Zgi(row) ^ 2
            If valA = 0 Then
                ok = MsgBox("Division by Zero", , "Grid Current Calculations\Error") : chk = 1 : Exit Sub
            End If
            realPart = (Zer(row) * Zgr(row) + Zei(row) * Zgi(row)) / valA
            imagPart = (Zei(row) * Zgr(row) - Zer(row) * Zgi(row)) / valA
            ' Zm is Zgm multiplied by Ze/Zg.
            Zmr(row) = Zgmr(row) * realPart - Zgmi(row) * imagPart
            Zmi(row) = Zgmr(row) * imagPart + Zgmi(row) * realPart
            Ier(row) = 0
            Iei(row) = 0
        Next
        ' The total line current feeds every equation's right-hand side and is the starting point
        ' of the grid current.
        FIrr = 0
        FIri = 0
        For row = 0 To NOL - 1
            FIrr = FIrr + Irr(row)
            FIri = FIri + Iri(row)
        Next
        ' Each line's equation is Rg·(sum of all return currents) + Ze·(its own return) =
        ' Rg·(total line current) + Zm·(its own line current), because all return currents share
        ' the grid resistance Rg.
        For row = 0 To NOL - 1
            valB = Zmr(row) * Irr(row) - Zmi(row) * Iri(row)
            valC = Zmr(row) * Iri(row) + Zmi(row) * Irr(row)
            Br(row) = Rg * FIrr + valB
            Bi(row) = Rg * FIri + valC
            For col = 0 To NOL - 1
                If (row = col) Then
                    Ar(row, col) = Rg + Zer(row)
                    Ai(row, col) = Zei(row)
                Else
                    Ar(row, col) = Rg
                    Ai(row, col) = 0
                End If
            Next
        Next
        ' (Ar+jAi)(xr+jxi)=(Br+jBi) splits into real rows Ar·xr − Ai·xi = Br and imaginary rows
        ' Ai·xr + Ar·xi = Bi, giving the block layout below; with NOL=2 the real matrix is 4×4.
        For row = 0 To NOL - 1
            B(row) = Br(row)
            B(row + NOL) = Bi(row)
        Next
        For row = 0 To NOL - 1
            For col = 0 To NOL - 1
                A(row, col) = Ar(row, col)
                A(row, col + NOL) = -Ai(row, col)
            Next
        Next
        For row = 0 To NOL - 1
            For col = 0 To NOL - 1
                A(row + NOL, col) = Ai(row, col)
                A(row + NOL, col + NOL) = Ar(row, col)
            Next
        Next
        size = NOL * 2
        ' Gaussian elimination with partial pivoting: for each column, the row with the largest
        ' absolute entry at or below the pivot is swapped up before the rows below are reduced.
        For piv = 0 To size - 2
            maxRow = piv
            For row = piv + 1 To size - 1
                If Math.Abs(A(row, piv)) > Math.Abs(A(maxRow, piv)) Then maxRow = row
            Next
            If maxRow <> piv Then
                ' Swapping starts at column piv because earlier columns are no longer read.
                For col = piv To size - 1
                    valA = A(piv, col)
                    A(piv, col) = A(maxRow, col)
                    A(maxRow, col) = valA
                Next
                valA = B(piv)
                B(piv) = B(maxRow)
                B(maxRow) = valA
            End If
            ' Entries below the pivot are not zeroed; only later columns are updated, and
            ' back-substitution reads just the upper triangle.
            For row = piv + 1 To size - 1
                factor = A(row, piv) / A(piv, piv)
                For col = piv + 1 To size - 1
                    A(row, col) = A(row, col) - factor * A(piv, col)
                Next
                B(row) = B(row) - factor * B(piv)
            Next
        Next
        ' Back-substitution runs from the last unknown upward.
        X(size - 1) = B(size - 1) / A(size - 1, size - 1)
        For row = size - 2 To 0 Step -1
            valA = 0
            For col = row + 1 To size - 1
                valA = valA + A(row, col) * X(col)
            Next
            X(row) = (B(row) - valA) / A(row, row)
        Next
        ' The first NOL solutions are real parts and the next NOL imaginary parts of each line's
        ' earth-wire return current.
        For row = 0 To NOL - 1
            Ier(row) = X(row)
            Iei(row) = X(row + NOL)
        Next
        FIer = 0
        FIei = 0
        For row = 0 To NOL - 1
            FIer = FIer + Ier(row)
            FIei = FIei + Iei(row)
        Next
        ' Grid current is the total line current minus the summed returns; e.g. a real total of
        ' 1000 with returns summing to 600 leaves 400.
        Igr = FIrr - FIer
        Igi = FIri - FIei
        GCR.Text = Format(Igr, "#######0.0000")
        GCI.Text = Format(Igi, "#######0.0000")
        GCM.Text = Format(find_magnitude(Igr, Igi), "#######0.0000")
        GCPA.Text = Format(find_phase_angle(Igr, Igi), "#######0.0000")
        ' NLines.SelectedIndex equals NOL−1, so this covers the same rows as the calculation.
        For row = 0 To NLines.SelectedIndex
            LDGV1.Rows(row).Cells(13).Value = Zgr(row)
            LDGV1.Rows(row).Cells(14).Value = Zgi(row)
            LDGV1.Rows(row).Cells(15).Value = Zsr(row)
            LDGV1.Rows(row).Cells(16).Value = Zsi(row)
            LDGV1.Rows(row).Cells(17).Value = Zer(row)
            LDGV1.Rows(row).Cells(18).Value = Zei(row)
            LDGV1.Rows(row).Cells(19).Value = Zgmr(row)
            LDGV1.Rows(row).Cells(20).Value = Zgmi(row)
            LDGV1.Rows(row).Cells(21).Value = Zmr(row)
            LDGV1.Rows(row).Cells(22).Value = Zmi(row)
            LDGV1.Rows(row).Cells(23).Value = Irr(row)
            LDGV1.Rows(row).Cells(24).Value = Iri(row)
            LDGV1.Rows(row).Cells(25).Value = Ier(row)
            LDGV1.Rows(row).Cells(26).Value = Iei(row)
        Next
    End Sub

    ''' <summary>
    ''' Every active line row's cells 2–7 are rechecked, not just the edited cell; DBNull values, or
    ''' values for which check_numeric returns 1, become 0.
    ''' </summary>
    Private Sub DGV_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellEndEdit
        Dim row, col As Integer
        For row = 1 To NLines.SelectedIndex + 1
            If IsDBNull(DGV.Rows(row - 1).Cells(2).Value) Or check_numeric(DGV.Rows(row - 1).Cells(2).Value) = 1 Then DGV.Rows(row - 1).Cells(2).Value = 0
            If IsDBNull(DGV.Rows(row - 1).Cells(3).Value) Or check_numeric(DGV.Rows(row - 1).Cells(3).Value) = 1 Then DGV.Rows(row - 1).Cells(3).Value = 0
            If IsDBNull(DGV.Rows(row - 1).Cells(4).Value) Or check_numeric(DGV.Rows(row - 1).Cells(4).Value) = 1 Then DGV.Rows(row - 1).Cells(4).Value = 0
            If IsDBNull(DGV.Rows(row - 1).Cells(5).Value) Or check_numeric(DGV.Rows(row - 1).Cells(5).Value) = 1 Then DGV.Rows(row - 1).Cells(5).Value = 0
            If IsDBNull(DGV.Rows(row - 1).Cells(6).Value) Or check_numeric(DGV.Rows(row - 1).Cells(6).Value) = 1 Then DGV.Rows(row - 1).Cells(6).Value = 0
            If IsDBNull(DGV.Rows(row - 1).Cells(7).Value) Or check_numeric(DGV.Rows(row - 1).Cells(7).Value) = 1 Then DGV.Rows(row - 1).Cells(7).Value = 0
        Next
        ' A second pass resets a cell to 0 when decimal_pt, plus or minus report more than 1, or
        ' plus and minus both report 1.
        For row = 1 To NLines.SelectedIndex + 1
            For col = 2 To 7
                If decimal_pt(DGV.Rows(row - 1).Cells(col).Value) > 1 Then DGV.Rows(row - 1).Cells(col).Value = 0
                If plus(DGV.Rows(row - 1).Cells(col).Value) > 1 Then DGV.Rows(row - 1).Cells(col).Value = 0
                If minus(DGV.Rows(row - 1).Cells(col).Value) > 1 Then DGV.Rows(row - 1).Cells(col).Value = 0
                If plus(DGV.Rows(row - 1).Cells(col).Value) = 1 And minus(DGV.Rows(row - 1).Cells(col).Value) = 1 Then DGV.Rows(row - 1).Cells(col).Value = 0
            Next
        Next
    End Sub

    ''' <summary>
    ''' Returns the form to a blank entry on the first tab with an empty project id list.
    ''' </summary>
    Private Sub New_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles New_Button.Click
        clear_data()
        Prid.Items.Clear()
        Prid.BackColor = Color.White
        Prid.Focus()
        GCTBC.SelectTab(0)
    End Sub

    Private Sub Save_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Button.Click
        ' An empty project id is rejected before any check or calculation runs.
        Dim PID_check As Grid_Current_DataDataSet.IGDATA_MainRow
        If Prid.Text = "" Then
            ok = MsgBox("Empty record can not be saved", , "Grid Current Calculations\Error") : chk = 1 : Prid.Focus() : Exit Sub
        End If
        ' Methods selects the procedure and both branches first run check_Errors_1; chk is reset
        ' to 0 before each check so only that check's failure ends the save.
        If Methods.SelectedIndex = 0 Then
            chk = 0 : check_Errors_1() : If chk = 1 Then Exit Sub
            chk = 0 : check_Errors_2() : If chk = 1 Then Exit Sub
            do_calculations_1() : results_1()
        End If
        If Methods.SelectedIndex = 1 Then
            chk = 0 : check_Errors_1() : If chk = 1 Then Exit Sub
            chk = 0 : Check_Errors_3() : If chk = 1 Then Exit Sub
            do_calculations_2() : results_2()
        End If

        ' An id already in IGDATA_Main asks whether to replace it, and No exits without saving.
        PID_check = Grid_Current_DataDataSet.IGDATA_Main.FindByPid(Prid.Text)
        If Not (PID_check Is Nothing) Then
            ok = MsgBox("Project Id already exists. Do you want to replace the existing record?", MsgBoxStyle.YesNo, "Grid Current Calculations\Confirmation")
            If ok = MsgBoxResult.No Then Exit Sub
        End If
        ' After saving, the form is reset the same way as New_Button_Click does.
        save_records()
        clear_data()
        Prid.Items.Clear()
        Prid.BackColor = Color.White
        Prid.Focus()
        GCTBC.SelectTab(0)
    End Sub
End Class
