' Builds a standalone table holding one exchange's rows from the first table of objDataset1 and
' shows it in both grids on Form1. Each of the three subs follows the same order: bind both grids
' to table 0's default view and filter it on the Exchange column, give dt(EXCHANGE) the structure
' of the "Test" table with no rows, copy DataGridView1's visible rows into it cell by cell, then
' rebind both grids to that table. They then freeze Symbol, format DataGridView1's numeric
' columns, store the row count in NumberOfRecords and Label139, and run the shared follow-up
' routines. dt, dr, EXCHANGE and objDataset1 are module-level state shared with those routines.
Option Explicit On
Option Strict On

Partial Module Module1

    ''' <summary>
    ''' Copies the AMEX rows into dt(EXCHANGE) and makes that table the source for both grids,
    ''' replacing whatever table dt(EXCHANGE) held before.
    ''' </summary>
    Sub LoadAMEX()
        ' Any statement that raises an error is skipped and the next one runs, so a missing
        ' column, table or grid column does not stop the load; the sub simply carries on with the
        ' remaining steps.
        On Error Resume Next
        ''ADDED 3/29/13
        Form1.DataGridView1.DataSource = objDataset1.Tables(0).DefaultView
        Form1.DataGridView2.DataSource = objDataset1.Tables(0).DefaultView

        ' Setting the filter after binding narrows the rows DataGridView1 shows to the AMEX ones;
        ' the loop below copies exactly those rows.
        objDataset1.Tables(0).DefaultView.RowFilter = "Exchange = 'AMEX'"

        ' Copy followed by Rows.Clear leaves an empty table with the same columns, so the copied
        ' cells land in matching column positions.
        dt(EXCHANGE) = objDataset1.Tables("Test").Copy
        dt(EXCHANGE).Rows.Clear()

        Dim k As Integer
        ' The loop stops at Rows.Count - 2, so the grid's last row is never copied; with a
        ' Rows.Count of 51, k runs from 0 to 49 and 50 rows are copied.
        For k = 0 To Form1.DataGridView1.Rows.Count - 2
            dr = dt(EXCHANGE).NewRow

            ' Cells are copied by position, so grid column n must line up with table column n for
            ' indexes 0 to 31; only column 5 is converted, to Decimal, and the rest keep their
            ' cell values.
            dr.Item(0) = Form1.DataGridView1.Rows(k).Cells(0).Value
            dr.Item(1) = Form1.DataGridView1.Rows(k).Cells(1).Value
            dr.Item(2) = Form1.DataGridView1.Rows(k).Cells(2).Value
            dr.Item(3) = Form1.DataGridView1.Rows(k).Cells(3).Value
            dr.Item(4) = Form1.DataGridView1.Rows(k).Cells(4).Value
            ' If CDec cannot convert the cell, the assignment is skipped and column 5 stays empty.
            dr.Item(5) = CDec(Form1.DataGridView1.Rows(k).Cells(5).Value)
            dr.Item(6) = Form1.DataGridView1.Rows(k).Cells(6).Value
            dr.Item(7) = Form1.DataGridView1.Rows(k).Cells(7).Value
            dr.Item(8) = Form1.DataGridView1.Rows(k).Cells(8).Value
            dr.Item(9) = Form1.DataGridView1.Rows(k).Cells(9).Value
            dr.Item(10) = Form1.DataGridView1.Rows(k).Cells(10).Value
            dr.Item(11) = Form1.DataGridView1.Rows(k).Cells(11).Value
            dr.Item(12) = Form1.DataGridView1.Rows(k).Cells(12).Value
            dr.Item(13) = Form1.DataGridView1.Rows(k).Cells(13).Value
            dr.Item(14) = Form1.DataGridView1.Rows(k).Cells(14).Value
            dr.Item(15) = Form1.DataGridView1.Rows(k).Cells(15).Value
            dr.Item(16) = Form1.DataGridView1.Rows(k).Cells(16).Value
            dr.Item(17) = Form1.DataGridView1.Rows(k).Cells(17).Value
            dr.Item(18) = Form1.DataGridView1.Rows(k).Cells(18).Value
            dr.Item(19) = Form1.DataGridView1.Rows(k).Cells(19).Value
            dr.Item(20) = Form1.DataGridView1.Rows(k).Cells(20).Value
            dr.Item(21) = Form1.DataGridView1.Rows(k).Cells(21).Value
            dr.Item(22) = Form1.DataGridView1.Rows(k).Cells(22).Value
            dr.Item(23) = Form1.DataGridView1.Rows(k).Cells(23).Value
            dr.Item(24) = Form1.DataGridView1.Rows(k).Cells(24).Value
            dr.Item(25) = Form1.DataGridView1.Rows(k).Cells(25).Value
            dr.Item(26) = Form1.DataGridView1.Rows(k).Cells(26).Value
            dr.Item(27) = Form1.DataGridView1.Rows(k).Cells(27).Value
            dr.Item(28) = Form1.DataGridView1.Rows(k).Cells(28).Value
            dr.Item(29) = Form1.DataGridView1.Rows(k).Cells(29).Value
            dr.Item(30) = Form1.DataGridView1.Rows(k).Cells(30).Value
            dr.Item(31) = Form1.DataGridView1.Rows(k).Cells(31).Value
            ' A new row is created and added on each pass, so the module-level dr ends up holding
            ' the last row added.
            dt(EXCHANGE).Rows.Add(dr)
        Next

        ''ADDED 3/29/13
        Form1.DataGridView1.DataSource = dt(EXCHANGE)
        ' Both grids now point at the standalone table, so the RowFilter stays set on table 0's
        ' default view but no longer governs what either grid shows.
        Form1.DataGridView2.DataSource = dt(EXCHANGE)

        ' A frozen Symbol column stays in view while the other columns scroll sideways; this
        ' lookup is by name, so it needs a column called Symbol in dt(EXCHANGE).
        Form1.DataGridView1.Columns("Symbol").Frozen = True
        Form1.DataGridView2.Columns("Symbol").Frozen = True

        ' The "n2" format applies only to DataGridView1 and only takes effect on numeric cell
        ' values, showing, for example, 1234.5 as 1,234.50 with group separators.
        Form1.DataGridView1.Columns(6).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(7).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(10).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(19).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(22).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(23).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(24).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(25).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(26).DefaultCellStyle.Format = "n2"

        ClearLabels2()
        ClearLabels3()

        ''3/12/13
        ''3/24/13 MOVED HERE 
        NumberOfRecords = Form1.DataGridView1.RowCount
        ' The label shows one less than RowCount; if the rebound grid reports 51 rows it shows 50,
        ' the same count the loop copied.
        Form1.Label139.Text = CStr(NumberOfRecords - 1)
        ' NumberOfRecords is assigned above, so it already holds the new count when these routines
        ' run.
        LoadSearchDataTable()
        ColumnAverages()
        DefineColumnWidths()
    End Sub

    ''' <summary>
    ''' Same steps as LoadAMEX, but the view is filtered to NASDAQ before the rows are copied.
    ''' </summary>
    Sub LoadNASDAQ()
        On Error Resume Next
        ''ADDED 3/29/13
        Form1.DataGridView1.DataSource = objDataset1.Tables(0).DefaultView
        Form1.DataGridView2.DataSource = objDataset1.Tables(0).DefaultView
        ' The filter is set after binding so that DataGridView1 lists only NASDAQ rows when the
        ' loop reads it.
        objDataset1.Tables(0).DefaultView.RowFilter = "Exchange = 'NASDAQ'"

        ' Gives dt(EXCHANGE) the columns of "Test" with no rows, replacing the table from any
        ' previous load.
        dt(EXCHANGE) = objDataset1.Tables("Test").Copy
        dt(EXCHANGE).Rows.Clear()

        Dim k As Integer
        ' The last grid row is excluded, as in LoadAMEX, so Rows.Count 51 copies rows 0 to 49.
        For k = 0 To Form1.DataGridView1.Rows.Count - 2
            dr = dt(EXCHANGE).NewRow

            dr.Item(0) = Form1.DataGridView1.Rows(k).Cells(0).Value
            dr.Item(1) = Form1.DataGridView1.Rows(k).Cells(1).Value
            dr.Item(2) = Form1.DataGridView1.Rows(k).Cells(2).Value
            dr.Item(3) = Form1.DataGridView1.Rows(k).Cells(3).Value
            dr.Item(4) = Form1.DataGridView1.Rows(k).Cells(4).Value
            ' A cell that cannot be converted leaves column 5 empty.
            dr.Item(5) = CDec(Form1.DataGridView1.Rows(k).Cells(5).Value)
            dr.Item(6) = Form1.DataGridView1.Rows(k).Cells(6).Value
            dr.Item(7) = Form1.DataGridView1.Rows(k).Cells(7).Value
            dr.Item(8) = Form1.DataGridView1.Rows(k).Cells(8).Value
            dr.Item(9) = Form1.DataGridView1.Rows(k).Cells(9).Value
            dr.Item(10) = Form1.DataGridView1.Rows(k).Cells(10).Value
            dr.Item(11) = Form1.DataGridView1.Rows(k).Cells(11).Value
            dr.Item(12) = Form1.DataGridView1.Rows(k).Cells(12).Value
            dr.Item(13) = Form1.DataGridView1.Rows(k).Cells(13).Value
            dr.Item(14) = Form1.DataGridView1.Rows(k).Cells(14).Value
            dr.Item(15) = Form1.DataGridView1.Rows(k).Cells(15).Value
            dr.Item(16) = Form1.DataGridView1.Rows(k).Cells(16).Value
            dr.Item(17) = Form1.DataGridView1.Rows(k).Cells(17).Value
            dr.Item(18) = Form1.DataGridView1.Rows(k).Cells(18).Value
            dr.Item(19) = Form1.DataGridView1.Rows(k).Cells(19).Value
            dr.Item(20) = Form1.DataGridView1.Rows(k).Cells(20).Value
            dr.Item(21) = Form1.DataGridView1.Rows(k).Cells(21).Value
            dr.Item(22) = Form1.DataGridView1.Rows(k).Cells(22).Value
            dr.Item(23) = Form1.DataGridView1.Rows(k).Cells(23).Value
            dr.Item(24) = Form1.DataGridView1.Rows(k).Cells(24).Value
            dr.Item(25) = Form1.DataGridView1.Rows(k).Cells(25).Value
            dr.Item(26) = Form1.DataGridView1.Rows(k).Cells(26).Value
            dr.Item(27) = Form1.DataGridView1.Rows(k).Cells(27).Value
            dr.Item(28) = Form1.DataGridView1.Rows(k).Cells(28).Value
            dr.Item(29) = Form1.DataGridView1.Rows(k).Cells(29).Value
            dr.Item(30) = Form1.DataGridView1.Rows(k).Cells(30).Value
            dr.Item(31) = Form1.DataGridView1.Rows(k).Cells(31).Value
            dt(EXCHANGE).Rows.Add(dr)
        Next

        ''ADDED 3/29/13
        Form1.DataGridView1.DataSource = dt(EXCHANGE)
        ' After rebinding, DataGridView2 shows the same table as DataGridView1, but only
        ' DataGridView1 receives the "n2" formats below.
        Form1.DataGridView2.DataSource = dt(EXCHANGE)

        Form1.DataGridView1.Columns("Symbol").Frozen = True
        Form1.DataGridView2.Columns("Symbol").Frozen = True

        Form1.DataGridView1.Columns(6).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(7).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(10).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(19).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(22).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(23).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(24).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(25).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(26).DefaultCellStyle.Format = "n2"

        ClearLabels2()
        ClearLabels3()

        ''MOVED HERE 3/24/13 
        NumberOfRecords = Form1.DataGridView1.RowCount
        ' Label139 shows RowCount - 1, matching the number of rows the loop copied.
        Form1.Label139.Text = CStr(NumberOfRecords - 1)
        LoadSearchDataTable()
        ColumnAverages()
        DefineColumnWidths()
    End Sub

    ''' <summary>
    ''' Same steps as LoadAMEX, but the view is filtered to NYSE before the rows are copied.
    ''' </summary>
    Sub LoadNYSE()
        On Error Resume Next
        ''ADDED 3/29/13
        Form1.DataGridView1.DataSource = objDataset1.Tables(0).DefaultView
        Form1.DataGridView2.DataSource = objDataset1.Tables(0).DefaultView
        ' Applied while both grids are bound to the view, so DataGridView1 lists only NYSE rows
        ' when the loop reads it.
        objDataset1.Tables(0).DefaultView.RowFilter = "Exchange = 'NYSE'"

        dt(EXCHANGE) = objDataset1.Tables("Test").Copy
        dt(EXCHANGE).Rows.Clear()

        Dim k As Integer
        ' Excludes the grid's final row, so the copied count is Rows.Count - 1.
        For k = 0 To Form1.DataGridView1.Rows.Count - 2
            dr = dt(EXCHANGE).NewRow

            dr.Item(0) = Form1.DataGridView1.Rows(k).Cells(0).Value
            dr.Item(1) = Form1.DataGridView1.Rows(k).Cells(1).Value
            dr.Item(2) = Form1.DataGridView1.Rows(k).Cells(2).Value
            dr.Item(3) = Form1.DataGridView1.Rows(k).Cells(3).Value
            dr.Item(4) = Form1.DataGridView1.Rows(k).Cells(4).Value
            ' A cell that cannot be converted leaves column 5 empty.
            dr.Item(5) = CDec(Form1.DataGridView1.Rows(k).Cells(5).Value)
            dr.Item(6) = Form1.DataGridView1.Rows(k).Cells(6).Value
            dr.Item(7) = Form1.DataGridView1.Rows(k).Cells(7).Value
            dr.Item(8) = Form1.DataGridView1.Rows(k).Cells(8).Value
            dr.Item(9) = Form1.DataGridView1.Rows(k).Cells(9).Value
            dr.Item(10) = Form1.DataGridView1.Rows(k).Cells(10).Value
            dr.Item(11) = Form1.DataGridView1.Rows(k).Cells(11).Value
            dr.Item(12) = Form1.DataGridView1.Rows(k).Cells(12).Value
            dr.Item(13) = Form1.DataGridView1.Rows(k).Cells(13).Value
            dr.Item(14) = Form1.DataGridView1.Rows(k).Cells(14).Value
            dr.Item(15) = Form1.DataGridView1.Rows(k).Cells(15).Value
            dr.Item(16) = Form1.DataGridView1.Rows(k).Cells(16).Value
            dr.Item(17) = Form1.DataGridView1.Rows(k).Cells(17).Value
            dr.Item(18) = Form1.DataGridView1.Rows(k).Cells(18).Value
            dr.Item(19) = Form1.DataGridView1.Rows(k).Cells(19).Value
            dr.Item(20) = Form1.DataGridView1.Rows(k).Cells(20).Value
            dr.Item(21) = Form1.DataGridView1.Rows(k).Cells(21).Value
            dr.Item(22) = Form1.DataGridView1.Rows(k).Cells(22).Value
            dr.Item(23) = Form1.DataGridView1.Rows(k).Cells(23).Value
            dr.Item(24) = Form1.DataGridView1.Rows(k).Cells(24).Value
            dr.Item(25) = Form1.DataGridView1.Rows(k).Cells(25).Value
            dr.Item(26) = Form1.DataGridView1.Rows(k).Cells(26).Value
            dr.Item(27) = Form1.DataGridView1.Rows(k).Cells(27).Value
            dr.Item(28) = Form1.DataGridView1.Rows(k).Cells(28).Value
            dr.Item(29) = Form1.DataGridView1.Rows(k).Cells(29).Value
            dr.Item(30) = Form1.DataGridView1.Rows(k).Cells(30).Value
            dr.Item(31) = Form1.DataGridView1.Rows(k).Cells(31).Value
            dt(EXCHANGE).Rows.Add(dr)
        Next

        ''ADDED 3/29/13
        Form1.DataGridView1.DataSource = dt(EXCHANGE)
        ' The grids now read from dt(EXCHANGE), so later changes to table 0's view filter do not
        ' affect them until one of these subs runs again.
        Form1.DataGridView2.DataSource = dt(EXCHANGE)

        Form1.DataGridView1.Columns("Symbol").Frozen = True
        Form1.DataGridView2.Columns("Symbol").Frozen = True

        Form1.DataGridView1.Columns(6).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(7).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(10).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(19).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(22).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(23).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(24).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(25).DefaultCellStyle.Format = "n2"
        Form1.DataGridView1.Columns(26).DefaultCellStyle.Format = "n2"

        ClearLabels2()
        ClearLabels3()
        '3/12/13
        ''3/24/13 CHANGED NumberOfRecords LINES MOVED TO ABOVE ColumnAverages in other Subs
        NumberOfRecords = Form1.DataGridView1.RowCount
        ' Shows RowCount - 1, so a grid reporting 51 rows displays 50.
        Form1.Label139.Text = CStr(NumberOfRecords - 1)
        LoadSearchDataTable()
        ''ADDED HERE FROM SEPARATE SUB 3/20/13
        ColumnAverages()
        ' Called last in each sub, after the rebinding, the formats and the count have all been
        ' set.
        DefineColumnWidths()
    End Sub


End Module
