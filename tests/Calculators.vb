<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The savings and debt forms are driven through their controls, and the results are read back from
''' their list box lines.
''' </summary>
Public Class Calculators

    Private Function Lines(ByVal list As ListBox) As String()
        ' An empty list gives Count - 1 = -1, which declares a zero-length array.
        Dim result(list.Items.Count - 1) As String
        list.Items.CopyTo(result, 0)
        Return result
    End Function

    <Fact>
    Public Sub SaveItCountsMonthlyPeriodsUntilTheGoal()
        Using form As New WindowsApplication1.SaveIt
            form.Show()
            form.NumericUpDown1.Value = 1000 ' goal
            form.NumericUpDown4.Value = 0 ' start
            form.NumericUpDown2.Value = 300 ' monthly deposit
            ' An APR of 12 is applied as 1 % a month.
            form.NumericUpDown3.Value = 12 ' APR
            form.Button1.PerformClick()
            Dim l = Lines(form.ListBox1)
            ' 0 -> 300 -> 603 -> 909.03 -> 1218.12: four months, header and footer lines around them
            Assert.Equal(8, l.Length)
            ' Index 2 is month 1, after two header lines; its interest is 0 because the balance
            ' before the first deposit is 0.
            Assert.StartsWith("1      ---      300.00       ---      0.00", l(2))
            ' 9.09 is 1 % of the 909.03 carried into month 4.
            Assert.StartsWith("4      ---      1,218.12       ---      9.09", l(5))
            ' Paid 4 × 300 = 1200, interest 1218.12 - 1200 = 18.12, year 4 / 12 = 0.33.
            Assert.StartsWith("Saved All on Month 4 or Year 0.33 - Total interest added: 18.12 Total Payed: 1200", l(7))
        End Using
    End Sub

    <Fact>
    Public Sub SaveItScalesTheDepositAndRateToTheQuarter()
        Using form As New WindowsApplication1.SaveIt
            form.Show()
            form.NumericUpDown1.Value = 1000
            form.NumericUpDown4.Value = 0
            form.NumericUpDown2.Value = 100
            form.NumericUpDown3.Value = 8
            form.ComboBox1.SelectedItem = "Quarterly"
            form.Button1.PerformClick()
            Dim l = Lines(form.ListBox1)
            ' 400 a quarter at 2 % a quarter: 400, 808, 1224.16
            Assert.StartsWith("2      ---      808.00       ---      8.00      ---      400", l(3))
            ' Three quarters give year 3 / 4 = 0.75.
            Assert.StartsWith("Saved All on Quarter 3 or Year 0.75", l(l.Length - 1))
        End Using
    End Sub

    ' Prints through the print dialog, answered with its OK button.
    Private Function PrintedFromTheDialog(ByVal print As Button) As String
        ' The print click raises a dialog, and pressing its AcceptButton lets the printing go
        ' ahead.
        Return Printed(Sub() WithDialogs(AddressOf print.PerformClick, Sub(d) d.AcceptButton.PerformClick()))
    End Function

    <Fact>
    Public Sub SaveItPrintsTheListOnAsManyPagesAsItTakes()
        Using form As New WindowsApplication1.SaveIt
            form.Show()
            form.NumericUpDown1.Value = 10000
            form.NumericUpDown4.Value = 0
            form.NumericUpDown2.Value = 100
            form.NumericUpDown3.Value = 0
            form.Button1.PerformClick()
            ' 101 months (the goal is passed, not met) and four more lines: more than a page, less than two
            Assert.Equal(105, form.ListBox1.Items.Count)
            ' 105 lines overflow one page, so printing takes exactly two.
            AssertPages(PrintedFromTheDialog(form.Printbtn), 2, landscape:=False)
            ' 55 months and four lines: an A4 page between its margins holds just these 59 lines of 10-point Arial
            form.NumericUpDown1.Value = 5400
            ' Calculating again replaces the list instead of adding to it, so 59 lines remain, not
            ' 164.
            form.Button1.PerformClick()
            Assert.Equal(59, form.ListBox1.Items.Count)
            ' These 59 lines fill one page exactly, so a page break that comes one line early
            ' would give two pages.
            AssertPages(PrintedFromTheDialog(form.Printbtn), 1, landscape:=False)
        End Using
    End Sub

    <Fact>
    Public Sub DebtReducePaysTheDebtOffMonthByMonth()
        Using form As New WindowsApplication1.DebtReduce
            form.Show()
            form.NumericUpDown1.Value = 1000 ' debt
            form.NumericUpDown2.Value = 400 ' payment
            form.NumericUpDown3.Value = 12 ' APR, 1 % a month
            form.Button1.PerformClick()
            Dim l = Lines(form.ListBox1)
            ' 1010 - 400 = 610; 616.10 - 400 = 216.10; 218.26 paid in the last month
            Assert.Equal(7, l.Length)
            ' Index 3 is month 2; its interest of 6.10 is 1 % of 610.
            Assert.StartsWith("2      ---      216.10      ---      6.10      ---      400.00", l(3))
            ' The last payment is 216.10 + 2.16 = 218.26, which leaves 0.
            Assert.StartsWith("3      ---      0.00      ---      2.16      ---      218.26", l(4))
            ' Paid 400 + 400 + 218.26 = 1018.26, interest 10 + 6.10 + 2.16 = 18.26, year 3 / 12 =
            ' 0.25.
            Assert.Equal("Debt paid on Month 3 or Year 0.25 - Total interest paid: 18.26 Total Payed: 1,018.26", l(6))
        End Using
    End Sub

    <Fact>
    Public Sub DebtReducePrintsTheListOnAsManyPagesAsItTakes()
        Using form As New WindowsApplication1.DebtReduce
            form.Show()
            form.NumericUpDown1.Value = 10000
            form.NumericUpDown2.Value = 200 ' twice the first month's interest
            form.NumericUpDown3.Value = 12
            form.Button1.PerformClick()
            Assert.Equal(74, form.ListBox1.Items.Count) ' 70 months and four more lines
            ' This print button is clicked directly, without the dialog that SaveIt's printing
            ' needs.
            AssertPages(Printed(AddressOf form.Printbtn.PerformClick), 2, landscape:=False)
        End Using
    End Sub

    <Fact>
    Public Sub DebtReduceSaysWhenThePaymentNeverPaysTheDebtOff()
        Using form As New WindowsApplication1.DebtReduce
            form.Show()
            form.NumericUpDown1.Value = 10000
            form.NumericUpDown2.Value = 100 ' the interest alone is 100 a month
            form.NumericUpDown3.Value = 12
            form.Button1.PerformClick()
            Dim l = Lines(form.ListBox1)
            ' When the payment only meets the interest, a single message replaces the whole table.
            Assert.Single(l)
            Assert.Contains("never paid off", l(0))
        End Using
    End Sub
End Class
