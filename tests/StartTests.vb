Imports System.IO

Public Class StartTests
    Inherits FormTest

    <Test>
    Public Sub StartShowsTheSavedExchangeWithItsCountAndAverages()
        Dim form As Form1 = StartForm()

        ' NYSE comes from the start list's second line; the grid holds all three NYSE rows and
        ' Label139 shows their count.
        Assert.That(form.ListBox1.Items.Count, [Is].EqualTo(4))
        Assert.That(form.Label51.Text, [Is].EqualTo("NYSE - New York Stock Exchange"))
        Assert.That(Symbols(form.DataGridView1), [Is].EqualTo({"AAA", "BBB", "BCC"}))
        Assert.That(form.Label139.Text, [Is].EqualTo("3"))
        Assert.That(form.Label177.Text, [Is].EqualTo("30.00"))
        ' Averages leave out zero cells: BCC pays no dividend.
        Assert.That(form.Label179.Text, [Is].EqualTo("0.55"))
        ' This total is shown with a thousands separator.
        Assert.That(form.Label156.Text, [Is].EqualTo("680,200"))
    End Sub

    <Test>
    Public Sub ACompanyWithNoMarketCapKeepsAnEmptyCell()
        BlankMarketCaps("BBB")

        Dim form As Form1 = StartForm()

        Assert.That(MarketCapOf(form.DataGridView1, "BBB"), [Is].EqualTo(DBNull.Value))
        ' BBB's blank must not spill into other rows, so BCC keeps its 600.
        Assert.That(MarketCapOf(form.DataGridView1, "BCC"), [Is].EqualTo(600))
    End Sub

    <Test>
    Public Sub StartListWithAllStartsOnNasdaq()
        ' A saved ALL starts the form on NASDAQ, whose only row here is GNQ.
        File.WriteAllLines(Easyfund("Easyfund.txt"), {"Companies.csv", "ALL"})

        Dim form As Form1 = StartForm()

        Assert.That(form.Label51.Text, [Is].EqualTo("NASDAQ - NASDAQ Stock Exchange"))
        Assert.That(Symbols(form.DataGridView1), [Is].EqualTo({"GNQ"}))
    End Sub

    <Test>
    Public Sub WithoutStartListTheFormOpensWithEmptyGrids()
        ' With no start list, Form1 must still open, showing its four exchanges but no rows in
        ' either grid.
        File.Delete(Easyfund("Easyfund.txt"))

        Dim form As Form1 = StartForm()

        Assert.That(form.Visible, [Is].True)
        Assert.That(form.ListBox1.Items.Count, [Is].EqualTo(4))
        Assert.That(Symbols(form.DataGridView1), [Is].Empty)
        Assert.That(Symbols(form.DataGridView2), [Is].Empty)
    End Sub
End Class
