' Fills a list box on Form1 with a fixed two-level list of industry sectors and their
' sub-industries, and filters an exchange data table by an industry filter string, then binds the
' result to two grids. DisplayASXIndustry only writes text into ListBox4. SelectASXIndustry02
' reads the module-level IndustryText, EXCHANGE and dt2, replaces the shared dv and updates
' NumberOfRecords. IndustryText has to hold the wanted filter before SelectASXIndustry02 is
' called, because it is applied exactly as given. Both routines use On Error Resume Next, so a
' failing step is skipped and the following steps still run.
Partial Module Module1

    ''' <summary>
    ''' Rebuilds ListBox4 from scratch as 9 sector headings, each followed by its indented
    ''' industries and then one blank entry. The 9 groups hold 215 industries, so a complete run
    ''' leaves 9 + 215 + 9 = 233 items in the box.
    ''' </summary>
    Public Sub DisplayASXIndustry()

        ' Any error is ignored, so if one Add fails, that entry is simply missing and every later
        ' Add still runs.
        On Error Resume Next

        ' Clearing first makes repeated calls replace the list instead of appending another copy,
        ' which would otherwise grow to 466 items on a second call.
        Form1.ListBox4.Items.Clear()

        ' Headings are added as plain text, while industries carry a leading " - " inside the item
        ' text itself, so the text of a selected item includes that prefix and the prefix is the
        ' only thing that separates the two levels.
        Form1.ListBox4.Items.Add("Basic Materials")
        Form1.ListBox4.Items.Add(" - Agricultural Chemicals")
        Form1.ListBox4.Items.Add(" - Aluminium")
        Form1.ListBox4.Items.Add(" - Chemicals - Major Diversified")
        Form1.ListBox4.Items.Add(" - Copper")
        Form1.ListBox4.Items.Add(" - Gold")
        Form1.ListBox4.Items.Add(" - Independent Oil & Gas")
        Form1.ListBox4.Items.Add(" - Industrial Metals & Minerals")
        Form1.ListBox4.Items.Add(" - Major Integrated Oil & Gas")
        Form1.ListBox4.Items.Add(" - Non-metallic Mineral Mining")
        Form1.ListBox4.Items.Add(" - Oil & Gas Drilling & Exploration")
        Form1.ListBox4.Items.Add(" - Oil & Gas Equipment & Services")
        Form1.ListBox4.Items.Add(" - Oil & Gas Pipelines")
        Form1.ListBox4.Items.Add(" - Oil & Gas Refining & Marketing")
        Form1.ListBox4.Items.Add(" - Silver")
        Form1.ListBox4.Items.Add(" - Specialty Chemicals")
        Form1.ListBox4.Items.Add(" - Steel & Iron")
        Form1.ListBox4.Items.Add(" - Synthetics")
        ' The empty string is a real, selectable item used as a group separator. Every group ends
        ' with one, including the last group.
        Form1.ListBox4.Items.Add("")

        Form1.ListBox4.Items.Add("Conglomerates")
        ' This is the only group with a single industry, and that industry has the same name as
        ' its heading, so the two entries differ only by the " - " prefix.
        Form1.ListBox4.Items.Add(" - Conglomerates")
        Form1.ListBox4.Items.Add("")

        Form1.ListBox4.Items.Add("Consumer Goods")
        Form1.ListBox4.Items.Add(" - Appliances")
        Form1.ListBox4.Items.Add(" - Auto Manufacturers - Major")
        Form1.ListBox4.Items.Add(" - Auto Parts")
        Form1.ListBox4.Items.Add(" - Beverages - Brewers")
        Form1.ListBox4.Items.Add(" - Beverages - Soft Drinks")
        Form1.ListBox4.Items.Add(" - Beverages - Wineries & Distillers")
        Form1.ListBox4.Items.Add(" - Business Equipment")
        Form1.ListBox4.Items.Add(" - Cigarettes")
        Form1.ListBox4.Items.Add(" - Cleaning Products")
        Form1.ListBox4.Items.Add(" - Confectioners")
        Form1.ListBox4.Items.Add(" - Dairy Products")
        Form1.ListBox4.Items.Add(" - Electronic Equipment")
        Form1.ListBox4.Items.Add(" - Farm Products")
        Form1.ListBox4.Items.Add(" - Food - Major Diversified")
        Form1.ListBox4.Items.Add(" - Home Furnishings & Fixtures")
        Form1.ListBox4.Items.Add(" - Housewares & Accessories")
        Form1.ListBox4.Items.Add(" - Meat Products")
        Form1.ListBox4.Items.Add(" - Office Supplies")
        Form1.ListBox4.Items.Add(" - Packaging & Containers")
        Form1.ListBox4.Items.Add(" - Paper & Paper Products")
        Form1.ListBox4.Items.Add(" - Personal Products")
        Form1.ListBox4.Items.Add(" - Photographic Equipment & Supplies")
        Form1.ListBox4.Items.Add(" - Processed & Packaged Goods")
        Form1.ListBox4.Items.Add(" - Recreational Goods - Other")
        Form1.ListBox4.Items.Add(" - Recreational Vehicles")
        Form1.ListBox4.Items.Add(" - Rubber & Plastics")
        Form1.ListBox4.Items.Add(" - Sporting Goods")
        Form1.ListBox4.Items.Add(" - Textile - Apparel Clothing")
        Form1.ListBox4.Items.Add(" - Textile - Apparel Footwear & Accessories")
        Form1.ListBox4.Items.Add(" - Tobacco Products - Other")
        Form1.ListBox4.Items.Add(" - Toys & Games")
        Form1.ListBox4.Items.Add(" - Trucks & Other Vehicles")
        Form1.ListBox4.Items.Add("")

        Form1.ListBox4.Items.Add("Financial")
        Form1.ListBox4.Items.Add(" - Accident & Health Insurance")
        Form1.ListBox4.Items.Add(" - Asset Management")
        ' Names such as this one contain the same " - " sequence that is used as the prefix, so
        ' splitting an item on " - " can give more than two parts. Only the leading prefix marks
        ' an item as an industry.
        Form1.ListBox4.Items.Add(" - Closed - End Fund - Debt")
        Form1.ListBox4.Items.Add(" - Closed - End Fund - Equity")
        Form1.ListBox4.Items.Add(" - Closed - End Fund - Foreign")
        Form1.ListBox4.Items.Add(" - Credit Services")
        Form1.ListBox4.Items.Add(" - Diversified Investments")
        Form1.ListBox4.Items.Add(" - Foreign Money Center Banks")
        Form1.ListBox4.Items.Add(" - Foreign Regional Banks")
        Form1.ListBox4.Items.Add(" - Insurance Brokers")
        Form1.ListBox4.Items.Add(" - Investment Brokerage - National")
        Form1.ListBox4.Items.Add(" - Investment Brokerage - Regional")
        Form1.ListBox4.Items.Add(" - Life Insurance")
        Form1.ListBox4.Items.Add(" - Money Center Banks")
        Form1.ListBox4.Items.Add(" - Mortgage Investment")
        Form1.ListBox4.Items.Add(" - Property & Casualty Insurance")
        Form1.ListBox4.Items.Add(" - Property Management")
        Form1.ListBox4.Items.Add(" - Real Estate Development")
        Form1.ListBox4.Items.Add(" - REIT - Diversified")
        Form1.ListBox4.Items.Add(" - REIT - Healthcare Facilities")
        Form1.ListBox4.Items.Add(" - REIT - Hotel/Motel")
        Form1.ListBox4.Items.Add(" - REIT - Industrial")
        Form1.ListBox4.Items.Add(" - REIT - Office")
        Form1.ListBox4.Items.Add(" - REIT - Residential")
        Form1.ListBox4.Items.Add(" - REIT - Retail")
        Form1.ListBox4.Items.Add(" - Regional - Mid-Atlantic Banks")
        Form1.ListBox4.Items.Add(" - Regional - Midwest Banks")
        Form1.ListBox4.Items.Add(" - Regional - Northeast Banks")
        Form1.ListBox4.Items.Add(" - Regional - Pacific Banks")
        Form1.ListBox4.Items.Add(" - Regional - Southeast Banks")
        Form1.ListBox4.Items.Add(" - Regional - Southwest Banks")
        Form1.ListBox4.Items.Add(" - Savings & Loans")
        Form1.ListBox4.Items.Add(" - Surety & Title Insurance")
        Form1.ListBox4.Items.Add("")

        Form1.ListBox4.Items.Add("Healthcare")
        Form1.ListBox4.Items.Add(" - Biotechnology")
        Form1.ListBox4.Items.Add(" - Diagnostic Substances")
        Form1.ListBox4.Items.Add(" - Drug Delivery")
        Form1.ListBox4.Items.Add(" - Drug Manufacturers - Major")
        Form1.ListBox4.Items.Add(" - Drug Manufacturers - Other")
        Form1.ListBox4.Items.Add(" - Drug Related Products")
        Form1.ListBox4.Items.Add(" - Drugs - Generic")
        Form1.ListBox4.Items.Add(" - Health Care Plans")
        Form1.ListBox4.Items.Add(" - Home Health Care")
        Form1.ListBox4.Items.Add(" - Hospitals")
        Form1.ListBox4.Items.Add(" - Long-Term Care Facilities")
        Form1.ListBox4.Items.Add(" - Medical Appliances & Equipment")
        Form1.ListBox4.Items.Add(" - Medical Instruments & Supplies")
        Form1.ListBox4.Items.Add(" - Medical Laboratories & Research")
        Form1.ListBox4.Items.Add(" - Medical Practitioners")
        Form1.ListBox4.Items.Add(" - Specialized Health Services")
        Form1.ListBox4.Items.Add("")

        Form1.ListBox4.Items.Add("Industrial Goods")
        Form1.ListBox4.Items.Add(" - Aerospace/Defense - Major Diversified")
        Form1.ListBox4.Items.Add(" - Aerospace/Defense - Products & Services")
        Form1.ListBox4.Items.Add(" - Cement")
        Form1.ListBox4.Items.Add(" - Diversified Machinery")
        Form1.ListBox4.Items.Add(" - Farm & Construction Machinery")
        Form1.ListBox4.Items.Add(" - General Building Materials")
        Form1.ListBox4.Items.Add(" - General Contractors")
        Form1.ListBox4.Items.Add(" - Heavy Construction")
        Form1.ListBox4.Items.Add(" - Industrial Electrical Equipment")
        Form1.ListBox4.Items.Add(" - Industrial Equipment & Components")
        Form1.ListBox4.Items.Add(" - Lumber/Wood Production")
        Form1.ListBox4.Items.Add(" - Machine Tools & Accessories")
        Form1.ListBox4.Items.Add(" - Manufactured Housing")
        Form1.ListBox4.Items.Add(" - Metal Fabrication")
        Form1.ListBox4.Items.Add(" - Pollution & Treatment Controls")
        Form1.ListBox4.Items.Add(" - Residential Construction")
        Form1.ListBox4.Items.Add(" - Small Tools & Accessories")
        Form1.ListBox4.Items.Add(" - Textile Industrial")
        Form1.ListBox4.Items.Add(" - Waste management")
        Form1.ListBox4.Items.Add("")

        ' Services is the largest group, with 60 industries added between this heading and its
        ' closing blank entry.
        Form1.ListBox4.Items.Add("Services")
        Form1.ListBox4.Items.Add(" - Advertising Agencies")
        Form1.ListBox4.Items.Add(" - Air Delivery & Freight Services")
        Form1.ListBox4.Items.Add(" - Air Services - Other")
        Form1.ListBox4.Items.Add(" - Apparel Stores")
        Form1.ListBox4.Items.Add(" - Auto Dealerships")
        Form1.ListBox4.Items.Add(" - Auto Parts Stores")
        Form1.ListBox4.Items.Add(" - Auto Parts Wholesale")
        Form1.ListBox4.Items.Add(" - Basic Materials Wholesale")
        Form1.ListBox4.Items.Add(" - Broadcasting - Radio")
        Form1.ListBox4.Items.Add(" - Broadcasting - TV")
        Form1.ListBox4.Items.Add(" - Building Materials Wholesale")
        Form1.ListBox4.Items.Add(" - Business Services")
        Form1.ListBox4.Items.Add(" - Catalog & Mail Order Houses")
        Form1.ListBox4.Items.Add(" - CATV Systems")
        Form1.ListBox4.Items.Add(" - Computers Wholesale")
        Form1.ListBox4.Items.Add(" - Consumer Services")
        Form1.ListBox4.Items.Add(" - Department Stores")
        Form1.ListBox4.Items.Add(" - Discount/Variety Stores")
        Form1.ListBox4.Items.Add(" - Drug Stores")
        Form1.ListBox4.Items.Add(" - Drugs Wholesale")
        Form1.ListBox4.Items.Add(" - Education & Training Services")
        Form1.ListBox4.Items.Add(" - Electronics Stores")
        Form1.ListBox4.Items.Add(" - Electronics Wholesale")
        Form1.ListBox4.Items.Add(" - Entertainment - Diversified")
        Form1.ListBox4.Items.Add(" - Food Wholesale")
        Form1.ListBox4.Items.Add(" - Gaming Activities")
        Form1.ListBox4.Items.Add(" - General Entertainment")
        Form1.ListBox4.Items.Add(" - Grocery Stores")
        Form1.ListBox4.Items.Add(" - Home Furnishing Stores")
        Form1.ListBox4.Items.Add(" - Home Improvement Stores")
        Form1.ListBox4.Items.Add(" - Industrial Equipment Wholesale")
        Form1.ListBox4.Items.Add(" - Jewellery Stores")
        Form1.ListBox4.Items.Add(" - Lodging")
        Form1.ListBox4.Items.Add(" - Major Airlines")
        Form1.ListBox4.Items.Add(" - Management Services")
        Form1.ListBox4.Items.Add(" - Marketing Services")
        Form1.ListBox4.Items.Add(" - Medical Equipment Wholesale")
        Form1.ListBox4.Items.Add(" - Movie Production/Theaters")
        Form1.ListBox4.Items.Add(" - Music & Video Stores")
        Form1.ListBox4.Items.Add(" - Personal Services")
        Form1.ListBox4.Items.Add(" - Publishing - Books")
        Form1.ListBox4.Items.Add(" - Publishing - Newspapers")
        Form1.ListBox4.Items.Add(" - Publishing - Periodicals")
        Form1.ListBox4.Items.Add(" - Railroads")
        Form1.ListBox4.Items.Add(" - Regional Airlines")
        Form1.ListBox4.Items.Add(" - Rental & Leasing Services")
        Form1.ListBox4.Items.Add(" - Research Services")
        Form1.ListBox4.Items.Add(" - Resorts & Casinos")
        Form1.ListBox4.Items.Add(" - Restaurants")
        Form1.ListBox4.Items.Add(" - Security & Protection Services")
        Form1.ListBox4.Items.Add(" - Shipping")
        Form1.ListBox4.Items.Add(" - Specialty Eateries")
        Form1.ListBox4.Items.Add(" - Specialty Retail/Other")
        Form1.ListBox4.Items.Add(" - Sporting Activities")
        Form1.ListBox4.Items.Add(" - Sporting Goods Stores")
        Form1.ListBox4.Items.Add(" - Staffing & Outsourcing Services")
        Form1.ListBox4.Items.Add(" - Technical Services")
        Form1.ListBox4.Items.Add(" - Toy & Hobby Stores")
        Form1.ListBox4.Items.Add(" - Trucking")
        Form1.ListBox4.Items.Add(" - Wholesale/Other")
        Form1.ListBox4.Items.Add("")

        ' Technology holds 32 industries, the same count as Consumer Goods. Financial has 33, one
        ' more than either.
        Form1.ListBox4.Items.Add("Technology")
        Form1.ListBox4.Items.Add(" - Application Software")
        Form1.ListBox4.Items.Add(" - Business Software & Services")
        Form1.ListBox4.Items.Add(" - Communication Equipment")
        Form1.ListBox4.Items.Add(" - Computer Based Systems")
        Form1.ListBox4.Items.Add(" - Computer Peripherals")
        Form1.ListBox4.Items.Add(" - Data Storage Devices")
        Form1.ListBox4.Items.Add(" - Diversified Communication Services")
        Form1.ListBox4.Items.Add(" - Diversified Computer Systems")
        Form1.ListBox4.Items.Add(" - Diversified Electronics")
        Form1.ListBox4.Items.Add(" - Healthcare Information Services")
        Form1.ListBox4.Items.Add(" - Information & Delivery Services")
        Form1.ListBox4.Items.Add(" - Information Technology Services")
        Form1.ListBox4.Items.Add(" - Internet Information Providers")
        Form1.ListBox4.Items.Add(" - Internet Service Providers")
        Form1.ListBox4.Items.Add(" - Internet Software & Services")
        Form1.ListBox4.Items.Add(" - Long Distance Carriers")
        Form1.ListBox4.Items.Add(" - Multimedia & Graphics Software")
        Form1.ListBox4.Items.Add(" - Networking & Communication Devices")
        Form1.ListBox4.Items.Add(" - Personal Computers")
        Form1.ListBox4.Items.Add(" - Printed Circuit Boards")
        Form1.ListBox4.Items.Add(" - Processing Systems & Products")
        Form1.ListBox4.Items.Add(" - Scientific & Technical Instruments")
        Form1.ListBox4.Items.Add(" - Security Software & Services")
        Form1.ListBox4.Items.Add(" - Semiconductor - Broad Line")
        Form1.ListBox4.Items.Add(" - Semiconductor - Integrated Circuits")
        Form1.ListBox4.Items.Add(" - Semiconductor - Memory Chips")
        Form1.ListBox4.Items.Add(" - Semiconductor - Specialized")
        Form1.ListBox4.Items.Add(" - Semiconductor Equipment & Materials")
        Form1.ListBox4.Items.Add(" - Technical & System Software")
        Form1.ListBox4.Items.Add(" - Telecom Services - Domestic")
        Form1.ListBox4.Items.Add(" - Telecom Services - Foreign")
        Form1.ListBox4.Items.Add(" - Wireless Communications")
        Form1.ListBox4.Items.Add("")

        Form1.ListBox4.Items.Add("Utilities")
        Form1.ListBox4.Items.Add(" - Diversified Utilities")
        Form1.ListBox4.Items.Add(" - Electric Utilities")
        Form1.ListBox4.Items.Add(" - Foreign Utilities")
        Form1.ListBox4.Items.Add(" - Gas Utilities")
        Form1.ListBox4.Items.Add(" - Water Utilities")
        ' The closing blank means the last item in the box is empty, not an industry name.
        Form1.ListBox4.Items.Add("")
    End Sub


    ''' <summary>
    ''' Narrows the current exchange's table to the rows matching IndustryText, shows the result in
    ''' both grids, resets the label groups, shows a row count on Label139 and then calls the
    ''' search-table and column-average routines. Everything runs in a fixed order, so those two
    ''' routines are reached only after the new view is bound and counted.
    ''' </summary>
    Public Sub SelectASXIndustry02()

        ' With errors ignored, a failure in any step, such as building the view or applying the
        ' filter, does not stop the later steps from running.
        On Error Resume Next

        ' A new DataView is created on every call over the table at index EXCHANGE in dt2. It
        ' replaces the shared dv, so the previous view with its old filter is dropped once the
        ' grids are rebound below.
        dv = New DataView(dt2(EXCHANGE))


        ' IndustryText is used verbatim as a DataView filter expression over the table's columns.
        ' A malformed expression raises an error here, which On Error Resume Next skips, and
        ' execution carries on to the binding.
        dv.RowFilter = IndustryText

        ' Both grids are bound to the same view object, so they show the same filtered set of
        ' rows.
        Form1.DataGridView1.DataSource = dv
        Form1.DataGridView2.DataSource = dv


        ' The two label groups are cleared after binding and before the count, so no values from
        ' the previous selection stay on screen next to the new rows.
        ClearLabels2()
        ClearLabels3()


        ' The count comes from DataGridView1's RowCount rather than from dv. When the grid allows
        ' adding rows, that count also includes the grid's blank new-row line.
        NumberOfRecords = Form1.DataGridView1.RowCount


        ' The label shows one less than the stored count. For example, a RowCount of 25 displays
        ' 24, while NumberOfRecords keeps 25 for any other code that reads it.
        Form1.Label139.Text = (NumberOfRecords - 1)

        ' Called only after dv has been replaced, bound to both grids and counted.
        LoadSearchDataTable()

        ' Runs last, after the search table has been loaded from the same newly filtered state.
        ColumnAverages()

    End Sub

End Module
