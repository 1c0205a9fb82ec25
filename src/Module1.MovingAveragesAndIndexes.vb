' Each routine narrows the current exchange's table to the rows that match one fixed filter, then
' refreshes the screen from that result. The moving-average searches filter dt2(EXCHANGE) and the
' index views filter dt(EXCHANGE). Each one replaces the shared dv, binds both grids to it, resets
' two label groups, shows a row count, and then calls LoadSearchDataTable and ColumnAverages. Both
' grids are bound to the same DataView object, so they show the same rows.
Imports System.Data.OleDb
Imports System.Data.DataTable
Imports System.Data.DataRow

Partial Module Module1

    Sub Search50DayMovAvg02()
        ' Under On Error Resume Next, a step that fails is skipped and the remaining steps still
        ' run; a filter naming a column the table lacks is one such failure.
        On Error Resume Next

        ' A new view is built on every call, so no filter from an earlier search carries over.
        dv = New DataView(dt2(EXCHANGE))
        ' Column names that contain spaces must be bracketed in a RowFilter expression, and each
        ' row is tested against its own values.
        dv.RowFilter = "Price < [50 Day Moving Average]"

        Form1.DataGridView1.DataSource = dv
        Form1.DataGridView2.DataSource = dv

        ClearLabels2()
        ClearLabels3()

        ' RowCount is read after binding so that it reflects the filtered view; the label shows
        ' one less, so a grid reporting 11 rows displays 10.
        NumberOfRecords = Form1.DataGridView1.RowCount
        Form1.Label139.Text = NumberOfRecords - 1

        ' These two calls come only after dv and the grids have been updated, and they run in this
        ' order.
        LoadSearchDataTable()
        ColumnAverages()

    End Sub
    Sub Search200DayMovAvg01()
        On Error Resume Next

        dv = New DataView(dt2(EXCHANGE))
        dv.RowFilter = "Price > [200 Day Moving Average]"

        Form1.DataGridView1.DataSource = dv
        Form1.DataGridView2.DataSource = dv

        ClearLabels2()
        ClearLabels3()

        NumberOfRecords = Form1.DataGridView1.RowCount
        Form1.Label139.Text = NumberOfRecords - 1

        LoadSearchDataTable()
        ColumnAverages()

    End Sub
    Sub Search200DayMovAvg02()
        On Error Resume Next

        dv = New DataView(dt2(EXCHANGE))
        dv.RowFilter = "Price < [200 Day Moving Average]"

        Form1.DataGridView1.DataSource = dv
        Form1.DataGridView2.DataSource = dv

        ClearLabels2()
        ClearLabels3()

        NumberOfRecords = Form1.DataGridView1.RowCount
        Form1.Label139.Text = NumberOfRecords - 1

        LoadSearchDataTable()

        ColumnAverages()

    End Sub
    Sub Search50Day200DayMovAvg01()
        On Error Resume Next

        dv = New DataView(dt2(EXCHANGE))
        ' Two columns of the same row are compared, keeping rows whose 50-day average is above
        ' their 200-day average.
        dv.RowFilter = "[50 Day Moving Average] > [200 Day Moving Average]"

        Form1.DataGridView1.DataSource = dv
        Form1.DataGridView2.DataSource = dv

        ClearLabels2()
        ClearLabels3()

        NumberOfRecords = Form1.DataGridView1.RowCount
        Form1.Label139.Text = NumberOfRecords - 1

        LoadSearchDataTable()

        ColumnAverages()

    End Sub
    Sub Search50Day200DayMovAvg02()
        On Error Resume Next

        dv = New DataView(dt2(EXCHANGE))
        dv.RowFilter = "[50 Day Moving Average] < [200 Day Moving Average]"

        Form1.DataGridView1.DataSource = dv
        Form1.DataGridView2.DataSource = dv

        ClearLabels2()
        ClearLabels3()

        NumberOfRecords = Form1.DataGridView1.RowCount
        Form1.Label139.Text = NumberOfRecords - 1

        LoadSearchDataTable()

        ColumnAverages()

    End Sub
    Sub ViewIndexASX()
        On Error Resume Next

        dv = New DataView(dt(EXCHANGE))
        ' The index views read dt rather than dt2 and match the Index column against a quoted
        ' literal.
        dv.RowFilter = "Index = 'ASX 300'"

        Form1.DataGridView1.DataSource = dv
        Form1.DataGridView2.DataSource = dv

        ClearLabels2()
        ClearLabels3()

        NumberOfRecords = Form1.DataGridView1.RowCount
        Form1.Label139.Text = NumberOfRecords - 1

        LoadSearchDataTable()

        ColumnAverages()

    End Sub
    Sub ViewIndexAMEX()
        On Error Resume Next

        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Index = 'AMEX 50'"

        Form1.DataGridView1.DataSource = dv
        Form1.DataGridView2.DataSource = dv

        ClearLabels2()
        ClearLabels3()

        NumberOfRecords = Form1.DataGridView1.RowCount
        Form1.Label139.Text = NumberOfRecords - 1

        LoadSearchDataTable()

        ColumnAverages()

    End Sub
    Sub ViewIndexNASDAQ()
        On Error Resume Next

        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Index = 'NASDAQ 100'"

        Form1.DataGridView1.DataSource = dv
        Form1.DataGridView2.DataSource = dv

        ClearLabels2()
        ClearLabels3()

        NumberOfRecords = Form1.DataGridView1.RowCount
        Form1.Label139.Text = NumberOfRecords - 1

        LoadSearchDataTable()

        ColumnAverages()

    End Sub
    Sub ViewIndexNYSE()
        On Error Resume Next

        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Index = 'S&P 500'"

        Form1.DataGridView1.DataSource = dv
        Form1.DataGridView2.DataSource = dv

        ClearLabels2()
        ClearLabels3()

        NumberOfRecords = Form1.DataGridView1.RowCount
        Form1.Label139.Text = NumberOfRecords - 1

        LoadSearchDataTable()

        ColumnAverages()

    End Sub
End Module
