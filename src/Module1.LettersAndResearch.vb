Imports System.Data
Imports System.Data.DataTableReader
Imports System.Data.SqlClient
Imports System.IO
Partial Module Module1

#Region "A-Z"

    ''' <summary>
    ''' Requires objDataset1 to hold a first table and a table named Test, and dt to have an element
    ''' at index EXCHANGE. Each call rebuilds dt(EXCHANGE) from scratch, so rows from an earlier
    ''' call are discarded.
    ''' </summary>
    Public Sub LoadTSX() ' load TSX data from the dataset as data source for DataGridViews, this is used to speed searches up significantly rather than searching the original text file
        ' Any failing statement, such as a missing column name or a missing dt element, is passed
        ' over and the remaining steps still run. The grids and labels can then show partial
        ' results without any error being raised.
        On Error Resume Next
        Form1.DataGridView1.DataSource = objDataset1.Tables(0).DefaultView
        Form1.DataGridView2.DataSource = objDataset1.Tables(0).DefaultView
        ' The filter is set after binding and still applies, because the grid reads through the
        ' live DefaultView. The loop below therefore copies only rows whose Exchange is TSX, in
        ' the order the grid shows them.
        objDataset1.Tables(0).DefaultView.RowFilter = "Exchange = 'TSX'"
        ' Copy brings both the schema and the rows. The rows are cleared next so that only the
        ' columns and their types remain to receive the filtered rows.
        dt(EXCHANGE) = objDataset1.Tables("Test").Copy ' load text file data into datatable filtered for code from dev DataSet 
        dt(EXCHANGE).Rows.Clear() ' clear data from the copied (decent datatable) 
        ' The upper bound Count - 2 stops one row short of the last grid row, treating that row as
        ' the blank new-entry row. With 101 grid rows, rows 0 to 99 are copied.
        For x As Integer = 0 To Form1.DataGridView1.Rows.Count - 2
            dr = dt(EXCHANGE).NewRow() ' create a row for each row of data in datagridview
            ' Cells are copied by position, so columns 0 to 31 of the grid must line up with
            ' columns 0 to 31 of the table. A table with fewer than 32 columns makes these
            ' assignments fail.
            dr(0) = Form1.DataGridView1.Rows(x).Cells(0).Value
            dr(1) = Form1.DataGridView1.Rows(x).Cells(1).Value
            dr(2) = Form1.DataGridView1.Rows(x).Cells(2).Value
            dr(3) = Form1.DataGridView1.Rows(x).Cells(3).Value
            dr(4) = Form1.DataGridView1.Rows(x).Cells(4).Value
            ' CDec raises an error on a value it cannot convert, such as an empty cell or text. On
            ' Error Resume Next then carries on with the next statement instead of stopping the
            ' load, and column 5 stays empty.
            dr(5) = CDec(Form1.DataGridView1.Rows(x).Cells(5).Value) ' convert value to decimal
            dr(6) = Form1.DataGridView1.Rows(x).Cells(6).Value
            dr(7) = Form1.DataGridView1.Rows(x).Cells(7).Value
            dr(8) = Form1.DataGridView1.Rows(x).Cells(8).Value
            dr(9) = Form1.DataGridView1.Rows(x).Cells(9).Value
            dr(10) = Form1.DataGridView1.Rows(x).Cells(10).Value
            dr(11) = Form1.DataGridView1.Rows(x).Cells(11).Value
            dr(12) = Form1.DataGridView1.Rows(x).Cells(12).Value
            dr(13) = Form1.DataGridView1.Rows(x).Cells(13).Value
            dr(14) = Form1.DataGridView1.Rows(x).Cells(14).Value
            dr(15) = Form1.DataGridView1.Rows(x).Cells(15).Value
            dr(16) = Form1.DataGridView1.Rows(x).Cells(16).Value
            dr(17) = Form1.DataGridView1.Rows(x).Cells(17).Value
            dr(18) = Form1.DataGridView1.Rows(x).Cells(18).Value
            dr(19) = Form1.DataGridView1.Rows(x).Cells(19).Value
            dr(20) = Form1.DataGridView1.Rows(x).Cells(20).Value
            dr(21) = Form1.DataGridView1.Rows(x).Cells(21).Value
            dr(22) = Form1.DataGridView1.Rows(x).Cells(22).Value
            dr(23) = Form1.DataGridView1.Rows(x).Cells(23).Value
            dr(24) = Form1.DataGridView1.Rows(x).Cells(24).Value
            dr(25) = Form1.DataGridView1.Rows(x).Cells(25).Value
            dr(26) = Form1.DataGridView1.Rows(x).Cells(26).Value
            dr(27) = Form1.DataGridView1.Rows(x).Cells(27).Value
            dr(28) = Form1.DataGridView1.Rows(x).Cells(28).Value
            dr(29) = Form1.DataGridView1.Rows(x).Cells(29).Value
            dr(30) = Form1.DataGridView1.Rows(x).Cells(30).Value
            dr(31) = Form1.DataGridView1.Rows(x).Cells(31).Value
            dt(EXCHANGE).Rows.Add(dr)
        Next
        ' From here both grids show the filtered copy instead of the view on objDataset1. Every
        ' letter filter and ViewAllStocks read dt(EXCHANGE), so they only ever see TSX rows.
        Form1.DataGridView1.DataSource = dt(EXCHANGE)
        Form1.DataGridView2.DataSource = dt(EXCHANGE)
        ' The column is looked up by name. If no column is called Symbol, the lookup fails and On
        ' Error Resume Next passes over it.
        Form1.DataGridView1.Columns("Symbol").Frozen = True ' freeze the stock symbol column 
        Form1.DataGridView2.Columns("Symbol").Frozen = True ' freeze the stock symbol column 
        ' change the display format of the decimal columns to allow for sorting in many cases (sorting works if decimals not prefixed in many cases by $ etc), reset the column formats in columnaverages 
        Form1.DataGridView1.Columns(6).DefaultCellStyle.Format = "n2" ' change currency to number format to allow for sorting decimals in datagridview
        Form1.DataGridView1.Columns(7).DefaultCellStyle.Format = "n2" ' change currency to number format to allow for sorting decimals in datagridview
        Form1.DataGridView1.Columns(10).DefaultCellStyle.Format = "n2" ' change currency to number format to allow for sorting decimals in datagridview
        Form1.DataGridView1.Columns(19).DefaultCellStyle.Format = "n2" ' change currency to number format to allow for sorting decimals in datagridview
        Form1.DataGridView1.Columns(22).DefaultCellStyle.Format = "n2" ' change currency to number format to allow for sorting decimals in datagridview
        Form1.DataGridView1.Columns(23).DefaultCellStyle.Format = "n2" ' change currency to number format to allow for sorting decimals in datagridview
        Form1.DataGridView1.Columns(24).DefaultCellStyle.Format = "n2" ' change currency to number format to allow for sorting decimals in datagridview
        Form1.DataGridView1.Columns(25).DefaultCellStyle.Format = "n2" ' change currency to number format to allow for sorting decimals in datagridview
        Form1.DataGridView1.Columns(26).DefaultCellStyle.Format = "n2" ' change currency to number format to allow for sorting decimals in datagridview
        ClearLabels2() ' clear averages
        ClearLabels3() ' all fields in tab 3
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        ' The last grid row is taken to be the blank new-entry row and is left out of the count,
        ' so a grid with 51 rows shows 50.
        Form1.Label139.Text = NumberOfRecords - 1
        LoadSearchDataTable() ' load filtered search data into separate data grid view used to search TSX letters in Principles of Investing tab 3
        ColumnAverages() ' calculate columnaverages for current data set
        DefineColumnWidths() ' set column widths by rules as a percentage of total width in 100% of DataGridViews
    End Sub
    ''' <summary>
    ''' Each letter filter builds a new view over the whole of dt(EXCHANGE), so it does not narrow
    ''' an earlier letter's result. Only DataGridView1 is rebound. The averages are cleared here but
    ''' not recalculated.
    ''' </summary>
    Public Sub LoadLetterA() ' retrieve all data from table by search parameter "A" and display in data grid
        On Error Resume Next
        ' The previous view held in dv is replaced. Only DataGridView1's binding keeps the new one
        ' in use.
        dv = New DataView(dt(EXCHANGE))
        ' LIKE with a trailing % is a prefix match: 'A%' keeps names that start with A. Rows whose
        ' Name is null never match.
        dv.RowFilter = "Name like 'A%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterB() ' retrieve all data from table by search parameter "B" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'B%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterC() ' retrieve all data from table by search parameter "C" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'C%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterD() ' retrieve all data from table by search parameter "D" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'D%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterE() ' retrieve all data from table by search parameter "E" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'E%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterF() ' retrieve all data from table by search parameter "F" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'F%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterG() ' retrieve all data from table by search parameter "G" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'G%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterH() ' retrieve all data from table by search parameter "H" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'H%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterI() ' retrieve all data from table by search parameter "I" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'I%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterJ() ' retrieve all data from table by search parameter "J" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'J%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterK() ' retrieve all data from table by search parameter "K" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'K%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterL() ' retrieve all data from table by search parameter "L" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'L%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterM() ' retrieve all data from table by search parameter "M" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'M%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterN() ' retrieve all data from table by search parameter "N" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'N%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterO() ' retrieve all data from table by search parameter "O" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'O%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterP() ' retrieve all data from table by search parameter "P" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'P%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterQ() ' retrieve all data from table by search parameter "Q" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'Q%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterR() ' retrieve all data from table by search parameter "R" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'R%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterS() ' retrieve all data from table by search parameter "S" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'S%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterT() ' retrieve all data from table by search parameter "T" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'T%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterU() ' retrieve all data from table by search parameter "U" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'U%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterV() ' retrieve all data from table by search parameter "V" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'V%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterW() ' retrieve all data from table by search parameter "W" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'W%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterX() ' retrieve all data from table by search parameter "X" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'X%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterY() ' retrieve all data from table by search parameter "Y" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'Y%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    Public Sub LoadLetterZ() ' retrieve all data from table by search parameter "Z" and display in data grid
        On Error Resume Next
        dv = New DataView(dt(EXCHANGE))
        dv.RowFilter = "Name like 'Z%'"
        Form1.DataGridView1.DataSource = dv
        ClearLabels2() ' clear averages
        NumberOfRecords = Form1.DataGridView1.RowCount  ' update current count of number of records displayed
        Form1.Label139.Text = NumberOfRecords - 1
    End Sub
    ''' <summary>
    ''' Rebinds both grids to the full table, dropping any letter filter. It also reloads the search
    ''' data and the averages that the letter filters leave cleared.
    ''' </summary>
    Public Sub ViewAllStocks() ' retrieve entire list of data to show all stocks in list view
        On Error Resume Next
        ' Binding both grids to the same table means a sort or edit made through either grid acts
        ' on the same rows.
        Form1.DataGridView1.DataSource = dt(EXCHANGE)
        Form1.DataGridView2.DataSource = dt(EXCHANGE)
        ClearLabels2()
        ClearLabels3()
        NumberOfRecords = Form1.DataGridView1.RowCount
        Form1.Label139.Text = NumberOfRecords - 1
        LoadSearchDataTable() ' load filtered search data into separate data grid view used to search TSX letters in Principles of Investing tab 3
        ColumnAverages() ' calculate columnaverages for current data set
    End Sub

