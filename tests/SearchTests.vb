''' <summary>
''' Checks the searches on the NYSE rows AAA, BBB and BCC that every test starts with. Setting a
''' list's or combo box's SelectedIndex in code is enough to run its search, as the asserts straight
''' after each assignment show, while buttons are pressed through Click so that their tab is in
''' front. Each search narrows the rows the previous one left, and Button28 brings all three back,
''' so tests that run several searches press it between them. Label139 holds the number of rows left
''' and Label177 an average over them.
''' </summary>
Public Class SearchTests
    Inherits FormTest

    <Test>
    Public Sub ASectorKeepsOnlyItsRows()
        Dim form As Form1 = StartForm()

        form.ListBox2.SelectedIndex = 3

        Assert.That(Symbols(form.DataGridView1), [Is].EqualTo({"BBB"}))
        Assert.That(form.Label139.Text, [Is].EqualTo("1"))
    End Sub

    <Test>
    Public Sub AnIndustryGroupKeepsOnlyItsRowsWithTheirCount()
        Dim form As Form1 = StartForm()

        ' Entries beginning with " - " are industry groups listed under a heading line; entry 26
        ' keeps only BCC.
        form.ListBox3.SelectedIndex = 26

        Assert.That(form.ListBox3.Text, [Is].EqualTo(" - Software & Services"))
        Assert.That(Symbols(form.DataGridView1), [Is].EqualTo({"BCC"}))
        Assert.That(form.Label139.Text, [Is].EqualTo("1"))
    End Sub

    <Test>
    Public Sub AHeadingLineOfTheIndustryGroupsGivesAnEmptyGrid()
        Dim form As Form1 = StartForm()

        ' A heading line matches no row, so the grid empties and the count reads 0 rather than
        ' staying blank.
        form.ListBox3.SelectedIndex = 0

        Assert.That(form.ListBox3.Text, [Is].EqualTo("Consumer Discretionary"))
        Assert.That(Symbols(form.DataGridView1), [Is].Empty)
        Assert.That(form.Label139.Text, [Is].EqualTo("0"))
    End Sub

    <Test>
    Public Sub AnIndustryKeepsOnlyItsRows()
        Dim form As Form1 = StartForm()

        form.ListBox4.SelectedIndex = 230

        Assert.That(form.ListBox4.Text, [Is].EqualTo(" - Gas Utilities"))
        Assert.That(Symbols(form.DataGridView1), [Is].EqualTo({"AAA"}))
    End Sub

    <Test>
    Public Sub ARatioSearchKeepsTheRowsInsideItsBandWithTheirCountAndAverages()
        Dim form As Form1 = StartForm()

        form.ComboBox2.SelectedIndex = 4

        Assert.That(form.ComboBox2.Text, [Is].EqualTo("< 30"))
        Assert.That(Symbols(form.DataGridView1), [Is].EqualTo({"AAA", "BBB"}))
        Assert.That(form.Label139.Text, [Is].EqualTo("2"))
        ' The average falls from 30.00 over all three rows to 20.00 over AAA and BBB, which fits
        ' BCC's value lying at or above 30.
        Assert.That(form.Label177.Text, [Is].EqualTo("20.00"))
    End Sub

    <Test>
    Public Sub MarketCapBandsPastTheFirstTwoFilterInThousands()
        Dim form As Form1 = StartForm()

        form.ComboBox12.SelectedIndex = 2
        Assert.That(form.ComboBox12.Text, [Is].EqualTo("< $10,000,000"))
        ' BCC's cap of 600 is read in thousands, that is 600,000, so it falls in the
        ' under-$10,000,000 band.
        Assert.That(Symbols(form.DataGridView1), [Is].EqualTo({"BCC"}))

        Click(form.Button28)
        form.ComboBox12.SelectedIndex = 20
        Assert.That(form.ComboBox12.Text, [Is].EqualTo("> $10,000,000"))
        Assert.That(Symbols(form.DataGridView1), [Is].EqualTo({"AAA", "BBB"}))
    End Sub

    <Test>
    Public Sub EachMovingAverageButtonKeepsItsSideOfTheAverage()
        Dim form As Form1 = StartForm()
        ' The buttons come in pairs, 29 with 30, 31 with 32 and 33 with 38, and each pair splits
        ' the three rows between its two sides.
        Dim expected As New Dictionary(Of Button, String()) From {
            {form.Button29, {"AAA", "BCC"}}, {form.Button30, {"BBB"}},
            {form.Button31, {"AAA", "BBB"}}, {form.Button32, {"BCC"}},
            {form.Button33, {"AAA", "BBB"}}, {form.Button38, {"BCC"}}}

        For Each search As KeyValuePair(Of Button, String()) In expected
            Click(search.Key)
            Assert.That(Symbols(form.DataGridView1), [Is].EqualTo(search.Value), search.Key.Text)
            Click(form.Button28)
        Next
    End Sub

    <Test>
    Public Sub TheIndexButtonShowsTheExchangesIndex()
        Dim form As Form1 = StartForm()

        Click(form.Button37)

        Assert.That(Symbols(form.DataGridView1), [Is].EqualTo({"AAA", "BBB"}))
        Assert.That(form.Label139.Text, [Is].EqualTo("2"))
    End Sub

    <Test>
    Public Sub ASecondSearchNarrowsTheFirstAndAllStartsAgain()
        Dim form As Form1 = StartForm()

        form.ComboBox1.SelectedIndex = 17
        Assert.That(Symbols(form.DataGridView1), [Is].EqualTo({"BBB", "BCC"}))
        form.ComboBox2.SelectedIndex = 4
        Assert.That(Symbols(form.DataGridView1), [Is].EqualTo({"BBB"}))

        Click(form.Button28)
        Assert.That(Symbols(form.DataGridView1), [Is].EqualTo({"AAA", "BBB", "BCC"}))
    End Sub
End Class
