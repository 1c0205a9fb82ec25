' Loads, filters and displays stock data for the start-up screens. LoadStartList reads a saved
' file name and exchange code. SelectExchangeStart turns the code into an index, captions and
' button visibility. LoadDataStart fills the shared dataset table Test from a text file, and
' LoadExchangeStart filters that table by exchange and copies the visible grid rows into
' dt(EXCHANGE). ViewFavourites02 rebuilds the same kind of table from the favourites grid. Every
' routine uses On Error Resume Next, so a failing statement is skipped and the rest still runs.
Imports System.IO
Imports System.Data.OleDb

Partial Module Module1


    '******************************************************Forms Load and Set up *****************************************************

    'Favourites*******************************************************
    'view Favourites in Screen 1 and Screen 2
    Public Sub ViewFavourites02()
        ' Because errors are skipped, a missing column or a bad cell value leaves only that field
        ' unset, and the row is still added.
        On Error Resume Next

        ' Copying Test and then clearing its rows gives an empty table with the same columns, so
        ' each favourite row fits the schema of the loaded data.
        dtFav = objDataset1.Tables("Test").Copy
        dtFav.Rows.Clear()

        'Add Favourites DataGridview into Favourites DataTable
        Dim intRows02 As Integer
        ' The loop stops one short of the last grid row, so a grid with 11 rows gives indices 0 to
        ' 9 and ten favourites.
        For intRows02 = 0 To Form1.DataGridView3.Rows.Count - 2

            ' Create the new row
            dr = dtFav.NewRow

            ' Columns 0 to 31 are copied by position, so the favourites grid must hold its columns
            ' in the same order as Test.
            dr(0) = Form1.DataGridView3.Rows(intRows02).Cells(0).Value
            dr(1) = Form1.DataGridView3.Rows(intRows02).Cells(1).Value
            dr(2) = Form1.DataGridView3.Rows(intRows02).Cells(2).Value
            dr(3) = Form1.DataGridView3.Rows(intRows02).Cells(3).Value
            dr(4) = Form1.DataGridView3.Rows(intRows02).Cells(4).Value

            ' If column 5 cannot be converted to Decimal, the assignment is skipped and dr(5)
            ' stays empty.
            dr(5) = CDec(Form1.DataGridView3.Rows(intRows02).Cells(5).Value)

            dr(6) = Form1.DataGridView3.Rows(intRows02).Cells(6).Value
            dr(7) = Form1.DataGridView3.Rows(intRows02).Cells(7).Value
            dr(8) = Form1.DataGridView3.Rows(intRows02).Cells(8).Value
            dr(9) = Form1.DataGridView3.Rows(intRows02).Cells(9).Value
            dr(10) = Form1.DataGridView3.Rows(intRows02).Cells(10).Value
            dr(11) = Form1.DataGridView3.Rows(intRows02).Cells(11).Value
            dr(12) = Form1.DataGridView3.Rows(intRows02).Cells(12).Value
            dr(13) = Form1.DataGridView3.Rows(intRows02).Cells(13).Value
            dr(14) = Form1.DataGridView3.Rows(intRows02).Cells(14).Value
            dr(15) = Form1.DataGridView3.Rows(intRows02).Cells(15).Value
            dr(16) = Form1.DataGridView3.Rows(intRows02).Cells(16).Value
            dr(17) = Form1.DataGridView3.Rows(intRows02).Cells(17).Value
            dr(18) = Form1.DataGridView3.Rows(intRows02).Cells(18).Value
            dr(19) = Form1.DataGridView3.Rows(intRows02).Cells(19).Value
            dr(20) = Form1.DataGridView3.Rows(intRows02).Cells(20).Value
            dr(21) = Form1.DataGridView3.Rows(intRows02).Cells(21).Value
            dr(22) = Form1.DataGridView3.Rows(intRows02).Cells(22).Value
            dr(23) = Form1.DataGridView3.Rows(intRows02).Cells(23).Value
            dr(24) = Form1.DataGridView3.Rows(intRows02).Cells(24).Value
            dr(25) = Form1.DataGridView3.Rows(intRows02).Cells(25).Value
            dr(26) = Form1.DataGridView3.Rows(intRows02).Cells(26).Value
            dr(27) = Form1.DataGridView3.Rows(intRows02).Cells(27).Value
            dr(28) = Form1.DataGridView3.Rows(intRows02).Cells(28).Value
            dr(29) = Form1.DataGridView3.Rows(intRows02).Cells(29).Value
            dr(30) = Form1.DataGridView3.Rows(intRows02).Cells(30).Value
            dr(31) = Form1.DataGridView3.Rows(intRows02).Cells(31).Value
            dtFav.Rows.Add(dr)

        Next


        dv = New DataView(dtFav)
        ' This is a prefix match on Exchange: with ECode NYSE the filter is Exchange like 'NYSE%',
        ' which keeps rows whose exchange text starts with NYSE.
        dv.RowFilter = "Exchange like " + "'" + ECode + "%'"

        'Populate grids with daily stock data
        Form1.DataGridView1.DataSource = dv
        ' Both grids share the one DataView, so the exchange filter applies to both alike.
        Form1.DataGridView2.DataSource = dv

        NumberOfRecords = Form1.DataGridView1.RowCount
        ' RowCount includes the grid's final row, so one is taken off: a grid with 51 rows shows
        ' 50.
        Form1.Label139.Text = CStr(NumberOfRecords - 1)

        ' Freezing Symbol keeps it in view while the wide grid scrolls sideways.
        Form1.DataGridView1.Columns.Item("Symbol").Frozen = True
        Form1.DataGridView2.Columns.Item("Symbol").Frozen = True

        ' Set Display foramt in DataGridview 1 for 2 decimal places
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

        NumberOfRecords = Form1.DataGridView1.RowCount
        Form1.Label139.Text = CStr(NumberOfRecords - 1)

        'Load search data table
        LoadSearchDataTable()

        ' Calculate averages in last row of DataGridview2
        ColumnAverages()

        DefineColumnWidths()
    End Sub
    ''' <summary>
    ''' Points the embedded browser at the local help page, and calling it again reloads that page.
    ''' </summary>
    Public Sub LoadHelp()
        'Reload Help
        Form1.WebBrowser3.Navigate("C:\Easyfund\Help\efhelp.html")

    End Sub
    ''' <summary>
    ''' The first line of the start list is the data file name that LoadDataStart queries, and the
    ''' second is the exchange code. A stored ALL is narrowed to NASDAQ, since SelectExchangeStart
    ''' recognises only the four single exchange codes.
    ''' </summary>
    Public Sub LoadStartList()
        On Error Resume Next
        Dim objViewFile As System.IO.StreamReader
        objViewFile = New System.IO.StreamReader(StartList)
        ' ReadLine returns Nothing past the end of the file, so a one-line file leaves ECode as
        ' Nothing. If the file cannot be opened, both values keep their previous contents.
        strFileName2 = objViewFile.ReadLine
        ECode = objViewFile.ReadLine
        objViewFile.Close()
        If ECode = "ALL" Then ECode = "NASDAQ"
    End Sub
    ''' <summary>
    ''' Maps ECode to the exchange index EXCHANGE (0 ASX, 1 AMEX, 2 NASDAQ, 3 NYSE), which picks the
    ''' slot in dt that LoadExchangeStart fills. It also sets the caption shown on three labels and
    ''' the quote address prefix. Any other code changes nothing, so the previous exchange settings
    ''' stay in place.
    ''' </summary>
    Public Sub SelectExchangeStart()
        On Error Resume Next
        ' Each branch shows exactly one of Button34 to Button37, in the same order as the index,
        ' and sets the same panel layout.
        If ECode = "ASX" Then

            ExchangeCode = "ASX - Australian Stock Exchange"
            QuoteExchange = "http://au."
            EXCHANGE = 0

            Form1.Label51.Text = ExchangeCode
            Form1.Label69.Text = ExchangeCode
            Form1.Label71.Text = ExchangeCode

            Form1.Panel6.Visible = True
            Form1.Panel7.Visible = False
            Form1.Panel8.Visible = True

            Form1.Button34.Visible = True
            Form1.Button35.Visible = False
            Form1.Button36.Visible = False
            Form1.Button37.Visible = False
        End If
        If ECode = "AMEX" Then

            ExchangeCode = "AMEX - American Stock Exchange"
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

        End If
        If ECode = "NASDAQ" Then

            ExchangeCode = "NASDAQ - NASDAQ Stock Exchange"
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
        End If
        If ECode = "NYSE" Then

            ExchangeCode = "NYSE - New York Stock Exchange"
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
        End If

    End Sub
    ''' <summary>
    ''' Fills table Test of the shared dataset from a text file through the Jet text driver. That
    ''' driver treats the folder as the database and each file in it as a table, named here by
    ''' strFileName2.
    ''' </summary>
    Public Sub LoadDataStart()
        On Error Resume Next
        ' Clear empties the rows but keeps the Test table and its columns, so the Fill below
        ' starts from no rows instead of adding to the old ones.
        objDataset1.Clear()
        Dim objConnection1 As OleDbConnection
        Dim objCommand1 As OleDbCommand
        Dim strConnectString1 As String
        strConnectString1 = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                       "Data Source=C:\Easyfund\Data Updates\;Extended Properties=Text;"
        objConnection1 = New OleDbConnection(strConnectString1)
        objConnection1.Open()
        ' Square brackets let a file name that contains dots or spaces be used as a table name.
        objCommand1 = New OleDbCommand("SELECT * FROM" & _
                 " [" & strFileName2 + "]", objConnection1)
        objAdapter1.SelectCommand = objCommand1

        Form1.DataGridView1.Rows.Clear()
        Form1.DataGridView2.Rows.Clear()

        objAdapter1.Fill(objDataset1, "Test")
        objConnection1.Close()
        ClearLabels2()
        ClearLabels3()

    End Sub
    ''' <summary>
    ''' Must run after LoadDataStart and SelectExchangeStart, since it reads Test and writes into dt
    ''' at index EXCHANGE.
    ''' </summary>
    Public Sub LoadExchangeStart()
        On Error Resume Next
        Form1.DataGridView1.DataSource = objDataset1.Tables(0).DefaultView

        ' The default view, filtered next by exchange prefix, is what both grids show, so the loop
        ' below reads only that exchange's rows off DataGridView1.
        Form1.DataGridView2.DataSource = objDataset1.Tables(0).DefaultView

        'NOW FILTER ON EXCHANGE
        objDataset1.Tables(0).DefaultView.RowFilter = _
          "Exchange like " + "'" + ECode + "%'"

        'MAKE A COPY OF THE DATAGRIDVIEW1 DATA
        dt(EXCHANGE) = objDataset1.Tables("Test").Copy
        'EMPTY ALL ROWS SO THAT THE DATASET COLUMNS ARE CLEARED AND REPEATED ON NEW LOAD
        dt(EXCHANGE).Rows.Clear()

        'Add Data into DataTable
        Dim intRows As Integer
        ' dr - datarow
        For intRows = 0 To Form1.DataGridView1.Rows.Count - 2

            ' Create the new row
            dr = dt(EXCHANGE).NewRow

            ' Each copied row goes into dt(EXCHANGE), a standalone table with Test's columns that
            ' holds only the filtered rows. As in the favourites loop, the grid's last row is
            ' skipped.
            dr(0) = Form1.DataGridView1.Rows(intRows).Cells(0).Value
            dr(1) = Form1.DataGridView1.Rows(intRows).Cells(1).Value
            dr(2) = Form1.DataGridView1.Rows(intRows).Cells(2).Value
            dr(3) = Form1.DataGridView1.Rows(intRows).Cells(3).Value
            dr(4) = Form1.DataGridView1.Rows(intRows).Cells(4).Value

            dr(5) = CDec(Form1.DataGridView1.Rows(intRows).Cells(5).Value)

            dr(6) = Form1.DataGridView1.Rows(intRows).Cells(6).Value
            dr(7) = Form1.DataGridView1.Rows(intRows).Cells(7).Value
            dr(8) = Form1.DataGridView1.Rows(intRows).Cells(8).Value
            dr(9) = Form1.DataGridView1.Rows(intRows).Cells(9).Value
            dr(10) = Form1.DataGridView1.Rows(intRows).Cells(10).Value
            dr(11) = Form1.DataGridView1.Rows(intRows).Cells(11).Value
            dr(12) = Form1.DataGridView1.Rows(intRows).Cells(12).Value
            dr(13) = Form1.DataGridView1.Rows(intRows).Cells(13).Value
            dr(14) = Form1.DataGridView1.Rows(intRows).Cells(14).Value
            dr(15) = Form1.DataGridView1.Rows(intRows).Cells(15).Value
            dr(16) = Form1.DataGridView1.Rows(intRows).Cells(16).Value
            dr(17) = Form1.DataGridView1.Rows(intRows).Cells(17).Value
            dr(18) = Form1.DataGridView1.Rows(intRows).Cells(18).Value
            dr(19) = Form1.DataGridView1.Rows(intRows).Cells(19).Value
            dr(20) = Form1.DataGridView1.Rows(intRows).Cells(20).Value

            dr(21) = Form1.DataGridView1.Rows(intRows).Cells(21).Value

            dr(22) = Form1.DataGridView1.Rows(intRows).Cells(22).Value
            dr(23) = Form1.DataGridView1.Rows(intRows).Cells(23).Value
            dr(24) = Form1.DataGridView1.Rows(intRows).Cells(24).Value
            dr(25) = Form1.DataGridView1.Rows(intRows).Cells(25).Value
            dr(26) = Form1.DataGridView1.Rows(intRows).Cells(26).Value
            dr(27) = Form1.DataGridView1.Rows(intRows).Cells(27).Value
            dr(28) = Form1.DataGridView1.Rows(intRows).Cells(28).Value
            dr(29) = Form1.DataGridView1.Rows(intRows).Cells(29).Value
            dr(30) = Form1.DataGridView1.Rows(intRows).Cells(30).Value
            dr(31) = Form1.DataGridView1.Rows(intRows).Cells(31).Value

            dt(EXCHANGE).Rows.Add(dr)

        Next

        ' Rebinding to the copied table replaces the filtered view, so the grids and later work on
        ' dt(EXCHANGE) no longer depend on the filter set on Test.
        Form1.DataGridView1.DataSource = dt(EXCHANGE)
        Form1.DataGridView2.DataSource = dt(EXCHANGE)

        Form1.DataGridView1.Columns.Item("Symbol").Frozen = True
        Form1.DataGridView2.Columns.Item("Symbol").Frozen = True

        ' Set Display foramt in DataGridview 1 for 2 decimal places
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

        NumberOfRecords = Form1.DataGridView1.RowCount
        ' The final grid row is not counted here either, which keeps this label consistent with
        ' ViewFavourites02.
        Form1.Label139.Text = CStr(NumberOfRecords - 1)

        'Load search data table
        LoadSearchDataTable()

        ' Calculate averages in last row of DataGridview2
        ColumnAverages()

        DefineColumnWidths()


    End Sub
    ''' <summary>
    ''' Writes the current file name and exchange code as two lines, in the order LoadStartList
    ''' reads them back. StreamWriter overwrites the file on each save.
    ''' </summary>
    Public Sub SaveStartList()
        On Error Resume Next
        Dim objWriteFile1 As System.IO.StreamWriter
        objWriteFile1 = New System.IO.StreamWriter("C:\Easyfund\Easyfund.txt")
        objWriteFile1.WriteLine(strFileName2)
        objWriteFile1.WriteLine(ECode)
        objWriteFile1.Close()
    End Sub

End Module
