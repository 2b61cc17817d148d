Imports WindowsApplication1

''' <summary>
''' The weekly budget (and the bi-weekly and budget-list forms) on Form1's connection, behind the
''' licence check and the hidden connection text.
''' </summary>
Public Class Budgets

    ' Shows a weekly budget form on the open test database and makes a budget named name & "_BW".
    Private Function NewBudget(ByVal name As String, Optional ByVal f As BudgetWeekly = Nothing) As BudgetWeekly
        If f Is Nothing Then f = New BudgetWeekly : f.Show()
        f.TextBox1.Text = name
        ' Button2 creates the budget, and the empty list shows that no message box came up during
        ' the click.
        Assert.Empty(WithDialogs(AddressOf f.Button2.PerformClick))
        Return f
    End Function

    Private Function Row(ByVal table As String) As DataRow
        ' Each sheet is read as one row, and Single throws on zero or several rows, so a save that
        ' left a duplicate row fails here too.
        Return Query("SELECT * FROM [" & table & "]").Rows.Cast(Of DataRow).Single()
    End Function

    ' Rent 1,234.56 due 2024-03-01 and a refund of -20; incomes 2,000.50 and 500.
    Private Sub FillAndSave(ByVal f As BudgetWeekly)
        ' The totals asserted later come from these values: income 2000.5 + 500 = 2500.5, and
        ' bills 1234.56 + (-20) = 1214.56.
        f.txtIncome1.Value = 2000.5D
        f.txtIncome2.Value = 500
        f.one.Text = "Rent" : f.oneA.Value = 1234.56D : f.oneB.Value = #3/1/2024# : f.oneC.Text = "first of month"
        f.two.Text = "Refund" : f.twoA.Value = -20
        ' btnCalculate works out the totals and also writes the sheet to its table, which is why
        ' the saved message is checked next.
        f.btnCalculate.PerformClick()
        Assert.Equal("File Updated", f.txtMessages.Text)
    End Sub

    <Fact>
    Public Sub LoadListsTheWeeklyTablesAndNewCreatesOne()
        OpenTestDatabase()
        ' Checking lacks the _BW ending, so it must stay out of both lists, while Old_BW must
        ' appear next to the new budget.
        Execute("CREATE TABLE Checking (ID INT)")
        Execute("CREATE TABLE Old_BW (ID INT)")
        Using f = NewBudget("Week 1")
            Assert.Equal({"Old_BW", "Week 1_BW"}, f.ListBox1.Items.Cast(Of String))
            Assert.Equal({"Old_BW", "Week 1_BW"}, f.ListBox2.Items.Cast(Of String))
            Assert.Equal("Week 1_BW", f.lblCurrentFile.Text)
            Dim columns = Query("SELECT * FROM [Week 1_BW]").Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)
            ' The new table's layout is ID, MonthlyPay1 to MonthlyPay4, then Bill1 to Bill28, in
            ' that order: 33 columns.
            Assert.Equal({"ID"}.Concat(Enumerable.Range(1, 4).Select(Function(i) "MonthlyPay" & i)).Concat(Enumerable.Range(1, 28).Select(Function(i) "Bill" & i)), columns)
            Assert.Equal("UnPaid", f.Billtwentyeightbtn.Text)
            ' a name already taken is refused, and the open budget still saves
            Assert.StartsWith("Error - DBAccess Module: Failed to connect to database.", WithDialogs(AddressOf f.Button2.PerformClick).Single())
            FillAndSave(f)
        End Using
    End Sub

    <Fact>
    Public Sub CalculateSavesTheSheetAndOpenLoadsItBack()
        OpenTestDatabase()
        Using f = NewBudget("Week 1")
            FillAndSave(f)
            Dim saved = Row("Week 1_BW")
            ' The income is stored as text in the invariant form, without trailing zeros.
            Assert.Equal("2000.5", saved("MonthlyPay1"))
            ' A bill cell holds the name, a "$" amount, the due date and then the note, separated
            ' by spaces; the date part in the middle is left unchecked.
            Assert.StartsWith("Rent $1234.56 ", saved("Bill1").ToString)
            Assert.EndsWith(" first of month", saved("Bill1").ToString)
            ' A bill left blank is still saved, as an empty name followed by a zero amount.
            Assert.StartsWith(" $0 ", saved("Bill28").ToString)
        End Using
        ' an empty bill cell opens as an empty row
        Execute("UPDATE [Week 1_BW] SET Bill3 = NULL")
        ' This is a fresh form, so every value checked below can only have come back from the
        ' table.
        Using f As New BudgetWeekly
            f.Show()
            f.ListBox1.SelectedItem = "Week 1_BW"
            ' a double-click on the list opens, as the Open button does
            GetType(Control).GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                .Invoke(f.ListBox1, {New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0)})
            ' OnMouseDoubleClick is protected on Control, so the test calls it by reflection with
            ' a two-click MouseEventArgs; the label shows that the sheet was opened.
            Assert.Equal("Week 1_BW", f.lblCurrentFile.Text)
            Assert.Equal(2000.5D, f.txtIncome1.Value)
            Assert.Equal("Rent", f.one.Text)
            Assert.Equal(1234.56D, f.oneA.Value)
            Assert.Equal(#3/1/2024#, f.oneB.Value)
            Assert.Equal("first of month", f.oneC.Text)
            Assert.Equal(-20D, f.twoA.Value)
            ' The NULL Bill3 opens as an empty name and a zero amount instead of failing the load.
            Assert.Equal({"", "0"}, {f.three.Text, f.threeA.Value.ToString})
            ' Nothing is paid yet, so TotalLeft is the whole income (2500.5) and Total is 1234.56
            ' - 20.
            Assert.Equal({"1214.56", "0", "2500.5"}, {f.Total.Text, f.TotalPaid.Text, f.TotalLeft.Text})
        End Using
    End Sub

    <Fact>
    Public Sub ABillsButtonTogglesItInTheTableAndTheTotalsFollow()
        OpenTestDatabase()
        Using f = NewBudget("Week 1")
            FillAndSave(f)
            Dim unpaid = Row("Week 1_BW")("Bill1").ToString
            f.BillOnebtn.PerformClick()
            ' Paying a bill inserts the marker straight after the bill name in the stored cell and
            ' leaves the rest of the cell unchanged.
            Assert.Equal(unpaid.Replace("Rent $", "Rent_?!Cleared $"), Row("Week 1_BW")("Bill1"))
            Assert.Equal({"Paid", "Rent"}, {f.BillOnebtn.Text, f.one.Text})
            ' TotalPaid takes the whole Rent amount, so TotalLeft = 2500.5 - 1234.56 = 1265.94,
            ' while Total stays 1214.56.
            Assert.Equal({"1214.56", "1234.56", "1265.94"}, {f.Total.Text, f.TotalPaid.Text, f.TotalLeft.Text})
            ' a later save keeps one marker, and the second click takes it off again
            f.btnCalculate.PerformClick()
            f.BillOnebtn.PerformClick()
            ' The cell matches its first, unpaid text exactly.
            Assert.Equal(unpaid, Row("Week 1_BW")("Bill1"))
            ' With nothing paid, TotalLeft goes back to the whole income.
            Assert.Equal({"UnPaid", "0", "2500.5"}, {f.BillOnebtn.Text, f.TotalPaid.Text, f.TotalLeft.Text})
        End Using
    End Sub

    <Fact>
    Public Sub AFailedSaveKeepsTheSavedBudgetAndARetryMarksOnce()
        OpenTestDatabase()
        Using f = NewBudget("Week 1")
            FillAndSave(f)
            f.BillOnebtn.PerformClick()
            ' This snapshot is taken after Bill1 was paid, so a failed save must not undo the
            ' payment either.
            Dim saved = Row("Week 1_BW").ItemArray
            ' Jet keeps a text field to 255 characters; the SQLite stand-in is told the same
            Execute("CREATE TRIGGER Jet255 BEFORE INSERT ON [Week 1_BW] WHEN length(NEW.Bill2) > 255 " &
                    "BEGIN SELECT RAISE(ABORT, 'The field is too small to accept the amount of data you attempted to add.'); END")
            ' 300 characters push Bill2 past 255, so the trigger aborts the save's insert.
            f.twoC.Text = New String("x"c, 300)
            f.btnCalculate.PerformClick()
            Assert.StartsWith("Error Detected.", f.txtMessages.Text)
            ' After the failed save, the stored row is exactly the earlier one, neither emptied
            ' nor partly written.
            Assert.Equal(saved, Row("Week 1_BW").ItemArray)
            f.twoC.Text = "back in May"
            f.btnCalculate.PerformClick()
            Assert.Equal("File Updated", f.txtMessages.Text)
            ' The marker appears once, directly after the name, so the retry did not add a second
            ' one.
            Assert.StartsWith("Rent_?!Cleared $1234.56 ", Row("Week 1_BW")("Bill1").ToString)
            Assert.Equal({"Rent", "Paid"}, {f.one.Text, f.BillOnebtn.Text})
        End Using
    End Sub

    <Fact>
    Public Sub EveryFilesBillButtonsReachTheOpenBudget()
        OpenTestDatabase()
        Using f As New BudgetWeekly
            f.Show()
            ' Five buttons spread across the 28 bills, from the third to the last.
            Dim bills = {f.Billthreebtn, f.Billtenbtn, f.Billseventeenbtn, f.Billtwentyfourbtn, f.Billtwentyeightbtn}
            ' with no budget open a click fails and the button keeps its state
            For Each b In bills
                b.PerformClick()
                Assert.Equal("UnPaid", b.Text)
            Next
            ' The form is passed in, so the budget is created on this same window, which already
            ' holds these buttons.
            NewBudget("Week 1", f)
            FillAndSave(f)
            Dim numbers = {3, 10, 17, 24, 28}
            For i = 0 To 4
                bills(i).PerformClick()
                Assert.Equal({"Paid", "File Updated"}, {bills(i).Text, f.txtMessages.Text})
                ' These bills were left blank, so their cells begin with the marker itself.
                Assert.StartsWith("_?!Cleared $0 ", Row("Week 1_BW")("Bill" & numbers(i)).ToString)
            Next
            Dim saved = Row("Week 1_BW")
            ' Exactly five cells carry the marker, so each click changed only its own bill.
            Assert.Equal(5, saved.ItemArray.Count(Function(v) v.ToString.Contains("_?!Cleared")))
        End Using
    End Sub

    <Fact>
    Public Sub CopyFillsTheOpenBudgetFromAnother()
        OpenTestDatabase()
        Using f = NewBudget("Source")
            FillAndSave(f)
            ' Bill1 is paid before the copy, so the copy has to carry the marker across.
            f.BillOnebtn.PerformClick()
            ' nothing open yet in a new form
            Using g As New BudgetWeekly
                g.Show()
                g.ListBox2.SelectedItem = "Source_BW"
                ' g has no sheet open, so Button3 refuses to copy.
                Assert.Equal({"WindowsApplication1: Open a file on your budget form to copy to first."}, WithDialogs(AddressOf g.Button3.PerformClick))
            End Using
            ' Target becomes the open sheet on f, and ListBox2 then chooses the sheet to copy
            ' from.
            NewBudget("Target", f)
            f.ListBox2.SelectedItem = "Source_BW"
            Assert.Equal({"WindowsApplication1: Copy Successful"}, WithDialogs(AddressOf f.Button3.PerformClick))
            ' Every column matches, ID included.
            Assert.Equal(Row("Source_BW").ItemArray, Row("Target_BW").ItemArray)
            ' After the copy, the form reloads the copied values, so the payment and its total
            ' show at once.
            Assert.Equal({"Target_BW", "Paid", "1234.56"}, {f.lblCurrentFile.Text, f.BillOnebtn.Text, f.TotalPaid.Text})
        End Using
    End Sub

    <Fact>
    Public Sub DeleteDropsTheChosenTableAfterAYes()
        OpenTestDatabase()
        Using f = NewBudget("A")
            NewBudget("B", f)
            f.ListBox1.SelectedItem = "A_BW"
            ' The dialog is closed without answering Yes, which counts as a cancel.
            WithDialogs(AddressOf f.DeleteFileToolStripMenuItem.PerformClick, Sub(d) d.Close())
            Assert.Equal("File Delete Canceled.", f.txtMessages.Text)
            Assert.Equal(2, f.ListBox1.Items.Count)
            Dim said = WithDialogs(AddressOf f.DeleteFileToolStripMenuItem.PerformClick,
                                   Sub(d) d.DialogResult = DialogResult.Yes)
            Assert.Equal({"Delete File: Do really want to delete this File?"}, said)
            Assert.Equal("File Deleted", f.txtMessages.Text)
            Assert.Equal({"B_BW"}, f.ListBox1.Items.Cast(Of String))
            Assert.Equal({"B_BW"}, f.ListBox2.Items.Cast(Of String))
            ' Schema restrictions run catalog, schema, table and type, and column 2 is the table
            ' name, so this shows the table is gone from the database itself and not only from the
            ' lists.
            Assert.Equal({"B_BW"}, Main.cnMain.GetSchema("tables", {Nothing, Nothing, Nothing, "TABLE"}).Rows.Cast(Of DataRow).Select(Function(r) r(2).ToString))
        End Using
    End Sub

    <Fact>
    Public Sub PrintPrintsThePictureOnOneLandscapePageAndExitCloses()
        OpenTestDatabase()
        ' No Using block here, because the Exit menu item is expected to dispose the form itself.
        Dim f = NewBudget("A")
        ' small enough for the test display, so the picture of the form can be taken
        f.Location = New Drawing.Point(0, 0) : f.Size = New Drawing.Size(400, 300)
        AssertPages(Printed(AddressOf f.PrintMenu.PerformClick), 1, landscape:=True)
        Assert.Equal(Drawing.Color.White, f.txtMessages.BackColor)
        f.ExitMenuItem.PerformClick()
        ' Exit disposes the form instead of only hiding it.
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub TheBiWeeklyBudgetKeepsItsOwnTables()
        OpenTestDatabase()
        ' Old_BW belongs to the weekly form, so the bi-weekly list has to start empty.
        Execute("CREATE TABLE Old_BW (ID INT)")
        Using f As New BudgetBi
            f.Show()
            Assert.Empty(f.ListBox1.Items)
            ' A BudgetBi is passed where a BudgetWeekly is taken, so it shares the helper and its
            ' controls; here the same name gives a _BB table.
            NewBudget("Week 1", f)
            FillAndSave(f)
            Assert.Equal({"Week 1_BB"}, f.ListBox1.Items.Cast(Of String))
            Assert.StartsWith("Rent $1234.56 ", Row("Week 1_BB")("Bill1").ToString)
            Assert.False(f.fifteen.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub TheMenuShowsTheBudgetListTheMainFormFilled()
        OpenTestDatabase()
        Execute("CREATE TABLE May (Item TEXT)")
        Execute("INSERT INTO May VALUES ('Rent')")
        ' The list is filled on the default instance, and the assertions rely on the menu showing
        ' that same instance.
        WindowsApplication1.My.MyProject.Forms.Budget.ListBox1.Items.Add("May")
        Main.C60AA.PerformClick()
        Dim shown = Application.OpenForms.OfType(Of Budget).Single()
        shown.ListBox1.SelectedIndex = 0
        ' Choosing the item loads the table named by it into the grid.
        Assert.Equal("Rent", CType(shown.DataGridView1.DataSource, DataTable).Rows(0)(0))
        ' The form is closed explicitly, because it is not held in a Using block.
        shown.Close()
    End Sub

End Class
