' Filters the table picked by EXCHANGE down to rows whose PEG value lies below or above a
' threshold chosen in ComboBox3, and shows the result in two grids. Each branch builds a fresh
' DataView with one comparison and binds it to DataGridView1 and DataGridView2. It then clears two
' label groups, stores the grid's row count in the shared NumberOfRecords and shows one less in
' Label139. Finally it calls LoadSearchDataTable and ColumnAverages. The view is kept in the
' shared dv field, so other code that reads dv sees the latest filter; indexes 0 to 8 set upper
' bounds and 9 to 18 set lower bounds.
Partial Module Module1

    ''' <summary>
    ''' Runs one branch per combo index. An index of -1 (nothing selected) or above 18 matches no
    ''' Case, so the grids, labels, NumberOfRecords and dv keep their previous state.
    ''' </summary>
    Public Sub SelectSearchPEG()
        ' With this in force, any statement that throws is skipped and the next one still runs.
        ' For example, if dt2(EXCHANGE) throws, dv is not reassigned, and the lines after it work
        ' on whatever view dv held before.
        On Error Resume Next
        Select Case Form1.ComboBox3.SelectedIndex
            Case 0
                ' A new view is built each time rather than changing the old RowFilter. The view
                ' therefore starts unfiltered, and only the comparison set on the next line
                ' applies.
                dv = New DataView(dt2(EXCHANGE))
                ' Comparisons are strict, so a PEG of exactly 0.25 is excluded both here and by
                ' the case 10 filter PEG > 0.25. Negative PEG values pass every upper-bound filter
                ' in cases 0 to 8.
                dv.RowFilter = "PEG < 0.25"
                Form1.DataGridView1.DataSource = dv
                ' Both grids are bound to the same view object, so they list the same filtered
                ' rows.
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                ' NumberOfRecords keeps the grid's full RowCount, and only the label subtracts
                ' one. If the grid reports 26 rows, NumberOfRecords is 26 and Label139 shows 25.
                NumberOfRecords = Form1.DataGridView1.RowCount()
                ' The numeric result is converted implicitly to text for the label.
                Form1.Label139.Text = NumberOfRecords - 1
                ' These two calls come after binding and counting, so any use they make of dv, the
                ' grids or NumberOfRecords reflects the filter just applied.
                LoadSearchDataTable()
                ColumnAverages()
            Case 1
                dv = New DataView(dt2(EXCHANGE))
                ' Each larger upper bound widens the match. A row with PEG 0.4 passes this filter
                ' and every later one up to case 8, but not case 0.
                dv.RowFilter = "PEG < 0.5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount()
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 2
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "PEG < 1"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount()
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 3
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "PEG < 1.5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount()
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 4
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "PEG < 2"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount()
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 5
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "PEG < 3"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount()
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 6
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "PEG < 5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount()
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 7
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "PEG < 7.5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount()
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 8
                dv = New DataView(dt2(EXCHANGE))
                ' This is the last upper-bound case; from index 9 onward the filters keep values
                ' above a bound instead.
                dv.RowFilter = "PEG < 10"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount()
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 9
                dv = New DataView(dt2(EXCHANGE))
                ' Keeps only positive PEG values, so zero and negative ones are dropped, unlike in
                ' the upper-bound cases. The PEG 0.4 row passes this filter and case 10, but fails
                ' case 11 (PEG > 0.5) and every higher bound after it.
                dv.RowFilter = "PEG > 0"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount()
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 10
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "PEG > 0.25"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount()
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 11
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "PEG > 0.5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount()
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 12
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "PEG > 1"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount()
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 13
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "PEG > 1.5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount()
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 14
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "PEG > 2"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount()
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 15
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "PEG > 3"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount()
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 16
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "PEG > 5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount()
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 17
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "PEG > 7.5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount()
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 18
                dv = New DataView(dt2(EXCHANGE))
                ' This is the highest lower bound. A PEG of exactly 10 appears neither here nor
                ' under case 8 (PEG < 10).
                dv.RowFilter = "PEG > 10"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount()
                ' The label always shows RowCount minus one. A grid reporting 1 row therefore
                ' displays 0, and a grid reporting 0 rows displays -1.
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
        End Select
    End Sub

End Module
