' Loads exchange stock data from a text file and shows one exchange's rows in two grids on Form1,
' along with shared state for averages, favourites and search. DisplayExchanges fills a list of
' four exchanges. SelectExchange turns the chosen index into the exchange globals, switches panels
' and buttons, and then calls that exchange's load routine. LoadData must first fill objDataset1's
' "Test" table through the Jet OLE DB text driver. LoadASX filters that table to ASX rows, copies
' them into dt(EXCHANGE), rebinds both grids, formats columns and updates the record count. Most
' routines use On Error Resume Next, so a failing statement is skipped and execution continues
' silently.
Imports System.Data.OleDb
Module Module1
    ''' <summary>
    ''' Declared with upper bound 9999, so it holds 10,000 codes at indices 0 to 9999.
    ''' </summary>
    Public StockCodes(9999) As String
    ''' <summary>
    ''' Shared row variable that the LoadASX loop points at a newly created row on each pass before
    ''' adding it to dt(EXCHANGE).
    ''' </summary>
    Public dr As DataRow
    Public ExchangeCode As String
    Public strFileName As String
    Public strFileName2 As String
    Public ECode As String
    ''' <summary>
    ''' Index of the selected exchange, set to 0 to 3 by SelectExchange, and used as the slot in dt
    ''' where the load routines keep that exchange's table.
    ''' </summary>
    Public EXCHANGE As Integer
    Public EarningsYield As Decimal
    Public DividendRatio As Decimal
    Public DividendCover As Decimal
    Public ROE As Decimal
    Public MarketCap As Decimal
    Public EarningsYield2 As Decimal
    Public DividendRatio2 As Decimal
    Public DividendCover2 As Decimal
    Public ROE2 As Decimal
    Public StockCode As String
    Public ShareCode As String
    Public dv As DataView
    Public LoadedURL As String
    Public LoadedURL2 As String
    Public LoadedURL3 As String
    Public QuoteExchange As String
    Public AvgMarketCap As Long
    Public AvgPrice As Decimal
    Public AvgEPS As Decimal
    Public AvgDPS As Decimal
    Public AvgPE As Decimal
    Public AvgEY As Decimal
    Public AvgPEG As Decimal
    Public AvgPS As Decimal
    Public AvgDY As Decimal
    Public AvgDR As Decimal
    Public AvgDC As Decimal
    Public AvgBV As Decimal
    Public AvgPB As Decimal
    Public AvgROE As Decimal
    Public ZeroCount As Integer
    Public ZeroCount2 As Integer
    Public IndustryText As String
    Public FavouritesList As String
    Public FavouritesListNumber As Integer
    Public StartList As String
    Public StartListNumber As Integer
    Public FavCode As String
    ''' <summary>
    ''' Upper bound 4 gives five slots, 0 to 4; SelectExchange only ever sets EXCHANGE to 0 through
    ''' 3.
    ''' </summary>
    Public dt(4) As DataTable
    Public dt2(4) As DataTable
    Public dt3 As DataTable
    Public dt4 As DataTable
    Public dtFav As DataTable
    Public NumberOfRecords As Integer

    ''' <summary>
    ''' Reused on every LoadData call, which replaces its SelectCommand with a query for the current
    ''' strFileName2.
    ''' </summary>
    Public objAdapter1 As New OleDbDataAdapter
    Public objAdapter2 As New OleDbDataAdapter
    ''' <summary>
    ''' Shared dataset: LoadData fills it under the table name "Test", and LoadASX reads it both as
    ''' Tables(0) and as Tables("Test").
    ''' </summary>
    Public objDataset1 As New DataSet
    Public objDataset2 As New DataSet

    ''' <summary>
    ''' The order of these items matters: SelectExchange maps SelectedIndex 0 to 3 onto them in this
    ''' same order, so reordering or inserting items would load the wrong exchange.
    ''' </summary>
    Public Sub DisplayExchanges()
        On Error Resume Next
        Form1.ListBox1.Items.Clear()
        Form1.ListBox1.Items.Add("ASX - Australian Stock Exchange")
        Form1.ListBox1.Items.Add("AMEX - American Stock Exchange")
        Form1.ListBox1.Items.Add("NASDAQ - NASDAQ Stock Exchange")
        Form1.ListBox1.Items.Add("NYSE - New York Stock Exchange")
    End Sub

    Public Sub SelectExchange()
        On Error Resume Next
        ' With no selection, SelectedIndex is -1 and matches no case, so all globals and controls
        ' keep their old values; Case 4 is empty and also changes nothing.
        Select Case Form1.ListBox1.SelectedIndex
            Case 0
                ExchangeCode = "ASX - Australian Stock Exchange"
                ECode = "ASX"
                ' The quote URL prefix is the only exchange value that differs in form between ASX
                ' and the other three exchanges.
                QuoteExchange = "http://au."
                EXCHANGE = 0

                Form1.Label51.Text = ExchangeCode
                Form1.Label69.Text = ExchangeCode
                Form1.Label71.Text = ExchangeCode

                ' Every case sets these panels the same way and differs only in which one of
                ' Button34 to Button37 is shown, one button per exchange.
                Form1.Panel6.Visible = True
                Form1.Panel7.Visible = False
                Form1.Panel8.Visible = True
                Form1.Button34.Visible = True
                Form1.Button35.Visible = False
                Form1.Button36.Visible = False
                Form1.Button37.Visible = False

                ' EXCHANGE is assigned above before this call because LoadASX uses it to pick the
                ' dt slot; SaveStartList runs only after the load.
                LoadASX()
                SaveStartList()
            Case 1
                ExchangeCode = "AMEX - American Stock Exchange"
                ECode = "AMEX"
                QuoteExchange = "http://"
                EXCHANGE = 1

                Form1.Label51.Text = ExchangeCode
                Form1.Label69.Text = ExchangeCode
                Form1.Label71.Text = ExchangeCode

                Form1.Panel6.Visible = True
                Form1.Panel7.Visible = False
                Form1.Panel8.Visible = True
                Form1.Button34.Visible = False
                Form1.Button35.Visible = True
                Form1.Button36.Visible = False
                Form1.Button37.Visible = False

                LoadAMEX()
                SaveStartList()
            Case 2
                ExchangeCode = "NASDAQ - NASDAQ Stock Exchange"
                ECode = "NASDAQ"
                QuoteExchange = "http://"
                EXCHANGE = 2

                Form1.Label51.Text = ExchangeCode
                Form1.Label69.Text = ExchangeCode
                Form1.Label71.Text = ExchangeCode

                Form1.Panel6.Visible = True
                Form1.Panel7.Visible = False
                Form1.Panel8.Visible = True
                Form1.Button34.Visible = False
                Form1.Button35.Visible = False
                Form1.Button36.Visible = True
                Form1.Button37.Visible = False

                LoadNASDAQ()
                SaveStartList()
            Case 3
                ExchangeCode = "NYSE - New York Stock Exchange"
                ECode = "NYSE"
                QuoteExchange = "http://"
                EXCHANGE = 3

                Form1.Label51.Text = ExchangeCode
                Form1.Label69.Text = ExchangeCode
                Form1.Label71.Text = ExchangeCode

                Form1.Panel6.Visible = True
                Form1.Panel7.Visible = False
                Form1.Panel8.Visible = True
                Form1.Button34.Visible = False
                Form1.Button35.Visible = False
                Form1.Button36.Visible = False
                Form1.Button37.Visible = True

                LoadNYSE()
                SaveStartList()
            Case 4

        End Select
    End Sub

    ''' <summary>
    ''' Clears the three labels showing the exchange name plus every label that ClearLabels2 clears.
    ''' </summary>
    Public Sub ClearLabels()
        On Error Resume Next
        Form1.Label51.Text = ""
        Form1.Label69.Text = ""
        Form1.Label71.Text = ""
        Form1.Label33.Text = ""
        Form1.Label34.Text = ""
        Form1.Label35.Text = ""
        Form1.Label36.Text = ""
        Form1.Label37.Text = ""
        Form1.Label38.Text = ""
        Form1.Label39.Text = ""
        Form1.Label40.Text = ""
        Form1.Label41.Text = ""
        Form1.Label42.Text = ""
        Form1.Label43.Text = ""
        Form1.Label44.Text = ""
        Form1.Label45.Text = ""
        Form1.Label46.Text = ""
        Form1.Label47.Text = ""
        Form1.Label48.Text = ""
        Form1.Label49.Text = ""
        Form1.Label54.Text = ""
        Form1.Label55.Text = ""
        Form1.Label56.Text = ""
        Form1.Label57.Text = ""
        Form1.Label58.Text = ""
        Form1.Label59.Text = ""
        Form1.Label60.Text = ""
        Form1.Label61.Text = ""
        Form1.Label62.Text = ""
        Form1.Label63.Text = ""
        Form1.Label64.Text = ""
        Form1.Label65.Text = ""
        Form1.Label66.Text = ""
        Form1.Label67.Text = ""
        Form1.Label73.Text = ""
    End Sub

    ''' <summary>
    ''' Same as ClearLabels without the three exchange-name labels, so LoadASX can blank the detail
    ''' labels while the selected exchange name, set just before the load, stays visible.
    ''' </summary>
    Public Sub ClearLabels2()
        On Error Resume Next
        Form1.Label33.Text = ""
        Form1.Label34.Text = ""
        Form1.Label35.Text = ""
        Form1.Label36.Text = ""
        Form1.Label37.Text = ""
        Form1.Label38.Text = ""
        Form1.Label39.Text = ""
        Form1.Label40.Text = ""
        Form1.Label41.Text = ""
        Form1.Label42.Text = ""
        Form1.Label43.Text = ""
        Form1.Label44.Text = ""
        Form1.Label45.Text = ""
        Form1.Label46.Text = ""
        Form1.Label47.Text = ""
        Form1.Label48.Text = ""
        Form1.Label49.Text = ""
        Form1.Label54.Text = ""
        Form1.Label55.Text = ""
        Form1.Label56.Text = ""
        Form1.Label57.Text = ""
        Form1.Label58.Text = ""
        Form1.Label59.Text = ""
        Form1.Label60.Text = ""
        Form1.Label61.Text = ""
        Form1.Label62.Text = ""
        Form1.Label63.Text = ""
        Form1.Label64.Text = ""
        Form1.Label65.Text = ""
        Form1.Label66.Text = ""
        Form1.Label67.Text = ""
        Form1.Label73.Text = ""
    End Sub

    Public Sub ClearLabels3()
        On Error Resume Next
        Form1.Label106.Text = ""
        Form1.Label107.Text = ""
        Form1.Label108.Text = ""
        Form1.Label109.Text = ""
        Form1.Label110.Text = ""
        Form1.Label111.Text = ""
        Form1.Label112.Text = ""
        Form1.Label113.Text = ""
        Form1.Label114.Text = ""
        Form1.Label115.Text = ""
        Form1.Label116.Text = ""
        Form1.Label117.Text = ""
        Form1.Label118.Text = ""
        Form1.Label119.Text = ""
        Form1.Label120.Text = ""
        Form1.Label121.Text = ""
        Form1.Label122.Text = ""
        Form1.Label123.Text = ""
        Form1.Label124.Text = ""
        Form1.Label125.Text = ""
        Form1.Label126.Text = ""
        Form1.Label127.Text = ""
        Form1.Label128.Text = ""
        Form1.Label129.Text = ""
        Form1.Label130.Text = ""
        Form1.Label131.Text = ""
        Form1.Label132.Text = ""
        Form1.Label133.Text = ""
        Form1.Label134.Text = ""
        Form1.Label135.Text = ""
        Form1.Label136.Text = ""
        Form1.Label137.Text = ""
    End Sub

    ''' <summary>
    ''' Unlike the other clearing routines it has no On Error Resume Next, so an error here is
    ''' raised to the caller.
    ''' </summary>
    Public Sub ClearLabels4()
        Form1.Label156.Text = ""
        Form1.Label177.Text = ""
        Form1.Label178.Text = ""
        Form1.Label179.Text = ""
        Form1.Label180.Text = ""
        Form1.Label181.Text = ""
        Form1.Label182.Text = ""
        Form1.Label183.Text = ""
        Form1.Label184.Text = ""
        Form1.Label185.Text = ""
        Form1.Label186.Text = ""
        Form1.Label187.Text = ""
        Form1.Label188.Text = ""
        Form1.Label189.Text = ""
    End Sub

    ''' <summary>
    ''' The Jet text driver treats the folder in the connection string as the database and each file
    ''' in it as a table, so strFileName2 must name a file in that folder before this is called.
    ''' </summary>
    Public Sub LoadData()
        On Error Resume Next
        ' Filling a dataset appends rows to an existing table of the same name, so the old rows
        ' are removed first to keep repeated loads from duplicating data.
        objDataset1.Clear()
        Dim conStr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=C:\Easyfund\Data Updates\;Extended Properties=Text;"
        Dim objOleDbConnection As New OleDbConnection(conStr)
        objOleDbConnection.Open()
        Dim objOleDbCommand1 As New OleDbCommand("SELECT * FROM [" & strFileName2 & "]", objOleDbConnection)
        objAdapter1.SelectCommand = objOleDbCommand1
        Form1.DataGridView1.Rows.Clear()
        Form1.DataGridView2.Rows.Clear()
        ' Creates the "Test" table on the first load, with column types inferred by the text
        ' driver, and refills it on later loads.
        objAdapter1.Fill(objDataset1, "Test")
        objOleDbConnection.Close()
        ' Blanks the values shown for the previous data set, since they no longer match the rows
        ' just loaded.
        ClearLabels()
        ClearLabels3()
    End Sub

    Public Sub LoadASX()
        On Error Resume Next
        ' The grids are bound to the default view so that, once RowFilter is set, the grid rows
        ' are exactly the ASX rows; the loop below reads from the grid rather than from the table.
        Form1.DataGridView1.DataSource = objDataset1.Tables(0).DefaultView
        Form1.DataGridView2.DataSource = objDataset1.Tables(0).DefaultView
        objDataset1.Tables(0).DefaultView.RowFilter = "Exchange = 'ASX'"
        ' Copy brings across both columns and rows; clearing the rows leaves an empty table with
        ' the same schema, so the cell indices below line up with its columns.
        dt(EXCHANGE) = objDataset1.Tables("Test").Copy
        dt(EXCHANGE).Rows.Clear()
        Dim i As Integer


        ' Stops at Count - 2 to skip the grid's last row, which is the blank new-row placeholder
        ' when the grid allows adding rows; for example, 101 grid rows give i = 0 to 99, and 100
        ' rows are copied.
        For i = 0 To Form1.DataGridView1.Rows.Count - 2
            dr = dt(EXCHANGE).NewRow
            dr(0) = Form1.DataGridView1.Rows(i).Cells(0).Value
            dr(1) = Form1.DataGridView1.Rows(i).Cells(1).Value
            dr(2) = Form1.DataGridView1.Rows(i).Cells(2).Value
            dr(3) = Form1.DataGridView1.Rows(i).Cells(3).Value
            dr(4) = Form1.DataGridView1.Rows(i).Cells(4).Value
            ' If this cell can't be converted, On Error Resume Next skips the assignment and
            ' column 5 of the new row stays empty.
            dr(5) = CDec(Form1.DataGridView1.Rows(i).Cells(5).Value)
            dr(6) = Form1.DataGridView1.Rows(i).Cells(6).Value
            dr(7) = Form1.DataGridView1.Rows(i).Cells(7).Value
            dr(8) = Form1.DataGridView1.Rows(i).Cells(8).Value
            dr(9) = Form1.DataGridView1.Rows(i).Cells(9).Value
            dr(10) = Form1.DataGridView1.Rows(i).Cells(10).Value
            dr(11) = Form1.DataGridView1.Rows(i).Cells(11).Value
            dr(12) = Form1.DataGridView1.Rows(i).Cells(12).Value
            dr(13) = Form1.DataGridView1.Rows(i).Cells(13).Value
            dr(14) = Form1.DataGridView1.Rows(i).Cells(14).Value
            dr(15) = Form1.DataGridView1.Rows(i).Cells(15).Value
            dr(16) = Form1.DataGridView1.Rows(i).Cells(16).Value
            dr(17) = Form1.DataGridView1.Rows(i).Cells(17).Value
            dr(18) = Form1.DataGridView1.Rows(i).Cells(18).Value
            dr(19) = Form1.DataGridView1.Rows(i).Cells(19).Value
            dr(20) = Form1.DataGridView1.Rows(i).Cells(20).Value
            dr(21) = Form1.DataGridView1.Rows(i).Cells(21).Value
            dr(22) = Form1.DataGridView1.Rows(i).Cells(22).Value
            dr(23) = Form1.DataGridView1.Rows(i).Cells(23).Value
            dr(24) = Form1.DataGridView1.Rows(i).Cells(24).Value
            dr(25) = Form1.DataGridView1.Rows(i).Cells(25).Value
            dr(26) = Form1.DataGridView1.Rows(i).Cells(26).Value
            dr(27) = Form1.DataGridView1.Rows(i).Cells(27).Value
            dr(28) = Form1.DataGridView1.Rows(i).Cells(28).Value
            dr(29) = Form1.DataGridView1.Rows(i).Cells(29).Value
            dr(30) = Form1.DataGridView1.Rows(i).Cells(30).Value
            dr(31) = Form1.DataGridView1.Rows(i).Cells(31).Value
            dt(EXCHANGE).Rows.Add(dr)
        Next

        ' Rebinding to the copied table makes the grids show only the ASX rows, without the filter
        ' on the shared dataset's view.
        Form1.DataGridView1.DataSource = dt(EXCHANGE)
        Form1.DataGridView2.DataSource = dt(EXCHANGE)


        ' Keeps the Symbol column in view during horizontal scrolling; it relies on the text file
        ' having a column named Symbol.
        Form1.DataGridView1.Columns("Symbol").Frozen = True
        Form1.DataGridView2.Columns("Symbol").Frozen = True

        ' "n2" shows two decimals with group separators, for example 1234.5 as "1,234.50" under an
        ' English culture; only DataGridView1 gets this formatting.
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
        ' RowCount includes the new-row placeholder, so the label shows one less: 100 copied rows
        ' give a RowCount of 101 and a label of 100.
        NumberOfRecords = Form1.DataGridView1.RowCount
        Form1.Label139.Text = CStr(NumberOfRecords - 1)
        ' These run only after the grids are bound to the ASX table and NumberOfRecords is set.
        LoadSearchDataTable()
        ColumnAverages()
        DefineColumnWidths()
    End Sub
End Module
