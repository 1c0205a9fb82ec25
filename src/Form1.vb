Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        StartList = "C:\Easyfund\Easyfund.txt"
        FavouritesList = "C:\Easyfund\Favourites.txt"
        DisplayExchanges()
        DisplayASXSectors()
        DisplayASXIndustryGroups()
        DisplayASXIndustry()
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
        CountLinesFavouritesList()
        LoadFavouritesList()
        DisplayFavouritesList()
        LoadStartList()
        SelectExchangeStart()
        LoadDataStart()
        LoadExchangeStart()
        LoadHelp()
    End Sub

End Class
