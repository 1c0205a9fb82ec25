Imports System.IO

Public Class DataFileTests
    Inherits FormTest

    <Test>
    Public Sub OpeningAFileAndChoosingAmexShowsItsRowsAndSavesTheStartList()
        ' Every line starting with DAM is dropped, so Second.csv keeps CAM as its only AMEX
        ' company; a grid showing CAM alone proves the rows came from the chosen file and not from
        ' Companies.csv.
        Dim rows As IEnumerable(Of String) = File.ReadAllLines(Easyfund("Data Updates", "Companies.csv")).Where(Function(line) Not line.StartsWith("DAM,"))
        File.WriteAllLines(Easyfund("Data Updates", "Second.csv"), rows)
        Dim form As Form1 = StartForm()
        ' The answer is queued on a timer before the click because the dialog opens inside the
        ' click; the tick fires while the dialog is up and treats the newest entry of
        ' Application.OpenForms as the dialog.
        Dim answer As New Timer With {.Interval = 500}
        AddHandler answer.Tick, Sub()
                                    answer.Stop()
                                    AnswerFileDialog(Application.OpenForms(Application.OpenForms.Count - 1), "Second.csv")
                                End Sub
        answer.Start()

        Click(form.Button1)
        form.ListBox1.SelectedIndex = 1

        Assert.That(Symbols(form.DataGridView1), [Is].EqualTo({"CAM"}))
        Assert.That(Symbols(form.DataGridView2), [Is].EqualTo({"CAM"}))
        Assert.That(form.Label51.Text, [Is].EqualTo("AMEX - American Stock Exchange"))
        Assert.That(form.Label139.Text, [Is].EqualTo("1"))
        ' The start list is rewritten as the file name and then the exchange code, the same
        ' two-line layout that LayOutFiles writes before each test.
        Assert.That(File.ReadAllLines(Easyfund("Easyfund.txt")), [Is].EqualTo({"Second.csv", "AMEX"}))
    End Sub

    ''' <summary>Types the file name into an open file dialog and clicks its Open button.</summary>
    Private Shared Sub AnswerFileDialog(ByVal dialog As Form, ByVal fileName As String)
        Dim controls As Control() = dialog.Controls.Cast(Of Control).ToArray()
        Try
            ' The DropDown-style combo box is the one that can be typed into, so it is taken as
            ' the dialog's file-name field.
            controls.OfType(Of ComboBox).First(Function(box) box.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
            controls.OfType(Of Button).First(Function(button) button.Text = "Open").PerformClick()
        Finally
            ' Closing here still happens when a lookup above throws, so no dialog stays open over
            ' the rest of the test.
            If dialog.Visible Then dialog.Close()
        End Try
    End Sub

    <Test>
    Public Sub EveryExchangeKeepsAnEmptyMarketCapEmpty()
        ' One company per exchange loses its market cap: FAX, DAM, GNQ and BBB belong to ListBox1
        ' entries 0 to 3, and ITX appears only in the TSX data.
        BlankMarketCaps("FAX", "DAM", "GNQ", "BBB", "ITX")
        Dim form As Form1 = StartForm()

        For Each blank As KeyValuePair(Of Integer, String) In New Dictionary(Of Integer, String) From {{0, "FAX"}, {1, "DAM"}, {2, "GNQ"}, {3, "BBB"}}
            form.ListBox1.SelectedIndex = blank.Key
            Assert.That(MarketCapOf(form.DataGridView1, blank.Value), [Is].EqualTo(DBNull.Value), blank.Value)
        Next
        LoadTSX()
        Assert.That(MarketCapOf(form.DataGridView1, "ITX"), [Is].EqualTo(DBNull.Value))
    End Sub

    <Test>
    Public Sub ALetterKeepsItsNamesAndAllBringsEveryRowBack()
        Dim form As Form1 = StartForm()

        ' Button3 keeps BBB and BCC, and Label139 counts the two rows that are left.
        Click(form.Button3)
        Assert.That(Symbols(form.DataGridView1), [Is].EqualTo({"BBB", "BCC"}))
        Assert.That(form.Label139.Text, [Is].EqualTo("2"))

        Click(form.Button28)
        Assert.That(Symbols(form.DataGridView1), [Is].EqualTo({"AAA", "BBB", "BCC"}))
        Assert.That(form.Label139.Text, [Is].EqualTo("3"))
        Assert.That(form.Label177.Text, [Is].EqualTo("30.00"))
    End Sub

    <Test>
    Public Sub ALetterThatNoNameStartsWithLeavesAnEmptyGrid()
        Dim form As Form1 = StartForm()

        Click(form.Button27)

        Assert.That(Symbols(form.DataGridView1), [Is].Empty)
        Assert.That(form.Label139.Text, [Is].EqualTo("0"))
    End Sub

    <Test>
    Public Sub LoadTsxKeepsTheTsxRows()
        Dim form As Form1 = StartForm()

        LoadTSX()

        Assert.That(Symbols(form.DataGridView1), [Is].EqualTo({"HTX", "ITX"}))
        Assert.That(form.Label139.Text, [Is].EqualTo("2"))
    End Sub
End Class
