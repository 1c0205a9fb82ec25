' Turns a selection in Form1's ListBox4 into an industry filter text, and copies the rows shown in
' Form1's DataGridView1 into a table slot of dt2. SelectASXIndustry reads the selected index once
' and stores a text of the form Industry = 'name' in the shared IndustryText variable. It then
' calls SelectASXIndustry02, so IndustryText already holds its new value when that call begins,
' and indexes with no body change nothing and call nothing. LoadSearchDataTable builds
' dt2(EXCHANGE) from the column layout of objDataset1's "Test" table and fills it from the grid,
' row by row and cell by cell. Both routines run under On Error Resume Next, so a failing
' statement is skipped instead of stopping the routine.
Partial Module Module1

    ''' <summary>
    ''' Maps the list box position to one fixed industry name. The position decides the filter, not
    ''' the item's text, so inserting, removing or reordering items in ListBox4 moves every later
    ''' index onto a different name, and the Case numbers here must be changed to match. The comment
    ''' block that follows lists names under group headings, but the code never reads it and it does
    ''' not line up one for one with the Case numbers. Only the Case values define the mapping.
    ''' </summary>
    Public Sub SelectASXIndustry()

        ' A runtime error in this routine resumes at the statement after the one that failed, and
        ' so does one raised inside SelectASXIndustry02 and not handled there. The caller never
        ' sees the error. Each case has nothing after its call, so after such an error control
        ' simply leaves the Select Case and the routine ends.
        On Error Resume Next
        'Agricultural Chemicals
        'Aluminium
        'Chemicals - Major Diversified
        'Copper
        'Gold
        'Independent Oil & Gas
        'Industrial Metals & Minerals
        'Major Integrated Oil & Gas
        'Non-metallic Mineral Mining
        'Oil & Gas Drilling & Exploration
        'Oil & Gas Equipment & Services
        'Oil & Gas Pipelines
        'Oil & Gas Refining & Marketing
        'Silver
        'Specialty Chemicals
        'Steel & Iron
        'Synthetics

        'Agriculture
        'Chemicals
        'Gases
        'Metals & Mining
        'Oil & Gas
        'Paper & Paper Products

        'Conglomerates

        'Consumer Goods
        'Automobiles
        'Appliances
        'Auto Manufacturers - Major
        'Auto Parts

        'Beverages - Brewers
        'Beverages - Soft Drinks
        'Beverages - Wineries & Distillers
        'Business Equipment
        'Cigarettes
        'Cleaning Products
        'Confectioners
        'Dairy Products
        'Electronic Equipment
        'Farm Products
        'Food - Major Diversified
        'Home Furnishings & Fixtures
        'Housewares & Accessories
        'Meat Products
        'Office Supplies
        'Packaging & Containers
        'Paper & Paper Products
        'Personal Products
        'Photographic Equipment & Supplies
        'Processed & Packaged Goods
        'Recreational Goods - Other
        'Recreational Vehicles
        'Rubber & Plastics
        'Sporting Goods
        'Textile - Apparel Clothing
        'Textile - Apparel Footwear & Accessories
        'Tobacco Products - Other
        'Toys & Games
        'Trucks & Other Vehicles

        'Financial
        'Insurance
        'Accident & Health Insurance
        'Closed - End Fund - Debt
        'Closed - End Fund - Equity
        'Closed - End Fund - Foreign
        'Credit Services
        'Diversified Investments
        'Foreign Money Center Banks
        'Foreign Regional Banks
        'Insurance Brokers
        'Investment Brokerage - National
        'Investment Brokerage - Regional
        'Life Insurance
        'Money Center Banks
        'Mortgage Investment
        'Property & Casualty Insurance
        'Property Management
        'REIT - Diversified
        'REIT - Healthcare Facilities
        'REIT - Hotel/Motel
        'REIT - Industrial
        'REIT - Office
        'REIT - Residential
        'REIT - Retail
        'Regional - Mid-Atlantic Banks
        'Regional - Midwest Banks
        'Regional - Northeast Banks
        'Regional - Pacific Banks
        'Regional - Southeast Banks
        'Regional - Southwest Banks
        'Savings & Loans
        'Surety & Title Insurance

        'Healthcare

        'Biotechnology
        'Diagnostic Substances
        'Drug Delivery
        'Drug Manufacturers - Major
        'Drug Manufacturers - Other
        'Drug Related Products
        'Drugs - Generic
        'Health Care Plans
        'Home Health Care
        'Hospitals
        'Long-Term Care Facilities
        'Medical Appliances & Equipment
        'Medical Instruments & Supplies
        'Medical Laboratories & Research
        'Medical Practitioners
        'Specialized Health Services

        'Industrial Goods

        'Aerospace/Defense - Major Diversified
        'Aerospace/Defense - Products & Services
        'Cement
        'Diversified Machinery
        'Farm & Construction Machinery
        'General Building Materials
        'General Contractors
        'Heavy Construction
        'Industrial Electrical Equipment
        'Industrial Equipment & Components
        'Lumber/Wood Production
        'Machine Tools & Accessories
        'Manufactured Housing
        'Metal Fabrication
        'Pollution & Treatment Controls
        'Residential Construction
        'Small Tools & Accessories
        'Textile Industrial
        'Waste management

        'Services
        'Advertising
        'Advertising Agencies

        'Aerospace
        'Air Delivery & Freight Services
        'Air Services - Other
        'Airport Services

        'Business Services
        'Business Services - Other
        'Computers Services

        'Education & Training
        'Education & Training Services

        'Leisure & Recreation
        'Lodging

        'Marketing
        'Marketing Services

        'Media
        'Catalog & Mail Order Houses
        'Broadcasting - Radio
        'Broadcasting - TV
        'CATV Systems

        'Professional Services - Rentals & Leasing
        'Employment Services
        'Rental & Leasing Services

        'Retailing
        'Apparel Stores
        'Auto Dealerships
        'Auto Parts Stores
        'Computers Wholesale
        'Department Stores
        'Discount/Variety Stores
        'Drug Stores
        'Drugs Wholesale
        'Electronics Stores
        'Electronics Wholesale
        'Food Wholesale
        'Grocery Stores
        'Home Furnishing Stores
        'Home Improvement Stores
        'Jewellery Stores
        'Music & Video Stores
        'Specialty Eateries
        'Specialty Retail/Other
        'Sporting Goods Stores
        'Toy & Hobby Stores
        'Wholesale/Other

        'Shipping
        'Railroads
        'Trucking
        'Air Services

        'Transportation


        'Technology
        'Computer Hardware

        'Computer Software

        'Computer Software
        'Application Software
        'Business Software & Services

        'Consumer Electronics

        'Diversified Computer Systems
        'Internet Software & Services
        'Semiconductor - Broad Line
        'Semiconductor - Integrated Circuits
        'Semiconductor - Memory Chips
        'Semiconductor - Specialized
        'Semiconductor Equipment & Materials
        'Technical & System Software

        'Communication Equipment
        'Computer Based Systems
        'Computer Peripherals
        'Data Storage Devices
        'Diversified Communication Services
        'Healthcare Information Services
        'Information & Delivery Services
        'Information Technology Services
        'Internet Information Providers
        'Internet Service Providers
        'Long Distance Carriers
        'Multimedia & Graphics Software
        'Networking & Communication Devices
        'Personal Computers
        'Printed Circuit Boards
        'Scientific & Technical Instruments
        'Security Software & Services

        'Communication Services / Telecommunications
        'Telecommunications
        'Telecoms Combined
        'Telecom Services - Domestic
        'Telecom Services - Foreign
        'Wireless Communications

        'Utilities / Electricity

        'Diversified Utilities
        'Electric Utilities
        'Foreign Utilities
        'Gas Utilities
        'Water Utilities


        Select Case Form1.ListBox4.SelectedIndex
            ' Index 0 has no body, so IndustryText keeps whatever an earlier selection left in it
            ' and SelectASXIndustry02 is not called. The same holds for every other empty case in
            ' this Select Case: 18, 19, 21, 22, 55, 56, 90, 91, 108, 109, 129, 130, 191, 192, 225,
            ' 226 and 232.
            Case Is = 0

            ' Case Is = 1 is the same test as Case 1. Each filled case follows one pattern: assign
            ' the text, then call SelectASXIndustry02. The order matters, because a case written
            ' with the two lines swapped would run the call while IndustryText still held the
            ' previous selection's text.
            Case Is = 1
                ' The name sits inside single quotes. Characters such as &, / and - are plain text
                ' inside the quotes, but a name containing a single quote would end the quoted
                ' part early. None of the names here contain one. Example: choosing index 1 leaves
                ' IndustryText equal to Industry = 'Agricultural Chemicals'.
                IndustryText = "Industry = 'Agricultural Chemicals'"
                ' The call passes no arguments, so this routine hands the chosen industry over
                ' only through shared state such as IndustryText.
                SelectASXIndustry02()

            Case Is = 2
                IndustryText = "Industry = 'Aluminium'"
                SelectASXIndustry02()

            Case Is = 3
                IndustryText = "Industry = 'Chemicals - Major Diversified'"
                SelectASXIndustry02()

            Case Is = 4
                IndustryText = "Industry = 'Copper'"
                SelectASXIndustry02()

            Case Is = 5
                IndustryText = "Industry = 'Gold'"
                SelectASXIndustry02()

            Case Is = 6
                IndustryText = "Industry = 'Independent Oil & Gas'"
                SelectASXIndustry02()

            Case Is = 7
                IndustryText = "Industry = 'Industrial Metals & Minerals'"
                SelectASXIndustry02()

            Case Is = 8
                IndustryText = "Industry = 'Major Integrated Oil & Gas'"
                SelectASXIndustry02()

            Case Is = 9
                IndustryText = "Industry = 'Non-metallic Mineral Mining'"
                SelectASXIndustry02()

            Case Is = 10
                IndustryText = "Industry = 'Oil & Gas Drilling & Exploration'"
                SelectASXIndustry02()

            Case Is = 11
                IndustryText = "Industry = 'Oil & Gas Equipment & Services'"
                SelectASXIndustry02()

            Case Is = 12
                IndustryText = "Industry = 'Oil & Gas Pipelines'"
                SelectASXIndustry02()

            Case Is = 13
                IndustryText = "Industry = 'Oil & Gas Refining & Marketing'"
                SelectASXIndustry02()

            Case Is = 14
                IndustryText = "Industry = 'Silver'"
                SelectASXIndustry02()

            Case Is = 15
                IndustryText = "Industry = 'Specialty Chemicals'"
                SelectASXIndustry02()

            Case Is = 16
                IndustryText = "Industry = 'Steel & Iron'"
                SelectASXIndustry02()

            Case Is = 17
                IndustryText = "Industry = 'Synthetics'"
                SelectASXIndustry02()

            ' Indexes 18 and 19 sit between the run that ends at 17 and the single filled entry at
            ' 20, and neither sets a filter.
            Case Is = 18

            Case Is = 19

            ' Conglomerates is the only filled index between the empty pairs 18–19 and 21–22.
            Case Is = 20
                IndustryText = "Industry = 'Conglomerates'"
                SelectASXIndustry02()

            ' Indexes 21 and 22 are empty and come before the run that starts at 23.
            Case Is = 21

            Case Is = 22

            ' Indexes 23 to 54 form one unbroken run of filled cases, in alphabetical order from
            ' Appliances to Trucks & Other Vehicles. For example, the 24th item in the list box
            ' (index 23) gives Industry = 'Appliances'.
            Case Is = 23
                IndustryText = "Industry = 'Appliances'"
                SelectASXIndustry02()

            Case Is = 24
                IndustryText = "Industry = 'Auto Manufacturers - Major'"
                SelectASXIndustry02()

            Case Is = 25
                IndustryText = "Industry = 'Auto Parts'"
                SelectASXIndustry02()

            Case Is = 26
                IndustryText = "Industry = 'Beverages - Brewers'"
                SelectASXIndustry02()

            Case Is = 27
                IndustryText = "Industry = 'Beverages - Soft Drinks'"
                SelectASXIndustry02()

            Case Is = 28
                IndustryText = "Industry = 'Beverages - Wineries & Distillers'"
                SelectASXIndustry02()

            Case Is = 29
                IndustryText = "Industry = 'Business Equipment'"
                SelectASXIndustry02()

            Case Is = 30
                IndustryText = "Industry = 'Cigarettes'"
                SelectASXIndustry02()

            Case Is = 31
                IndustryText = "Industry = 'Cleaning Products'"
                SelectASXIndustry02()

            Case Is = 32
                IndustryText = "Industry = 'Confectioners'"
                SelectASXIndustry02()

            Case Is = 33
                IndustryText = "Industry = 'Dairy Products'"
                SelectASXIndustry02()

            Case Is = 34
                IndustryText = "Industry = 'Electronic Equipment'"
                SelectASXIndustry02()

            Case Is = 35
                IndustryText = "Industry = 'Farm Products'"
                SelectASXIndustry02()

            Case Is = 36
                IndustryText = "Industry = 'Food - Major Diversified'"
                SelectASXIndustry02()

            Case Is = 37
                IndustryText = "Industry = 'Home Furnishings & Fixtures'"
                SelectASXIndustry02()

            Case Is = 38
                IndustryText = "Industry = 'Housewares & Accessories'"
                SelectASXIndustry02()

            Case Is = 39
                IndustryText = "Industry = 'Meat Products'"
                SelectASXIndustry02()

            Case Is = 40
                IndustryText = "Industry = 'Office Supplies'"
                SelectASXIndustry02()

            Case Is = 41
                IndustryText = "Industry = 'Packaging & Containers'"
                SelectASXIndustry02()

            Case Is = 42
                IndustryText = "Industry = 'Paper & Paper Products'"
                SelectASXIndustry02()

            Case Is = 43
                IndustryText = "Industry = 'Personal Products'"
                SelectASXIndustry02()

            Case Is = 44
                IndustryText = "Industry = 'Photographic Equipment & Supplies'"
                SelectASXIndustry02()

            Case Is = 45
                IndustryText = "Industry = 'Processed & Packaged Goods'"
                SelectASXIndustry02()

            Case Is = 46
                IndustryText = "Industry = 'Recreational Goods - Other'"
                SelectASXIndustry02()

            Case Is = 47
                IndustryText = "Industry = 'Recreational Vehicles'"
                SelectASXIndustry02()

            Case Is = 48
                IndustryText = "Industry = 'Rubber & Plastics'"
                SelectASXIndustry02()

            Case Is = 49
                IndustryText = "Industry = 'Sporting Goods'"
                SelectASXIndustry02()

            Case Is = 50
                IndustryText = "Industry = 'Textile - Apparel Clothing'"
                SelectASXIndustry02()

            Case Is = 51
                IndustryText = "Industry = 'Textile - Apparel Footwear & Accessories'"
                SelectASXIndustry02()

            Case Is = 52
                IndustryText = "Industry = 'Tobacco Products - Other'"
                SelectASXIndustry02()

            Case Is = 53
                IndustryText = "Industry = 'Toys & Games'"
                SelectASXIndustry02()

            Case Is = 54
                IndustryText = "Industry = 'Trucks & Other Vehicles'"
                SelectASXIndustry02()

            ' Indexes 55 and 56 separate the run ending at 54 from the run starting at 57.
            Case Is = 55

            Case Is = 56

            Case Is = 57
                IndustryText = "Industry = 'Accident & Health Insurance'"
                SelectASXIndustry02()

            ' Asset Management has no line in the name list at the top of this routine, and
            ' neither has Real Estate Development at 74. To check this mapping against ListBox4's
            ' items, compare them with the Case values, not with that list.
            Case Is = 58
                IndustryText = "Industry = 'Asset Management'"
                SelectASXIndustry02()

            Case Is = 59
                IndustryText = "Industry = 'Closed - End Fund - Debt'"
                SelectASXIndustry02()

            Case Is = 60
                IndustryText = "Industry = 'Closed - End Fund - Equity'"
                SelectASXIndustry02()

            Case Is = 61
                IndustryText = "Industry = 'Closed - End Fund - Foreign'"
                SelectASXIndustry02()

            Case Is = 62
                IndustryText = "Industry = 'Credit Services'"
                SelectASXIndustry02()

            Case Is = 63
                IndustryText = "Industry = 'Diversified Investments'"
                SelectASXIndustry02()

            Case Is = 64
                IndustryText = "Industry = 'Foreign Money Center Banks'"
                SelectASXIndustry02()

            Case Is = 65
                IndustryText = "Industry = 'Foreign Regional Banks'"
                SelectASXIndustry02()

            Case Is = 66
                IndustryText = "Industry = 'Insurance Brokers'"
                SelectASXIndustry02()

            Case Is = 67
                IndustryText = "Industry = 'Investment Brokerage - National'"
                SelectASXIndustry02()

            Case Is = 68
                IndustryText = "Industry = 'Investment Brokerage - Regional'"
                SelectASXIndustry02()

            Case Is = 69
                IndustryText = "Industry = 'Life Insurance'"
                SelectASXIndustry02()

            Case Is = 70
                IndustryText = "Industry = 'Money Center Banks'"
                SelectASXIndustry02()

            Case Is = 71
                IndustryText = "Industry = 'Mortgage Investment'"
                SelectASXIndustry02()

            Case Is = 72
                IndustryText = "Industry = 'Property & Casualty Insurance'"
                SelectASXIndustry02()

            Case Is = 73
                IndustryText = "Industry = 'Property Management'"
                SelectASXIndustry02()

            Case Is = 74
                IndustryText = "Industry = 'Real Estate Development'"
                SelectASXIndustry02()

            Case Is = 75
                IndustryText = "Industry = 'REIT - Diversified'"
                SelectASXIndustry02()

            Case Is = 76
                IndustryText = "Industry = 'REIT - Healthcare Facilities'"
                SelectASXIndustry02()

            Case Is = 77
                IndustryText = "Industry = 'REIT - Hotel/Motel'"
                SelectASXIndustry02()

            Case Is = 78
                IndustryText = "Industry = 'REIT - Industrial'"
                SelectASXIndustry02()

            Case Is = 79
                IndustryText = "Industry = 'REIT - Office'"
                SelectASXIndustry02()

            Case Is = 80
                IndustryText = "Industry = 'REIT - Residential'"
                SelectASXIndustry02()

            Case Is = 81
                IndustryText = "Industry = 'REIT - Retail'"
                SelectASXIndustry02()

            ' The = comparison tests the whole name, not a prefix. So each of the Regional entries
            ' from 82 to 89 selects exactly one name and never the others that share the "Regional
            ' -" start.
            Case Is = 82
                IndustryText = "Industry = 'Regional - Mid-Atlantic Banks'"
                SelectASXIndustry02()

            Case Is = 83
                IndustryText = "Industry = 'Regional - Midwest Banks'"
                SelectASXIndustry02()

            Case Is = 84
                IndustryText = "Industry = 'Regional - Northeast Banks'"
                SelectASXIndustry02()

            Case Is = 85
                IndustryText = "Industry = 'Regional - Pacific Banks'"
                SelectASXIndustry02()

            Case Is = 86
                IndustryText = "Industry = 'Regional - Southeast Banks'"
                SelectASXIndustry02()

            Case Is = 87
                IndustryText = "Industry = 'Regional - Southwest Banks'"
                SelectASXIndustry02()

            Case Is = 88
                IndustryText = "Industry = 'Savings & Loans'"
                SelectASXIndustry02()

            Case Is = 89
                IndustryText = "Industry = 'Surety & Title Insurance'"
                SelectASXIndustry02()

            ' Indexes 90 and 91 are empty, and the run 92–107 follows them.
            Case Is = 90

            Case Is = 91

            ' Biotechnology through Specialized Health Services fill indexes 92 to 107, again in
            ' alphabetical order, so index 99 gives Industry = 'Health Care Plans'.
            Case Is = 92
                IndustryText = "Industry = 'Biotechnology'"
                SelectASXIndustry02()

            Case Is = 93
                IndustryText = "Industry = 'Diagnostic Substances'"
                SelectASXIndustry02()

            Case Is = 94
                IndustryText = "Industry = 'Drug Delivery'"
                SelectASXIndustry02()

            Case Is = 95
                IndustryText = "Industry = 'Drug Manufacturers - Major'"
                SelectASXIndustry02()

            Case Is = 96
                IndustryText = "Industry = 'Drug Manufacturers - Other'"
                SelectASXIndustry02()

            Case Is = 97
                IndustryText = "Industry = 'Drug Related Products'"
                SelectASXIndustry02()

            Case Is = 98
                IndustryText = "Industry = 'Drugs - Generic'"
                SelectASXIndustry02()

            Case Is = 99
                IndustryText = "Industry = 'Health Care Plans'"
                SelectASXIndustry02()

            Case Is = 100
                IndustryText = "Industry = 'Home Health Care'"
                SelectASXIndustry02()

            Case Is = 101
                IndustryText = "Industry = 'Hospitals'"
                SelectASXIndustry02()

            Case Is = 102
                IndustryText = "Industry = 'Long-Term Care Facilities'"
                SelectASXIndustry02()

            Case Is = 103
                IndustryText = "Industry = 'Medical Appliances & Equipment'"
                SelectASXIndustry02()

            Case Is = 104
                IndustryText = "Industry = 'Medical Instruments & Supplies'"
                SelectASXIndustry02()

            Case Is = 105
                IndustryText = "Industry = 'Medical Laboratories & Research'"
                SelectASXIndustry02()

            Case Is = 106
                IndustryText = "Industry = 'Medical Practitioners'"
                SelectASXIndustry02()

            Case Is = 107
                IndustryText = "Industry = 'Specialized Health Services'"
                SelectASXIndustry02()

            ' Indexes 108 and 109 are empty and come before the run that starts at 110.
            Case Is = 108

            Case Is = 109

            ' Indexes 110 to 128 run from Aerospace/Defense - Major Diversified to Waste
            ' management. The slash and the spaced dash in these names are ordinary characters
            ' inside the quoted literal.
            Case Is = 110
                IndustryText = "Industry = 'Aerospace/Defense - Major Diversified'"
                SelectASXIndustry02()

            Case Is = 111
                IndustryText = "Industry = 'Aerospace/Defense - Products & Services'"
                SelectASXIndustry02()

            Case Is = 112
                IndustryText = "Industry = 'Cement'"
                SelectASXIndustry02()

            Case Is = 113
                IndustryText = "Industry = 'Diversified Machinery'"
                SelectASXIndustry02()

            Case Is = 114
                IndustryText = "Industry = 'Farm & Construction Machinery'"
                SelectASXIndustry02()

            Case Is = 115
                IndustryText = "Industry = 'General Building Materials'"
                SelectASXIndustry02()

            Case Is = 116
                IndustryText = "Industry = 'General Contractors'"
                SelectASXIndustry02()

            Case Is = 117
                IndustryText = "Industry = 'Heavy Construction'"
                SelectASXIndustry02()

            Case Is = 118
                IndustryText = "Industry = 'Industrial Electrical Equipment'"
                SelectASXIndustry02()

            Case Is = 119
                IndustryText = "Industry = 'Industrial Equipment & Components'"
                SelectASXIndustry02()

            Case Is = 120
                IndustryText = "Industry = 'Lumber/Wood Production'"
                SelectASXIndustry02()

            Case Is = 121
                IndustryText = "Industry = 'Machine Tools & Accessories'"
                SelectASXIndustry02()

            Case Is = 122
                IndustryText = "Industry = 'Manufactured Housing'"
                SelectASXIndustry02()

            Case Is = 123
                IndustryText = "Industry = 'Metal Fabrication'"
                SelectASXIndustry02()

            Case Is = 124
                IndustryText = "Industry = 'Pollution & Treatment Controls'"
                SelectASXIndustry02()

            Case Is = 125
                IndustryText = "Industry = 'Residential Construction'"
                SelectASXIndustry02()

            Case Is = 126
                IndustryText = "Industry = 'Small Tools & Accessories'"
                SelectASXIndustry02()

            Case Is = 127
                IndustryText = "Industry = 'Textile Industrial'"
                SelectASXIndustry02()

            ' The literal keeps the lower-case m as written. Whether it matches a stored name with
            ' different capitals depends on how the comparison is evaluated, so keep this text
            ' identical to the stored value.
            Case Is = 128
                IndustryText = "Industry = 'Waste management'"
                SelectASXIndustry02()

            ' Indexes 129 and 130 are empty and come before the longest run of filled cases.
            Case Is = 129

            Case Is = 130

            ' The run from 131 to 190 holds 60 names in one alphabetical order that mixes stores,
            ' wholesale, media, travel and service names, unlike the grouped list at the top. For
            ' example, index 161 sets Industry = 'Industrial Equipment Wholesale' and index 174
            ' sets Industry = 'Railroads'.
            Case Is = 131
                IndustryText = "Industry = 'Advertising Agencies'"
                SelectASXIndustry02()

            Case Is = 132
                IndustryText = "Industry = 'Air Delivery & Freight Services'"
                SelectASXIndustry02()

            Case Is = 133
                IndustryText = "Industry = 'Air Services - Other'"
                SelectASXIndustry02()

            Case Is = 134
                IndustryText = "Industry = 'Apparel Stores'"
                SelectASXIndustry02()

            Case Is = 135
                IndustryText = "Industry = 'Auto Dealerships'"
                SelectASXIndustry02()

            Case Is = 136
                IndustryText = "Industry = 'Auto Parts Stores'"
                SelectASXIndustry02()

            Case Is = 137
                IndustryText = "Industry = 'Auto Parts Wholesale'"
                SelectASXIndustry02()

            Case Is = 138
                IndustryText = "Industry = 'Basic Materials Wholesale'"
                SelectASXIndustry02()

            Case Is = 139
                IndustryText = "Industry = 'Broadcasting - Radio'"
                SelectASXIndustry02()

            Case Is = 140
                IndustryText = "Industry = 'Broadcasting - TV'"
                SelectASXIndustry02()

            Case Is = 141
                IndustryText = "Industry = 'Building Materials Wholesale'"
                SelectASXIndustry02()

            Case Is = 142
                IndustryText = "Industry = 'Business Services'"
                SelectASXIndustry02()

            Case Is = 143
                IndustryText = "Industry = 'Catalog & Mail Order Houses'"
                SelectASXIndustry02()

            Case Is = 144
                IndustryText = "Industry = 'CATV Systems'"
                SelectASXIndustry02()

            Case Is = 145
                IndustryText = "Industry = 'Computers Wholesale'"
                SelectASXIndustry02()

            Case Is = 146
                IndustryText = "Industry = 'Consumer Services'"
                SelectASXIndustry02()

            Case Is = 147
                IndustryText = "Industry = 'Department Stores'"
                SelectASXIndustry02()

            Case Is = 148
                IndustryText = "Industry = 'Discount/Variety Stores'"
                SelectASXIndustry02()

            Case Is = 149
                IndustryText = "Industry = 'Drug Stores'"
                SelectASXIndustry02()

            Case Is = 150
                IndustryText = "Industry = 'Drugs Wholesale'"
                SelectASXIndustry02()

            Case Is = 151
                IndustryText = "Industry = 'Education & Training Services'"
                SelectASXIndustry02()

            Case Is = 152
                IndustryText = "Industry = 'Electronics Stores'"
                SelectASXIndustry02()

            Case Is = 153
                IndustryText = "Industry = 'Electronics Wholesale'"
                SelectASXIndustry02()

            Case Is = 154
                IndustryText = "Industry = 'Entertainment - Diversified'"
                SelectASXIndustry02()

            Case Is = 155
                IndustryText = "Industry = 'Food Wholesale'"
                SelectASXIndustry02()

            Case Is = 156
                IndustryText = "Industry = 'Gaming Activities'"
                SelectASXIndustry02()

            Case Is = 157
                IndustryText = "Industry = 'General Entertainment'"
                SelectASXIndustry02()

            Case Is = 158
                IndustryText = "Industry = 'Grocery Stores'"
                SelectASXIndustry02()

            Case Is = 159
                IndustryText = "Industry = 'Home Furnishing Stores'"
                SelectASXIndustry02()

            Case Is = 160
                IndustryText = "Industry = 'Home Improvement Stores'"
                SelectASXIndustry02()

            Case Is = 161
                IndustryText = "Industry = 'Industrial Equipment Wholesale'"
                SelectASXIndustry02()

            Case Is = 162
                IndustryText = "Industry = 'Jewellery Stores'"
                SelectASXIndustry02()

            Case Is = 163
                IndustryText = "Industry = 'Lodging'"
                SelectASXIndustry02()

            Case Is = 164
                IndustryText = "Industry = 'Major Airlines'"
                SelectASXIndustry02()

            Case Is = 165
                IndustryText = "Industry = 'Management Services'"
                SelectASXIndustry02()

            Case Is = 166
                IndustryText = "Industry = 'Marketing Services'"
                SelectASXIndustry02()

            Case Is = 167
                IndustryText = "Industry = 'Medical Equipment Wholesale'"
                SelectASXIndustry02()

            Case Is = 168
                IndustryText = "Industry = 'Movie Production/Theaters'"
                SelectASXIndustry02()

            Case Is = 169
                IndustryText = "Industry = 'Music & Video Stores'"
                SelectASXIndustry02()

            Case Is = 170
                IndustryText = "Industry = 'Personal Services'"
                SelectASXIndustry02()

            Case Is = 171
                IndustryText = "Industry = 'Publishing - Books'"
                SelectASXIndustry02()

            Case Is = 172
                IndustryText = "Industry = 'Publishing - Newspapers'"
                SelectASXIndustry02()

            Case Is = 173
                IndustryText = "Industry = 'Publishing - Periodicals'"
                SelectASXIndustry02()

            Case Is = 174
                IndustryText = "Industry = 'Railroads'"
                SelectASXIndustry02()

            Case Is = 175
                IndustryText = "Industry = 'Regional Airlines'"
                SelectASXIndustry02()

            Case Is = 176
                IndustryText = "Industry = 'Rental & Leasing Services'"
                SelectASXIndustry02()

            Case Is = 177
                IndustryText = "Industry = 'Research Services'"
                SelectASXIndustry02()

            Case Is = 178
                IndustryText = "Industry = 'Resorts & Casinos'"
                SelectASXIndustry02()

            Case Is = 179
                IndustryText = "Industry = 'Restaurants'"
                SelectASXIndustry02()

            Case Is = 180
                IndustryText = "Industry = 'Security & Protection Services'"
                SelectASXIndustry02()

            Case Is = 181
                IndustryText = "Industry = 'Shipping'"
                SelectASXIndustry02()

            Case Is = 182
                IndustryText = "Industry = 'Specialty Eateries'"
                SelectASXIndustry02()

            Case Is = 183
                IndustryText = "Industry = 'Specialty Retail/Other'"
                SelectASXIndustry02()

            Case Is = 184
                IndustryText = "Industry = 'Sporting Activities'"
                SelectASXIndustry02()

            Case Is = 185
                IndustryText = "Industry = 'Sporting Goods Stores'"
                SelectASXIndustry02()

            Case Is = 186
                IndustryText = "Industry = 'Staffing & Outsourcing Services'"
                SelectASXIndustry02()

            Case Is = 187
                IndustryText = "Industry = 'Technical Services'"
                SelectASXIndustry02()

            Case Is = 188
                IndustryText = "Industry = 'Toy & Hobby Stores'"
                SelectASXIndustry02()

            Case Is = 189
                IndustryText = "Industry = 'Trucking'"
                SelectASXIndustry02()

            Case Is = 190
                IndustryText = "Industry = 'Wholesale/Other'"
                SelectASXIndustry02()

            ' Indexes 191 and 192 are empty and come before the run that starts at 193.
            Case Is = 191

            Case Is = 192

            ' Indexes 193 to 224 run alphabetically from Application Software to Wireless
            ' Communications. The Telecom Services names at 222 and 223 sit among them by
            ' spelling, not in a separate block.
            Case Is = 193
                IndustryText = "Industry = 'Application Software'"
                SelectASXIndustry02()

            Case Is = 194
                IndustryText = "Industry = 'Business Software & Services'"
                SelectASXIndustry02()

            Case Is = 195
                IndustryText = "Industry = 'Communication Equipment'"
                SelectASXIndustry02()

            Case Is = 196
                IndustryText = "Industry = 'Computer Based Systems'"
                SelectASXIndustry02()

            Case Is = 197
                IndustryText = "Industry = 'Computer Peripherals'"
                SelectASXIndustry02()

            Case Is = 198
                IndustryText = "Industry = 'Data Storage Devices'"
                SelectASXIndustry02()

            Case Is = 199
                IndustryText = "Industry = 'Diversified Communication Services'"
                SelectASXIndustry02()

            Case Is = 200
                IndustryText = "Industry = 'Diversified Computer Systems'"
                SelectASXIndustry02()

            Case Is = 201
                IndustryText = "Industry = 'Diversified Electronics'"
                SelectASXIndustry02()

            Case Is = 202
                IndustryText = "Industry = 'Healthcare Information Services'"
                SelectASXIndustry02()

            Case Is = 203
                IndustryText = "Industry = 'Information & Delivery Services'"
                SelectASXIndustry02()

            Case Is = 204
                IndustryText = "Industry = 'Information Technology Services'"
                SelectASXIndustry02()

            Case Is = 205
                IndustryText = "Industry = 'Internet Information Providers'"
                SelectASXIndustry02()

            Case Is = 206
                IndustryText = "Industry = 'Internet Service Providers'"
                SelectASXIndustry02()

            Case Is = 207
                IndustryText = "Industry = 'Internet Software & Services'"
                SelectASXIndustry02()

            Case Is = 208
                IndustryText = "Industry = 'Long Distance Carriers'"
                SelectASXIndustry02()

            Case Is = 209
                IndustryText = "Industry = 'Multimedia & Graphics Software'"
                SelectASXIndustry02()

            Case Is = 210
                IndustryText = "Industry = 'Networking & Communication Devices'"
                SelectASXIndustry02()

            Case Is = 211
                IndustryText = "Industry = 'Personal Computers'"
                SelectASXIndustry02()

            Case Is = 212
                IndustryText = "Industry = 'Printed Circuit Boards'"
                SelectASXIndustry02()

            Case Is = 213
                IndustryText = "Industry = 'Processing Systems & Products'"
                SelectASXIndustry02()

            Case Is = 214
                IndustryText = "Industry = 'Scientific & Technical Instruments'"
                SelectASXIndustry02()

            Case Is = 215
                IndustryText = "Industry = 'Security Software & Services'"
                SelectASXIndustry02()

            Case Is = 216
                IndustryText = "Industry = 'Semiconductor - Broad Line'"
                SelectASXIndustry02()

            Case Is = 217
                IndustryText = "Industry = 'Semiconductor - Integrated Circuits'"
                SelectASXIndustry02()

            Case Is = 218
                IndustryText = "Industry = 'Semiconductor - Memory Chips'"
                SelectASXIndustry02()

            Case Is = 219
                IndustryText = "Industry = 'Semiconductor - Specialized'"
                SelectASXIndustry02()

            Case Is = 220
                IndustryText = "Industry = 'Semiconductor Equipment & Materials'"
                SelectASXIndustry02()

            Case Is = 221
                IndustryText = "Industry = 'Technical & System Software'"
                SelectASXIndustry02()

            Case Is = 222
                IndustryText = "Industry = 'Telecom Services - Domestic'"
                SelectASXIndustry02()

            Case Is = 223
                IndustryText = "Industry = 'Telecom Services - Foreign'"
                SelectASXIndustry02()

            Case Is = 224
                IndustryText = "Industry = 'Wireless Communications'"
                SelectASXIndustry02()

            ' Indexes 225 and 226 are empty and come before the utilities names.
            Case Is = 225

            Case Is = 226

            ' Indexes 227 to 231 hold the utilities names, and 231 is the last index that sets a
            ' filter.
            Case Is = 227
                IndustryText = "Industry = 'Diversified Utilities'"
                SelectASXIndustry02()

            Case Is = 228
                IndustryText = "Industry = 'Electric Utilities'"
                SelectASXIndustry02()

            Case Is = 229
                IndustryText = "Industry = 'Foreign Utilities'"
                SelectASXIndustry02()

            Case Is = 230
                IndustryText = "Industry = 'Gas Utilities'"
                SelectASXIndustry02()

            Case Is = 231
                IndustryText = "Industry = 'Water Utilities'"
                SelectASXIndustry02()

            ' Index 232 is the last one listed, and it is empty. A ListBox reports a SelectedIndex
            ' of -1 when no item is selected; that value, or any value above 232, matches no case,
            ' so the routine ends without touching IndustryText or calling SelectASXIndustry02.
            Case Is = 232


        End Select

    End Sub
    ''' <summary>
    ''' Rebuilds dt2(EXCHANGE) as a table with the columns of objDataset1's "Test" table, holding
    ''' what DataGridView1 currently shows rather than that table's own rows. Any rows already in
    ''' dt2(EXCHANGE) are discarded. Each value of EXCHANGE picks its own slot in dt2, so one call
    ''' replaces only the table for the current EXCHANGE.
    ''' </summary>
    Public Sub LoadSearchDataTable()
        ' row and col are positions, not keys: grid row n becomes added table row n, and grid cell
        ' col fills table column col.
        Dim row As Integer
        Dim col As Integer

        ' Errors are skipped one statement at a time. If "Test" cannot be found, the Copy line
        ' fails and dt2(EXCHANGE) keeps its previous table, which the next line then empties. A
        ' cell assignment that fails leaves that field as NewRow created it, and the loop carries
        ' on.
        On Error Resume Next
        '**************************************
        'Populate data to objdataset1 2nd tab
        dt2(EXCHANGE) = objDataset1.Tables("Test").Copy
        ' Copy brings over both the columns and the rows of "Test". Clearing the rows keeps only
        ' the column definitions, so the table is ready to take the grid's values in that same
        ' layout.
        dt2(EXCHANGE).Rows.Clear() 'clear existing data

        ' The upper bound Count - 2 leaves out the grid's last row, which is the blank entry a
        ' DataGridView shows while users may add rows. Example: a grid showing 4 data rows plus
        ' that entry has Count 5, so rows 0 to 3 are copied. With a Count of 1 or 0 the loop runs
        ' no times and dt2(EXCHANGE) stays empty.
        For row = 0 To Form1.DataGridView1.Rows.Count - 2
            ' dr is not local to this routine. Each pass overwrites it with a fresh row that
            ' belongs to no table until it is added, so after the loop it refers to the last row
            ' added.
            dr = dt2(EXCHANGE).NewRow 'create a new row in datatable
            ' Columns are matched by position only, so the grid's column order must match the
            ' column order of "Test". Example: if the grid had one more column than the table, the
            ' assignment for the last col would fail and be skipped under On Error Resume Next.
            For col = 0 To Form1.DataGridView1.Columns.Count - 1
                ' Value is the object the cell stores. If the table column cannot convert it, such
                ' as text in a numeric column, the assignment raises an error that is skipped, and
                ' that field stays as it was when the row was created.
                dr(col) = Form1.DataGridView1.Rows(row).Cells(col).Value
            Next
            ' A row joins dt2(EXCHANGE) only here. Rows are added in grid order, so table row n
            ' matches grid row n for every copied row.
            dt2(EXCHANGE).Rows.Add(dr)
        Next


    End Sub

End Module
