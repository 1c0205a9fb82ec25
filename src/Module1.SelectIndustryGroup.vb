Partial Module Module1

    ''' <summary>
    ''' Filters dt(EXCHANGE) to the industry group chosen in ListBox3, then refreshes both grids,
    ''' the count label, search data and column averages. Case numbers are list positions, so
    ''' inserting, removing or reordering list items means renumbering every case. A SelectedIndex
    ''' of -1 or above 33 matches no case and leaves the grids and labels as they were.
    ''' </summary>
    Public Sub SelectASXIndustryGroup()
        ' Any runtime error is skipped and the next statement runs. If dt(EXCHANGE) fails, for
        ' example when EXCHANGE is outside the array bounds, dv is not reassigned. The filter and
        ' bindings that follow then apply to the previous view, or to Nothing on the first call.
        On Error Resume Next
        ' VB's Select Case runs only the one matching branch, with no fall-through. Each case
        ' therefore repeats the whole rebuild, bind, count and refresh sequence. A case that
        ' stopped after its filter would leave the count label and averages showing the previous
        ' selection.
        Select Case Form1.ListBox3.SelectedIndex
            ' Indices 0, 6, 10, 12, 17, 20, 24, 28, 30 and 32 are headings. They filter on Name
            ' instead of an industry group.
            Case 0
                ' Each call builds a fresh view, so any sort a user set through either grid on the
                ' old view is dropped. This routine reads dt(EXCHANGE), while the PEG search reads
                ' dt2(EXCHANGE), so for the same EXCHANGE value the two searches draw on different
                ' tables.
                dv = New DataView(dt(EXCHANGE))
                ' Selects only rows whose Name equals this exact string, which is how a heading
                ' yields an empty grid. A company carrying that name would still appear.
                dv.RowFilter = "Name = 'ZZZZZZZZZZZZZZZZZZZZ'"
                ' Both grids get the same DataView object, so a sort applied through one grid
                ' changes what the other shows.
                Form1.DataGridView1.DataSource = dv
                ' The view stays live over its table. Rows later added to or changed in
                ' dt(EXCHANGE) join or leave both grids under this filter without this routine
                ' running again.
                Form1.DataGridView2.DataSource = dv
                ' If ClearLabels2 or ClearLabels3 raises an error it does not handle itself,
                ' control comes back here under On Error Resume Next and continues at the next
                ' statement. The rest of that routine is skipped, but the count and averages still
                ' update.
                ClearLabels2()
                ClearLabels3()
                ' Read after binding so the count belongs to the new view. RowCount includes the
                ' grid's new-row line when adding rows is allowed.
                NumberOfRecords = Form1.DataGridView1.RowCount
                ' With no matching rows and the new-row line present, RowCount is 1, so the label
                ' shows 1 - 1 = 0. The Integer result goes into Text by implicit conversion, which
                ' Option Strict On would reject.
                Form1.Label139.Text = NumberOfRecords - 1
                ' Runs only after dv, both grids and the cleared labels hold the new selection.
                LoadSearchDataTable()
                ' Every case ends with the same two calls in the same order, LoadSearchDataTable
                ' and then ColumnAverages, after all the shared state for the selection is set.
                ColumnAverages()
            ' Cases 1 to 5 fill the span between the headings at 0 and 6. Every real group has its
            ' own case between two heading indices.
            Case 1
                dv = New DataView(dt(EXCHANGE))
                ' The column name contains a space and must stay in brackets. The group name is a
                ' quoted literal, so an apostrophe in it would have to be doubled. Whether
                ' matching ignores case follows the table's CaseSensitive setting.
                dv.RowFilter = "[Industry Group] = 'Automobiles & Components'"
                ' The grids are assigned one after the other. If the first assignment raised an
                ' error, Resume Next still lets the second grid take the view, so the two grids
                ' can briefly disagree.
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                ' NumberOfRecords keeps the raw RowCount, and only the label takes the one off.
                ' While the new-row line shows, the variable stays one above the label: 9 matching
                ' rows give NumberOfRecords = 10 and a label of 9.
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                ' LoadSearchDataTable is reached only after Label139 is written, so anything it
                ' reads from NumberOfRecords or the grids belongs to this case.
                LoadSearchDataTable()
                ColumnAverages()
            ' The ampersand is ordinary text inside a RowFilter string literal and needs no
            ' escaping. Only a single quote is special, so group names with & are written exactly
            ' as they are stored.
            Case 2
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "[Industry Group] = 'Consumer Durables & Apparel'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' The test uses =, not LIKE, so a row must hold exactly this group text. A value that
            ' only starts with or contains it is left out.
            Case 3
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "[Industry Group] = 'Consumer Services'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' A row whose Industry Group is null fails every equality test in this routine, so no
            ' case here ever shows it. Only the heading filter on Name differs in kind, and it
            ' matches no group rows either.
            Case 4
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "[Industry Group] = 'Media'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 5
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "[Industry Group] = 'Retailing'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' This heading reuses the exact sentinel string from case 0. With one shared string,
            ' every heading gives the same empty view and the zero count traced at case 0.
            Case 6
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "Name = 'ZZZZZZZZZZZZZZZZZZZZ'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 7
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "[Industry Group] = 'Food & Staples Retailing'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                ' For example, if 4 rows carry this group and the grid shows its new-row line,
                ' RowCount is 5 and Label139 shows 4.
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 8
                dv = New DataView(dt(EXCHANGE))
                ' The literal has no comma between Food and Beverage. Stored values are selected
                ' only if they use this same spelling and punctuation.
                dv.RowFilter = "[Industry Group] = 'Food Beverage & Tobacco'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 9
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "[Industry Group] = 'Household & Personal Products'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' A heading still calls LoadSearchDataTable and ColumnAverages, so both run against a
            ' view with no rows. What they produce from an empty view is what appears after a
            ' heading is clicked.
            Case 10
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "Name = 'ZZZZZZZZZZZZZZZZZZZZ'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' Energy is the only group between the headings at 10 and 12.
            Case 11
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "[Industry Group] = 'Energy'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 12
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "Name = 'ZZZZZZZZZZZZZZZZZZZZ'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' Cases 13 to 16, Banks through Real Estate, all lie between the headings at 12 and
            ' 17. Each one is a separate equality test, so no bank row appears under Diversified
            ' Financials.
            Case 13
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "[Industry Group] = 'Banks'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 14
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "[Industry Group] = 'Diversified Financials'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 15
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "[Industry Group] = 'Insurance'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 16
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "[Industry Group] = 'Real Estate'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 17
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "Name = 'ZZZZZZZZZZZZZZZZZZZZ'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' Cases 18 and 19 are the two groups between the headings at 17 and 20.
            Case 18
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "[Industry Group] = 'Health Care Equipment & Services'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 19
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "[Industry Group] = 'Pharmaceuticals Biotechnology & Life Sciences'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' Heading cases also run ClearLabels2 and ClearLabels3. Picking a heading therefore
            ' blanks whatever figures the previous group left in those labels, not only the grids.
            Case 20
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "Name = 'ZZZZZZZZZZZZZZZZZZZZ'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' Cases 21 to 23 form the span between the headings at 20 and 24.
            Case 21
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "[Industry Group] = 'Capital Goods'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 22
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "[Industry Group] = 'Commercial & Professional Services'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 23
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "[Industry Group] = 'Transportation'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 24
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "Name = 'ZZZZZZZZZZZZZZZZZZZZ'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' Cases 25 to 27 sit between the headings at 24 and 28. Renumbering one of them
            ' without moving its list item would apply another group's filter to that position.
            Case 25
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "[Industry Group] = 'Semiconductors & Semiconductor Equipment'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 26
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "[Industry Group] = 'Software & Services'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 27
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "[Industry Group] = 'Technology Hardware & Equipment'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 28
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "Name = 'ZZZZZZZZZZZZZZZZZZZZ'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' Materials is alone between the headings at 28 and 30, just as case 31 is alone
            ' between 30 and 32.
            Case 29
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "[Industry Group] = 'Materials'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 30
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "Name = 'ZZZZZZZZZZZZZZZZZZZZ'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 31
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "[Industry Group] = 'Telecommunication Services'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 32
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "Name = 'ZZZZZZZZZZZZZZZZZZZZ'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            ' Case 33 is the only group after the last heading at 32.
            Case 33
                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "[Industry Group] = 'Utilities'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ' After this final call, control leaves the Select Case and the sub ends. The
                ' Resume Next handler lasts only until the procedure exits, so the caller's own
                ' error handling is unchanged.
                ColumnAverages()
        End Select
    End Sub
End Module
