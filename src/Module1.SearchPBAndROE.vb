Partial Module Module1

    ''' <summary>
    ''' Applies the price-to-book choice from ComboBox10. Indices 0 to 8 keep rows below a threshold
    ''' and 9 to 18 keep rows above one. Any other index, such as -1 when nothing is selected,
    ''' matches no case and leaves the grids as they were.
    ''' </summary>
    Public Sub SelectSearchPB() 'Select PB Ratio In Drop Down List
        ' With errors resumed, no exception leaves this method. Each following step runs whether
        ' or not an earlier one failed.
        On Error Resume Next
        ' Form1 here is the default form instance, so only that instance's controls are read and
        ' updated.
        Select Case Form1.ComboBox10.SelectedIndex
            ' Indices 0 to 8 use rising thresholds, so each later choice keeps every row an
            ' earlier one kept, plus more. These are plain "less than" tests, so zero and negative
            ' ratios pass every one of them, while a row with an empty ratio fails them all.
            ' Example: a row at 0.6 fails indices 0 and 1, then passes index 2 (below 0.75) and
            ' every index after it up to 8.
            Case 0
                ' A new view is built on every search, so the previous filter never carries over.
                ' The view only hides rows; the table in dt2 keeps all of them for the next
                ' search.
                dv = New DataView(dt2(EXCHANGE))
                ' Column names containing a slash or spaces must be bracketed in a filter
                ' expression. Comparisons are strict, so a row exactly at a threshold such as 0.25
                ' shows up in neither the "below" list nor the "above" list. Numeric literals in
                ' the expression use a dot as the decimal separator whatever the current culture.
                dv.RowFilter = ("[Price/Book Value] < 0.25")
                ' Both grids are bound to the same view, so they always show the same rows, and a
                ' sort applied to the view appears in both.
                Form1.DataGridView1.DataSource = dv
                ' If this line raises an error, it is resumed, so the second grid stays on its
                ' earlier source while the first grid already shows the new rows.
                Form1.DataGridView2.DataSource = dv
                ' In every case of all three searches, the two label-clearing calls run after both
                ' grids are rebound and before the row count is read.
                ClearLabels2()
                ClearLabels3()
                ' This is read only after DataSource is set, so it counts the rows of the new
                ' filter rather than the previous one.
                NumberOfRecords = Form1.DataGridView1.RowCount
                ' The minus one discounts the blank new-record row a grid shows when it allows
                ' adding rows. Example: 40 matching rows give RowCount 41 and the label shows 40,
                ' and no matches give 1 and a label of 0. The integer is turned into text by
                ' implicit conversion.
                Form1.Label139.Text = NumberOfRecords - 1
                ' Called once dv and both grids already hold the new filter and the count label is
                ' set.
                LoadSearchDataTable()
                ' In every branch here and in the two searches below, ColumnAverages is the last
                ' call and comes after LoadSearchDataTable. A new case should keep that order so
                ' it acts like the others.
                ColumnAverages()
                ' A Visual Basic case never falls through to the next one, so reaching the next
                ' Case line would also end the Select. This line only makes the exit explicit.
                Exit Select
            ' Indices 1 to 8 repeat case 0 step for step and differ only in the threshold: 0.5,
            ' 0.75, 1.0, 2.0, 3.0, 5.0, 7.5 and 10. A change to the shared steps has to be made by
            ' hand in all 19 cases.
            Case 1
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("[Price/Book Value] < 0.5")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 2
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("[Price/Book Value] < 0.75")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 3
                dv = New DataView(dt2(EXCHANGE))
                ' This threshold is the same as the one for index 13 (above 1.0). A row at exactly
                ' 1.0 is in neither list, and any other non-empty value is in exactly one of the
                ' two.
                dv.RowFilter = ("[Price/Book Value] < 1.0")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 4
                dv = New DataView(dt2(EXCHANGE))
                ' Above 1.0 the steps widen to 2, 3, 5, 7.5 and then 10, so the gap between
                ' neighbouring choices grows as the threshold rises.
                dv.RowFilter = ("[Price/Book Value] < 2.0")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 5
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("[Price/Book Value] < 3.0")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 6
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("[Price/Book Value] < 5.0")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 7
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("[Price/Book Value] < 7.5")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 8
                dv = New DataView(dt2(EXCHANGE))
                ' The integer literal 10 is compared by number, so it works the same as 10.0
                ' would.
                dv.RowFilter = ("[Price/Book Value] < 10")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            ' Index 9 is the only "above" choice that has no matching "below" choice. From index
            ' 10 on, index i uses the threshold of index i minus 10, so index 10 pairs with index
            ' 0 at 0.25 and index 18 pairs with index 8 at 10.
            Case 9
                dv = New DataView(dt2(EXCHANGE))
                ' The "> 0" test leaves out zero, negative and empty values, so this choice is not
                ' an unfiltered list of every row.
                dv.RowFilter = ("[Price/Book Value] > 0")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            ' The "above" choices get smaller as the index grows: each later index keeps only some
            ' of the rows the one before it kept, so index 18 returns the fewest rows.
            Case 10
                dv = New DataView(dt2(EXCHANGE))
                ' Example: a row at 0.26 passes this filter and index 9. Among the "below" choices
                ' it fails index 0 and passes indices 1 to 8.
                dv.RowFilter = ("[Price/Book Value] > 0.25")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 11
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("[Price/Book Value] > 0.5")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 12
                dv = New DataView(dt2(EXCHANGE))
                ' Example: a row at 0.8 passes this filter and indices 9 to 11, but fails indices
                ' 13 to 18. Among the "below" choices it passes only indices 3 to 8.
                dv.RowFilter = ("[Price/Book Value] > 0.75")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 13
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("[Price/Book Value] > 1.0")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 14
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("[Price/Book Value] > 2.0")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 15
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("[Price/Book Value] > 3.0")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 16
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("[Price/Book Value] > 5.0")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 17
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("[Price/Book Value] > 7.5")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 18
                dv = New DataView(dt2(EXCHANGE))
                ' A row at exactly 10 is left out both here and by index 8 (below 10).
                dv.RowFilter = ("[Price/Book Value] > 10")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                ' There is no Case Else, so an index outside 0 to 18 leaves dv and NumberOfRecords
                ' as they were, not just the grids.
                Exit Select
        End Select

    End Sub

    ''' <summary>
    ''' Same flow as SelectSearchPB, driven by ComboBox11. Indices 0 to 9 keep ROE below a threshold
    ''' and 10 to 20 keep it above one. Any other index changes nothing.
    ''' </summary>
    Public Sub SelectSearchROE() 'Select ROE in Drop Down List
        On Error Resume Next
        ' The selected index is read once here, and only one case runs. Indices 0 to 9 keep ROE
        ' below 2, 5, 7.5, 10, 15, 20, 30, 50, 75 and 100, in that order.
        Select Case Form1.ComboBox11.SelectedIndex
            ' A negative ROE passes this choice and every other "below" choice. A row with no ROE
            ' value passes none of them.
            Case 0
                ' If building the new view raises an error, it is resumed and dv keeps the view
                ' from the previous search. The filter on the next line is then set on that older
                ' view.
                dv = New DataView(dt2(EXCHANGE))
                ' ROE in the filter text names the table column, not the module variable of the
                ' same name. It needs no brackets because the name has no spaces or symbols.
                dv.RowFilter = ("ROE < 2")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                ' This method and both other searches all write NumberOfRecords, so after any of
                ' them it holds the count from whichever search ran last.
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            ' Indices 1 to 20 copy case 0 and differ only in the comparison sign and the
            ' threshold. A change to the shared steps has to go into all 21 cases.
            Case 1
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("ROE < 5")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 2
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("ROE < 7.5")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 3
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("ROE < 10")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 4
                dv = New DataView(dt2(EXCHANGE))
                ' The ROE thresholds rise in small steps up to 20 and then jump to 30, 50, 75 and
                ' 100. The "above" list from index 11 uses the same values.
                dv.RowFilter = ("ROE < 15")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 5
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("ROE < 20")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 6
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("ROE < 30")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 7
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("ROE < 50")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 8
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("ROE < 75")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 9
                dv = New DataView(dt2(EXCHANGE))
                ' 100 is the largest "below" threshold. Example: a row at exactly 100 fails this
                ' test, passes indices 10 to 19 and fails index 20.
                dv.RowFilter = ("ROE < 100")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            ' From index 11 on, index i uses the threshold of index i minus 11, so index 11 pairs
            ' with index 0 at 2 and index 20 pairs with index 9 at 100. The offset is 11 here, not
            ' the 10 used in SelectSearchPB, because the ROE list has ten "below" choices instead
            ' of nine.
            Case 10
                dv = New DataView(dt2(EXCHANGE))
                ' The "> 0" test leaves out zero, negative and empty ROE values.
                dv.RowFilter = ("ROE > 0")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 11
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("ROE > 2")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 12
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("ROE > 5")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 13
                dv = New DataView(dt2(EXCHANGE))
                ' Example: an ROE of 8 passes indices 10 to 13 and fails indices 14 to 20. Among
                ' the "below" choices it fails indices 0 to 2 and passes indices 3 to 9.
                dv.RowFilter = ("ROE > 7.5")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 14
                dv = New DataView(dt2(EXCHANGE))
                ' An ROE of exactly 10 is in neither this choice nor index 3 (below 10).
                dv.RowFilter = ("ROE > 10")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 15
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("ROE > 15")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 16
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("ROE > 20")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 17
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("ROE > 30")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 18
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("ROE > 50")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 19
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("ROE > 75")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
            Case 20
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = ("ROE > 100")
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
                Exit Select
        End Select

    End Sub

    ''' <summary>
    ''' Keeps rows whose price is above their own 50-day moving average, comparing the two columns
    ''' row by row. No combo box is read, so this runs the same way every time it is called.
    ''' </summary>
    Public Sub Search50DayMovAvg01() 'Search Criteria - Price greater than 50 day moving average
        ' Errors are resumed here as well. With no Select, no index can skip the work, so every
        ' call rebuilds the view and rebinds both grids.
        On Error Resume Next
        ' Replacing dv drops any PB or ROE filter that was in place, so this search never combines
        ' with a choice made in the combo boxes.
        dv = New DataView(dt2(EXCHANGE))
        ' A row where either column is empty fails the comparison and is left out.
        dv.RowFilter = ("[Price] > [50 Day Moving Average]")
        ' Example: a row with Price 12.40 and a 50 day average of 11.90 is kept. A row where both
        ' values are 12.40 is not, because the test is strict.
        Form1.DataGridView1.DataSource = dv
        Form1.DataGridView2.DataSource = dv
        ClearLabels2()
        ClearLabels3()
        ' The count and the label follow the same steps as the combo box searches, so the label
        ' has the same meaning whichever search ran last.
        NumberOfRecords = Form1.DataGridView1.RowCount
        Form1.Label139.Text = NumberOfRecords - 1
        LoadSearchDataTable()
        ' As in the other two methods, ColumnAverages runs last, after the view, both grids and
        ' the count have been updated.
        ColumnAverages()
    End Sub

End Module
