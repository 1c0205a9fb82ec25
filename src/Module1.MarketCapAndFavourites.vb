Imports System.IO
Imports System.Math
Imports System.Security.Permissions
Partial Module Module1

    ''' <summary>
    ''' There is no error trap here, so both grids must already have at least 32 columns or the
    ''' index raises an error to the caller.
    ''' </summary>
    Sub DefineColumnWidths()

        Form1.DataGridView1.Columns(0).Width = 60
        Form1.DataGridView1.Columns(1).Width = 100
        Form1.DataGridView1.Columns(2).Width = 90
        Form1.DataGridView1.Columns(3).Width = 100
        Form1.DataGridView1.Columns(4).Width = 80
        Form1.DataGridView1.Columns(5).Width = 80
        Form1.DataGridView1.Columns(6).Width = 70
        Form1.DataGridView1.Columns(7).Width = 70
        Form1.DataGridView1.Columns(8).Width = 70
        Form1.DataGridView1.Columns(9).Width = 70
        Form1.DataGridView1.Columns(10).Width = 70
        Form1.DataGridView1.Columns(11).Width = 70
        Form1.DataGridView1.Columns(12).Width = 70
        Form1.DataGridView1.Columns(13).Width = 70
        Form1.DataGridView1.Columns(14).Width = 70
        Form1.DataGridView1.Columns(15).Width = 70
        Form1.DataGridView1.Columns(16).Width = 70
        Form1.DataGridView1.Columns(17).Width = 70
        Form1.DataGridView1.Columns(18).Width = 70
        Form1.DataGridView1.Columns(19).Width = 70
        Form1.DataGridView1.Columns(20).Width = 70
        Form1.DataGridView1.Columns(21).Width = 70
        Form1.DataGridView1.Columns(22).Width = 70
        Form1.DataGridView1.Columns(23).Width = 70
        Form1.DataGridView1.Columns(24).Width = 70
        Form1.DataGridView1.Columns(25).Width = 70
        Form1.DataGridView1.Columns(26).Width = 70
        Form1.DataGridView1.Columns(27).Width = 70
        Form1.DataGridView1.Columns(28).Width = 70
        Form1.DataGridView1.Columns(29).Width = 70
        Form1.DataGridView1.Columns(30).Width = 70
        Form1.DataGridView1.Columns(31).Width = 70

        Form1.DataGridView2.Columns(0).Width = 60
        Form1.DataGridView2.Columns(1).Width = 100
        Form1.DataGridView2.Columns(2).Width = 90
        Form1.DataGridView2.Columns(3).Width = 100
        Form1.DataGridView2.Columns(4).Width = 80
        Form1.DataGridView2.Columns(5).Width = 80
        Form1.DataGridView2.Columns(6).Width = 70
        Form1.DataGridView2.Columns(7).Width = 70
        Form1.DataGridView2.Columns(8).Width = 70
        Form1.DataGridView2.Columns(9).Width = 70
        Form1.DataGridView2.Columns(10).Width = 70
        Form1.DataGridView2.Columns(11).Width = 70
        Form1.DataGridView2.Columns(12).Width = 70
        Form1.DataGridView2.Columns(13).Width = 70
        Form1.DataGridView2.Columns(14).Width = 70
        Form1.DataGridView2.Columns(15).Width = 70
        Form1.DataGridView2.Columns(16).Width = 70
        Form1.DataGridView2.Columns(17).Width = 70
        Form1.DataGridView2.Columns(18).Width = 70
        Form1.DataGridView2.Columns(19).Width = 70
        Form1.DataGridView2.Columns(20).Width = 70
        Form1.DataGridView2.Columns(21).Width = 70
        Form1.DataGridView2.Columns(22).Width = 70
        Form1.DataGridView2.Columns(23).Width = 70
        Form1.DataGridView2.Columns(24).Width = 70
        Form1.DataGridView2.Columns(25).Width = 70
        Form1.DataGridView2.Columns(26).Width = 70
        Form1.DataGridView2.Columns(27).Width = 70
        Form1.DataGridView2.Columns(28).Width = 70
        Form1.DataGridView2.Columns(29).Width = 70
        Form1.DataGridView2.Columns(30).Width = 70
        Form1.DataGridView2.Columns(31).Width = 70

    End Sub

    ''' <summary>
    ''' Fills ComboBox12 with the 36 market-cap choices that SelectSearchMC maps to filters by
    ''' position. It must run before the user picks a choice, because SelectSearchMC only acts on a
    ''' SelectedIndex between 0 and 35.
    ''' </summary>
    Sub DisplaySearchQueryMC()

        ' Any error while filling the list is skipped and the next Add runs, so a failure leaves
        ' the list partly filled instead of reaching the caller.
        On Error Resume Next

        ' Clearing first lets this run again without doubling the 36 entries. It also drops the
        ' current selection, so SelectedIndex goes back to -1 until the user picks again.
        Form1.ComboBox12.Items.Clear()
        ' The labels are display text only, since SelectSearchMC never reads them and relies on
        ' position alone. The amounts climb in 18 steps from $1,000,000 to $500,000,000,000,
        ' jumping from $1,000,000,000 straight to $10,000,000,000.
        Form1.ComboBox12.Items.Add("< $1,000,000")
        Form1.ComboBox12.Items.Add("< $5,000,000")
        Form1.ComboBox12.Items.Add("< $10,000,000")
        Form1.ComboBox12.Items.Add("< $25,000,000")
        Form1.ComboBox12.Items.Add("< $50,000,000")
        Form1.ComboBox12.Items.Add("< $75,000,000")
        Form1.ComboBox12.Items.Add("< $100,000,000")
        Form1.ComboBox12.Items.Add("< $250,000,000")
        Form1.ComboBox12.Items.Add("< $500,000,000")
        Form1.ComboBox12.Items.Add("< $750,000,000")
        Form1.ComboBox12.Items.Add("< $1,000,000,000")
        Form1.ComboBox12.Items.Add("< $10,000,000,000")
        Form1.ComboBox12.Items.Add("< $25,000,000,000")
        Form1.ComboBox12.Items.Add("< $50,000,000,000")
        Form1.ComboBox12.Items.Add("< $75,000,000,000")
        Form1.ComboBox12.Items.Add("< $100,000,000,000")
        Form1.ComboBox12.Items.Add("< $250,000,000,000")
        Form1.ComboBox12.Items.Add("< $500,000,000,000")
        ' The 18 ">" entries repeat the "<" amounts in the same order, so index n + 18 is the
        ' opposite comparison for the amount at index n. For example, index 2 is "< $10,000,000"
        ' and index 20 is "> $10,000,000".
        Form1.ComboBox12.Items.Add("> $1,000,000")
        Form1.ComboBox12.Items.Add("> $5,000,000")
        Form1.ComboBox12.Items.Add("> $10,000,000")
        Form1.ComboBox12.Items.Add("> $25,000,000")
        Form1.ComboBox12.Items.Add("> $50,000,000")
        Form1.ComboBox12.Items.Add("> $75,000,000")
        Form1.ComboBox12.Items.Add("> $100,000,000")
        Form1.ComboBox12.Items.Add("> $250,000,000")
        Form1.ComboBox12.Items.Add("> $500,000,000")
        Form1.ComboBox12.Items.Add("> $750,000,000")
        Form1.ComboBox12.Items.Add("> $1,000,000,000")
        Form1.ComboBox12.Items.Add("> $10,000,000,000")
        Form1.ComboBox12.Items.Add("> $25,000,000,000")
        Form1.ComboBox12.Items.Add("> $50,000,000,000")
        Form1.ComboBox12.Items.Add("> $75,000,000,000")
        Form1.ComboBox12.Items.Add("> $100,000,000,000")
        Form1.ComboBox12.Items.Add("> $250,000,000,000")
        Form1.ComboBox12.Items.Add("> $500,000,000,000")

    End Sub

    ''' <summary>
    ''' Rebinds both result grids to a filtered view of the table selected by EXCHANGE, using the
    ''' ComboBox12 choice. It then refreshes the record count label and runs the follow-up routines.
    ''' </summary>
    Sub SelectSearchMC()

        ' An invalid filter, a missing table or an error inside a called routine is skipped, and
        ' the rest of that case still runs. A SelectedIndex of -1, as after DisplaySearchQueryMC
        ' clears the list, matches no Case and leaves the grids unchanged.
        On Error Resume Next

        ' Case numbers follow the order of items added in DisplaySearchQueryMC: 0 to 17 are the
        ' "<" limits and 18 to 35 the ">" limits, so reordering that list changes which filter
        ' each case applies.
        Select Case Form1.ComboBox12.SelectedIndex

            Case 0
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                ' The filter value is the label divided by 1000, so Market Capitalisation is
                ' compared as thousands of dollars: "< $1,000,000" becomes 1000 and "< $5,000,000"
                ' becomes 5000.
                dv.RowFilter = "[Market Capitalisation] < 1000"
                ' Both grids are bound to the one dv object, so they show the same filtered rows
                ' from a single view rather than two separate copies.
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ' Both clearing calls and the count come after the rebinding, and
                ' LoadSearchDataTable and ColumnAverages come last, so all of them run once the
                ' new filter is in place. Every case below repeats this same sequence with only
                ' the filter text changed.
                ClearLabels2()
                ClearLabels3()
                ' RowCount is read after the new DataSource is set, so it counts the filtered
                ' view.
                NumberOfRecords = Form1.DataGridView1.RowCount
                ' One is subtracted because, with AllowUserToAddRows on, RowCount includes the
                ' blank new-row line.
                Form1.Label139.Text = (NumberOfRecords - 1)
                ' Label139 is already set before these two calls, so the count stays on screen
                ' even if either call fails and is skipped.
                LoadSearchDataTable()
                ColumnAverages()


            Case 1
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                ' Each case builds a fresh view from the full table rather than narrowing the
                ' previous one. Choosing "< $5,000,000" after "< $1,000,000" therefore widens the
                ' result instead of keeping only the earlier matches.
                dv.RowFilter = "[Market Capitalisation] < 5000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                ' For example, if 40 rows pass the filter, RowCount is 41 with the new-row line
                ' and Label139 shows 40.
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()


            Case 2
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                ' The comparison is strict: a Market Capitalisation of exactly 10000 (the
                ' $10,000,000 label) is excluded here and also by case 20's "> 10000", so no
                ' choice shows that row.
                dv.RowFilter = "[Market Capitalisation] < 10000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 3
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Market Capitalisation] < 25000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 4
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                ' $50,000,000 / 1000 = 50000, matching the fifth label in the list.
                dv.RowFilter = "[Market Capitalisation] < 50000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 5
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Market Capitalisation] < 75000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 6
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                ' $100,000,000 / 1000 = 100000, the seventh step of the series.
                dv.RowFilter = "[Market Capitalisation] < 100000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 7
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Market Capitalisation] < 250000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 8
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Market Capitalisation] < 500000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 9
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Market Capitalisation] < 750000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 10
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                ' Case 10 is the last step of the regular series: 1000000 thousands is
                ' $1,000,000,000.
                dv.RowFilter = "[Market Capitalisation] < 1000000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 11
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                ' Case 11 jumps by a factor of ten to 10000000, the $10,000,000,000 label. No
                ' filter lies between $1,000,000,000 and $10,000,000,000.
                dv.RowFilter = "[Market Capitalisation] < 10000000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 12
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Market Capitalisation] < 25000000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 13
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                ' $50,000,000,000 / 1000 = 50000000.
                dv.RowFilter = "[Market Capitalisation] < 50000000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 14
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Market Capitalisation] < 75000000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 15
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Market Capitalisation] < 100000000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 16
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Market Capitalisation] < 250000000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 17
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                ' Case 17 is the highest "<" limit, 500000000 thousands or $500,000,000,000. Rows
                ' above it can be reached only through the ">" cases.
                dv.RowFilter = "[Market Capitalisation] < 500000000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 18
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                ' From case 18 the comparison flips to ">" with the same 18 values in the same
                ' order. Case n + 18 therefore returns the rows that case n leaves out, except
                ' rows exactly at the limit and rows with no value, which fail both comparisons.
                dv.RowFilter = "[Market Capitalisation] > 1000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 19
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Market Capitalisation] > 5000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 20
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Market Capitalisation] > 10000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 21
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Market Capitalisation] > 25000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 22
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                ' Case 22 is the ">" partner of case 4; both use 50000.
                dv.RowFilter = "[Market Capitalisation] > 50000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 23
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Market Capitalisation] > 75000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 24
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Market Capitalisation] > 100000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 25
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Market Capitalisation] > 250000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 26
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Market Capitalisation] > 500000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 27
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Market Capitalisation] > 750000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 28
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                ' Case 28 pairs with case 10 at 1000000, the $1,000,000,000 label.
                dv.RowFilter = "[Market Capitalisation] > 1000000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 29
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                ' Case 29 makes the same tenfold jump as case 11, to 10000000.
                dv.RowFilter = "[Market Capitalisation] > 10000000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 30
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Market Capitalisation] > 25000000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 31
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Market Capitalisation] > 50000000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 32
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Market Capitalisation] > 75000000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 33
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Market Capitalisation] > 100000000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 34
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                dv.RowFilter = "[Market Capitalisation] > 250000000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

            Case 35
                '***********************************************************************
                dv = New DataView(dt2(EXCHANGE))
                ' Case 35 is the last index in ComboBox12, and any index above it matches no Case
                ' and changes nothing.
                dv.RowFilter = "[Market Capitalisation] > 500000000"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = (NumberOfRecords - 1)
                LoadSearchDataTable()
                ColumnAverages()

        End Select

    End Sub

    ''' <summary>
    ''' Sets FavouritesListNumber to the number of lines in the FavouritesList file.
    ''' LoadFavouritesList and DisplayFavouritesList both loop up to this count, so this must run
    ''' before them.
    ''' </summary>
    Sub CountLinesFavouritesList()

        On Error Resume Next

        ' If the file cannot be read, the error is skipped and FavouritesListNumber keeps its
        ' previous value.
        Dim lines() As String = File.ReadAllLines(FavouritesList)
        ' Every line counts, blank ones included, so a blank line in the middle later becomes an
        ' empty StockCodes entry. A final line ending adds no extra line, so three codes each
        ' followed by a newline give 3. An empty file gives 0, and the loops in LoadFavouritesList
        ' and DisplayFavouritesList then do nothing.
        FavouritesListNumber = lines.Length

    End Sub

    ''' <summary>
    ''' Copies the first FavouritesListNumber lines of the file into StockCodes, one code per slot
    ''' starting at index 0.
    ''' </summary>
    Sub LoadFavouritesList()

        On Error Resume Next

        ' Call CountLinesFavouritesList first, and size StockCodes to at least
        ' FavouritesListNumber entries. Slots past the end of the array are skipped by On Error
        ' Resume Next, and lines past the end of the file come back as Nothing.
        Dim objReader6 As New System.IO.StreamReader(FavouritesList)
        Dim i As Integer
        ' With FavouritesListNumber at 0 the loop runs For 0 To -1 and never enters. Entries
        ' beyond the new count are not cleared, so when the file shrinks, older codes stay in the
        ' array past FavouritesListNumber, where no loop here reads them.
        For i = 0 To FavouritesListNumber - 1
            StockCodes(i) = objReader6.ReadLine()
        Next
        ' If the StreamReader could not be created, objReader6 stays Nothing. Each ReadLine and
        ' this Close then fail and are skipped, and StockCodes keeps its earlier contents.
        objReader6.Close()

    End Sub

    ''' <summary>
    ''' Shows StockCodes entries 0 to FavouritesListNumber - 1 in ListBox5, so LoadFavouritesList
    ''' must have filled them first.
    ''' </summary>
    Sub DisplayFavouritesList()

        ' Errors from single items are skipped, so one bad entry does not stop the rest of the
        ' list from being added.
        On Error Resume Next

        ' Clearing first makes repeated calls rebuild the list instead of appending a second copy.
        Form1.ListBox5.Items.Clear()
        Dim j As Integer
        For j = 0 To FavouritesListNumber - 1
            ' A ListBox cannot take an entry that is Nothing, such as one left when the file has
            ' fewer lines than FavouritesListNumber. The error is skipped and that entry is left
            ' out of the list.
            Form1.ListBox5.Items.Add(StockCodes(j))
        Next
        ' Setting Sorted after filling sorts the items alphabetically, and DeleteFavouritesList
        ' and ViewFavourites work from this displayed order, not the file order.
        Form1.ListBox5.Sorted = True

    End Sub

    ''' <summary>
    ''' FavouritesListNumber and StockCodes are not changed here, and they keep the values from the
    ''' last count and load.
    ''' </summary>
    Sub AddToFavouritesList()

        ' A failure at any step, including the write, is skipped. If the write fails, the file is
        ' reread without the new code and ListBox5 shows only the older entries.
        On Error Resume Next

        ' This entry is discarded by the Clear below, and the list is rebuilt from the file
        ' instead.
        Form1.ListBox5.Items.Add(ShareCode)

        ' objReader is declared outside the Using block because it is opened only after the writer
        ' has been closed.
        Dim objReader As IO.StreamReader
        ' Append mode creates the file when it is missing. Duplicate codes and empty ShareCode
        ' values are written as they are.
        Using objWriter As New System.IO.StreamWriter(FavouritesList, True)
            ' WriteLine adds a line ending after the code, so the next append starts on its own
            ' line and CountLinesFavouritesList counts exactly one more line.
            objWriter.WriteLine(ShareCode)
            ' The writer is closed before the file is reopened below. This flushes the new line to
            ' disk and avoids reading a file still held open for writing, and End Using then
            ' disposes the already closed writer.
            objWriter.Close()
        End Using
        ' Now, display the complete list
        Form1.ListBox5.Items.Clear()
        ' If DisplayFavouritesList has already run, ListBox5.Sorted is True, so the reloaded codes
        ' are placed in alphabetical order rather than file order.
        objReader = New IO.StreamReader(FavouritesList)
        ' Peek returns -1 at the end of the stream, so every line of the file is reloaded,
        ' including the one just written.
        Do While objReader.Peek() > -1
            ' Every line goes in as read, blank lines and duplicates included. ReadLine here
            ' always returns text, since Peek has just confirmed that a character remains.
            Form1.ListBox5.Items.Add(objReader.ReadLine())
        Loop
        objReader.Close()

    End Sub

    ''' <summary>
    ''' Removes the selected ListBox5 entry and saves the remaining list back to the FavouritesList
    ''' file.
    ''' </summary>
    Sub DeleteFavouritesList()

        On Error Resume Next

        ' SelectedIndex is -1 when nothing is selected, and then neither the ListBox nor the file
        ' changes. FavouritesListNumber and StockCodes are not updated either way, so they keep
        ' their old values until CountLinesFavouritesList and LoadFavouritesList run again.
        If Form1.ListBox5.SelectedIndex <> -1 Then
            ' The item is removed before the write, so the file saved below no longer contains it.
            Form1.ListBox5.Items.RemoveAt(Form1.ListBox5.SelectedIndex)
            ' The whole file is rewritten from the ListBox contents, so its line order becomes the
            ' displayed order. Only the selected entry is removed when a code appears more than
            ' once.
            File.WriteAllLines(FavouritesList, Form1.ListBox5.Items.Cast(Of String).ToArray())
        End If

    End Sub

    ''' <summary>
    ''' Builds one DataGridView3 row for each ListBox5 entry. It filters the table selected by
    ''' EXCHANGE on that code and copies the 32 cells of the first matching row.
    ''' </summary>
    Sub ViewFavourites()

        ' Errors are skipped one statement at a time, so a favourite whose code finds no row, or a
        ' missing column, leaves gaps in DataGridView3 instead of ending the loop.
        On Error Resume Next

        ' DataGridView3 is filled with unbound Rows.Add calls below, and clearing first stops a
        ' second call from listing every favourite twice.
        Form1.DataGridView3.Rows.Clear()

        ' SCode gets one more slot than there are items and is filled from index 1, so index 0 is
        ' never used and both loops run 1 to Count.
        Dim SCode(Form1.ListBox5.Items.Count) As String

        Dim i As Integer, j As Integer

        ' Each code is read by selecting it and taking Text, so the list follows the ListBox's
        ' current (possibly sorted) order, the last item is left selected, and any
        ' SelectedIndexChanged handler runs once per item.
        For i = 1 To Form1.ListBox5.Items.Count
            Form1.ListBox5.SelectedIndex = i - 1
            SCode(i) = Form1.ListBox5.Text
        Next

        ' Example with three favourites displayed as A, B, C: SCode is sized 0 to 3, the first
        ' loop fills SCode(1) to SCode(3), and this loop adds three rows in that order. With no
        ' items, both loops are skipped and only ViewFavourites02 runs.
        For j = 1 To Form1.ListBox5.Items.Count
            ' This overwrites the shared dv, so after the loop dv holds the last favourite's
            ' filter rather than the market-cap search view still bound to DataGridView1 and
            ' DataGridView2.
            dv = New DataView(dt(EXCHANGE))
            ' Single quotes are doubled so a code containing one stays inside the RowFilter string
            ' literal. The trailing % makes this a prefix match, so "AB" also matches "ABC", and
            ' only the first row of the view is copied.
            dv.RowFilter = "Symbol like '" & Replace(SCode(j), "'", "''") & "%'"
            ' DataGridView4 is rebound for each code and is read only to expose the first matching
            ' row as cells, so its Rows(0) changes on every pass.
            Form1.DataGridView4.DataSource = dv
            ' The row is added before any value is copied, so when no symbol matches, the copies
            ' below fail, are skipped by On Error Resume Next, and the row stays with empty cells.
            Dim rowIndex As Integer = Form1.DataGridView3.Rows.Add()
            ' Cells 0 to 31 are copied one to one, so DataGridView3 and DataGridView4 must both
            ' have at least 32 columns in the same order.
            Form1.DataGridView3.Rows(rowIndex).Cells(0).Value = Form1.DataGridView4.Rows(0).Cells(0).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(1).Value = Form1.DataGridView4.Rows(0).Cells(1).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(2).Value = Form1.DataGridView4.Rows(0).Cells(2).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(3).Value = Form1.DataGridView4.Rows(0).Cells(3).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(4).Value = Form1.DataGridView4.Rows(0).Cells(4).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(5).Value = Form1.DataGridView4.Rows(0).Cells(5).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(6).Value = Form1.DataGridView4.Rows(0).Cells(6).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(7).Value = Form1.DataGridView4.Rows(0).Cells(7).Value
            ' Values are copied rather than bound, so DataGridView3 holds a snapshot that does not
            ' follow later changes to the table until ViewFavourites runs again.
            Form1.DataGridView3.Rows(rowIndex).Cells(8).Value = Form1.DataGridView4.Rows(0).Cells(8).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(9).Value = Form1.DataGridView4.Rows(0).Cells(9).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(10).Value = Form1.DataGridView4.Rows(0).Cells(10).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(11).Value = Form1.DataGridView4.Rows(0).Cells(11).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(12).Value = Form1.DataGridView4.Rows(0).Cells(12).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(13).Value = Form1.DataGridView4.Rows(0).Cells(13).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(14).Value = Form1.DataGridView4.Rows(0).Cells(14).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(15).Value = Form1.DataGridView4.Rows(0).Cells(15).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(16).Value = Form1.DataGridView4.Rows(0).Cells(16).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(17).Value = Form1.DataGridView4.Rows(0).Cells(17).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(18).Value = Form1.DataGridView4.Rows(0).Cells(18).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(19).Value = Form1.DataGridView4.Rows(0).Cells(19).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(20).Value = Form1.DataGridView4.Rows(0).Cells(20).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(21).Value = Form1.DataGridView4.Rows(0).Cells(21).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(22).Value = Form1.DataGridView4.Rows(0).Cells(22).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(23).Value = Form1.DataGridView4.Rows(0).Cells(23).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(24).Value = Form1.DataGridView4.Rows(0).Cells(24).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(25).Value = Form1.DataGridView4.Rows(0).Cells(25).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(26).Value = Form1.DataGridView4.Rows(0).Cells(26).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(27).Value = Form1.DataGridView4.Rows(0).Cells(27).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(28).Value = Form1.DataGridView4.Rows(0).Cells(28).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(29).Value = Form1.DataGridView4.Rows(0).Cells(29).Value
            Form1.DataGridView3.Rows(rowIndex).Cells(30).Value = Form1.DataGridView4.Rows(0).Cells(30).Value
            ' Column 31 is the last one copied, and any column past it in DataGridView4 is not
            ' carried over.
            Form1.DataGridView3.Rows(rowIndex).Cells(31).Value = Form1.DataGridView4.Rows(0).Cells(31).Value
        Next

        ' ViewFavourites02 runs after every favourite has its row, and also when the list is
        ' empty. It therefore sees DataGridView3 fully rebuilt and ListBox5 with its last item
        ' selected.
        Call ViewFavourites02()

    End Sub

End Module
