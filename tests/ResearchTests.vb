Imports System.IO

Public Class ResearchTests
    Inherits FormTest

    <Test>
    Public Sub ClickingARowPicksTheStockThatTheResearchButtonsLookUp()
        Dim form As Form1 = StartForm()
        ' Row 1 of the NYSE grid is BBB, and the click on it sets ShareCode before any research
        ' button is pressed.
        ClickRow(form.DataGridView1, 1)
        Assert.That(ShareCode, [Is].EqualTo("BBB"))
        Dim pages As New Dictionary(Of Button, String) From {
            {form.Button39, "http://finance.yahoo.com/q/ks?s=BBB"},
            {form.Button40, "http://finance.yahoo.com/q/is?s=BBB"},
            {form.Button41, "http://finance.yahoo.com/q/bs?s=BBB"},
            {form.Button42, "http://finance.yahoo.com/q/cf?s=BBB"},
            {form.Button43, "http://chart.finance.yahoo.com/z?s=BBB&t=4y&q=c&l=off&z=l&p=m50,m200"}}
        ' Each button builds its address from ShareCode, and LoadedURL holds the address it
        ' loaded; the button's text names the failing case.
        For Each page As KeyValuePair(Of Button, String) In pages
            Click(page.Key)
            Assert.That(LoadedURL, [Is].EqualTo(page.Value), page.Key.Text)
        Next

        ' Exchange entry 0 switches the address to the au. host, and a row click on DataGridView2
        ' picks its stock, EAX, just as a click on DataGridView1 does.
        form.ListBox1.SelectedIndex = 0
        ClickRow(form.DataGridView2, 0)
        Click(form.Button39)
        Assert.That(LoadedURL, [Is].EqualTo("http://au.finance.yahoo.com/q/ks?s=EAX"))
    End Sub

    <Test>
    Public Sub AddedStocksAreListedAndDeletingTheSelectedOneRemovesIt()
        Dim form As Form1 = StartForm()
        ClickRow(form.DataGridView1, 1)
        Click(form.Button44)
        ClickRow(form.DataGridView1, 0)
        Click(form.Button44)
        ' The file keeps the order in which symbols were added, BBB and then AAA, while ListBox5
        ' shows them sorted.
        Assert.That(File.ReadAllLines(Easyfund("Favourites.txt")), [Is].EqualTo({"BBB", "AAA"}))
        Assert.That(form.ListBox5.Items, [Is].EqualTo({"AAA", "BBB"}))

        form.ListBox5.SelectedItem = "BBB"
        Click(form.Button45)

        Assert.That(form.ListBox5.Items, [Is].EqualTo({"AAA"}))
        ' Deleting removes the symbol from both the list and the file.
        Assert.That(File.ReadAllLines(Easyfund("Favourites.txt")), [Is].EqualTo({"AAA"}))
    End Sub

    <Test>
    Public Sub DeleteWithNothingSelectedChangesNothing()
        File.WriteAllLines(Easyfund("Favourites.txt"), {"BBB", "AAA"})
        Dim form As Form1 = StartForm()
        ' With no entry selected, Button45 must leave the list and the unsorted file exactly as
        ' they were.
        form.ListBox5.SelectedIndex = -1

        Click(form.Button45)

        Assert.That(form.ListBox5.Items, [Is].EqualTo({"AAA", "BBB"}))
        Assert.That(File.ReadAllLines(Easyfund("Favourites.txt")), [Is].EqualTo({"BBB", "AAA"}))
    End Sub

    <Test>
    Public Sub ViewingFavouritesShowsThoseOfTheChosenExchange()
        ' EAX is on another exchange, so only the NYSE favourites AAA and BCC are shown; BCC's
        ' blanked cap checks that this view also keeps an empty cell.
        File.WriteAllLines(Easyfund("Favourites.txt"), {"BCC", "EAX", "AAA"})
        BlankMarketCaps("BCC")
        Dim form As Form1 = StartForm()

        Click(form.Button46)

        Assert.That(MarketCapOf(form.DataGridView1, "BCC"), [Is].EqualTo(DBNull.Value))
        Assert.That(Symbols(form.DataGridView1), [Is].EqualTo({"AAA", "BCC"}))
        Assert.That(Symbols(form.DataGridView2), [Is].EqualTo({"AAA", "BCC"}))
        Assert.That(form.Label139.Text, [Is].EqualTo("2"))
    End Sub
End Class
