' Filters the exchange data table by its Dividend Cover column according to the choice in
' ComboBox8, and shows the result. SelectSearchDC builds a new DataView over dt2(EXCHANGE), sets a
' single threshold comparison as its RowFilter, and binds that one view to both DataGridView1 and
' DataGridView2. It then clears two groups of labels, writes a row count to Label139, and calls
' LoadSearchDataTable and then ColumnAverages once the grids hold the filtered rows. The
' module-level dv is replaced on every call, so any earlier view is no longer bound to the grids.
Imports System.Math
Imports System.Data.OleDb
Partial Module Module1



    ''' <summary>
    ''' Each index from 0 to 18 runs the same sequence of steps and differs only in the filter
    ''' string. Indices 0 to 8 keep rows below a threshold, and indices 9 to 18 keep rows above one.
    ''' </summary>
    Public Sub SelectSearchDC()

        ' Any error in a step is skipped and execution continues with the next statement, so a
        ' failed filter or binding still lets the later label updates and calls run, and no error
        ' reaches the caller.
        On Error Resume Next

        ' An index of -1 (nothing selected) or above 18 matches no case, so the grids, labels and
        ' dv keep whatever the previous call left.
        Select Case Form1.ComboBox8.SelectedIndex

            Case 0
                ' A fresh view is built from dt2 indexed by EXCHANGE on every call, so the filter
                ' never stacks on an earlier one and always starts from the full table.
                dv = New DataView(dt2(EXCHANGE))
                ' The comparison is strict, so a row whose Dividend Cover is exactly 0.25 is left
                ' out here, and it is also left out by the greater-than case that uses the same
                ' number.
                dv.RowFilter = "[Dividend Cover] < 0.25"
                ' Both grids are bound to the same view, so they always list the same filtered
                ' rows.
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ' The two label groups are cleared before the new count is written and the
                ' follow-up calls run.
                ClearLabels2()
                ClearLabels3()
                ' RowCount is read after the binding, so it reflects the filtered view. The label
                ' then shows one less than that count; for example, 51 grid rows display as 50.
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = CStr(NumberOfRecords - 1)
                ' These two calls come last, after the grids and NumberOfRecords already reflect
                ' the new filter.
                LoadSearchDataTable()
                ColumnAverages()
            Case 1
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Cover] < 0.5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = CStr(NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()
            Case 2
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Cover] < 0.75"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = CStr(NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()
            Case 3
                dv = New DataView(dt2(EXCHANGE))
                ' Thresholds rise case by case: 0.25, 0.5, 0.75, 1, 2, 3, 5, 7.5 and 10. Each
                ' later less-than case therefore keeps every row that an earlier one kept.
                dv.RowFilter = "[Dividend Cover] < 1"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = CStr(NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()
            Case 4
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Cover] < 2"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = CStr(NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()
            Case 5
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Cover] < 3"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = CStr(NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()
            Case 6
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Cover] < 5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = CStr(NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()
            Case 7
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Cover] < 7.5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = CStr(NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()
            Case 8
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Cover] < 10"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = CStr(NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()


            ' Cases 9 to 18 mirror cases 0 to 8 with greater-than, and they add a threshold of 0
            ' that the less-than side lacks.
            Case 9
                dv = New DataView(dt2(EXCHANGE))
                ' Because the test is strictly greater than zero, rows with a zero or negative
                ' Dividend Cover are excluded. For example, a cover of 0 fails this case but
                ' passes case 0.
                dv.RowFilter = "[Dividend Cover] > 0"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = CStr(NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()
            Case 10
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Cover] > 0.25"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = CStr(NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()
            Case 11
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Cover] > 0.5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = CStr(NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()
            Case 12
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Cover] > 0.75"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = CStr(NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            ' Case 13 and case 3 split on 1: a cover of 0.9 appears only under case 3, a cover of
            ' 1.1 only under case 13, and a cover of exactly 1 under neither.
            Case 13
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Cover] > 1"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = CStr(NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()
            Case 14
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Cover] > 2"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = CStr(NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()
            Case 15
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Cover] > 3"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = CStr(NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()
            Case 16
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Cover] > 5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = CStr(NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()
            Case 17
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Cover] > 7.5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = CStr(NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()
            Case 18
                dv = New DataView(dt2(EXCHANGE))
                ' This is the highest threshold. Since thresholds rise with the index, each later
                ' greater-than case keeps only rows that an earlier one kept, so case 18 yields
                ' the smallest set on this side.
                dv.RowFilter = "[Dividend Cover] > 10"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = CStr(NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()
        End Select

    End Sub


End Module
