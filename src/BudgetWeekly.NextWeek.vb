' Reloads the first row of the open budget's table and spreads it over the weekly form: four
' income fields, up to twenty-eight bill slots and three totals. NextWeek clears the shared
' DataSet and refills it through the adapter. It then reads the row's columns in order: columns 1
' to 4 are incomes, and each later column holds one bill's text, parsed with the bill pattern into
' an amount, a name with an optional cleared marker, a date and a third field. Cleared amounts are
' summed apart from all amounts, so the form can show billed, paid and income left. Any exception
' stops the pass and is reported in the message box.
Imports System.Text.RegularExpressions

Partial Public Class BudgetWeekly
    Inherits System.Windows.Forms.Form

    ' The open budget's DataSet, table name, adapter and bill pattern under this file's names
    ' (spr, fname and odaddapter in BudgetWeekly.Bills24To28.vb, pattern in BudgetWeekly.vb).
    Private ReadOnly Property ds As DataSet
        Get
            ' Returns the same DataSet object each time, so the Clear and Fill in NextWeek replace
            ' the rows that any other code reading spr sees.
            Return spr
        End Get
    End Property
    Private ReadOnly Property TableName As String
        Get
            ' This name is the key into ds.Tables, so Fill and every later read of the row must
            ' use the same value.
            Return fname
        End Get
    End Property
    Private ReadOnly Property daset As OleDb.OleDbDataAdapter
        Get
            ' Fill through this adapter runs its SelectCommand and puts the results into the table
            ' named by TableName.
            Return odaddapter
        End Get
    End Property
    Private ReadOnly Property bmp As String
        Get
            ' Every bill cell is tested and parsed with this one pattern, and the loop reads its
            ' named groups value, one, two and three.
            Return pattern
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds the form from row 0 of the table and returns nothing; its results are the income,
    ''' bill slot and total controls it writes. Only the first row is read, and a table with no rows
    ''' throws on Rows.Item(0) before any field is written, which lands in the Catch.
    ''' </summary>
    Private Sub NextWeek()
        ' Fill adds rows to what the table already holds (or merges them when a key is defined),
        ' so without this Clear Rows(0) could still be the row from an earlier load rather than
        ' the file's current first row.
        ds.Clear()
        daset.Fill(ds, TableName)

        Dim value1 As Group
        Dim one As Group
        Dim two As Group
        Dim three As Group
        Dim j As Integer
        Dim MValue As Match
        Dim billname As String
        Dim SplitValue() As String
        Dim row1a As String
        Dim row1b As String
        Dim row2a As String
        Dim row2b As String
        Dim rowtotalA As Double
        Dim valueL As Double
        Dim pmttot As Double
        Dim SplitBill() As String
        ' vtot sums every bill amount read and pmttot only the cleared ones. Both are locals that
        ' start at zero on each call, so totals never carry over from a previous load.
        Dim vtot As Double = 0
        valueL = 0
        pmttot = 0
        billname = ""
        ReDim SplitValue(28)
        ReDim SplitBill(4)
        j = 0
        ' Only the color is reset here; earlier message text stays until a warning or error
        ' replaces it.
        txtMessages.BackColor = Color.White
        Dim bills As String
        Try
            ' Columns 1 to 4 of row 0 are the four incomes, and column 0 is not read. ToString
            ' turns a DBNull cell into an empty string, which the CDbl below cannot convert, so a
            ' blank income sends the whole pass to the Catch.
            row1a = ds.Tables(TableName).Rows.Item(0).Item(1).ToString
            txtIncome1.Value = row1a
            row1b = ds.Tables(TableName).Rows.Item(0).Item(2).ToString
            txtIncome2.Value = row1b
            row2a = ds.Tables(TableName).Rows.Item(0).Item(3).ToString
            txtIncome3.Value = row2a
            row2b = ds.Tables(TableName).Rows.Item(0).Item(4).ToString
            txtIncome4.Value = row2b
            ' The save stores each income in the current culture's format, so CDbl reads it
            ' back the same way (Val would stop at a decimal comma). For example, "500",
            ' "250.50", "0" and "100" sum to 850.5.
            rowtotalA = CDbl(row1a) + CDbl(row1b) + CDbl(row2a) + CDbl(row2b)

            ' Starts at column 5 and runs to the table's last column, so the number of bill cells
            ' read follows the file's column count. For example, a table with 33 columns has
            ' indexes 0 to 32, which gives exactly 28 bill cells for slots one to twentyeight.
            For j = 5 To ds.Tables(TableName).Columns.Count - 1
                ' ToString hands the pattern test text even when the cell is DBNull.
                bills = ds.Tables(TableName).Rows.Item(0).Item(j).ToString
                ' A cell with no match (empty or malformed) is skipped: its row keeps what it
                ' shows, and nothing is added to the totals.
                If Not Regex.IsMatch(bills, bmp) Then Continue For
                ' The loop body is empty. Its only effect is to leave MValue holding the last
                ' match of bmp in the cell text.
                For Each MValue In Regex.Matches(bills, bmp)
                Next 'MValue
                ' The IsMatch test above guarantees at least one match, so MValue here comes from
                ' this column and not from the previous one. Groups returns an empty Value for a
                ' group that did not take part in the match.
                value1 = MValue.Groups("value")
                one = MValue.Groups("one")
                two = MValue.Groups("two")
                three = MValue.Groups("three")
                ' The amount counts toward the overall total before the column number is checked,
                ' so a bill in a column past 32 still raises Total even though Case Else shows it
                ' in no slot. CDbl reads the value group in the current culture, the same way the
                ' incomes are read.
                vtot = vtot + CDbl(value1.Value)
                SplitBill = bills.Split(" ")
                ' The column index picks the slot: column j fills slot j - 4, so 5 fills one and
                ' 32 fills twentyeight. Each case repeats the same steps on its own controls, so a
                ' change to the bill logic has to be made in all twenty-eight cases.
                Select Case j

                    Case 5
                        'deterimine paid state
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            ' The marker is ten characters long, so removing ten characters from
                            ' the last underscore strips it: for Rent_?!Cleared the last
                            ' underscore is at index 4, and Remove(4, 10) leaves Rent. The cut
                            ' starts at the last underscore, so the marker has to be the final
                            ' part of the name; with fewer than ten characters after that
                            ' underscore, Remove throws into the Catch.
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            ' Only cleared bills add to pmttot, which later drives both TotalPaid
                            ' and the income left.
                            pmttot = pmttot + CDbl(value1.Value)
                            ' The button text is the only place the paid state shows, because the
                            ' marker is cut from the name before it reaches the label.
                            BillOnebtn.Text = "Paid"
                        Else
                            billname = one.Value
                            BillOnebtn.Text = "UnPaid"
                        End If
                        ' Me. is needed because the local Group variables one, two and three have
                        ' the same names as the form's controls; without it, the name resolves to
                        ' the local Group.
                        Me.one.Text = billname
                        oneA.Value = value1.Value
                        ' The date test is unanchored and lazy, so it only needs digits, a slash,
                        ' digits, a slash and one digit somewhere in the text: 3/14/2024 passes,
                        ' while 3-14-2024 or an empty group fails.
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            oneB.Value = two.Value
                        Else
                            ' A missing or unreadable date falls back to today's date in the
                            ' current culture's short form, so the slot never keeps the date shown
                            ' from an earlier load.
                            oneB.Value = Date.Today.ToShortDateString
                        End If
                        ' The third group goes to the C control unchanged, and a group that did
                        ' not match leaves it blank.
                        oneC.Text = three.Value
                    ' Column 6 fills slot two with the same steps as column 5.
                    Case 6
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billtwobtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billtwobtn.Text = "UnPaid"
                        End If
                        ' As with slot one, Me. keeps this from resolving to the local Group named
                        ' two.
                        Me.two.Text = billname
                        twoA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            twoB.Value = two.Value
                        Else
                            twoB.Value = Date.Today.ToShortDateString
                        End If
                        twoC.Text = three.Value
                    Case 7
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billthreebtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billthreebtn.Text = "UnPaid"
                        End If
                        ' Me. again selects the form's control over the local Group named three.
                        Me.three.Text = billname
                        threeA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            threeB.Value = two.Value
                        Else
                            threeB.Value = Date.Today.ToShortDateString
                        End If
                        threeC.Text = three.Value
                    ' From column 8 on, no local variable shares the slot control's name, so Me.
                    ' is not needed.
                    Case 8
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billfourbtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billfourbtn.Text = "UnPaid"
                        End If
                        four.Text = billname
                        fourA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            fourB.Value = two.Value
                        Else
                            fourB.Value = Date.Today.ToShortDateString
                        End If
                        fourC.Text = three.Value
                    ' Column 9 fills slot five.
                    Case 9
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billfivebtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billfivebtn.Text = "UnPaid"
                        End If
                        five.Text = billname
                        fiveA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            fiveB.Value = two.Value
                        Else
                            fiveB.Value = Date.Today.ToShortDateString
                        End If
                        fiveC.Text = three.Value
                    ' Column 10 fills slot six. For instance, a cell parsed to amount 45.99 with
                    ' name Gas_?!Cleared writes Gas to six and 45.99 to sixA, marks Billsixbtn
                    ' Paid, and adds 45.99 to both vtot and pmttot.
                    Case 10
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billsixbtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billsixbtn.Text = "UnPaid"
                        End If
                        six.Text = billname
                        sixA.Value = value1.Value
                        ' A date group of 12/1/2024 is kept as written; an empty one makes sixB
                        ' show today instead.
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            sixB.Value = two.Value
                        Else
                            sixB.Value = Date.Today.ToShortDateString
                        End If
                        sixC.Text = three.Value
                    ' Column 11 fills slot seven.
                    Case 11
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billsevenbtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billsevenbtn.Text = "UnPaid"
                        End If
                        seven.Text = billname
                        sevenA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            sevenB.Value = two.Value
                        Else
                            sevenB.Value = Date.Today.ToShortDateString
                        End If
                        sevenC.Text = three.Value
                    ' Column 12 fills slot eight.
                    Case 12
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billeightbtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billeightbtn.Text = "UnPaid"
                        End If
                        eight.Text = billname
                        eightA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            eightB.Value = two.Value
                        Else
                            eightB.Value = Date.Today.ToShortDateString
                        End If
                        eightC.Text = three.Value
                    ' Column 13 fills slot nine.
                    Case 13
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billninebtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billninebtn.Text = "UnPaid"
                        End If
                        nine.Text = billname
                        nineA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            nineB.Value = two.Value
                        Else
                            nineB.Value = Date.Today.ToShortDateString
                        End If
                        nineC.Text = three.Value
                    ' Column 14 fills slot ten. An uncleared bill here leaves Billtenbtn at UnPaid
                    ' and adds its amount to vtot only.
                    Case 14
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billtenbtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billtenbtn.Text = "UnPaid"
                        End If
                        ten.Text = billname
                        tenA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            tenB.Value = two.Value
                        Else
                            tenB.Value = Date.Today.ToShortDateString
                        End If
                        tenC.Text = three.Value
                    ' Column 15 fills slot eleven.
                    Case 15
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billelevenbtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billelevenbtn.Text = "UnPaid"
                        End If
                        eleven.Text = billname
                        elevenA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            elevenB.Value = two.Value
                        Else
                            elevenB.Value = Date.Today.ToShortDateString
                        End If
                        elevenC.Text = three.Value
                    ' Column 16 fills slot twelve.
                    Case 16
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billtwelvebtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billtwelvebtn.Text = "UnPaid"
                        End If
                        twelve.Text = billname
                        twelveA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            twelveB.Value = two.Value
                        Else
                            twelveB.Value = Date.Today.ToShortDateString
                        End If
                        twelveC.Text = three.Value
                    ' Column 17 fills slot thirteen.
                    Case 17
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billthirteenbtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billthirteenbtn.Text = "UnPaid"
                        End If
                        thirteen.Text = billname
                        thirteenA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            thirteenB.Value = two.Value
                        Else
                            thirteenB.Value = Date.Today.ToShortDateString
                        End If
                        thirteenC.Text = three.Value
                    ' Column 18 fills slot fourteen.
                    Case 18
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billfourteenbtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billfourteenbtn.Text = "UnPaid"
                        End If
                        fourteen.Text = billname
                        fourteenA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            fourteenB.Value = two.Value
                        Else
                            fourteenB.Value = Date.Today.ToShortDateString
                        End If
                        fourteenC.Text = three.Value
                    ' Column 19 fills slot fifteen.
                    Case 19
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billfifteenbtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billfifteenbtn.Text = "UnPaid"
                        End If
                        fifteen.Text = billname
                        fifteenA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            fifteenB.Value = two.Value
                        Else
                            fifteenB.Value = Date.Today.ToShortDateString
                        End If
                        fifteenC.Text = three.Value
                    ' Column 20 fills slot sixteen.
                    Case 20
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billsixteenbtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billsixteenbtn.Text = "UnPaid"
                        End If
                        sixteen.Text = billname
                        sixteenA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            sixteenB.Value = two.Value
                        Else
                            sixteenB.Value = Date.Today.ToShortDateString
                        End If
                        sixteenC.Text = three.Value
                    ' Column 21 fills slot seventeen.
                    Case 21
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billseventeenbtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billseventeenbtn.Text = "UnPaid"
                        End If
                        seventeen.Text = billname
                        seventeenA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            seventeenB.Value = two.Value
                        Else
                            seventeenB.Value = Date.Today.ToShortDateString
                        End If
                        seventeenC.Text = three.Value
                    ' Column 22 fills slot eighteen, whose label, controls and button are spelled
                    ' eightteen.
                    Case 22
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billeightteenbtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billeightteenbtn.Text = "UnPaid"
                        End If
                        eightteen.Text = billname
                        eightteenA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            eightteenB.Value = two.Value
                        Else
                            eightteenB.Value = Date.Today.ToShortDateString
                        End If
                        eightteenC.Text = three.Value
                    ' Column 23 fills slot nineteen.
                    Case 23
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billnineteenbtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billnineteenbtn.Text = "UnPaid"
                        End If
                        nineteen.Text = billname
                        nineteenA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            nineteenB.Value = two.Value
                        Else
                            nineteenB.Value = Date.Today.ToShortDateString
                        End If
                        nineteenC.Text = three.Value
                    ' Column 24 fills slot twenty.
                    Case 24
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billtwentybtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billtwentybtn.Text = "UnPaid"
                        End If
                        twenty.Text = billname
                        twentyA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            twentyB.Value = two.Value
                        Else
                            twentyB.Value = Date.Today.ToShortDateString
                        End If
                        twentyC.Text = three.Value
                    ' Column 25 fills slot twentyone; its button is named BilltwentyOnebtn with a
                    ' capital O, unlike the lowercase slot controls.
                    Case 25
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            BilltwentyOnebtn.Text = "Paid"
                        Else
                            billname = one.Value
                            BilltwentyOnebtn.Text = "UnPaid"
                        End If
                        twentyone.Text = billname
                        twentyoneA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            twentyoneB.Value = two.Value
                        Else
                            twentyoneB.Value = Date.Today.ToShortDateString
                        End If
                        twentyoneC.Text = three.Value
                    ' Column 26 fills slot twentytwo.
                    Case 26
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billtwentytwobtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billtwentytwobtn.Text = "UnPaid"
                        End If
                        twentytwo.Text = billname
                        twentytwoA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            twentytwoB.Value = two.Value
                        Else
                            twentytwoB.Value = Date.Today.ToShortDateString
                        End If
                        twentytwoC.Text = three.Value
                    ' Column 27 fills slot twentythree.
                    Case 27
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billtwentythreebtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billtwentythreebtn.Text = "UnPaid"
                        End If
                        twentythree.Text = billname
                        twentythreeA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            twentythreeB.Value = two.Value
                        Else
                            twentythreeB.Value = Date.Today.ToShortDateString
                        End If
                        twentythreeC.Text = three.Value
                    ' Column 28 fills slot twentyfour.
                    Case 28
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billtwentyfourbtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billtwentyfourbtn.Text = "UnPaid"
                        End If
                        twentyfour.Text = billname
                        twentyfourA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            twentyfourB.Value = two.Value
                        Else
                            twentyfourB.Value = Date.Today.ToShortDateString
                        End If
                        twentyfourC.Text = three.Value
                    ' Column 29 fills slot twentyfive.
                    Case 29
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billtwentyfivebtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billtwentyfivebtn.Text = "UnPaid"
                        End If
                        twentyfive.Text = billname
                        twentyfiveA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            twentyfiveB.Value = two.Value
                        Else
                            twentyfiveB.Value = Date.Today.ToShortDateString
                        End If
                        twentyfiveC.Text = three.Value
                    ' Column 30 fills slot twentysix.
                    Case 30
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billtwentysixbtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billtwentysixbtn.Text = "UnPaid"
                        End If
                        twentysix.Text = billname
                        twentysixA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            twentysixB.Value = two.Value
                        Else
                            twentysixB.Value = Date.Today.ToShortDateString
                        End If
                        twentysixC.Text = three.Value
                    ' Column 31 fills slot twentyseven.
                    Case 31
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billtwentysevenbtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billtwentysevenbtn.Text = "UnPaid"
                        End If
                        twentyseven.Text = billname
                        twentysevenA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            twentysevenB.Value = two.Value
                        Else
                            twentysevenB.Value = Date.Today.ToShortDateString
                        End If
                        twentysevenC.Text = three.Value
                    ' Column 32 fills slot twentyeight, the last slot; a table with more columns
                    ' sends the rest to Case Else.
                    Case 32
                        If one.Value.ToString.Contains("_?!Cleared") Then
                            billname = one.Value.ToString.Remove(one.Value.ToString.LastIndexOf("_"), 10)
                            pmttot = pmttot + CDbl(value1.Value)
                            Billtwentyeightbtn.Text = "Paid"
                        Else
                            billname = one.Value
                            Billtwentyeightbtn.Text = "UnPaid"
                        End If
                        twentyeight.Text = billname
                        twentyeightA.Value = value1.Value
                        If Regex.IsMatch(two.Value, "\d+?\/\d+?\/\d+?") Then
                            twentyeightB.Value = two.Value
                        Else
                            twentyeightB.Value = Date.Today.ToShortDateString
                        End If
                        twentyeightC.Text = three.Value
                    ' This branch is reached only for matching cells past column 32. The warning
                    ' is set but the loop goes on, the amount is already in vtot, and no later
                    ' column clears the message.
                    Case Else
                        txtMessages.BackColor = Color.LightYellow
                        txtMessages.Text = "Loop Error"
                End Select '(j)
            Next j

            ' Total is the sum of every matched amount, paid or not, and the Double becomes text
            ' by implicit conversion in the current culture.
            Total.Text = vtot

            ' The income left is the four incomes minus cleared bills only. With incomes summing
            ' to 850.5 and cleared bills of 200 and 150.25, pmttot is 350.25 and TotalLeft shows
            ' 500.25.
            TotalLeft.Text = Val(rowtotalA) - pmttot
            ' TotalPaid shows only the cleared amounts, so Total minus TotalPaid is what is still
            ' unpaid; in the example above, with a further 100 unpaid, Total is 450.25 and the
            ' unpaid part is 100.
            TotalPaid.Text = (pmttot)

        Catch ex As Exception
            ' Any failure ends up here: a missing row or column, an amount CDbl cannot convert or
            ' a Remove out of range. The message names only the update or new-file case, while
            ' the full exception text follows it.
            txtMessages.BackColor = Color.LightYellow
            ' Because the Try covers the whole loop, slots filled before a failure keep their new
            ' values, while the three totals, written only after the loop, keep those from the
            ' last complete run.
            txtMessages.Text = "File Not Updated or New File." & vbCrLf & ex.ToString
        End Try
    End Sub

End Class
