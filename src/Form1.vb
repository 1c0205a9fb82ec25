''' <summary>
''' A window whose event handlers each pass one control action to a single named routine of the
''' class, with no arguments. On load it fixes the paths of the start list and favourites file,
''' fills the exchange, sector, industry-group, industry and search-criterion controls, loads
''' favourites and the start data, and loads help, in a set order. After that the user drives
''' everything: picking a data update file stores its full path and bare name before LoadData runs,
''' list and combo selections run the matching select routines, and lettered buttons run per-letter
''' loaders. A click on a grid row copies that row's Symbol cell into ShareCode, and the form keeps
''' no other selection state of its own.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both paths are absolute on the C: drive and are assigned before any call below, so a
        ' routine that reads StartList or FavouritesList during load finds them already set.
        StartList = "C:\Easyfund\Easyfund.txt"
        FavouritesList = "C:\Easyfund\Favourites.txt"
        ' WinForms raises SelectedIndexChanged whenever a selection is set in code, so if any of
        ' these fill routines sets a selection, the matching select handler below runs during load
        ' as well.
        DisplayExchanges()
        DisplayASXSectors()
        DisplayASXIndustryGroups()
        DisplayASXIndustry()
        ' The twelve search-query fills run in the same order as the combo box handlers, so the
        ' Nth call pairs with ComboBox N; for example the fifth, DisplaySearchQueryEY, pairs with
        ' ComboBox5 and SelectSearchEY.
        DisplaySearchQueryPrice()
        DisplaySearchQueryPERatio()
        DisplaySearchQueryPEGRatio()
        DisplaySearchQueryPSRatio()
        DisplaySearchQueryEY()
        DisplaySearchQueryDY()
        DisplaySearchQueryDR()
        DisplaySearchQueryDC()
        DisplaySearchQueryBV()
        DisplaySearchQueryPB()
        DisplaySearchQueryROE()
        DisplaySearchQueryMC()
        ' The favourites file is counted, then loaded, then displayed, and the start list is
        ' loaded before the exchange is selected and its data and exchange are loaded; keep this
        ' sequence unless the routines are checked for what each needs from the one before.
        CountLinesFavouritesList()
        LoadFavouritesList()
        DisplayFavouritesList()
        LoadStartList()
        SelectExchangeStart()
        LoadDataStart()
        LoadExchangeStart()
        ' Help is loaded last here, and Button47 calls the same routine again on demand.
        LoadHelp()
    End Sub

    ''' <summary>
    ''' The chosen file reaches LoadData through two fields: strFileName keeps the full path and
    ''' strFileName2 only the name, so a pick of C:\Easyfund\Data Updates\abc.txt sets the second to
    ''' abc.txt.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' LoadData reads the chosen file by name from this folder.
        OpenFileDialog1.InitialDirectory = "C:\Easyfund\Data Updates\".Replace("\"c, System.IO.Path.DirectorySeparatorChar)
        ' On Cancel or close nothing is assigned and LoadData is not called, so both fields keep
        ' any file chosen earlier.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            strFileName = OpenFileDialog1.FileName
            strFileName2 = System.IO.Path.GetFileName(strFileName)
            LoadData()
        End If
    End Sub

    ''' <summary>
    ''' Each list box selection runs its select routine: ListBox1 the exchange, ListBox2 the sector,
    ''' ListBox3 the industry group and ListBox4 the industry.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        SelectExchange()
    End Sub

    ''' <summary>
    ''' Button numbers run one ahead of letter positions: ButtonN calls the loader for letter N
    ''' minus 1 of the alphabet, so Button2 gives A, Button10 the ninth letter I, and Button27 gives
    ''' Z.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        LoadLetterA()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        LoadLetterB()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        LoadLetterC()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        LoadLetterD()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        LoadLetterE()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        LoadLetterF()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        LoadLetterG()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        LoadLetterH()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        LoadLetterI()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        LoadLetterJ()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        LoadLetterK()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        LoadLetterL()
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        LoadLetterM()
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        LoadLetterN()
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        LoadLetterO()
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        LoadLetterP()
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        LoadLetterQ()
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        LoadLetterR()
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        LoadLetterS()
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        LoadLetterT()
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        LoadLetterU()
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        LoadLetterV()
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        LoadLetterW()
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        LoadLetterX()
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        LoadLetterY()
    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        LoadLetterZ()
    End Sub

    ''' <summary>
    ''' Button28 is the one loader not tied to a letter.
    ''' </summary>
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        ViewAllStocks()
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        SelectASXSectors()
    End Sub

    Private Sub ListBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.SelectedIndexChanged
        SelectASXIndustryGroup()
    End Sub

    Private Sub ListBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox4.SelectedIndexChanged
        SelectASXIndustry()
    End Sub

    ''' <summary>
    ''' ComboBox1 to ComboBox12 map in order to price, PE ratio, PEG, PS ratio, EY, DY, DR, DC, BV,
    ''' PB, ROE and MC, the same order the search queries are filled in on load.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        SelectSearchPrice()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        SelectSearchPERatio()
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        SelectSearchPEG()
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        SelectSearchPSRatio()
    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        SelectSearchEY()
    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        SelectSearchDY()
    End Sub

    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged
        SelectSearchDR()
    End Sub

    Private Sub ComboBox8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox8.SelectedIndexChanged
        SelectSearchDC()
    End Sub

    Private Sub ComboBox9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox9.SelectedIndexChanged
        SelectSearchBV()
    End Sub

    Private Sub ComboBox10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox10.SelectedIndexChanged
        SelectSearchPB()
    End Sub

    Private Sub ComboBox11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox11.SelectedIndexChanged
        SelectSearchROE()
    End Sub

    Private Sub ComboBox12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox12.SelectedIndexChanged
        SelectSearchMC()
    End Sub

    ''' <summary>
    ''' Button29 to Button32 run the 50-day and 200-day moving-average searches as two pairs, each
    ''' with an 01 and an 02 variant.
    ''' </summary>
    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        Search50DayMovAvg01()
    End Sub

    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        Search50DayMovAvg02()
    End Sub

    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        Search200DayMovAvg01()
    End Sub

    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        Search200DayMovAvg02()
    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        Search50Day200DayMovAvg01()
    End Sub

    ''' <summary>
    ''' The 02 variant of the combined 50-day and 200-day search sits on Button38, because Button34
    ''' to Button37 belong to the index views.
    ''' </summary>
    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        Search50Day200DayMovAvg02()
    End Sub

    ''' <summary>
    ''' Button34 to Button37 each open one index view, in the order ASX, AMEX, NASDAQ and NYSE.
    ''' </summary>
    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        ViewIndexASX()
    End Sub

    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        ViewIndexAMEX()
    End Sub

    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        ViewIndexNASDAQ()
    End Sub

    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        ViewIndexNYSE()
    End Sub

    ''' <summary>
    ''' One handler serves both grids; it only records the clicked row's symbol and starts nothing
    ''' itself.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick, DataGridView2.CellClick
        ' DirectCast is sound here because the Handles clause attaches only DataGridView controls.
        Dim grid As DataGridView = DirectCast(sender, DataGridView)
        ' A click on a column header gives RowIndex -1, and the new row is the empty placeholder
        ' for adding data; both are skipped, so ShareCode keeps its previous value.
        If e.RowIndex >= 0 AndAlso Not grid.Rows(e.RowIndex).IsNewRow Then
            ' Cells("Symbol") requires a column of that name in both grids, and Convert.ToString
            ' turns a Nothing or DBNull cell into an empty string rather than failing.
            ShareCode = Convert.ToString(grid.Rows(e.RowIndex).Cells("Symbol").Value)
        End If
    End Sub

    ''' <summary>
    ''' Button39 to Button43 open key statistics, income statement, balance sheet, cash flow and
    ''' price chart; no arguments are passed and no grid selection is checked here before the call.
    ''' </summary>
    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        BrowseKeyStatistics()
    End Sub

    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
        BrowseIncomeStatement()
    End Sub

    Private Sub Button41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button41.Click
        BrowseBalanceSheet()
    End Sub

    Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click
        BrowseCashFlow()
    End Sub

    Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button43.Click
        BrowsePriceChart()
    End Sub

    ''' <summary>
    ''' Button44 to Button46 add to, delete from and view the favourites list, whose file path is
    ''' set in Form1_Load.
    ''' </summary>
    Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click
        AddToFavouritesList()
    End Sub

    Private Sub Button45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button45.Click
        DeleteFavouritesList()
    End Sub

    Private Sub Button46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button46.Click
        ViewFavourites()
    End Sub

    Private Sub Button47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button47.Click
        LoadHelp()
    End Sub

End Class
