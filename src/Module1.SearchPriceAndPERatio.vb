' Filters the selected exchange's table by a price or P/E threshold picked in one of two drop-down
' lists, then shows the result. Each sub maps its combo box's SelectedIndex to a fixed RowFilter
' expression. It builds a new DataView over dt2(EXCHANGE), stores it in the shared dv and binds it
' to both grids on Form1. Every case then runs the same steps: both label-clearing helpers, the
' record count into Label139, then LoadSearchDataTable and ColumnAverages. The filters do not
' combine. Each call starts again from the whole table, so picking a P/E range drops any earlier
' price filter.
Imports System
Imports System.Math
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Xml.XPath


Partial Module Module1

    ''' <summary>
    ''' Reads ComboBox1's current SelectedIndex. Indexes 0 to 10 keep rows priced strictly below a
    ''' cap that rises from 0.50 to 1000. Indexes 11 to 22 keep rows strictly above a floor that
    ''' rises from 0 to 1000. Any other index, such as -1 when nothing is selected, matches no case,
    ''' so nothing changes and the grids keep the view they already had.
    ''' </summary>
    Public Sub SelectSearchPrice()
        ' Errors do not stop the sub: a failing statement is skipped and the next one runs. If
        ' EXCHANGE is out of range or the filter cannot be applied, the later lines still run
        ' against whatever dv holds at that point. The grids and labels may then show an
        ' unfiltered or earlier view, with no message.
        On Error Resume Next
        Select Case Form1.ComboBox1.SelectedIndex
            Case 0
                ' A new view is built for each selection instead of editing the old filter, so the
                ' rows shown depend only on this one threshold. The view sits over the table's
                ' rows and does not make a separate table.
                dv = New DataView(dt2(EXCHANGE))
                ' The comparison is strict. A row priced exactly 0.50 is excluded here, and case
                ' 12's "Price > 0.50" also excludes it, so such a row appears in neither of these
                ' two cases.
                dv.RowFilter = "Price < 0.50"
                ' Both grids get the same view object, so this filter controls what each grid
                ' shows.
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                ' RowCount is read only after the grid is bound, so it reflects the filtered view
                ' and not the previous one. The label subtracts one, which gives the filtered row
                ' count when the grid shows its trailing new-row line. For example, 40 matching
                ' rows give a RowCount of 41, and Label139 shows 40.
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                ' Both helpers run after dv, the grid bindings and NumberOfRecords already hold
                ' this selection's values.
                LoadSearchDataTable()
                ColumnAverages()
            ' Same steps as case 0 with a cap of 1.00. The upper-bound cases nest, so a price of
            ' 0.75 passes this case and every later cap up to case 10, but not case 0.
            Case 1
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "Price < 1.00"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 2
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "Price < 2.00"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 3
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "Price < 5.00"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' Cap of 10.00: a price of 9.99 passes, while exactly 10.00 does not.
            Case 4
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "Price < 10.00"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 5
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "Price < 20.00"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 6
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "Price < 50.00"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 7
                dv = New DataView(dt2(EXCHANGE))
                ' The whole-number literal is compared against Price just like the decimal
                ' literals above: 99.5 passes, 100 does not.
                dv.RowFilter = "Price < 100"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 8
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "Price < 200"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 9
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "Price < 500"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 10
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "Price < 1000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' From here on the cases use lower bounds. "Price > 0" drops rows with a zero or
            ' negative price and keeps every positively priced row.
            Case 11
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "Price > 0"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' The floors rise case by case up to 1000 at case 22. A price of 3.00 passes cases 11
            ' to 14 and fails from case 15 onward.
            Case 12
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "Price > 0.50"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 13
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "Price > 1.00"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 14
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "Price > 2.00"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 15
                dv = New DataView(dt2(EXCHANGE))
                ' A price of exactly 5.00 fails this filter and also case 3's "Price < 5.00". It
                ' shows up in broader cases such as case 4 or case 14.
                dv.RowFilter = "Price > 5.00"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 16
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "Price > 10.00"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 17
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "Price > 20.00"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 18
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "Price > 50.00"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 19
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "Price > 100"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 20
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "Price > 200"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 21
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "Price > 500"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' This is the highest floor. A price of exactly 1000 passes neither this case nor case
            ' 10's "Price < 1000", but it does pass case 21.
            Case 22
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "Price > 1000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
        End Select
    End Sub
    ''' <summary>
    ''' Follows the same steps as SelectSearchPrice, driven by ComboBox2 and the PE Ratio column.
    ''' Indexes 0 to 7 set upper bounds rising from 5 to 100, and indexes 8 to 16 set lower bounds
    ''' rising from 0 to 100. An index outside 0 to 16 changes nothing.
    ''' </summary>
    Public Sub SelectSearchPERatio()
        ' As in the price search, errors are skipped silently. If the table has no PE Ratio
        ' column, setting the filter fails, and the new view stays bound with no filter, so every
        ' row is shown.
        On Error Resume Next
        Select Case Form1.ComboBox2.SelectedIndex
            Case 0
                dv = New DataView(dt2(EXCHANGE))
                ' The square brackets are needed because the column name contains a space; without
                ' them the expression would not parse. The comparison is strict, so a ratio of
                ' exactly 5 is excluded here and also by case 9's "> 5".
                dv.RowFilter = "[PE Ratio] < 5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                ' The count is taken from the bound grid in the same way as in the price search,
                ' so Label139 always describes whichever filter ran last.
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 1
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[PE Ratio] < 10"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 2
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[PE Ratio] < 15"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 3
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[PE Ratio] < 20"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 4
                dv = New DataView(dt2(EXCHANGE))
                ' The cap jumps from 20 to 30. A ratio of 25 appears in this case and every case
                ' up to 7, but not in cases 0 to 3.
                dv.RowFilter = "[PE Ratio] < 30"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 5
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[PE Ratio] < 50"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 6
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[PE Ratio] < 75"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 7
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[PE Ratio] < 100"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 8
                dv = New DataView(dt2(EXCHANGE))
                ' The lower-bound filters start here. "> 0" keeps only positive ratios, so rows
                ' with a zero or negative value are dropped.
                dv.RowFilter = "[PE Ratio] > 0"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 9
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[PE Ratio] > 5"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 10
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[PE Ratio] > 10"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 11
                dv = New DataView(dt2(EXCHANGE))
                ' A ratio of exactly 15 fails this filter and case 2's "< 15". It appears only in
                ' broader cases such as case 3 or case 10.
                dv.RowFilter = "[PE Ratio] > 15"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 12
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[PE Ratio] > 20"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 13
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[PE Ratio] > 30"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 14
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[PE Ratio] > 50"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 15
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[PE Ratio] > 75"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 16
                dv = New DataView(dt2(EXCHANGE))
                ' This is the highest P/E floor. The lower-bound cases nest, so every row shown
                ' here also appears in each of cases 8 through 15.
                dv.RowFilter = "[PE Ratio] > 100"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
        End Select
    End Sub
End Module
