' Saves, reloads and deletes grid-current projects held in two typed DataSet tables: one
' IGDATA_Main row per project keyed by the Prid text, and one IGDATA row per line keyed by that id
' plus "-" and the line number. save_records copies form fields and grid cells into these rows and
' pushes each table to the database through its TableAdapter. Open_Button_Click fills Prid with
' ids from BindingSource2, and picking one runs Prid_SelectedIndexChanged, which writes the rows
' back into DGV or LDGV1, rebuilds LDGV2 conductor rows through fill_phase_earth, then runs the
' checks and calculations for the stored method. The methods share form-level state: NOL,
' wire_row, ssp/sse, chk, confirmation and ok.
Partial Public Class Main_Form

    Private Sub save_records()
        Dim GCRow As Grid_Current_DataDataSet.IGDATARow
        Dim NewGCRow As Grid_Current_DataDataSet.IGDATARow
        Dim GCRowMain As Grid_Current_DataDataSet.IGDATA_MainRow
        Dim NewGCRowMain As Grid_Current_DataDataSet.IGDATA_MainRow
        Dim EnteredID As String

        ' FindByPid is a primary-key lookup on Pid. Nothing means the project has no main row yet,
        ' so the first block adds one; otherwise the second block edits the found row in place.
        ' Exactly one of the two blocks runs.
        GCRowMain = Grid_Current_DataDataSet.IGDATA_Main.FindByPid(Prid.Text)
        'Saving Main Information
        If GCRowMain Is Nothing Then
            NewGCRowMain = Grid_Current_DataDataSet.IGDATA_Main.NewIGDATA_MainRow()
            NewGCRowMain.Pid = Prid.Text
            NewGCRowMain.Pdesc = Prdesc.Text
            NewGCRowMain.Method = Methods.SelectedIndex
            NewGCRowMain.Method_Txt = Methods.Text
            NewGCRowMain.Lines = NOL
            ' Npelines stores LDGV2's row count, which Prid_SelectedIndexChanged restores as
            ' LDGV2.RowCount before it refills the conductor rows.
            NewGCRowMain.Npelines = LDGV2.RowCount
            Grid_Current_DataDataSet.IGDATA_Main.Rows.Add(NewGCRowMain)
            ' Update sends the table's pending insert to the database. The table is pushed here,
            ' before any line rows are touched.
            Me.IGDATA_MainTableAdapter.Update(Me.Grid_Current_DataDataSet.IGDATA_Main)
        End If
        If Not (GCRowMain Is Nothing) Then
            GCRowMain.Pdesc = Prdesc.Text
            GCRowMain.Method = Methods.SelectedIndex
            GCRowMain.Method_Txt = Methods.Text
            GCRowMain.Lines = NOL
            GCRowMain.Npelines = LDGV2.RowCount
            Me.IGDATA_MainTableAdapter.Update(Me.Grid_Current_DataDataSet.IGDATA_Main)
        End If

        For no As Integer = 1 To NOL
            EnteredID = Prid.Text & "-" & Trim(Str(no))
            GCRow = Grid_Current_DataDataSet.IGDATA.FindByPid(EnteredID)
            If GCRow Is Nothing Then
                NewGCRow = Grid_Current_DataDataSet.IGDATA.NewIGDATARow()
                NewGCRow.Pid = EnteredID
                NewGCRow.Pid_print = Prid.Text
                NewGCRow.Dod = DL.Text
                NewGCRow.Pdesc = Prdesc.Text
                NewGCRow.Method = Methods.SelectedIndex
                NewGCRow.Method_Text = Methods.Text
                NewGCRow.Rgt = RgT.Text
                NewGCRow.GCR = GCR.Text
                NewGCRow.GCI = GCI.Text
                NewGCRow.GCM = GCM.Text
                NewGCRow.GCPA = GCPA.Text
                NewGCRow.Rs1 = RS1.Text
                NewGCRow.Rs2 = RS2.Text
                NewGCRow.Rs3 = RS3.Text
                NewGCRow.Lines = NOL
                NewGCRow.Nlines = NLines.SelectedIndex
                ' TMagReal and TMagImg come from the total values FIrr/FIri and FIer/FIei, so they
                ' are the same on every line row. MagReal and MagImg use the per-line arrays at no
                ' - 1 because the arrays are zero-based while lines count from 1. The format keeps
                ' at least one integer digit and four decimals, e.g. 12.3 becomes "12.3000".
                NewGCRow.TMagReal = Format(find_magnitude(FIrr, FIri), "#######0.0000")
                NewGCRow.TMagImg = Format(find_magnitude(FIer, FIei), "#######0.0000")
                NewGCRow.MagReal = Format(find_magnitude(Irr(no - 1), Iri(no - 1)), "#######0.0000")
                NewGCRow.MagImg = Format(find_magnitude(Ier(no - 1), Iei(no - 1)), "#######0.0000")
                ' Method 0 takes the point number, name, impedances and currents from DGV columns
                ' 0 to 9, in the same order that Prid_SelectedIndexChanged writes them back.
                If Methods.SelectedIndex = 0 Then
                    NewGCRow.FY = "0"
                    NewGCRow.SR = "0"
                    NewGCRow.Ms2no = "0"
                    ' The point number goes to Ms1no under method 0 and to Ms2no under method 1.
                    ' The unused one is "0".
                    NewGCRow.Ms1no = DGV.Rows(no - 1).Cells(0).Value    'point number
                    NewGCRow.Linedesc = DGV.Rows(no - 1).Cells(1).Value  'Line Name
                    NewGCRow.Zer = DGV.Rows(no - 1).Cells(2).Value
                    NewGCRow.Zei = DGV.Rows(no - 1).Cells(3).Value
                    NewGCRow.Zmr = DGV.Rows(no - 1).Cells(4).Value
                    NewGCRow.Zmi = DGV.Rows(no - 1).Cells(5).Value
                    NewGCRow.Irr = DGV.Rows(no - 1).Cells(6).Value
                    NewGCRow.Iri = DGV.Rows(no - 1).Cells(7).Value
                    NewGCRow.Ier = DGV.Rows(no - 1).Cells(8).Value
                    NewGCRow.Iei = DGV.Rows(no - 1).Cells(9).Value
                    'ground clearance function
                    NewGCRow.nopc = "0"
                    NewGCRow.noew = "0"
                    NewGCRow.Rc = "0"
                    NewGCRow.GMR = "0"
                    NewGCRow.Ls = "0"
                    NewGCRow.Rt = "0"
                    NewGCRow.CRc = "0"
                    NewGCRow.CGMR = "0"
                    NewGCRow.GMD = "0"
                    'phase configration
                    NewGCRow.PhaseXZ = "0"
                    NewGCRow.EarthXZ = "0"
                    NewGCRow.Zgr = "0"
                    NewGCRow.Zgi = "0"
                    NewGCRow.Zsr = "0"
                    NewGCRow.Zsi = "0"
                    NewGCRow.Zgmr = "0"
                    NewGCRow.Zgmi = "0"
                End If

                ' Method 1 reads LDGV1 columns 0 to 22, 25 and 26. On load only columns 0 to 12
                ' are written back to LDGV1, while PhaseXZ and EarthXZ feed LDGV2.
                If Methods.SelectedIndex = 1 Then
                    NewGCRow.FY = FY.Text
                    NewGCRow.SR = SR.Text
                    NewGCRow.Ms1no = "0"
                    NewGCRow.Ms2no = LDGV1.Rows(no - 1).Cells(0).Value    'point number
                    NewGCRow.Linedesc = LDGV1.Rows(no - 1).Cells(1).Value  'Line Name
                    NewGCRow.nopc = LDGV1.Rows(no - 1).Cells(2).Value
                    NewGCRow.noew = LDGV1.Rows(no - 1).Cells(3).Value
                    NewGCRow.Rc = LDGV1.Rows(no - 1).Cells(4).Value
                    NewGCRow.GMR = LDGV1.Rows(no - 1).Cells(5).Value
                    NewGCRow.Ls = LDGV1.Rows(no - 1).Cells(6).Value
                    NewGCRow.Rt = LDGV1.Rows(no - 1).Cells(7).Value
                    NewGCRow.Irr = LDGV1.Rows(no - 1).Cells(8).Value
                    NewGCRow.Iri = LDGV1.Rows(no - 1).Cells(9).Value
                    'ground clearance function
                    NewGCRow.CRc = LDGV1.Rows(no - 1).Cells(10).Value
                    NewGCRow.CGMR = LDGV1.Rows(no - 1).Cells(11).Value
                    NewGCRow.GMD = LDGV1.Rows(no - 1).Cells(12).Value
                    'phase configration
                    NewGCRow.PhaseXZ = Mid(ssp(no - 1), 1, Len(ssp(no - 1)) - 1)
                    NewGCRow.EarthXZ = Mid(sse(no - 1), 1, Len(sse(no - 1)) - 1)
                    NewGCRow.Zgr = LDGV1.Rows(no - 1).Cells(13).Value
                    NewGCRow.Zgi = LDGV1.Rows(no - 1).Cells(14).Value
                    NewGCRow.Zsr = LDGV1.Rows(no - 1).Cells(15).Value
                    NewGCRow.Zsi = LDGV1.Rows(no - 1).Cells(16).Value
                    ' Under method 1, Zer/Zei come from LDGV1 columns 17 and 18, while method 0
                    ' takes them from DGV columns 2 and 3.
                    NewGCRow.Zer = LDGV1.Rows(no - 1).Cells(17).Value
                    NewGCRow.Zei = LDGV1.Rows(no - 1).Cells(18).Value
                    NewGCRow.Zgmr = LDGV1.Rows(no - 1).Cells(19).Value
                    NewGCRow.Zgmi = LDGV1.Rows(no - 1).Cells(20).Value
                    NewGCRow.Zmr = LDGV1.Rows(no - 1).Cells(21).Value
                    NewGCRow.Zmi = LDGV1.Rows(no - 1).Cells(22).Value
                    NewGCRow.Ier = LDGV1.Rows(no - 1).Cells(25).Value
                    NewGCRow.Iei = LDGV1.Rows(no - 1).Cells(26).Value
                End If
                ' The new row is added to the local table and written to the database straight
                ' away, so each line is inserted by its own Update call.
                Grid_Current_DataDataSet.IGDATA.Rows.Add(NewGCRow)
                Me.IGDATATableAdapter.Update(Me.Grid_Current_DataDataSet.IGDATA)
                ' confirmation keeps the message of the last line processed. If NOL is 0, the
                ' message box shows whatever confirmation held before.
                confirmation = "New Record Saved"
            End If
            ' An existing line row gets the same fields as a new one except Pid, which is its key
            ' and stays unchanged.
            If Not (GCRow Is Nothing) Then
                GCRow.Pid_print = Prid.Text
                GCRow.Dod = DL.Text
                GCRow.Pdesc = Prdesc.Text
                GCRow.Method = Methods.SelectedIndex
                GCRow.Method_Text = Methods.Text
                GCRow.Rgt = RgT.Text
                GCRow.GCR = GCR.Text
                GCRow.GCI = GCI.Text
                GCRow.GCM = GCM.Text
                GCRow.GCPA = GCPA.Text
                GCRow.Rs1 = RS1.Text
                GCRow.Rs2 = RS2.Text
                GCRow.Rs3 = RS3.Text
                GCRow.Lines = NOL
                GCRow.Nlines = NLines.SelectedIndex
                GCRow.TMagReal = Format(find_magnitude(FIrr, FIri), "#######0.0000")
                GCRow.TMagImg = Format(find_magnitude(FIer, FIei), "#######0.0000")
                GCRow.MagReal = Format(find_magnitude(Irr(no - 1), Iri(no - 1)), "#######0.0000")
                GCRow.MagImg = Format(find_magnitude(Ier(no - 1), Iei(no - 1)), "#######0.0000")
                If Methods.SelectedIndex = 0 Then
                    GCRow.FY = "0"
                    GCRow.SR = "0"
                    GCRow.Ms2no = "0"
                    GCRow.Ms1no = DGV.Rows(no - 1).Cells(0).Value    'point number
                    GCRow.Linedesc = DGV.Rows(no - 1).Cells(1).Value  'Line Name
                    GCRow.Zer = DGV.Rows(no - 1).Cells(2).Value
                    GCRow.Zei = DGV.Rows(no - 1).Cells(3).Value
                    GCRow.Zmr = DGV.Rows(no - 1).Cells(4).Value
                    GCRow.Zmi = DGV.Rows(no - 1).Cells(5).Value
                    GCRow.Irr = DGV.Rows(no - 1).Cells(6).Value
                    GCRow.Iri = DGV.Rows(no - 1).Cells(7).Value
                    GCRow.Ier = DGV.Rows(no - 1).Cells(8).Value
                    GCRow.Iei = DGV.Rows(no - 1).Cells(9).Value
                    'ground clearance function
                    GCRow.nopc = "0"
                    GCRow.noew = "0"
                    GCRow.Rc = "0"
                    GCRow.GMR = "0"
                    GCRow.Ls = "0"
                    GCRow.Rt = "0"
                    GCRow.CRc = "0"
                    GCRow.CGMR = "0"
                    GCRow.GMD = "0"
                    'phase configration
                    GCRow.PhaseXZ = "0"
                    GCRow.EarthXZ = "0"
                    GCRow.Zgr = "0"
                    GCRow.Zgi = "0"
                    GCRow.Zsr = "0"
                    GCRow.Zsi = "0"
                    GCRow.Zgmr = "0"
                    GCRow.Zgmi = "0"
                End If

                If Methods.SelectedIndex = 1 Then
                    GCRow.FY = FY.Text
                    GCRow.SR = SR.Text
                    GCRow.Ms1no = "0"
                    GCRow.Ms2no = LDGV1.Rows(no - 1).Cells(0).Value    'point number
                    GCRow.Linedesc = LDGV1.Rows(no - 1).Cells(1).Value  'Line Name
                    GCRow.nopc = LDGV1.Rows(no - 1).Cells(2).Value
                    GCRow.noew = LDGV1.Rows(no - 1).Cells(3).Value
                    GCRow.Rc = LDGV1.Rows(no - 1).Cells(4).Value
                    GCRow.GMR = LDGV1.Rows(no - 1).Cells(5).Value
                    GCRow.Ls = LDGV1.Rows(no - 1).Cells(6).Value
                    GCRow.Rt = LDGV1.Rows(no - 1).Cells(7).Value
                    GCRow.Irr = LDGV1.Rows(no - 1).Cells(8).Value
                    GCRow.Iri = LDGV1.Rows(no - 1).Cells(9).Value
                    'ground clearance function
                    GCRow.CRc = LDGV1.Rows(no - 1).Cells(10).Value
                    GCRow.CGMR = LDGV1.Rows(no - 1).Cells(11).Value
                    GCRow.GMD = LDGV1.Rows(no - 1).Cells(12).Value
                    'phase configration
                    GCRow.PhaseXZ = Mid(ssp(no - 1), 1, Len(ssp(no - 1)) - 1)
                    GCRow.EarthXZ = Mid(sse(no - 1), 1, Len(sse(no - 1)) - 1)
                    GCRow.Zgr = LDGV1.Rows(no - 1).Cells(13).Value
                    GCRow.Zgi = LDGV1.Rows(no - 1).Cells(14).Value
                    GCRow.Zsr = LDGV1.Rows(no - 1).Cells(15).Value
                    GCRow.Zsi = LDGV1.Rows(no - 1).Cells(16).Value
                    GCRow.Zer = LDGV1.Rows(no - 1).Cells(17).Value
                    GCRow.Zei = LDGV1.Rows(no - 1).Cells(18).Value
                    GCRow.Zgmr = LDGV1.Rows(no - 1).Cells(19).Value
                    GCRow.Zgmi = LDGV1.Rows(no - 1).Cells(20).Value
                    GCRow.Zmr = LDGV1.Rows(no - 1).Cells(21).Value
                    GCRow.Zmi = LDGV1.Rows(no - 1).Cells(22).Value
                    GCRow.Ier = LDGV1.Rows(no - 1).Cells(25).Value
                    GCRow.Iei = LDGV1.Rows(no - 1).Cells(26).Value
                End If
                ' The whole IGDATA table is pushed once per updated line, so earlier lines'
                ' changes are already saved by then.
                Me.IGDATATableAdapter.Update(Me.Grid_Current_DataDataSet.IGDATA)
                confirmation = "Current Record Record Updated"
            End If
        Next
        ' Only the message set for the last line processed is shown. The result of the OK-only box
        ' is stored in ok.
        ok = MsgBox(confirmation, MsgBoxStyle.OkOnly, "Grid Current Calculations\Confirmation")
    End Sub
    ''' <summary>
    ''' Clears the form and reloads Prid's list with the first column of every row in
    ''' BindingSource2. The pink background signals that a selection is now expected.
    ''' </summary>
    Private Sub Open_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Open_Button.Click
        Dim RowIndex As Integer
        Dim Grid_Current_DataDataSetRow As DataRowView
        clear_data()
        Prid.Items.Clear()
        Prid.BackColor = Color.White
        Prid.Focus()
        ' With an empty source, the error is shown and Prid stays empty and white.
        If BindingSource2.Count = 0 Then
            ok = MsgBox("File is Empty", MsgBoxStyle.OkOnly, "Grid Current Calculator\Error")
        Else
            Prid.Items.Clear()
            ' The loop reads Current and then advances, so it must start at the first row. Count
            ' iterations visit each row once.
            BindingSource2.MoveFirst()
            For RowIndex = 1 To BindingSource2.Count
                Grid_Current_DataDataSetRow = BindingSource2.Current
                Prid.Items.Add(Grid_Current_DataDataSetRow.Item(0))
                BindingSource2.MoveNext()
            Next
            Prid.BackColor = Color.LightPink
            GCTBC.SelectTab(0)
        End If
    End Sub

    ''' <summary>
    ''' Loads the chosen project back into the grids and then recalculates. main_record is not
    ''' checked for Nothing, so Prid.Text must match an existing IGDATA_Main row or reading .Lines
    ''' raises a NullReferenceException.
    ''' </summary>
    Private Sub Prid_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Prid.SelectedIndexChanged
        Dim main_record As Grid_Current_DataDataSet.IGDATA_MainRow
        Dim record As Grid_Current_DataDataSet.IGDATARow
        Dim EnteredID As String
        Dim line_count As Integer
        Dim no As Integer

        main_record = Grid_Current_DataDataSet.IGDATA_Main.FindByPid(Prid.Text)
        ' Val turns the stored text into a number. Text that is not numeric gives 0, and then no
        ' line rows are read.
        line_count = Val(main_record.Lines)
        recs = Val(main_record.Npelines)
        Methods.SelectedIndex = Val(main_record.Method)

        ' Method 0 writes each line row back into DGV row no - 1, so DGV must already have at
        ' least line_count rows.
        If Methods.SelectedIndex = 0 Then
            For no = 1 To line_count
                EnteredID = Prid.Text & "-" & Trim(Str(no))
                record = Grid_Current_DataDataSet.IGDATA.FindByPid(EnteredID)

                ' These project-level fields are saved the same on every line row, so overwriting
                ' them on each pass leaves the same values.
                DL.Text = record.Dod
                Prdesc.Text = record.Pdesc
                RgT.Text = record.Rgt
                NLines.SelectedIndex = Val(record.Nlines)
                DGV.Rows(no - 1).Cells(0).Value = record.Ms1no    'point number
                DGV.Rows(no - 1).Cells(1).Value = record.Linedesc  'Line Name
                DGV.Rows(no - 1).Cells(2).Value = record.Zer
                DGV.Rows(no - 1).Cells(3).Value = record.Zei
                DGV.Rows(no - 1).Cells(4).Value = record.Zmr
                DGV.Rows(no - 1).Cells(5).Value = record.Zmi
                DGV.Rows(no - 1).Cells(6).Value = record.Irr
                DGV.Rows(no - 1).Cells(7).Value = record.Iri
                DGV.Rows(no - 1).Cells(8).Value = record.Ier
                DGV.Rows(no - 1).Cells(9).Value = record.Iei
            Next
        End If

        If Methods.SelectedIndex = 1 Then
            ' wire_row must be reset before the loop so that the first line's conductors start at
            ' LDGV2 row 0.
            wire_row = 0
            For no = 1 To line_count
                EnteredID = Prid.Text & "-" & Trim(Str(no))
                record = Grid_Current_DataDataSet.IGDATA.FindByPid(EnteredID)
                DL.Text = record.Dod
                Prdesc.Text = record.Pdesc
                ' The row count saved as Npelines is restored before fill_phase_earth writes into
                ' those rows, and Check_Errors_3 checks those rows.
                LDGV2.RowCount = recs
                ' NOLPE is given the same restored conductor row count as LDGV2.
                NOLPE = recs
                RgT.Text = record.Rgt
                NLines.SelectedIndex = Val(record.Nlines)
                FY.Text = record.FY
                SR.Text = record.SR
                ' Columns 0 to 12 mirror the positions save_records reads for method 1.
                LDGV1.Rows(no - 1).Cells(0).Value = record.Ms2no       'point number
                LDGV1.Rows(no - 1).Cells(1).Value = record.Linedesc   'Line Name
                LDGV1.Rows(no - 1).Cells(2).Value = record.nopc
                LDGV1.Rows(no - 1).Cells(3).Value = record.noew
                LDGV1.Rows(no - 1).Cells(4).Value = record.Rc
                LDGV1.Rows(no - 1).Cells(5).Value = record.GMR
                LDGV1.Rows(no - 1).Cells(6).Value = record.Ls
                LDGV1.Rows(no - 1).Cells(7).Value = record.Rt
                LDGV1.Rows(no - 1).Cells(8).Value = record.Irr
                LDGV1.Rows(no - 1).Cells(9).Value = record.Iri
                'ground clearance function
                LDGV1.Rows(no - 1).Cells(10).Value = record.CRc
                LDGV1.Rows(no - 1).Cells(11).Value = record.CGMR
                LDGV1.Rows(no - 1).Cells(12).Value = record.GMD
                'phase configration
                ssp(no - 1) = record.PhaseXZ
                sse(no - 1) = record.EarthXZ
                ' nopc and noew give the number of phase conductors and earth wires, which sets
                ' how many value pairs fill_phase_earth reads from each string.
                fill_phase_earth(no, ssp(no - 1), sse(no - 1), Val(record.nopc), Val(record.noew))
            Next
        End If
        ' The checks run in order, and each sets chk to 1 on an error, which ends the handler
        ' before any calculation. chk is reset to 0 before each check so an earlier failure cannot
        ' block the next one. Method 0 uses check_Errors_2, do_calculations_1 and results_1.
        If Methods.SelectedIndex = 0 Then
            chk = 0
            check_Errors_1()
            If chk = 1 Then Exit Sub
            chk = 0
            check_Errors_2()
            If chk = 1 Then Exit Sub
            do_calculations_1()
            results_1()
        End If
        ' Method 1 shares check_Errors_1 but then uses Check_Errors_3, do_calculations_2 and
        ' results_2.
        If Methods.SelectedIndex = 1 Then
            chk = 0
            check_Errors_1()
            If chk = 1 Then Exit Sub
            chk = 0
            Check_Errors_3()
            If chk = 1 Then Exit Sub
            do_calculations_2()
            results_2()
        End If
    End Sub
    ''' <summary>
    ''' Writes one LDGV2 row per conductor for line LNO: cell 0 holds the line number, cell 1 a
    ''' label, and cells 2 and 3 one value pair. With wire_row = 0, NP = 2 and NE = 1, rows 0 and 1
    ''' get the phase conductors, row 2 the earth wire, and wire_row ends at 3.
    ''' </summary>
    Private Sub fill_phase_earth(ByVal LNO As Integer, ByVal PhaseXZ As String, ByVal EarthXZ As String, ByVal NP As Integer, ByVal NE As Integer)
        Dim no As Integer
        Dim ss(), ee() As String
        Dim k As Integer
        ' PhaseXZ holds two comma-separated values per phase conductor, read in pairs. With
        ' PhaseXZ = "1,2,3,4" and NP = 2, conductor 1 gets 1 and 2 and conductor 2 gets 3 and 4.
        ' PhaseXZ needs at least 2*NP entries and EarthXZ at least 2*NE, or ss(k) / ee(k) goes
        ' out of range.
        ss = PhaseXZ.Split(New Char() {","c})
        ee = EarthXZ.Split(New Char() {","c})
        k = 0
        For no = 1 To NP
            ' Rows are written at wire_row, which persists across calls, so each line's
            ' conductors follow the previous line's. LDGV2 must already have at least wire_row +
            ' NP + NE rows.
            LDGV2.Rows(wire_row).Cells(0).Value = LNO
            LDGV2.Rows(wire_row).Cells(1).Value = "Phase Conductor-" & Trim(Str(no))      'point number
            LDGV2.Rows(wire_row).Cells(2).Value = ss(k)
            k = k + 1

            LDGV2.Rows(wire_row).Cells(3).Value = ss(k)
            k = k + 1
            wire_row = wire_row + 1
        Next
        ' k restarts at 0 because earth pairs are read from their own array, ee.
        k = 0
        For no = 1 To NE
            LDGV2.Rows(wire_row).Cells(0).Value = LNO
            LDGV2.Rows(wire_row).Cells(1).Value = "Earth Wire-" & Trim(Str(no))      'point number
            LDGV2.Rows(wire_row).Cells(2).Value = ee(k)
            k = k + 1
            LDGV2.Rows(wire_row).Cells(3).Value = ee(k)
            k = k + 1
            wire_row = wire_row + 1
        Next
    End Sub

    ''' <summary>
    ''' Deletes only after three guards pass: the source has rows, Prid is not empty, and a main row
    ''' exists for the id. Only then are the rows removed and the form and id list cleared.
    ''' </summary>
    Private Sub Delete_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Delete_Button.Click
        If Me.BindingSource2.Count = 0 Then
            ok = MsgBox("File is Empty", MsgBoxStyle.OkOnly, "Grid Current Calculator\Error")
            Prid.BackColor = Color.White
            Prid.Focus()
        Else
            If Prid.Text = "" Then
                ok = MsgBox("Empty Record can not be deleted", MsgBoxStyle.OkOnly, "Grid Current Calculator\Error")
                Prid.BackColor = Color.White
                Prid.Focus()
            Else
                Dim GCRowMain As Grid_Current_DataDataSet.IGDATA_MainRow
                GCRowMain = Me.Grid_Current_DataDataSet.IGDATA_Main.FindByPid(Prid.Text)
                If GCRowMain Is Nothing Then
                    ok = MsgBox("Record does not exists", MsgBoxStyle.OkOnly, "Grid Current Calculator\Error")
                Else
                    delete_records()
                    clear_data()
                    Prid.Items.Clear()
                    Prid.BackColor = Color.White
                    Prid.Focus()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deletes the project's main row, then every line row found under its keys. Each deletion is
    ''' pushed to the database at once through the table's Update. line_count starts at NOL and is
    ''' used as is only when no main row is found.
    ''' </summary>
    Private Sub delete_records()
        Dim record As Grid_Current_DataDataSet.IGDATARow
        Dim GCRowMain As Grid_Current_DataDataSet.IGDATA_MainRow
        Dim EnteredID As String
        Dim no As Integer
        Dim line_count As Integer = NOL
        GCRowMain = Me.Grid_Current_DataDataSet.IGDATA_Main.FindByPid(Prid.Text)
        If Not GCRowMain Is Nothing Then
            line_count = Val(GCRowMain.Lines)
            ' Delete marks the row for removal in the DataSet, and the Update that follows sends
            ' the deletion to the database.
            GCRowMain.Delete()
            Me.IGDATA_MainTableAdapter.Update(Me.Grid_Current_DataDataSet.IGDATA_Main)
        End If

        ' Line rows are looked up with the line count saved in the project's main row, whatever
        ' the form's count is now.
        For no = 1 To line_count
            EnteredID = Prid.Text & "-" & Trim(Str(no))
            record = Grid_Current_DataDataSet.IGDATA.FindByPid(EnteredID)
            If Not record Is Nothing Then
                record.Delete()
                Me.IGDATATableAdapter.Update(Me.Grid_Current_DataDataSet.IGDATA)
                ' confirmation is set only when a line row is found. Otherwise the previous
                ' message is shown.
                confirmation = "Current Record Record Deleted"
            End If
        Next
        ' The confirmation message is shown once, after all line rows are handled.
        ok = MsgBox(confirmation, MsgBoxStyle.OkOnly, "Grid Current Calculations\Confirmation")
    End Sub

End Class
