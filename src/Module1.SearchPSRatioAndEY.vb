' Narrows the exchange table to rows whose Price/Sales Ratio or Earnings Yield lies above or below
' a threshold picked in one of two combo boxes, and shows the result. Each of the two procedures
' maps its combo box's SelectedIndex to one RowFilter expression, builds a fresh DataView over
' dt2(EXCHANGE), stores it in dv and binds it to both DataGridView1 and DataGridView2. It then
' clears two label groups, writes a row count to Label139 and calls LoadSearchDataTable and
' ColumnAverages, in that order, once the new view is bound. Because every branch starts a new
' view from the table, a filter chosen in one combo box replaces, rather than adds to, one chosen
' earlier in the other.
Imports System.Data.OleDb
Partial Module Module1


    ''' <summary>
    ''' Applies the Price/Sales Ratio filter chosen in ComboBox4. Indexes 0 to 10 keep rows below
    ''' 0.25, 0.5, 1, 1.5, 2, 3, 5, 10, 20, 50 and 100 in turn; indexes 11 to 22 keep rows above 0,
    ''' 0.25, 0.5, 1, 1.5, 2, 3, 5, 10, 20, 50 and 100. Both comparisons are strict, so a row whose
    ''' ratio is exactly 2 is dropped by index 4 (&lt; 2) and by index 16 (&gt; 2). An index outside
    ''' 0 to 22, such as -1 when nothing is selected, matches no Case and leaves the grids, dv and
    ''' Label139 as they were.
    ''' </summary>
    Sub SelectSearchPSRatio()

        ' With On Error Resume Next any statement that raises an error is skipped and the next one
        ' runs, so a failing step, for example setting RowFilter when the table lacks the column,
        ' does not stop the grids being bound or the later calls being made. If building the view
        ' itself fails, dv keeps its previous view, and the filter and bindings that follow apply
        ' to that one. Nothing reports the error to the caller.
        On Error Resume Next

        ' Every branch below runs the same ten steps and differs only in its RowFilter string, so
        ' a change to the steps has to be made in all 23 branches to keep them alike.
        Select Case Form1.ComboBox4.SelectedIndex
            Case 0
                ' A new view is built over the table each time instead of changing the old view's
                ' RowFilter, so no earlier filter or sort set on the old view carries over; only
                ' the condition on the next line applies.
                dv = New DataView(dt2(EXCHANGE))
                ' The column name is in brackets because it contains a slash, which the filter
                ' syntax would otherwise read as division. Rows whose ratio is empty (DBNull) do
                ' not satisfy the comparison and are left out, while negative ratios pass every
                ' less-than choice.
                dv.RowFilter = "[Price/Sales Ratio] < 0.25"
                ' Both grids are given the same view object, so they list the same filtered rows
                ' and follow any later change made to that view's filter or sort.
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                ' The count is read from DataGridView1 rather than from the view, so it is the
                ' number of rows the grid shows after binding, which in a grid that allows adding
                ' rows includes the empty new-row line at the bottom.
                NumberOfRecords = Form1.DataGridView1.RowCount
                ' One is subtracted before display: a grid reporting RowCount 41 shows 40 here,
                ' which matches the filtered row count when the grid carries that extra new-row
                ' line. The Integer result is converted implicitly to text for the label.
                Form1.Label139.Text = NumberOfRecords - 1
                ' LoadSearchDataTable and ColumnAverages run last, after dv and both grids hold
                ' the new view and NumberOfRecords holds the new count, so anything they read from
                ' those already reflects this branch's filter.
                LoadSearchDataTable()
                ColumnAverages()

            Case 1
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Price/Sales Ratio] < 0.5"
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
                dv.RowFilter = "[Price/Sales Ratio] < 1"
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
                dv.RowFilter = "[Price/Sales Ratio] < 1.5"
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
                dv.RowFilter = "[Price/Sales Ratio] < 2"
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
                dv.RowFilter = "[Price/Sales Ratio] < 3"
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
                dv.RowFilter = "[Price/Sales Ratio] < 5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()

            Case 7
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Price/Sales Ratio] < 10"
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
                dv.RowFilter = "[Price/Sales Ratio] < 20"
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
                dv.RowFilter = "[Price/Sales Ratio] < 50"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()

            Case 10
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Price/Sales Ratio] < 100"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()

            ' Index 11 is the first greater-than choice; its threshold 0 has no matching less-than
            ' choice, and it drops rows whose ratio is zero, negative or empty.
            Case 11
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Price/Sales Ratio] > 0"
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
                ' Worked example for the paired choices: a ratio of 0.3 passes index 1 (< 0.5) and
                ' index 12 (> 0.25) but not index 0 (< 0.25) or index 13 (> 0.5).
                dv.RowFilter = "[Price/Sales Ratio] > 0.25"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()

            Case 13
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Price/Sales Ratio] > 0.5"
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
                dv.RowFilter = "[Price/Sales Ratio] > 1"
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
                dv.RowFilter = "[Price/Sales Ratio] > 1.5"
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
                dv.RowFilter = "[Price/Sales Ratio] > 2"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()

            Case 17
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Price/Sales Ratio] > 3"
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
                dv.RowFilter = "[Price/Sales Ratio] > 5"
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
                dv.RowFilter = "[Price/Sales Ratio] > 10"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()

            Case 20
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Price/Sales Ratio] > 20"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()

            Case 21
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Price/Sales Ratio] > 50"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()

            ' Index 22 is the last index mapped for ComboBox4. Its threshold, 100, is shared with
            ' the last less-than choice at index 10, so together the two split the rows at 100,
            ' and a row equal to 100 or with an empty ratio passes neither.
            Case 22
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Price/Sales Ratio] > 100"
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
    ''' Applies the Earnings Yield filter chosen in ComboBox5 with the same ten steps as
    ''' SelectSearchPSRatio, on the same dv, grids and Label139, so whichever of the two procedures
    ''' ran last decides what the grids show. Indexes 0 to 7 keep rows below 5, 10, 15, 20, 30, 50,
    ''' 75 and 100; indexes 8 to 16 keep rows above 0, 5, 10, 15, 20, 30, 50, 75 and 100. Any other
    ''' index, including -1, matches no Case and changes nothing.
    ''' </summary>
    Sub SelectSearchEY()

        ' As in SelectSearchPSRatio, errors are skipped statement by statement, so a failure in
        ' one step still lets the remaining steps of the chosen branch run.
        On Error Resume Next

        ' Seventeen indexes, 0 to 16, are mapped here, against 23 for ComboBox4; apart from the
        ' column and threshold in the filter, each branch body matches those of
        ' SelectSearchPSRatio.
        Select Case Form1.ComboBox5.SelectedIndex
            Case 0
                dv = New DataView(dt2(EXCHANGE))
                ' The column name holds a space, so it also needs brackets. Thresholds here are
                ' whole numbers: a row with yield 12.5 passes index 2 (< 15) and index 10 (> 10)
                ' but neither index 1 (< 10) nor index 11 (> 15).
                dv.RowFilter = "[Earnings Yield] < 5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()

            Case 1
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Earnings Yield] < 10"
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
                dv.RowFilter = "[Earnings Yield] < 15"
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
                dv.RowFilter = "[Earnings Yield] < 20"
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
                dv.RowFilter = "[Earnings Yield] < 30"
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
                dv.RowFilter = "[Earnings Yield] < 50"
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
                dv.RowFilter = "[Earnings Yield] < 75"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()

            Case 7
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Earnings Yield] < 100"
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
                ' Index 8 starts the greater-than choices at 0, which keeps only positive yields;
                ' zero, negative and empty yields are dropped.
                dv.RowFilter = "[Earnings Yield] > 0"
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
                dv.RowFilter = "[Earnings Yield] > 5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()

            Case 10
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Earnings Yield] > 10"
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
                dv.RowFilter = "[Earnings Yield] > 15"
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
                dv.RowFilter = "[Earnings Yield] > 20"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()

            Case 13
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Earnings Yield] > 30"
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
                dv.RowFilter = "[Earnings Yield] > 50"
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
                dv.RowFilter = "[Earnings Yield] > 75"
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
                ' Index 16 is the last mapped choice; with index 7 (< 100) it splits the rows at
                ' 100, and a yield of exactly 100 or an empty one passes neither.
                dv.RowFilter = "[Earnings Yield] > 100"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ' ColumnAverages is the final call in every branch of both procedures, so it
                ' always runs after LoadSearchDataTable and after the count has been written to
                ' Label139.
                ColumnAverages()
        End Select
    End Sub

End Module
