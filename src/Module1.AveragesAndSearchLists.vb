' Computes an average for each of 14 numeric columns of Form1's DataGridView1 and shows the
' results in Form1 labels. It also fills the five search combo boxes with preset "less than" and
' "greater than" threshold choices. ColumnAverages reads the grid's cells, adds up the nonzero
' values in the module-level Avg variables, and counts the zero cells in ZeroCount. It then
' divides each sum by the number of nonzero rows and formats the averages into labels. Each Avg
' variable and both counters are reset before their own column is scanned, so the column blocks do
' not depend on each other's leftovers.
Imports System.Math
Imports System.Data.OleDb
Partial Module Module1
    ''' <summary>
    ''' Each column is averaged over its nonzero cells only, so a zero is treated as "no value"
    ''' rather than pulling the average down. Every block repeats the same reset, scan, count and
    ''' divide steps on a different cell index.
    ''' </summary>
    Public Sub ColumnAverages()
        ' With On Error Resume Next, a statement that throws is skipped and the next one runs. A
        ' cell that cannot be compared with 0 or added therefore drops out of that pass instead of
        ' stopping the routine.
        On Error Resume Next
        Dim X As Integer
        ' All the averages are zeroed up front. Even if a later block's statements fail and are
        ' skipped, no average keeps a value from an earlier call.
        AvgMarketCap = 0 : AvgPrice = 0 : AvgEPS = 0 : AvgDPS = 0 : AvgPE = 0 : AvgEY = 0 : AvgPEG = 0 : AvgPS = 0 : AvgDY = 0 : AvgDR = 0 : AvgDC = 0 : AvgBV = 0 : AvgPB = 0 : AvgROE = 0 : ZeroCount = 0 : ZeroCount2 = 0

        ' ClearLabels4 runs before any label below is written, so the new averages are set after
        ' whatever it does.
        ClearLabels4()

        AvgMarketCap = 0 : ZeroCount = 0 : ZeroCount2 = 0
        ' The loop runs to Rows.Count - 2, which leaves out the grid's last row. The divisor below
        ' uses Rows.Count - 1 so that it counts the same set of rows.
        For X = 0 To Form1.DataGridView1.Rows.Count - 2
            ' A cell equal to 0 is counted rather than summed. This keeps it out of both the total
            ' and the divisor.
            If Form1.DataGridView1.Rows(X).Cells(5).Value = 0 Then
                ZeroCount = ZeroCount + 1
            Else
                AvgMarketCap = AvgMarketCap + Form1.DataGridView1.Rows(X).Cells(5).Value
            End If
        Next
        ' The divisor is the number of scanned rows minus the zero rows. For example, with 5 grid
        ' rows the scan covers 4; if their values are 10, 0, 20 and 30, then ZeroCount = 1,
        ' ZeroCount2 = 5 - 1 - 1 = 3, and the average is 60 / 3 = 20.
        ZeroCount2 = Form1.DataGridView1.Rows.Count - 1 - ZeroCount
        ' When every scanned cell is zero, ZeroCount2 is 0 and this division has no nonzero rows
        ' to average over.
        AvgMarketCap = AvgMarketCap / ZeroCount2

        ' Column 6 is averaged the same way as column 5, with fresh counters so the market-cap
        ' zero count does not carry over.
        AvgPrice = 0 : ZeroCount = 0 : ZeroCount2 = 0
        For X = 0 To Form1.DataGridView1.Rows.Count - 2
            If Form1.DataGridView1.Rows(X).Cells(6).Value = 0 Then
                ZeroCount = ZeroCount + 1
            Else
                AvgPrice = AvgPrice + Form1.DataGridView1.Rows(X).Cells(6).Value
            End If
        Next
        ZeroCount2 = Form1.DataGridView1.Rows.Count - 1 - ZeroCount
        AvgPrice = AvgPrice / ZeroCount2

        AvgEPS = 0 : ZeroCount = 0 : ZeroCount2 = 0
        For X = 0 To Form1.DataGridView1.Rows.Count - 2
            If Form1.DataGridView1.Rows(X).Cells(7).Value = 0 Then
                ZeroCount = ZeroCount + 1
            Else
                AvgEPS = AvgEPS + Form1.DataGridView1.Rows(X).Cells(7).Value
            End If
        Next
        ZeroCount2 = Form1.DataGridView1.Rows.Count - 1 - ZeroCount
        AvgEPS = AvgEPS / ZeroCount2

        AvgDPS = 0 : ZeroCount = 0 : ZeroCount2 = 0
        For X = 0 To Form1.DataGridView1.Rows.Count - 2
            If Form1.DataGridView1.Rows(X).Cells(8).Value = 0 Then
                ZeroCount = ZeroCount + 1
            Else
                AvgDPS = AvgDPS + Form1.DataGridView1.Rows(X).Cells(8).Value
            End If
        Next
        ZeroCount2 = Form1.DataGridView1.Rows.Count - 1 - ZeroCount
        AvgDPS = AvgDPS / ZeroCount2

        AvgPE = 0 : ZeroCount = 0 : ZeroCount2 = 0
        For X = 0 To Form1.DataGridView1.Rows.Count - 2
            If Form1.DataGridView1.Rows(X).Cells(9).Value = 0 Then
                ZeroCount = ZeroCount + 1
            Else
                AvgPE = AvgPE + Form1.DataGridView1.Rows(X).Cells(9).Value
            End If
        Next
        ZeroCount2 = Form1.DataGridView1.Rows.Count - 1 - ZeroCount
        AvgPE = AvgPE / ZeroCount2

        AvgEY = 0 : ZeroCount = 0 : ZeroCount2 = 0
        For X = 0 To Form1.DataGridView1.Rows.Count - 2
            If Form1.DataGridView1.Rows(X).Cells(10).Value = 0 Then
                ZeroCount = ZeroCount + 1
            Else
                AvgEY = AvgEY + Form1.DataGridView1.Rows(X).Cells(10).Value
            End If
        Next
        ZeroCount2 = Form1.DataGridView1.Rows.Count - 1 - ZeroCount
        AvgEY = AvgEY / ZeroCount2

        AvgPEG = 0 : ZeroCount = 0 : ZeroCount2 = 0
        For X = 0 To Form1.DataGridView1.Rows.Count - 2
            If Form1.DataGridView1.Rows(X).Cells(11).Value = 0 Then
                ZeroCount = ZeroCount + 1
            Else
                AvgPEG = AvgPEG + Form1.DataGridView1.Rows(X).Cells(11).Value
            End If
        Next
        ZeroCount2 = Form1.DataGridView1.Rows.Count - 1 - ZeroCount
        AvgPEG = AvgPEG / ZeroCount2


        AvgPS = 0 : ZeroCount = 0 : ZeroCount2 = 0
        For X = 0 To Form1.DataGridView1.Rows.Count - 2
            If Form1.DataGridView1.Rows(X).Cells(12).Value = 0 Then
                ZeroCount = ZeroCount + 1
            Else
                AvgPS = AvgPS + Form1.DataGridView1.Rows(X).Cells(12).Value
            End If
        Next
        ZeroCount2 = Form1.DataGridView1.Rows.Count - 1 - ZeroCount
        AvgPS = AvgPS / ZeroCount2

        ' The scan jumps from column 12 to 15, so columns 13 and 14 are not averaged. The
        ' remaining blocks use columns 16, 17, 19, 20 and 21.
        AvgDY = 0 : ZeroCount = 0 : ZeroCount2 = 0
        For X = 0 To Form1.DataGridView1.Rows.Count - 2
            If Form1.DataGridView1.Rows(X).Cells(15).Value = 0 Then
                ZeroCount = ZeroCount + 1
            Else
                AvgDY = AvgDY + Form1.DataGridView1.Rows(X).Cells(15).Value
            End If
        Next
        ZeroCount2 = Form1.DataGridView1.Rows.Count - 1 - ZeroCount
        AvgDY = AvgDY / ZeroCount2

        AvgDR = 0 : ZeroCount = 0 : ZeroCount2 = 0
        For X = 0 To Form1.DataGridView1.Rows.Count - 2
            If Form1.DataGridView1.Rows(X).Cells(16).Value = 0 Then
                ZeroCount = ZeroCount + 1
            Else
                AvgDR = AvgDR + Form1.DataGridView1.Rows(X).Cells(16).Value
            End If
        Next
        ZeroCount2 = Form1.DataGridView1.Rows.Count - 1 - ZeroCount
        AvgDR = AvgDR / ZeroCount2

        AvgDC = 0 : ZeroCount = 0 : ZeroCount2 = 0
        For X = 0 To Form1.DataGridView1.Rows.Count - 2
            If Form1.DataGridView1.Rows(X).Cells(17).Value = 0 Then
                ZeroCount = ZeroCount + 1
            Else
                AvgDC = AvgDC + Form1.DataGridView1.Rows(X).Cells(17).Value
            End If
        Next
        ZeroCount2 = Form1.DataGridView1.Rows.Count - 1 - ZeroCount
        AvgDC = AvgDC / ZeroCount2

        ' Column 18 is skipped, and the book-value pass reads column 19.
        AvgBV = 0 : ZeroCount = 0 : ZeroCount2 = 0
        For X = 0 To Form1.DataGridView1.Rows.Count - 2
            If Form1.DataGridView1.Rows(X).Cells(19).Value = 0 Then
                ZeroCount = ZeroCount + 1
            Else
                AvgBV = AvgBV + Form1.DataGridView1.Rows(X).Cells(19).Value
            End If
        Next
        ZeroCount2 = Form1.DataGridView1.Rows.Count - 1 - ZeroCount
        AvgBV = AvgBV / ZeroCount2

        AvgPB = 0 : ZeroCount = 0 : ZeroCount2 = 0
        For X = 0 To Form1.DataGridView1.Rows.Count - 2
            If Form1.DataGridView1.Rows(X).Cells(20).Value = 0 Then
                ZeroCount = ZeroCount + 1
            Else
                AvgPB = AvgPB + Form1.DataGridView1.Rows(X).Cells(20).Value
            End If
        Next
        ZeroCount2 = Form1.DataGridView1.Rows.Count - 1 - ZeroCount
        AvgPB = AvgPB / ZeroCount2

        AvgROE = 0 : ZeroCount = 0 : ZeroCount2 = 0
        For X = 0 To Form1.DataGridView1.Rows.Count - 2
            If Form1.DataGridView1.Rows(X).Cells(21).Value = 0 Then
                ZeroCount = ZeroCount + 1
            Else
                AvgROE = AvgROE + Form1.DataGridView1.Rows(X).Cells(21).Value
            End If
        Next
        ZeroCount2 = Form1.DataGridView1.Rows.Count - 1 - ZeroCount
        AvgROE = AvgROE / ZeroCount2

        ' Each average is rounded to two places as a Decimal and then shown with "f2", so a value
        ' such as 12.5 displays as "12.50".
        Form1.Label177.Text = Decimal.Round(AvgPrice, 2).ToString("f2")
        Form1.Label178.Text = Decimal.Round(AvgEPS, 2).ToString("f2")
        Form1.Label179.Text = Decimal.Round(AvgDPS, 2).ToString("f2")
        Form1.Label180.Text = Decimal.Round(AvgPE, 2).ToString("f2")
        Form1.Label181.Text = Decimal.Round(AvgEY, 2).ToString("f2")
        Form1.Label182.Text = Decimal.Round(AvgPEG, 2).ToString("f2")
        Form1.Label183.Text = Decimal.Round(AvgPS, 2).ToString("f2")
        Form1.Label184.Text = Decimal.Round(AvgDY, 2).ToString("f2")
        Form1.Label185.Text = Decimal.Round(AvgDR, 2).ToString("f2")
        Form1.Label186.Text = Decimal.Round(AvgDC, 2).ToString("f2")
        Form1.Label187.Text = Decimal.Round(AvgBV, 2).ToString("f2")
        Form1.Label188.Text = Decimal.Round(AvgPB, 2).ToString("f2")
        Form1.Label189.Text = Decimal.Round(AvgROE, 2).ToString("f2")

        ' The market-cap average is the only one shown with no decimals and with thousands
        ' separators. For example, 1234567.8 displays as "1,234,568". It is written last, after
        ' the thirteen two-decimal labels.
        Form1.Label156.Text = Format(AvgMarketCap, "#,###,##0")

    End Sub

    ''' <summary>
    ''' Builds the price filter list: eleven "&lt;" thresholds followed by twelve "&gt;" thresholds,
    ''' each in ascending order.
    ''' </summary>
    Public Sub DisplaySearchQueryPrice()
        On Error Resume Next
        ' Clearing first means calling this again rebuilds the list instead of appending a second
        ' copy of every choice.
        Form1.ComboBox1.Items.Clear() '----------------------------------------------------------------------------------------

        Form1.ComboBox1.Items.Add("< $0.50")
        Form1.ComboBox1.Items.Add("< $1.00")
        Form1.ComboBox1.Items.Add("< $2.00")
        Form1.ComboBox1.Items.Add("< $5.00")
        Form1.ComboBox1.Items.Add("< $10.00")
        Form1.ComboBox1.Items.Add("< $20.00")
        Form1.ComboBox1.Items.Add("< $50.00")
        Form1.ComboBox1.Items.Add("< $100")
        Form1.ComboBox1.Items.Add("< $200")
        Form1.ComboBox1.Items.Add("< $500")
        Form1.ComboBox1.Items.Add("< $1,000")

        ' The ">" group starts at $0.00, which gives a choice matching any positive price. The "<"
        ' group has no such zero entry.
        Form1.ComboBox1.Items.Add("> $0.00")
        Form1.ComboBox1.Items.Add("> $0.50")
        Form1.ComboBox1.Items.Add("> $1.00")
        Form1.ComboBox1.Items.Add("> $2.00")
        Form1.ComboBox1.Items.Add("> $5.00")
        Form1.ComboBox1.Items.Add("> $10.00")
        Form1.ComboBox1.Items.Add("> $20.00")
        Form1.ComboBox1.Items.Add("> $50.00")
        Form1.ComboBox1.Items.Add("> $100")
        Form1.ComboBox1.Items.Add("> $200")
        Form1.ComboBox1.Items.Add("> $500")
        Form1.ComboBox1.Items.Add("> $1,000")

    End Sub
    ''' <summary>
    ''' Fills ComboBox2 with P/E thresholds: eight "&lt;" values, then nine "&gt;" values that add a
    ''' "&gt; 0" entry at the start.
    ''' </summary>
    Public Sub DisplaySearchQueryPERatio()
        On Error Resume Next
        Form1.ComboBox2.Items.Clear() '----------------------------------------------------------------------------------------

        Form1.ComboBox2.Items.Add("< 5")
        Form1.ComboBox2.Items.Add("< 10")
        Form1.ComboBox2.Items.Add("< 15")
        Form1.ComboBox2.Items.Add("< 20")
        Form1.ComboBox2.Items.Add("< 30")
        Form1.ComboBox2.Items.Add("< 50")
        Form1.ComboBox2.Items.Add("< 75")
        Form1.ComboBox2.Items.Add("< 100")

        ' "> 0" is the one entry with no "<" counterpart, so the two groups differ in length.
        Form1.ComboBox2.Items.Add("> 0")
        Form1.ComboBox2.Items.Add("> 5")
        Form1.ComboBox2.Items.Add("> 10")
        Form1.ComboBox2.Items.Add("> 15")
        Form1.ComboBox2.Items.Add("> 20")
        Form1.ComboBox2.Items.Add("> 30")
        Form1.ComboBox2.Items.Add("> 50")
        Form1.ComboBox2.Items.Add("> 75")
        Form1.ComboBox2.Items.Add("> 100")

    End Sub
    ''' <summary>
    ''' Fills ComboBox3 with PEG thresholds: nine "&lt;" values from 0.25 to 10, then ten "&gt;"
    ''' values starting at 0.00. The text mixes one- and two-decimal forms such as "1.0" and "1.50".
    ''' </summary>
    Public Sub DisplaySearchQueryPEGRatio()
        On Error Resume Next
        Form1.ComboBox3.Items.Clear() '----------------------------------------------------------------------------------------

        Form1.ComboBox3.Items.Add("< 0.25")
        Form1.ComboBox3.Items.Add("< 0.50")
        Form1.ComboBox3.Items.Add("< 1.0")
        Form1.ComboBox3.Items.Add("< 1.50")
        Form1.ComboBox3.Items.Add("< 2.0")
        Form1.ComboBox3.Items.Add("< 3.0")
        Form1.ComboBox3.Items.Add("< 5.0")
        Form1.ComboBox3.Items.Add("< 7.5")
        Form1.ComboBox3.Items.Add("< 10")

        ' The ">" group repeats the "<" thresholds with 0.00 added in front.
        Form1.ComboBox3.Items.Add("> 0.00")
        Form1.ComboBox3.Items.Add("> 0.25")
        Form1.ComboBox3.Items.Add("> 0.50")
        Form1.ComboBox3.Items.Add("> 1.0")
        Form1.ComboBox3.Items.Add("> 1.50")
        Form1.ComboBox3.Items.Add("> 2.0")
        Form1.ComboBox3.Items.Add("> 3.0")
        Form1.ComboBox3.Items.Add("> 5.0")
        Form1.ComboBox3.Items.Add("> 7.5")
        Form1.ComboBox3.Items.Add("> 10")

    End Sub
    ''' <summary>
    ''' Fills ComboBox4 with price/sales thresholds. This list is wider than the PEG list, running
    ''' up to 100 with eleven "&lt;" and twelve "&gt;" entries.
    ''' </summary>
    Public Sub DisplaySearchQueryPSRatio()
        On Error Resume Next
        Form1.ComboBox4.Items.Clear() '----------------------------------------------------------------------------------------

        Form1.ComboBox4.Items.Add("< 0.25")
        Form1.ComboBox4.Items.Add("< 0.50")
        Form1.ComboBox4.Items.Add("< 1.0")
        Form1.ComboBox4.Items.Add("< 1.50")
        Form1.ComboBox4.Items.Add("< 2.0")
        Form1.ComboBox4.Items.Add("< 3.0")
        Form1.ComboBox4.Items.Add("< 5.0")
        Form1.ComboBox4.Items.Add("< 10")
        Form1.ComboBox4.Items.Add("< 20")
        Form1.ComboBox4.Items.Add("< 50")
        Form1.ComboBox4.Items.Add("< 100")

        ' As in the other lists, the ">" group opens with a zero threshold that the "<" group
        ' lacks.
        Form1.ComboBox4.Items.Add("> 0.00")
        Form1.ComboBox4.Items.Add("> 0.25")
        Form1.ComboBox4.Items.Add("> 0.50")
        Form1.ComboBox4.Items.Add("> 1.0")
        Form1.ComboBox4.Items.Add("> 1.50")
        Form1.ComboBox4.Items.Add("> 2.0")
        Form1.ComboBox4.Items.Add("> 3.0")
        Form1.ComboBox4.Items.Add("> 5.0")
        Form1.ComboBox4.Items.Add("> 10")
        Form1.ComboBox4.Items.Add("> 20")
        Form1.ComboBox4.Items.Add("> 50")
        Form1.ComboBox4.Items.Add("> 100")

    End Sub
    ''' <summary>
    ''' Fills ComboBox5 with earnings-yield thresholds written as percentages. It uses the same
    ''' 5-to-100 steps as the P/E list, with a "%" suffix on each item.
    ''' </summary>
    Public Sub DisplaySearchQueryEY()
        On Error Resume Next
        Form1.ComboBox5.Items.Clear() '----------------------------------------------------------------------------------------

        ' Every item carries a "%" sign, unlike the plain numbers in ComboBox2, even though the
        ' step values are the same.
        Form1.ComboBox5.Items.Add("< 5%")
        Form1.ComboBox5.Items.Add("< 10%")
        Form1.ComboBox5.Items.Add("< 15%")
        Form1.ComboBox5.Items.Add("< 20%")
        Form1.ComboBox5.Items.Add("< 30%")
        Form1.ComboBox5.Items.Add("< 50%")
        Form1.ComboBox5.Items.Add("< 75%")
        Form1.ComboBox5.Items.Add("< 100%")

        ' "> 0%" leads the ">" group, giving nine ">" items against eight "<" items.
        Form1.ComboBox5.Items.Add("> 0%")
        Form1.ComboBox5.Items.Add("> 5%")
        Form1.ComboBox5.Items.Add("> 10%")
        Form1.ComboBox5.Items.Add("> 15%")
        Form1.ComboBox5.Items.Add("> 20%")
        Form1.ComboBox5.Items.Add("> 30%")
        Form1.ComboBox5.Items.Add("> 50%")
        Form1.ComboBox5.Items.Add("> 75%")
        Form1.ComboBox5.Items.Add("> 100%")

    End Sub


End Module