#End Region

    ''' <summary>
    ''' The URL is QuoteExchange, then the page path, then ShareCode. For ShareCode "ABC" the result
    ''' is QuoteExchange &amp; "finance.yahoo.com/q/ks?s=ABC". Both values must be set before
    ''' calling.
    ''' </summary>
    Public Sub BrowseKeyStatistics() ' loads key statistics for a stock from webbrowser on tab 3
        On Error Resume Next
        LoadedURL2 = "finance.yahoo.com/q/ks?s="
        LoadedURL3 = ""
        ' ShareCode is inserted as it stands, without URL encoding. An empty ShareCode gives a URL
        ' ending in "?s=".
        LoadedURL = QuoteExchange & LoadedURL2 & ShareCode & LoadedURL3
        Form1.WebBrowser1.Navigate(LoadedURL)
    End Sub
    ''' <summary>
    ''' Builds the URL the same way as BrowseKeyStatistics, with the path q/is.
    ''' </summary>
    Public Sub BrowseIncomeStatement() ' loads Income Statement for a stock from webbrowser on tab 3
        On Error Resume Next
        LoadedURL2 = "finance.yahoo.com/q/is?s="
        LoadedURL3 = ""
        LoadedURL = QuoteExchange & LoadedURL2 & ShareCode & LoadedURL3
        Form1.WebBrowser1.Navigate(LoadedURL)
    End Sub
    ''' <summary>
    ''' Builds the URL the same way as BrowseKeyStatistics, with the path q/bs.
    ''' </summary>
    Public Sub BrowseBalanceSheet() ' loads Balance Sheet reports for a stock from webbrowser on tab 3
        On Error Resume Next
        LoadedURL2 = "finance.yahoo.com/q/bs?s="
        LoadedURL3 = ""
        LoadedURL = QuoteExchange & LoadedURL2 & ShareCode & LoadedURL3
        Form1.WebBrowser1.Navigate(LoadedURL)
    End Sub
    ''' <summary>
    ''' Builds the URL the same way as BrowseKeyStatistics, with the path q/cf.
    ''' </summary>
    Public Sub BrowseCashFlow() ' loads Cash Flow statement for a stock from webbrowser on tab 3
        On Error Resume Next
        LoadedURL2 = "finance.yahoo.com/q/cf?s="
        LoadedURL3 = ""
        LoadedURL = QuoteExchange & LoadedURL2 & ShareCode & LoadedURL3
        Form1.WebBrowser1.Navigate(LoadedURL)
    End Sub
    Public Sub BrowsePriceChart() ' loads historic price chart for plotting moving averages 50 and 200 for a stock from webbrowser on tab 3
        On Error Resume Next
        ' This URL is absolute and does not include QuoteExchange, so the chart does not depend on
        ' the exchange prefix that the other pages need.
        LoadedURL2 = "http://chart.finance.yahoo.com/z?s="
        LoadedURL3 = "&t=4y&q=c&l=off&z=l&p=m50,m200"
        ' For ShareCode "ABC" the result is the chart address with "ABC" placed between the two
        ' fixed parts.
        LoadedURL = LoadedURL2 & ShareCode & LoadedURL3
        Form1.WebBrowser1.Navigate(LoadedURL)
    End Sub
    ' --------------------------  Tab 3  Sector by Letter tabs ------------------------------------
    Public Sub DisplayASXSectors() ' loads the broad sector names into a listbox
        On Error Resume Next
        ' Clearing first keeps repeated calls from adding the names a second time.
        Form1.ListBox2.Items.Clear()
        ' Items are added in a fixed order, so a given index in ListBox2 refers to the same sector
        ' after every call.
        Form1.ListBox2.Items.Add("Basic Materials")
        Form1.ListBox2.Items.Add("Conglomerates")
        Form1.ListBox2.Items.Add("Consumer Goods")
        Form1.ListBox2.Items.Add("Financial")
        Form1.ListBox2.Items.Add("Healthcare")
        Form1.ListBox2.Items.Add("Industrial Goods")
        Form1.ListBox2.Items.Add("Services")
        Form1.ListBox2.Items.Add("Technology")
        Form1.ListBox2.Items.Add("Utilities")
    End Sub ' these are the broad sector names which are loaded into a listbox on Form1

End Module
