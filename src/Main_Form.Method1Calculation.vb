' Computes a grid current from per-line impedances and currents, and validates the form's two
' conductor grids. do_calculations_1 reads each line's complex impedances and injected current
' from DGV. It builds one complex equation per line and solves them as a real system of twice the
' size by Gaussian elimination. It then shows the total injected current minus the solved currents
' through find_magnitude and find_phase_angle. LDGV1_CellEndEdit cleans the line table, rebuilds
' LDGV2 with one row per phase conductor and earth wire, and sets NOLPE, which LDGV2_CellEndEdit
' uses as its row count.
Partial Public Class Main_Form

    ''' <summary>
    ''' With complex Ze_i = Zer+jZei, Zm_i, Ir_i and unknown Ie_i, equation i is Rg*(sum of all Ie)
    ''' + Ze_i*Ie_i = Rg*(sum of all Ir) + Zm_i*Ir_i. Results overwrite the module-level arrays and
    ''' the GC text boxes, and DGV columns 8 and 9 receive the real and imaginary parts of Ie.
    ''' </summary>
    Private Sub do_calculations_1()
        ' Val reads only a leading number and gives 0 for text that does not start with one, so an
        ' empty box makes Rg zero.
        Rg = Val(RgT.Text)
        ' NLines is a zero-based list index, so index 0 means one line. DGV must already hold NOL
        ' rows, because they are read here before RowCount is set at the end.
        NOL = NLines.SelectedIndex + 1
        ' ReDim(NOL) gives indices 0 to NOL, one more than the loops use, and without Preserve it
        ' discards the previous run's values.
        ReDim Zer(NOL)
        ReDim Zei(NOL)
        ReDim Zmr(NOL)
        ReDim Zmi(NOL)
        ReDim Irr(NOL)
        ReDim Iri(NOL)
        ReDim Ier(NOL)
        ReDim Iei(NOL)
        ReDim Br(NOL)
        ReDim Bi(NOL)
        ReDim Ar(NOL, NOL)
        ReDim Ai(NOL, NOL)
        ' A is the real form of the complex matrix: top-left Ar, top-right -Ai, bottom-left Ai,
        ' bottom-right Ar. Row i holds the real part and row i+NOL the imaginary part of equation
        ' i.
        ReDim A(NOL * 2, NOL * 2)
        ReDim B(NOL * 2)
        ReDim X(NOL * 2)
        Dim N As Integer
        Dim i, k, m As Integer
        Dim a1, i1, i2, t1, t2, a2 As Single
        For i = 0 To NOL - 1
            Zer(i) = DGV.Rows(i).Cells(2).Value
            Zei(i) = DGV.Rows(i).Cells(3).Value
            Zmr(i) = DGV.Rows(i).Cells(4).Value
            Zmi(i) = DGV.Rows(i).Cells(5).Value
            Irr(i) = DGV.Rows(i).Cells(6).Value
            Iri(i) = DGV.Rows(i).Cells(7).Value
            Ier(i) = 0
            Iei(i) = 0
        Next
        FIrr = 0
        FIri = 0
        For i = 0 To NOL - 1
            FIrr = FIrr + Irr(i)
            FIri = FIri + Iri(i)
        Next

        For i = 0 To NOL - 1
            ' Complex product Zm_i*Ir_i; for Zm = 2+1j and Ir = 10+0j this gives i1 = 20 and i2 =
            ' 10.
            i1 = (Zmr(i) * Irr(i)) - (Zmi(i) * Iri(i))
            i2 = (Zmr(i) * Iri(i)) + (Zmi(i) * Irr(i))
            Br(i) = (Rg * FIrr) + i1
            Bi(i) = (Rg * FIri) + i2
            For N = 0 To NOL - 1
                ' Every entry of row i is Rg, with Ze_i added on the diagonal only; NOL = 2 gives
                ' [[Rg+Ze_0, Rg], [Rg, Rg+Ze_1]].
                If (i = N) Then
                    Ar(i, N) = Rg + Zer(i)
                    Ai(i, N) = Zei(i)
                Else
                    Ar(i, N) = Rg
                    Ai(i, N) = 0
                End If
            Next N
        Next
        For i = 0 To NOL - 1
            ' Real parts of the right-hand side go first and imaginary parts after them, matching
            ' the row layout of A.
            B(i) = Br(i)
            B(i + NOL) = Bi(i)
        Next i
        For i = 0 To NOL - 1
            For N = 0 To NOL - 1
                A(i, N) = Ar(i, N)
                ' The minus sign comes from the real part of (ar+j*ai)(xr+j*xi), which is ar*xr -
                ' ai*xi.
                A(i, N + NOL) = -Ai(i, N)
            Next N
        Next
        For i = 0 To NOL - 1
            For N = 0 To NOL - 1
                A(i + NOL, N) = Ai(i, N)
                A(i + NOL, N + NOL) = Ar(i, N)
            Next N
        Next
        ' Start of Gauss Elimination technique
        For k = 0 To (2 * NOL) - 2
            ' Partial pivoting picks the row from k down with the largest absolute value in column
            ' k. Because the test is strictly greater, ties keep the earlier row.
            m = k
            For i = k + 1 To (2 * NOL) - 1
                If (Math.Abs(A(i, k)) > (Math.Abs(A(m, k)))) Then
                    m = i
                End If
            Next i
            If (m <> k) Then
                For N = k To (2 * NOL) - 1
                    t1 = A(k, N)
                    A(k, N) = A(m, N)
                    A(m, N) = t1
                Next N
                t2 = B(k)
                B(k) = B(m)
                B(m) = t2
            End If
            For i = k + 1 To (2 * NOL) - 1
                ' Entries below the pivot in column k are never set to zero. Back substitution
                ' reads only entries right of the diagonal, so they are not needed.
                a1 = A(i, k) / A(k, k)
                For N = k + 1 To (2 * NOL) - 1
                    A(i, N) = (A(i, N)) - (a1 * A(k, N))
                Next N
                B(i) = (B(i)) - (a1 * B(k))
            Next i
        Next k
        ' Back substitution runs from the last row up. Example: NOL = 1, Rg = 1, Ze = 1, Zm = 0
        ' and Ir = 10 give A = [[2,0],[0,2]] and B = [10,0], so X = [5,0].
        X((2 * NOL) - 1) = B((2 * NOL) - 1) / A((2 * NOL) - 1, (2 * NOL) - 1)
        For i = (2 * NOL) - 2 To 0 Step -1
            a2 = 0
            For N = i + 1 To (2 * NOL) - 1
                a2 = a2 + (A(i, N) * X(N))
            Next N
            X(i) = (B(i) - a2) / A(i, i)
        Next i
        For i = 0 To NOL - 1
            ' The first NOL unknowns are real parts and the next NOL are the matching imaginary
            ' parts.
            Ier(i) = X(i)
            Iei(i) = X(i + NOL)
        Next i
        FIer = 0
        FIei = 0
        For i = 0 To NOL - 1
            FIer = FIer + Ier(i)
            FIei = FIei + Iei(i)
        Next i
        ' In the example above, Ig = 10 - 5 = 5.
        Igr = FIrr - FIer
        Igi = FIri - FIei
        ' The format gives four decimals and at least one digit before the point, so 5 shows as
        ' 5.0000.
        GCR.Text = Format(Igr, "#######0.0000")
        GCI.Text = Format(Igi, "#######0.0000")
        GCM.Text = Format(find_magnitude(Igr, Igi), "#######0.0000")
        GCPA.Text = Format(find_phase_angle(Igr, Igi), "#######0.0000")
        ' Setting RowCount to NOL drops any extra rows before the values are written back; column
        ' 1 is left as it was.
        DGV.RowCount = NOL
        For i = 0 To NOL - 1
            DGV.Rows(i).Cells(0).Value = i + 1
            DGV.Rows(i).Cells(2).Value = Zer(i)
            DGV.Rows(i).Cells(3).Value = Zei(i)
            DGV.Rows(i).Cells(4).Value = Zmr(i)
            DGV.Rows(i).Cells(5).Value = Zmi(i)
            DGV.Rows(i).Cells(6).Value = Irr(i)
            DGV.Rows(i).Cells(7).Value = Iri(i)
            DGV.Rows(i).Cells(8).Value = Ier(i)
            DGV.Rows(i).Cells(9).Value = Iei(i)
        Next i
    End Sub
    ''' <summary>
    ''' Backspace and '.' always pass; any other character that IsNumeric rejects, including '-', is
    ''' discarded by setting Handled.
    ''' </summary>
    Private Sub RgT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RgT.KeyPress
        Dim c As Integer
        If (e.KeyChar = ControlChars.Back) OrElse (e.KeyChar = "."c) Then
            c = 0
        Else
            c = 1
        End If
        If (c <> 0) Then
            If Not IsNumeric(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same key filter as RgT_KeyPress.
    ''' </summary>
    Private Sub FY_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FY.KeyPress
        Dim c As Integer
        If (e.KeyChar = ControlChars.Back) OrElse (e.KeyChar = "."c) Then
            c = 0
        Else
            c = 1
        End If
        If (c <> 0) Then
            If Not IsNumeric(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same key filter as RgT_KeyPress.
    ''' </summary>
    Private Sub SR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SR.KeyPress
        Dim c As Integer
        If (e.KeyChar = ControlChars.Back) OrElse (e.KeyChar = "."c) Then
            c = 0
        Else
            c = 1
        End If
        If (c <> 0) Then
            If Not IsNumeric(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Columns 2 to 9 of the first NLines.SelectedIndex+1 rows are cleaned, then LDGV2 is rebuilt
    ''' from the counts in columns 2 and 3.
    ''' </summary>
    Private Sub LDGV1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles LDGV1.CellEndEdit
        Dim row, col, k, i, m As Integer
        For row = 1 To NLines.SelectedIndex + 1
            ' Blank (DBNull) cells and cells for which check_numeric returns 1 become 0 before the
            ' checks in the next loop run.
            If (IsDBNull(LDGV1.Rows(row - 1).Cells(2).Value) = True) Or (check_numeric(LDGV1.Rows(row - 1).Cells(2).Value) = 1) Then
                LDGV1.Rows(row - 1).Cells(2).Value = 0
            End If
            If (IsDBNull(LDGV1.Rows(row - 1).Cells(3).Value) = True) Or (check_numeric(LDGV1.Rows(row - 1).Cells(3).Value) = 1) Then
                LDGV1.Rows(row - 1).Cells(3).Value = 0
            End If
            If (IsDBNull(LDGV1.Rows(row - 1).Cells(4).Value) = True) Or (check_numeric(LDGV1.Rows(row - 1).Cells(4).Value) = 1) Then
                LDGV1.Rows(row - 1).Cells(4).Value = 0
            End If
            If (IsDBNull(LDGV1.Rows(row - 1).Cells(5).Value) = True) Or (check_numeric(LDGV1.Rows(row - 1).Cells(5).Value) = 1) Then
                LDGV1.Rows(row - 1).Cells(5).Value = 0
            End If
            If (IsDBNull(LDGV1.Rows(row - 1).Cells(6).Value) = True) Or (check_numeric(LDGV1.Rows(row - 1).Cells(6).Value) = 1) Then
                LDGV1.Rows(row - 1).Cells(6).Value = 0
            End If
            If (IsDBNull(LDGV1.Rows(row - 1).Cells(7).Value) = True) Or (check_numeric(LDGV1.Rows(row - 1).Cells(7).Value) = 1) Then
                LDGV1.Rows(row - 1).Cells(7).Value = 0
            End If
            If (IsDBNull(LDGV1.Rows(row - 1).Cells(8).Value) = True) Or (check_numeric(LDGV1.Rows(row - 1).Cells(8).Value) = 1) Then
                LDGV1.Rows(row - 1).Cells(8).Value = 0
            End If
            If (IsDBNull(LDGV1.Rows(row - 1).Cells(9).Value) = True) Or (check_numeric(LDGV1.Rows(row - 1).Cells(9).Value) = 1) Then
                LDGV1.Rows(row - 1).Cells(9).Value = 0
            End If
        Next row
        ' A cell also becomes 0 when decimal_pt, plus or minus returns more than 1 for it, or when
        ' plus and minus both return 1.
        For row = 1 To NLines.SelectedIndex + 1
            For col = 2 To 9
                If (decimal_pt(LDGV1.Rows(row - 1).Cells(col).Value) > 1) Then
                    LDGV1.Rows(row - 1).Cells(col).Value = 0
                End If
                If (plus(LDGV1.Rows(row - 1).Cells(col).Value) > 1) Then
                    LDGV1.Rows(row - 1).Cells(col).Value = 0
                End If
                If (minus(LDGV1.Rows(row - 1).Cells(col).Value) > 1) Then
                    LDGV1.Rows(row - 1).Cells(col).Value = 0
                End If
                If (plus(LDGV1.Rows(row - 1).Cells(col).Value) = 1 And minus(LDGV1.Rows(row - 1).Cells(col).Value) = 1) Then
                    LDGV1.Rows(row - 1).Cells(col).Value = 0
                End If
            Next col
        Next row
        ' The totals run over every LDGV1 row, not only the NLines count cleaned above.
        nphw = 0
        nsw = 0

        For k = 0 To LDGV1.RowCount - 1
            nphw = nphw + LDGV1.Rows(k).Cells(2).Value
            nsw = nsw + LDGV1.Rows(k).Cells(3).Value
        Next
        ' There is one LDGV2 row per conductor; two lines with 3 phase and 1 earth wire and 3
        ' phase and 2 earth wires give 9 rows.
        LDGV2.RowCount = nphw + nsw
        NOLPE = nphw + nsw
        i = 0
        For k = 0 To LDGV1.RowCount - 1
            ' nphw and nsw are reused as per-line counts, so after this handler they hold the last
            ' line's counts, not the totals.
            nphw = LDGV1.Rows(k).Cells(2).Value
            For m = 1 To nphw
                ' Column 0 is the 1-based line number. A line's phase conductors come first, then
                ' its earth wires. A row keeps its co-ordinates while it holds the same wire of the
                ' same line; a row that now holds another wire is reset to 0.
                If LDGV2.Rows(i).Cells(0).Value <> k + 1 Or LDGV2.Rows(i).Cells(1).Value <> "Phase Conductor-" + Trim(Str(m)) Then
                    LDGV2.Rows(i).Cells(2).Value = 0
                    LDGV2.Rows(i).Cells(3).Value = 0
                End If
                LDGV2.Rows(i).Cells(0).Value = k + 1
                LDGV2.Rows(i).Cells(1).Value = "Phase Conductor-" + Trim(Str(m))
                i = i + 1
            Next
            nsw = LDGV1.Rows(k).Cells(3).Value
            For m = 1 To nsw
                If LDGV2.Rows(i).Cells(0).Value <> k + 1 Or LDGV2.Rows(i).Cells(1).Value <> "Earth Wire-" + Trim(Str(m)) Then
                    LDGV2.Rows(i).Cells(2).Value = 0
                    LDGV2.Rows(i).Cells(3).Value = 0
                End If
                LDGV2.Rows(i).Cells(0).Value = k + 1
                LDGV2.Rows(i).Cells(1).Value = "Earth Wire-" + Trim(Str(m))
                i = i + 1
            Next
        Next
    End Sub
    ''' <summary>
    ''' Applies LDGV1's cleaning rules to the co-ordinate columns 2 and 3, over the NOLPE rows last
    ''' counted by LDGV1_CellEndEdit.
    ''' </summary>
    Private Sub LDGV2_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles LDGV2.CellEndEdit
        Dim k As Integer
        For k = 1 To NOLPE
            If (IsDBNull(LDGV2.Rows(k - 1).Cells(2).Value) = True) Or (check_numeric(LDGV2.Rows(k - 1).Cells(2).Value) = 1) Then
                LDGV2.Rows(k - 1).Cells(2).Value = 0
            End If
            If (IsDBNull(LDGV2.Rows(k - 1).Cells(3).Value) = True) Or (check_numeric(LDGV2.Rows(k - 1).Cells(3).Value) = 1) Then
                LDGV2.Rows(k - 1).Cells(3).Value = 0
            End If
        Next
        For k = 1 To NOLPE
            If (decimal_pt(LDGV2.Rows(k - 1).Cells(2).Value) > 1) Then
                LDGV2.Rows(k - 1).Cells(2).Value = 0
            End If
            If (plus(LDGV2.Rows(k - 1).Cells(2).Value) > 1) Then
                LDGV2.Rows(k - 1).Cells(2).Value = 0
            End If
            If (minus(LDGV2.Rows(k - 1).Cells(2).Value) > 1) Then
                LDGV2.Rows(k - 1).Cells(2).Value = 0
            End If
            If (plus(LDGV2.Rows(k - 1).Cells(2).Value) = 1 And minus(LDGV2.Rows(k - 1).Cells(2).Value) = 1) Then
                LDGV2.Rows(k - 1).Cells(2).Value = 0
            End If
            If (decimal_pt(LDGV2.Rows(k - 1).Cells(3).Value) > 1) Then
                LDGV2.Rows(k - 1).Cells(3).Value = 0
            End If
            If (plus(LDGV2.Rows(k - 1).Cells(3).Value) > 1) Then
                LDGV2.Rows(k - 1).Cells(3).Value = 0
            End If
            If (minus(LDGV2.Rows(k - 1).Cells(3).Value) > 1) Then
                LDGV2.Rows(k - 1).Cells(3).Value = 0
            End If
            If (plus(LDGV2.Rows(k - 1).Cells(3).Value) = 1 And minus(LDGV2.Rows(k - 1).Cells(3).Value) = 1) Then
                LDGV2.Rows(k - 1).Cells(3).Value = 0
            End If
        Next k

    End Sub
    ''' <summary>
    ''' Both Hlp and Hlp1 show the same symbol glossary. Every entry, including the last, is
    ''' followed by vbCrLf.
    ''' </summary>
    Private Sub Hlp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Hlp1.Click, Hlp.Click
        Dim InfoMsg As String
        Dim m1, m2, m3, m4, m5, m6, m7, m8, m9, m10, m11, m12, m13, m14, m15, m16 As String
        m1 = "Rc  :  Resistance of the earth wire in Ohm/km for ith transmission line/feeder"
        m2 = "Rc-eq  :  Resistance of the EQUIVALENT earth wire in Ohm/km for ith transmission line/feeder"
        m3 = "GMR  :  Geometric Mean Radius of earth wire in metre for ith transmission line/feeder"
        m4 = "GMR-eq  :  Geometric Mean Radius of EQUIVALENT earth wire in metre for ith transmission line/feeder"
        m5 = "Ls  :  Average span length in metre for ith transmission line/feeder"
        m6 = "Rt  :  Average tower footing resistance in Ohm for ith transmission line/feeder"
        m7 = "GMD-sep  :  Geometric Mean Distance between earth wire and phase conductors in metre for ith transmission line/feeder"
        m8 = "Zgi  :  Self impedance of the earth wire in Ohm/m for ith transmission line"
        m9 = "Zsi  :  Self impedance per span of the earth wire in Ohm for ith transmission line"
        m10 = "Zei  :  Impedance of earth wire in Ohm for ith transmission line/feeder"
        m11 = "Zgmi  :  Mutual impedance per meter between earth wire and phase conductors in Ohm/m for ith transmission line"
        m12 = "Zmi  :  Mutual Impedance between earth wire and the phase conductors in Ohm for ith transmission line/feeder"
        m13 = "Iri  :  3Io fed to the fault in Ampere by the ith transmission line/feeder"
        m14 = "Iei  :  Current diverted by the earth wire in Ampere for ith transmission line/feeder"
        m15 = "Ir  :  3Io fed to the fault by all transmission lines and feeders in Ampere"
        m16 = "Ie  :  Current diverted by earth wires of all transmission lines and feeders in Ampere"
        InfoMsg = m1 + vbCrLf + m2 + vbCrLf + m3 + vbCrLf + m4 + vbCrLf + m5 + vbCrLf + m6 + vbCrLf + m7 + vbCrLf + m8 + vbCrLf + m9 + vbCrLf + m10 + vbCrLf + m11 + vbCrLf + m12 + vbCrLf + m13 + vbCrLf + m14 + vbCrLf + m15 + vbCrLf + m16 + vbCrLf
        MsgBox(InfoMsg, MsgBoxStyle.OkOnly, "Grid Current Calculations\Info")
    End Sub
    Private Sub Hlp1_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Hlp1.MouseHover
        ' The Cursor property keeps the hand setting after this; nothing here resets it.
        Hlp1.Cursor = Cursors.Hand
    End Sub
    ''' <summary>
    ''' The result is computed in Double from Single inputs; (3, 4) gives 5.
    ''' </summary>
    Private Function find_magnitude(ByVal realPart As Single, ByVal imagPart As Single) As Double
        Return Math.Sqrt((realPart ^ 2) + (imagPart ^ 2))
    End Function
    Private Function find_phase_angle(ByVal realPart As Double, ByVal imagPart As Double) As Double
        Dim ang As Double
        ' realPart = 0 is handled separately to avoid dividing by zero in Atan. The result is in
        ' degrees.
        If (realPart = 0) Then
            ' A zero vector gives 0 rather than an error.
            If (imagPart = 0) Then
                ang = 0
            Else
                If (imagPart < 0) Then
                    ang = -90
                Else
                    ang = 90
                End If
            End If
        Else
            ang = Math.Atan(imagPart / realPart) * (180 / Math.PI)
            ' Atan returns -90..90. Adding 180 for a negative realPart gives a result in -90..270,
            ' e.g. (-1, -1) gives 45 + 180 = 225 and (-1, 1) gives -45 + 180 = 135.
            If (realPart < 0) Then
                ang = ang + 180
            End If
        End If
        Return ang
    End Function
End Class
