' Narrows the data table for the current exchange to rows whose Book Value is below or above a
' threshold picked in ComboBox9, then shows the result and refreshes the displays that depend on
' it. SelectSearchBV builds a new DataView over dt2(EXCHANGE) and stores it in the shared module
' field dv, so code that reads dv later sees the latest filter. Both grids are bound to that one
' view, two label groups are cleared and the row count goes to Label139. LoadSearchDataTable and
' ColumnAverages then run, in that order. The cases differ only in their filter string.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Globalization.NumberFormatInfo
Imports System.Console
Imports System.Data.OleDb

Partial Module Module1


    ''' <summary>
    ''' Indices 0 to 10 pick an upper bound and 11 to 22 a lower bound. Any other index, including
    ''' -1 when nothing is selected, matches no case and leaves the grids and labels as they were.
    ''' </summary>
    Public Sub SelectSearchBV()
        ' With this in force, a statement that fails (for example, a missing Book Value column
        ' when the filter is set) is skipped and the next one runs. The later steps therefore
        ' still execute against whatever dv and the grids hold at that point.
        On Error Resume Next
        Select Case Form1.ComboBox9.SelectedIndex
            Case 0
                ' Each selection builds a fresh view over the whole table rather than changing the
                ' filter on the old dv, so filters never stack from one pick to the next.
                dv = New DataView(dt2(EXCHANGE))
                ' RowFilter comparisons are strict, so a row whose Book Value is exactly 0.50 is
                ' left out here and also by index 12's "> 0.50". Rows with a null Book Value fail
                ' every comparison and appear under no option.
                dv.RowFilter = "[Book Value] < 0.50"
                Form1.DataGridView1.DataSource = dv
                ' Binding the same view to both grids makes them show the same filtered rows.
                Form1.DataGridView2.DataSource = dv
                ' Both label groups are cleared before the count and the follow-on calls run, so
                ' no value from the previous selection stays on screen.
                ClearLabels2()
                ClearLabels3()
                ' RowCount is read after binding, so it reflects the new view and not the one
                ' shown before.
                NumberOfRecords = Form1.DataGridView1.RowCount()
                ' The label shows one less than RowCount. When a DataGridView allows users to add
                ' rows, which is its default, RowCount includes the blank new row. For example, 12
                ' matching rows give a RowCount of 13 and a label of 12.
                Form1.Label139.Text = NumberOfRecords - 1
                ' This call runs only once both grids are bound and the count is shown.
                LoadSearchDataTable()
                ' ColumnAverages comes after LoadSearchDataTable in every case.
                ColumnAverages()
            Case 1
                dv = New DataView(dt2(EXCHANGE))
                ' Index 1 raises the bound to 1.00, so every row that index 0 matches is matched
                ' here too. A Book Value of 0.75 passes here but not at index 0.
                dv.RowFilter = "[Book Value] < 1.00"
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
                ' From index 0 to 10 the bound rises through 0.50, 1.00, 2.00, 5.00, 10.00, 20.00,
                ' 50.00, 100, 200, 500 and 1000, so the result set can only grow as the index
                ' increases.
                dv.RowFilter = "[Book Value] < 2.00"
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
                dv.RowFilter = "[Book Value] < 5.00"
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
                ' A Book Value of 7.5 first appears at this index, because it fails "< 5.00" at
                ' index 3.
                dv.RowFilter = "[Book Value] < 10.00"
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
                dv.RowFilter = "[Book Value] < 20.00"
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
                dv.RowFilter = "[Book Value] < 50.00"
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
                ' RowFilter reads "100" and "100.00" as the same number, so dropping the decimals
                ' here does not change the comparison.
                dv.RowFilter = "[Book Value] < 100"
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
                dv.RowFilter = "[Book Value] < 200"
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
                dv.RowFilter = "[Book Value] < 500"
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
                ' This is the widest upper bound. Rows at 1000 or above are reachable only through
                ' the lower-bound options.
                dv.RowFilter = "[Book Value] < 1000"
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
                ' Index 11 switches to lower bounds. "> 0" drops zero and negative book values,
                ' which every option from 0 to 10 includes, since a negative number is below each
                ' upper bound.
                dv.RowFilter = "[Book Value] > 0"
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
                ' Indices 12 to 22 mirror 0 to 10 with ">". A pair such as 1 and 13 splits rows
                ' around 1.00, but neither one includes a row exactly equal to 1.00.
                dv.RowFilter = "[Book Value] > 0.50"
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
                dv.RowFilter = "[Book Value] > 1.00"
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
                ' Each step from index 11 upward raises the lower bound, so the result set can
                ' only shrink as the index increases.
                dv.RowFilter = "[Book Value] > 2.00"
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
                dv.RowFilter = "[Book Value] > 5.00"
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
                ' A Book Value of 15.00 passes indices 11 through 16 but fails here at 17, because
                ' it is not above 20.00.
                dv.RowFilter = "[Book Value] > 10.00"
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
                dv.RowFilter = "[Book Value] > 20.00"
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
                dv.RowFilter = "[Book Value] > 50.00"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount()
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 19
                dv = New DataView(dt2(EXCHANGE))
                ' As with the upper bounds, the integer literal compares the same as 100.00.
                dv.RowFilter = "[Book Value] > 100"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount()
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 20
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Book Value] > 200"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount()
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 21
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Book Value] > 500"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount()
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 22
                dv = New DataView(dt2(EXCHANGE))
                ' This is the narrowest lower bound. A row at exactly 1000 is excluded both here
                ' and by index 10's "< 1000".
                dv.RowFilter = "[Book Value] > 1000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount()
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
        End Select
    End Sub

End Module
