' Fills an industry-group list box and filters the exchange's stock grids by sector.
' DisplayASXIndustryGroups writes a fixed two-level list of sector headings and their groups into
' ListBox3. SelectASXSectors turns the index chosen in ListBox2 into a Sector filter on the table
' dt(EXCHANGE). It binds the filtered view to both grids, clears two label sets and shows a record
' count. Then it calls LoadSearchDataTable and ColumnAverages. Both routines share the form and
' the module-level dv and NumberOfRecords with the rest of Module1.
Partial Module Module1

    Public Sub DisplayASXIndustryGroups()
        ' With On Error Resume Next, a line that fails is skipped and the remaining Add calls
        ' still run, so a failure can leave the list partly filled.
        On Error Resume Next

        ' The list is cleared first, so calling this more than once never doubles the entries.
        Form1.ListBox3.Items.Clear()

        ' Insertion order is display order: each heading comes right before its groups, which
        ' start with " - ". For example, "Consumer Discretionary" lands at index 0 and " -
        ' Retailing" at index 5.
        Form1.ListBox3.Items.Add("Consumer Discretionary")
        Form1.ListBox3.Items.Add(" - Automobiles & Components")
        Form1.ListBox3.Items.Add(" - Consumer Durables & Apparel")
        Form1.ListBox3.Items.Add(" - Consumer Services")
        Form1.ListBox3.Items.Add(" - Media")
        Form1.ListBox3.Items.Add(" - Retailing")
        Form1.ListBox3.Items.Add("Consumer Staples")
        Form1.ListBox3.Items.Add(" - Food & Staples Retailing")
        Form1.ListBox3.Items.Add(" - Food, Beverage & Tobacco")
        Form1.ListBox3.Items.Add(" - Household & Personal Products")
        Form1.ListBox3.Items.Add("Energy")
        Form1.ListBox3.Items.Add(" - Energy")
        Form1.ListBox3.Items.Add("Financials")
        Form1.ListBox3.Items.Add(" - Banks")
        Form1.ListBox3.Items.Add(" - Diversified Financials")
        Form1.ListBox3.Items.Add(" - Insurance")
        Form1.ListBox3.Items.Add(" - Real Estate")
        Form1.ListBox3.Items.Add("Health Care")
        Form1.ListBox3.Items.Add(" - Health Care Equipment & Services")
        Form1.ListBox3.Items.Add(" - Pharmaceuticals, Biotech & Life Sciences")
        Form1.ListBox3.Items.Add("Industrials")
        Form1.ListBox3.Items.Add(" - Capital Goods")
        Form1.ListBox3.Items.Add(" - Commercial & Professional Services")
        Form1.ListBox3.Items.Add(" - Transportation")
        Form1.ListBox3.Items.Add("Information Technology")
        Form1.ListBox3.Items.Add(" - Semiconductors & Semiconductor Equipment")
        Form1.ListBox3.Items.Add(" - Software & Services")
        Form1.ListBox3.Items.Add(" - Technology Hardware & Equipment")
        Form1.ListBox3.Items.Add("Materials")
        Form1.ListBox3.Items.Add(" - Materials")
        Form1.ListBox3.Items.Add("Telecommunication Services")
        Form1.ListBox3.Items.Add(" - Telecommunication Services")
        Form1.ListBox3.Items.Add("Utilities")
        Form1.ListBox3.Items.Add(" - Utilities")
    End Sub

    Public Sub SelectASXSectors()
        ' Errors here are also skipped, so a bad filter or missing table does not stop the later
        ' steps in the chosen case.
        On Error Resume Next

        ' Each index from 0 to 8 maps to one sector string; these strings are separate from the
        ' ListBox3 text. An index of -1 (no selection) or above 8 matches no case and leaves the
        ' grids and labels untouched.
        Select Case Form1.ListBox2.SelectedIndex
            Case 0

                ' A new DataView over the same table replaces the shared dv on each selection, so
                ' filters never stack.
                dv = New DataView(dt(EXCHANGE))
                ' This RowFilter expression keeps only rows whose Sector column exactly equals the
                ' single-quoted literal.
                dv.RowFilter = "Sector = 'Basic Materials'"
                Form1.DataGridView1.DataSource = dv
                ' Both grids get the same DataView object, so they show the same filtered rows.
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                ' The count is read only after binding, so it reflects the filtered rows. For
                ' example, a RowCount of 13 puts 12 in Label139.
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                ' These two calls come last, after both grids are bound and the count is set.
                LoadSearchDataTable()
                ColumnAverages()
            Case 1

                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "Sector = 'Conglomerates'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 2

                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "Sector = 'Consumer Goods'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 3

                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "Sector = 'Financial'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 4

                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "Sector = 'Healthcare'"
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
                dv.RowFilter = "Sector = 'Industrial Goods'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 6

                dv = New DataView(dt(EXCHANGE))
                dv.RowFilter = "Sector = 'Services'"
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
                dv.RowFilter = "Sector = 'Technology'"
                Form1.DataGridView1.DataSource = dv
                Form1.DataGridView2.DataSource = dv
                ClearLabels2()
                ClearLabels3()
                NumberOfRecords = Form1.DataGridView1.RowCount
                Form1.Label139.Text = NumberOfRecords - 1
                LoadSearchDataTable()
                ColumnAverages()
            Case 8

                dv = New DataView(dt(EXCHANGE))
                ' Every case runs the same steps as index 0 and differs only in this sector
                ' literal.
                dv.RowFilter = "Sector = 'Utilities'"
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
