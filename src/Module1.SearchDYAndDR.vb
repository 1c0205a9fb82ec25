' Filters the table for the current exchange by its Dividend Yield or Dividend Ratio column, using
' a threshold chosen in a combo box, and shows the result in both grids. Each routine builds a
' fresh DataView over dt2(EXCHANGE), sets a single comparison as its RowFilter, binds that view to
' DataGridView1 and DataGridView2, clears two label groups, writes a row count into Label139, then
' calls LoadSearchDataTable and ColumnAverages. The two routines share the module-level dv and
' NumberOfRecords, so whichever runs last replaces the other's filter rather than combining with
' it. Both read dt2 and EXCHANGE and never change them.
Partial Module Module1


 


    ''' <summary>
    ''' Maps ComboBox6's index to a Dividend Yield filter. Indices 0 to 9 keep rows below 2, 5, 7.5,
    ''' 10, 15, 20, 30, 50, 75 and 100. Index 10 keeps rows above 0. Indices 11 to 20 keep rows
    ''' above the same ten thresholds in the same order, so index 11+k is the "greater than" partner
    ''' of index k.
    ''' </summary>
    Sub SelectSearchDY()

        ' From here on a runtime error in any step moves on to the next statement, so a failure in
        ' one step does not stop the later steps in the same case.
        On Error Resume Next

        ' An index that matches no Case does nothing at all, so the grids, labels and dv keep
        ' their previous state. That includes -1, which the combo box reports when nothing is
        ' selected.
        Select Case Form1.ComboBox6.SelectedIndex
            ' Every case runs the same nine steps and differs only in the filter string.
            Case 0
                ' A new view is built over the whole exchange table each time, so filters never
                ' stack. Choosing index 0 after index 3 gives rows below 2 out of the full table,
                ' not out of the rows below 10.
                dv = New DataView(dt2(EXCHANGE))
                ' The comparison is strict. A yield of exactly 2 fails both this filter and index
                ' 11's "> 2", so it appears under neither.
                dv.RowFilter = "[Dividend Yield] < 2"
                ' Both grids are bound to the same DataView object, so they show the same filtered
                ' rows.
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ' The label groups are cleared before the count and the follow-up calls, so
                ' nothing from the previous filter is left showing.
                ClearLabels2()
                ClearLabels3()
                ' The count is read only after DataSource has been assigned, so it reflects the
                ' newly filtered view rather than the previous one.
                NumberOfRecords = Form1.DataGridView1.RowCount
                ' The label shows one less than the grid's RowCount. A RowCount of 51 is displayed
                ' as 50, and a RowCount of 1 is displayed as 0.
                Form1.Label139.Text = NumberOfRecords - 1
                ' These two calls come last, after dv, both grids and NumberOfRecords already hold
                ' the new filter's state.
                LoadSearchDataTable()
                ColumnAverages()
            Case 1
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Yield] < 5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 2
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Yield] < 7.5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 3
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Yield] < 10"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' Index 4 keeps rows below 15. Each "less than" step widens the previous one, so any
            ' row shown for index 3 also appears here.
            Case 4
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Yield] < 15"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 5
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Yield] < 20"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 6
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Yield] < 30"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' Index 7 is the threshold of 50. The "greater than" partner of this index is index
            ' 18, since 11 + 7 = 18.
            Case 7
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Yield] < 50"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 8
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Yield] < 75"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 9
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Yield] < 100"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' Index 10 keeps rows above 0. It is the only yield case with no "less than" partner,
            ' and it drops rows with a yield of exactly 0.
            Case 10
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Yield] > 0"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' The "greater than" run starts here. Index 11 pairs with index 0 at threshold 2, and
            ' together they cover every yield except exactly 2.
            Case 11
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Yield] > 2"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 12
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Yield] > 5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' Index 13 filters "> 7.5". Subtracting 11 gives index 2, its "< 7.5" partner, and a
            ' yield of 7.5 itself falls in neither.
            Case 13
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Yield] > 7.5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 14
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Yield] > 10"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 15
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Yield] > 15"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 16
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Yield] > 20"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' Each "greater than" step narrows the previous one. A row kept by index 17 (> 30) is
            ' also kept by index 16 (> 20).
            Case 17
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Yield] > 30"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 18
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Yield] > 50"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 19
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Yield] > 75"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' Index 20, above 100, is the last yield option. Any index above it matches no Case
            ' and leaves everything unchanged.
            Case 20
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Yield] > 100"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
        End Select

    End Sub

    ''' <summary>
    ''' Works the same way as the yield search but reads ComboBox7 and filters the Dividend Ratio
    ''' column. Indices 0 to 8 keep rows below 0.25, 0.5, 0.75, 1, 2, 3, 5, 7.5 and 10. Index 9
    ''' keeps rows above 0. Indices 10 to 18 keep rows above those same nine thresholds, so index
    ''' 10+k pairs with index k.
    ''' </summary>
    Sub SelectSearchDR()

        ' As in the yield search, an error in any step moves on to the next statement rather than
        ' leaving the routine.
        On Error Resume Next

        ' This list has nineteen cases where the yield list has twenty-one, so the same index
        ' position means a different threshold here. Index 9 means "> 0" in this list but "< 100"
        ' in the yield list.
        Select Case Form1.ComboBox7.SelectedIndex
            ' Every ratio case repeats the same steps as the yield cases and differs only in the
            ' filter string.
            Case 0
                ' The view is rebuilt from the full exchange table, so a ratio filter replaces any
                ' yield filter applied earlier instead of narrowing it.
                dv = New DataView(dt2(EXCHANGE))
                ' A ratio of exactly 0.25 fails both this "< 0.25" filter and index 10's "> 0.25".
                dv.RowFilter = "[Dividend Ratio] < 0.25"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                ' The count again comes from the grid after rebinding, so Label139 shows the size
                ' of the ratio-filtered view.
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 1
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Ratio] < 0.5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 2
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Ratio] < 0.75"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' Index 3 uses the threshold 1. Its partner is index 13 ("> 1"), and a ratio of
            ' exactly 1 is kept by neither.
            Case 3
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Ratio] < 1"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 4
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Ratio] < 2"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 5
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Ratio] < 3"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 6
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Ratio] < 5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' Index 7 keeps rows below 7.5, which is also the threshold of index 2 in the yield
            ' list, though here it is applied to the ratio column.
            Case 7
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Ratio] < 7.5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 8
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Ratio] < 10"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' Index 9 drops rows with a ratio of exactly 0 and every negative ratio. It is the
            ' only ratio case with no "less than" partner.
            Case 9
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Ratio] > 0"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' The "greater than" run starts here, offset by 10. Index 10 pairs with index 0, and
            ' index 18 pairs with index 8.
            Case 10
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Ratio] > 0.25"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 11
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Ratio] > 0.5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 12
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Ratio] > 0.75"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' Index 13 ("> 1") together with index 3 ("< 1") splits the table around a ratio of 1,
            ' leaving out only rows equal to 1.
            Case 13
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Ratio] > 1"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 14
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Ratio] > 2"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 15
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Ratio] > 3"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 16
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Ratio] > 5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' Index 17 filters "> 7.5". Subtracting 10 gives index 7, its "< 7.5" partner.
            Case 17
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Ratio] > 7.5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' Index 18, above 10, is the last ratio option. Any higher or negative index matches
            ' no Case and leaves the grids and labels as they were.
            Case 18
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Dividend Ratio] > 10"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
        End Select

    End Sub

End Module
