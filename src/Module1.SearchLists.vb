' Fills six combo boxes on Form1 with fixed lists of filter thresholds, one routine per box. Each
' entry is text: a "<" or ">" sign, a space and a bound, shown as a percentage, a plain number or
' a dollar amount. Every routine clears its box first and then adds all "<" entries before all ">"
' entries, each group in ascending order. The routines share no state beyond Form1's controls and
' can be called in any order.
Partial Module Module1

    ''' <summary>
    ''' ComboBox6 gets 21 percentage choices: ten "&lt;" bounds from 2% to 100%, then eleven "&gt;"
    ''' bounds from 0% to 100%. The extra "&gt;" entry is the 0% bound, which has no "&lt;"
    ''' counterpart.
    ''' </summary>
    Sub DisplaySearchQueryDY()

        ' Any statement that raises an error is skipped and the remaining Adds still run, so the
        ' caller never sees an exception but may get a partly filled list.
        On Error Resume Next

        ' Clearing first keeps repeated calls from appending duplicate entries.
        Form1.ComboBox6.Items.Clear()
        Form1.ComboBox6.Items.Add("< 2%")
        Form1.ComboBox6.Items.Add("< 5%")
        Form1.ComboBox6.Items.Add("< 7.5%")
        Form1.ComboBox6.Items.Add("< 10%")
        Form1.ComboBox6.Items.Add("< 15%")
        Form1.ComboBox6.Items.Add("< 20%")
        Form1.ComboBox6.Items.Add("< 30%")
        Form1.ComboBox6.Items.Add("< 50%")
        Form1.ComboBox6.Items.Add("< 75%")
        Form1.ComboBox6.Items.Add("< 100%")
        Form1.ComboBox6.Items.Add("> 0%")
        Form1.ComboBox6.Items.Add("> 2%")
        Form1.ComboBox6.Items.Add("> 5%")
        Form1.ComboBox6.Items.Add("> 7.5%")
        Form1.ComboBox6.Items.Add("> 10%")
        Form1.ComboBox6.Items.Add("> 15%")
        Form1.ComboBox6.Items.Add("> 20%")
        Form1.ComboBox6.Items.Add("> 30%")
        Form1.ComboBox6.Items.Add("> 50%")
        Form1.ComboBox6.Items.Add("> 75%")
        Form1.ComboBox6.Items.Add("> 100%")

    End Sub
    ''' <summary>
    ''' ComboBox7 gets 19 unitless choices: nine "&lt;" bounds from 0.25 to 10, then ten "&gt;"
    ''' bounds starting at "&gt; 0.00". The lists differ in length, so an index in this box does not
    ''' match the same index in the percentage boxes.
    ''' </summary>
    Sub DisplaySearchQueryDR()

        On Error Resume Next
        Form1.ComboBox7.Items.Clear()
        Form1.ComboBox7.Items.Add("< 0.25")
        Form1.ComboBox7.Items.Add("< 0.5")
        Form1.ComboBox7.Items.Add("< 0.75")
        Form1.ComboBox7.Items.Add("< 1.0")
        Form1.ComboBox7.Items.Add("< 2.0")
        Form1.ComboBox7.Items.Add("< 3.0")
        Form1.ComboBox7.Items.Add("< 5.0")
        Form1.ComboBox7.Items.Add("< 7.5")
        Form1.ComboBox7.Items.Add("< 10")
        Form1.ComboBox7.Items.Add("> 0.00")
        Form1.ComboBox7.Items.Add("> 0.25")
        Form1.ComboBox7.Items.Add("> 0.5")
        Form1.ComboBox7.Items.Add("> 0.75")
        Form1.ComboBox7.Items.Add("> 1.0")
        Form1.ComboBox7.Items.Add("> 2.0")
        Form1.ComboBox7.Items.Add("> 3.0")
        Form1.ComboBox7.Items.Add("> 5.0")
        Form1.ComboBox7.Items.Add("> 7.5")
        Form1.ComboBox7.Items.Add("> 10")

    End Sub
    ''' <summary>
    ''' The entries are identical to those in DisplaySearchQueryDR and DisplaySearchQueryPB, in the
    ''' same order. Editing one of these lists does not change the others.
    ''' </summary>
    Sub DisplaySearchQueryDC()

        On Error Resume Next
        Form1.ComboBox8.Items.Clear()
        Form1.ComboBox8.Items.Add("< 0.25")
        Form1.ComboBox8.Items.Add("< 0.5")
        Form1.ComboBox8.Items.Add("< 0.75")
        Form1.ComboBox8.Items.Add("< 1.0")
        Form1.ComboBox8.Items.Add("< 2.0")
        Form1.ComboBox8.Items.Add("< 3.0")
        Form1.ComboBox8.Items.Add("< 5.0")
        Form1.ComboBox8.Items.Add("< 7.5")
        Form1.ComboBox8.Items.Add("< 10")
        Form1.ComboBox8.Items.Add("> 0.00")
        Form1.ComboBox8.Items.Add("> 0.25")
        Form1.ComboBox8.Items.Add("> 0.5")
        Form1.ComboBox8.Items.Add("> 0.75")
        Form1.ComboBox8.Items.Add("> 1.0")
        Form1.ComboBox8.Items.Add("> 2.0")
        Form1.ComboBox8.Items.Add("> 3.0")
        Form1.ComboBox8.Items.Add("> 5.0")
        Form1.ComboBox8.Items.Add("> 7.5")
        Form1.ComboBox8.Items.Add("> 10")

    End Sub
    ''' <summary>
    ''' ComboBox9 gets 23 dollar choices: eleven "&lt;" bounds from $0.50 to $1,000, then twelve
    ''' "&gt;" bounds from $0.00 to $1,000. Amounts up to $50.00 show cents and larger ones do not,
    ''' and "$1,000" includes a thousands comma, so the entry text comes in more than one form.
    ''' </summary>
    Sub DisplaySearchQueryBV()

        On Error Resume Next

        Form1.ComboBox9.Items.Clear()
        Form1.ComboBox9.Items.Add("< $0.50")
        Form1.ComboBox9.Items.Add("< $1.00")
        Form1.ComboBox9.Items.Add("< $2.00")
        Form1.ComboBox9.Items.Add("< $5.00")
        Form1.ComboBox9.Items.Add("< $10.00")
        Form1.ComboBox9.Items.Add("< $20.00")
        Form1.ComboBox9.Items.Add("< $50.00")
        Form1.ComboBox9.Items.Add("< $100")
        Form1.ComboBox9.Items.Add("< $200")
        Form1.ComboBox9.Items.Add("< $500")
        Form1.ComboBox9.Items.Add("< $1,000")
        Form1.ComboBox9.Items.Add("> $0.00")
        Form1.ComboBox9.Items.Add("> $0.50")
        Form1.ComboBox9.Items.Add("> $1.00")
        Form1.ComboBox9.Items.Add("> $2.00")
        Form1.ComboBox9.Items.Add("> $5.00")
        Form1.ComboBox9.Items.Add("> $10.00")
        Form1.ComboBox9.Items.Add("> $20.00")
        Form1.ComboBox9.Items.Add("> $50.00")
        Form1.ComboBox9.Items.Add("> $100")
        Form1.ComboBox9.Items.Add("> $200")
        Form1.ComboBox9.Items.Add("> $500")
        Form1.ComboBox9.Items.Add("> $1,000")

    End Sub
    ''' <summary>
    ''' ComboBox10 gets the same 19-entry list as ComboBox7 and ComboBox8. For example, index 9 is
    ''' "&gt; 0.00" in all three, because indexes 0 to 8 hold the nine "&lt;" entries.
    ''' </summary>
    Sub DisplaySearchQueryPB()

        On Error Resume Next

        Form1.ComboBox10.Items.Clear()
        Form1.ComboBox10.Items.Add("< 0.25")
        Form1.ComboBox10.Items.Add("< 0.5")
        Form1.ComboBox10.Items.Add("< 0.75")
        Form1.ComboBox10.Items.Add("< 1.0")
        Form1.ComboBox10.Items.Add("< 2.0")
        Form1.ComboBox10.Items.Add("< 3.0")
        Form1.ComboBox10.Items.Add("< 5.0")
        Form1.ComboBox10.Items.Add("< 7.5")
        Form1.ComboBox10.Items.Add("< 10")
        Form1.ComboBox10.Items.Add("> 0.00")
        Form1.ComboBox10.Items.Add("> 0.25")
        Form1.ComboBox10.Items.Add("> 0.5")
        Form1.ComboBox10.Items.Add("> 0.75")
        Form1.ComboBox10.Items.Add("> 1.0")
        Form1.ComboBox10.Items.Add("> 2.0")
        Form1.ComboBox10.Items.Add("> 3.0")
        Form1.ComboBox10.Items.Add("> 5.0")
        Form1.ComboBox10.Items.Add("> 7.5")
        Form1.ComboBox10.Items.Add("> 10")

    End Sub
    ''' <summary>
    ''' ComboBox11 gets the same 21 percentage entries as ComboBox6. In both boxes, indexes 0 to 9
    ''' hold the "&lt;" entries and index 10 is "&gt; 0%".
    ''' </summary>
    Sub DisplaySearchQueryROE()

        On Error Resume Next

        Form1.ComboBox11.Items.Clear()
        Form1.ComboBox11.Items.Add("< 2%")
        Form1.ComboBox11.Items.Add("< 5%")
        Form1.ComboBox11.Items.Add("< 7.5%")
        Form1.ComboBox11.Items.Add("< 10%")
        Form1.ComboBox11.Items.Add("< 15%")
        Form1.ComboBox11.Items.Add("< 20%")
        Form1.ComboBox11.Items.Add("< 30%")
        Form1.ComboBox11.Items.Add("< 50%")
        Form1.ComboBox11.Items.Add("< 75%")
        Form1.ComboBox11.Items.Add("< 100%")
        Form1.ComboBox11.Items.Add("> 0%")
        Form1.ComboBox11.Items.Add("> 2%")
        Form1.ComboBox11.Items.Add("> 5%")
        Form1.ComboBox11.Items.Add("> 7.5%")
        Form1.ComboBox11.Items.Add("> 10%")
        Form1.ComboBox11.Items.Add("> 15%")
        Form1.ComboBox11.Items.Add("> 20%")
        Form1.ComboBox11.Items.Add("> 30%")
        Form1.ComboBox11.Items.Add("> 50%")
        Form1.ComboBox11.Items.Add("> 75%")
        Form1.ComboBox11.Items.Add("> 100%")

    End Sub

End Module
