' Saves the weekly budget form to its database table as a single record and then reloads the
' sheet. The click handler checks that the first two incomes are set and tags bills marked paid.
' It packs each of the 28 bills into one text value, removes the loaded record and inserts the new
' one, using the shared connection `Form1.cnMain` and the DataSet and adapter that the three
' properties expose. On a database failure it rolls back and refills the DataSet. The outer
' handler then reports every error in `txtMessages`.
Imports System.Data.OleDb
Imports System.IO
Partial Public Class BudgetWeekly
    Inherits System.Windows.Forms.Form

    ' The open budget's table name, DataSet and adapter under this file's names (fname, spr and
    ' odaddapter in BudgetWeekly.Bills24To28.vb).
    Private ReadOnly Property xTableName As String
        Get
            Return fname
        End Get
    End Property
    ''' <summary>
    ''' Row 0 of the open table in this DataSet is taken as the saved record that a save replaces.
    ''' </summary>
    Private ReadOnly Property dsMaster As DataSet
        Get
            Return spr
        End Get
    End Property
    ''' <summary>
    ''' Each save replaces this adapter's `DeleteCommand` and `InsertCommand`, and its `Fill` is
    ''' used to reload the table after a rollback.
    ''' </summary>
    Private ReadOnly Property DA As OleDbDataAdapter
        Get
            Return odaddapter
        End Get
    End Property
    ' Reloads the sheet from the table just saved.
    Private ReadOnly UpdateData As Action = AddressOf NextWeek


    ''' <summary>
    ''' Saves the screen as the table's single budget record: incomes, then all 28 bills, each
    ''' packed into one text value. The old record is deleted first, then the new one is inserted,
    ''' in one transaction.
    ''' </summary>
    Private Sub btnCalculate_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles btnCalculate.Click, CalculateToolStripMenuItem.Click

        ' Clears any warning colour left by an earlier failed save before new checks run.
        txtMessages.BackColor = Color.White

        Try
            ' Clears the flag that the `ArgumentNullException` handler below sets on the file
            ' label.
            ErrorProvider1.SetError(lblCurrentFile, "")


            ' With a VB upper bound of 28 the array has 29 slots, and indexes 0 to 27 hold Bill1
            ' to Bill28.
            Dim xRows(28) As String
            Dim income1 As String
            Dim income2 As String
            Dim income3 As String
            Dim income4 As String

            income1 = 0
            income2 = 0
            income3 = 0
            income4 = 0

            ' Each `Value` is implicitly converted to text, and that text form is what the
            ' `MonthlyPay` columns receive.
            income1 = txtIncome1.Value
            income2 = txtIncome2.Value
            income3 = txtIncome3.Value
            income4 = txtIncome4.Value

            ' In VB, comparing a String with `Nothing` is true for both Nothing and an empty
            ' string, so this stops the save when the first income converts to empty text.
            If income1 = Nothing Then
                txtMessages.BackColor = Color.LightYellow
                txtMessages.Text = "Enter a Income Value"
                Exit Sub
            End If

            ' Only the first two incomes are checked, and the third and fourth are saved as
            ' whatever text they hold.
            If income2 = Nothing Then
                txtMessages.BackColor = Color.LightYellow
                txtMessages.Text = "Enter a Second Income Value"
                Exit Sub

            End If


            ' A bill counts as paid when its button reads exactly "Paid". The marker is appended
            ' to the bill's own text box, so it stays on screen after the save and is stored as
            ' part of the bill text. A box that still ends in it (a save that failed) gets no
            ' second one.
            If BillOnebtn.Text = "Paid" AndAlso Not one.Text.EndsWith("_?!Cleared") Then
                one.Text = one.Text & "_?!Cleared"
            End If
            If Billtwobtn.Text = "Paid" AndAlso Not two.Text.EndsWith("_?!Cleared") Then
                two.Text = two.Text & "_?!Cleared"
            End If
            If Billthreebtn.Text = "Paid" AndAlso Not three.Text.EndsWith("_?!Cleared") Then
                three.Text = three.Text & "_?!Cleared"
            End If

            If Billfourbtn.Text = "Paid" AndAlso Not four.Text.EndsWith("_?!Cleared") Then
                four.Text = four.Text & "_?!Cleared"
            End If


            If Billfivebtn.Text = "Paid" AndAlso Not five.Text.EndsWith("_?!Cleared") Then
                five.Text = five.Text & "_?!Cleared"
            End If


            If Billsixbtn.Text = "Paid" AndAlso Not six.Text.EndsWith("_?!Cleared") Then
                six.Text = six.Text & "_?!Cleared"
            End If


            If Billsevenbtn.Text = "Paid" AndAlso Not seven.Text.EndsWith("_?!Cleared") Then
                seven.Text = seven.Text & "_?!Cleared"
            End If


            If Billeightbtn.Text = "Paid" AndAlso Not eight.Text.EndsWith("_?!Cleared") Then
                eight.Text = eight.Text & "_?!Cleared"
            End If


            If Billninebtn.Text = "Paid" AndAlso Not nine.Text.EndsWith("_?!Cleared") Then
                nine.Text = nine.Text & "_?!Cleared"
            End If


            If Billtenbtn.Text = "Paid" AndAlso Not ten.Text.EndsWith("_?!Cleared") Then
                ten.Text = ten.Text & "_?!Cleared"
            End If


            If Billelevenbtn.Text = "Paid" AndAlso Not eleven.Text.EndsWith("_?!Cleared") Then
                eleven.Text = eleven.Text & "_?!Cleared"
            End If


            If Billtwelvebtn.Text = "Paid" AndAlso Not twelve.Text.EndsWith("_?!Cleared") Then
                twelve.Text = twelve.Text & "_?!Cleared"
            End If


            If Billthirteenbtn.Text = "Paid" AndAlso Not thirteen.Text.EndsWith("_?!Cleared") Then
                thirteen.Text = thirteen.Text & "_?!Cleared"
            End If


            If Billfourteenbtn.Text = "Paid" AndAlso Not fourteen.Text.EndsWith("_?!Cleared") Then
                fourteen.Text = fourteen.Text & "_?!Cleared"
            End If


            If Billfifteenbtn.Text = "Paid" AndAlso Not fifteen.Text.EndsWith("_?!Cleared") Then
                fifteen.Text = fifteen.Text & "_?!Cleared"
            End If


            If Billsixteenbtn.Text = "Paid" AndAlso Not sixteen.Text.EndsWith("_?!Cleared") Then
                sixteen.Text = sixteen.Text & "_?!Cleared"
            End If


            If Billseventeenbtn.Text = "Paid" AndAlso Not seventeen.Text.EndsWith("_?!Cleared") Then
                seventeen.Text = seventeen.Text & "_?!Cleared"
            End If


            If Billeightteenbtn.Text = "Paid" AndAlso Not eightteen.Text.EndsWith("_?!Cleared") Then
                eightteen.Text = eightteen.Text & "_?!Cleared"
            End If


            If Billnineteenbtn.Text = "Paid" AndAlso Not nineteen.Text.EndsWith("_?!Cleared") Then
                nineteen.Text = nineteen.Text & "_?!Cleared"
            End If


            If Billtwentybtn.Text = "Paid" AndAlso Not twenty.Text.EndsWith("_?!Cleared") Then
                twenty.Text = twenty.Text & "_?!Cleared"
            End If


            If BilltwentyOnebtn.Text = "Paid" AndAlso Not twentyone.Text.EndsWith("_?!Cleared") Then
                twentyone.Text = twentyone.Text & "_?!Cleared"
            End If


            If Billtwentytwobtn.Text = "Paid" AndAlso Not twentytwo.Text.EndsWith("_?!Cleared") Then
                twentytwo.Text = twentytwo.Text & "_?!Cleared"
            End If


            If Billtwentythreebtn.Text = "Paid" AndAlso Not twentythree.Text.EndsWith("_?!Cleared") Then
                twentythree.Text = twentythree.Text & "_?!Cleared"
            End If


            If Billtwentyfourbtn.Text = "Paid" AndAlso Not twentyfour.Text.EndsWith("_?!Cleared") Then
                twentyfour.Text = twentyfour.Text & "_?!Cleared"
            End If


            If Billtwentyfivebtn.Text = "Paid" AndAlso Not twentyfive.Text.EndsWith("_?!Cleared") Then
                twentyfive.Text = twentyfive.Text & "_?!Cleared"
            End If


            If Billtwentysixbtn.Text = "Paid" AndAlso Not twentysix.Text.EndsWith("_?!Cleared") Then
                twentysix.Text = twentysix.Text & "_?!Cleared"
            End If


            If Billtwentysevenbtn.Text = "Paid" AndAlso Not twentyseven.Text.EndsWith("_?!Cleared") Then
                twentyseven.Text = twentyseven.Text & "_?!Cleared"
            End If


            If Billtwentyeightbtn.Text = "Paid" AndAlso Not twentyeight.Text.EndsWith("_?!Cleared") Then
                twentyeight.Text = twentyeight.Text & "_?!Cleared"
            End If


            ' Each bill becomes `<name> $<A> <B> <C>`, for example name "Rent_?!Cleared", A 850, B
            ' 1 and C "x" give "Rent_?!Cleared $850 1 x". Only single spaces and " $" separate the
            ' parts, and nothing escapes spaces inside the name or C text.
            xRows(0) = one.Text & " $" & oneA.Value & " " & oneB.Value & " " & oneC.Text
            xRows(1) = two.Text & " $" & twoA.Value & " " & twoB.Value & " " & twoC.Text
            xRows(2) = three.Text & " $" & threeA.Value & " " & threeB.Value & " " & threeC.Text
            xRows(3) = four.Text & " $" & fourA.Value & " " & fourB.Value & " " & fourC.Text
            xRows(4) = five.Text & " $" & fiveA.Value & " " & fiveB.Value & " " & fiveC.Text
            xRows(5) = six.Text & " $" & sixA.Value & " " & sixB.Value & " " & sixC.Text
            xRows(6) = seven.Text & " $" & sevenA.Value & " " & sevenB.Value & " " & sevenC.Text
            xRows(7) = eight.Text & " $" & eightA.Value & " " & eightB.Value & " " & eightC.Text
            xRows(8) = nine.Text & " $" & nineA.Value & " " & nineB.Value & " " & nineC.Text
            xRows(9) = ten.Text & " $" & tenA.Value & " " & tenB.Value & " " & tenC.Text
            xRows(10) = eleven.Text & " $" & elevenA.Value & " " & elevenB.Value & " " & elevenC.Text
            xRows(11) = twelve.Text & " $" & twelveA.Value & " " & twelveB.Value & " " & twelveC.Text
            xRows(12) = thirteen.Text & " $" & thirteenA.Value & " " & thirteenB.Value & " " & thirteenC.Text
            xRows(13) = fourteen.Text & " $" & fourteenA.Value & " " & fourteenB.Value & " " & fourteenC.Text
            xRows(14) = fifteen.Text & " $" & fifteenA.Value & " " & fifteenB.Value & " " & fifteenC.Text
            xRows(15) = sixteen.Text & " $" & sixteenA.Value & " " & sixteenB.Value & " " & sixteenC.Text
            xRows(16) = seventeen.Text & " $" & seventeenA.Value & " " & seventeenB.Value & " " & seventeenC.Text
            xRows(17) = eightteen.Text & " $" & eightteenA.Value & " " & eightteenB.Value & " " & eightteenC.Text
            xRows(18) = nineteen.Text & " $" & nineteenA.Value & " " & nineteenB.Value & " " & nineteenC.Text
            xRows(19) = twenty.Text & " $" & twentyA.Value & " " & twentyB.Value & " " & twentyC.Text
            xRows(20) = twentyone.Text & " $" & twentyoneA.Value & " " & twentyoneB.Value & " " & twentyoneC.Text
            xRows(21) = twentytwo.Text & " $" & twentytwoA.Value & " " & twentytwoB.Value & " " & twentytwoC.Text
            xRows(22) = twentythree.Text & " $" & twentythreeA.Value & " " & twentythreeB.Value & " " & twentythreeC.Text
            xRows(23) = twentyfour.Text & " $" & twentyfourA.Value & " " & twentyfourB.Value & " " & twentyfourC.Text
            xRows(24) = twentyfive.Text & " $" & twentyfiveA.Value & " " & twentyfiveB.Value & " " & twentyfiveC.Text
            xRows(25) = twentysix.Text & " $" & twentysixA.Value & " " & twentysixB.Value & " " & twentysixC.Text
            xRows(26) = twentyseven.Text & " $" & twentysevenA.Value & " " & twentysevenB.Value & " " & twentysevenC.Text
            xRows(27) = twentyeight.Text & " $" & twentyeightA.Value & " " & twentyeightB.Value & " " & twentyeightC.Text

            ' One command object carries both the DELETE and the INSERT so that both run under the
            ' same transaction.
            Dim SqlCmd As New OleDbCommand
            ' The delete and the insert are one transaction, so a failed insert leaves the saved
            ' record as it was.
            SqlCmd.Transaction = Form1.cnMain.BeginTransaction()
            ' This inner Try covers only the database work. On failure it restores the database
            ' and DataSet, then rethrows so the outer handlers show the error, and `UpdateData`
            ' and "File Updated" are skipped.
            Try

            ' On an empty table there is nothing to remove, and the save goes straight to the
            ' insert.
            If dsMaster.Tables(xTableName).Rows.Count > 0 Then

                Dim oldrowid As String
                ' The first column is read as the ID before `Delete`, because a row marked Deleted
                ' no longer gives access to its current values.
                oldrowid = dsMaster.Tables(xTableName).Rows(0).Item(0).ToString
                ' Only row 0 is marked Deleted, so `DA.Update` sends a delete for it alone, and
                ' any further rows stay unchanged.
                dsMaster.Tables(xTableName).Rows(0).Delete()

                ' The table name and the ID read from the row are written into the SQL text, so
                ' this command carries no parameters.
                SqlCmd.CommandText = "DELETE FROM [" & xTableName & "] WHERE( ID = " & oldrowid & ")"
                SqlCmd.Connection = Form1.cnMain
                DA.DeleteCommand = SqlCmd
                ' `Update` runs `DeleteCommand` for the Deleted row and then accepts the change,
                ' which removes the row from the DataTable.
                DA.Update(dsMaster, xTableName)

            End If


            ' `NewRow` takes the table's own schema, so the column names set below must exist in
            ' the table.
            Dim rowNew As DataRow = dsMaster.Tables(xTableName).NewRow()

            ' The ID is always "1", so after a save the table holds a single record with ID 1,
            ' whatever ID the removed row had.
            rowNew("ID") = "1"
            rowNew("MonthlyPay1") = income1
            rowNew("MonthlyPay2") = income2
            rowNew("MonthlyPay3") = income3
            rowNew("MonthlyPay4") = income4
            rowNew("Bill1") = xRows(0)
            rowNew("Bill2") = xRows(1)
            rowNew("Bill3") = xRows(2)
            rowNew("Bill4") = xRows(3)
            rowNew("Bill5") = xRows(4)
            rowNew("Bill6") = xRows(5)
            rowNew("Bill7") = xRows(6)
            rowNew("Bill8") = xRows(7)
            rowNew("Bill9") = xRows(8)
            rowNew("Bill10") = xRows(9)
            rowNew("Bill11") = xRows(10)
            rowNew("Bill12") = xRows(11)
            rowNew("Bill13") = xRows(12)
            rowNew("Bill14") = xRows(13)
            rowNew("Bill15") = xRows(14)
            rowNew("Bill16") = xRows(15)
            rowNew("Bill17") = xRows(16)
            rowNew("Bill18") = xRows(17)
            rowNew("Bill19") = xRows(18)
            rowNew("Bill20") = xRows(19)
            rowNew("Bill21") = xRows(20)
            rowNew("Bill22") = xRows(21)
            rowNew("Bill23") = xRows(22)
            rowNew("Bill24") = xRows(23)
            rowNew("Bill25") = xRows(24)
            rowNew("Bill26") = xRows(25)
            rowNew("Bill27") = xRows(26)
            rowNew("Bill28") = xRows(27)


            ' Adding the row puts it in the Added state, which makes the `Update` below send it
            ' through `InsertCommand`.
            dsMaster.Tables(xTableName).Rows.Add(rowNew)
            ' The INSERT names no columns, so the values fill the table's columns in their
            ' physical order: ID, four incomes, then Bill1 to Bill28.
            SqlCmd.CommandText = "INSERT INTO [" & xTableName & "] VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
            ' OleDb binds `?` placeholders by position and ignores the parameter names, so the
            ' order of the adds below must match the column order.
            SqlCmd.Parameters.Clear()
            SqlCmd.Parameters.AddWithValue("?", "1")
            SqlCmd.Parameters.AddWithValue("?", income1)
            SqlCmd.Parameters.AddWithValue("?", income2)
            SqlCmd.Parameters.AddWithValue("?", income3)
            SqlCmd.Parameters.AddWithValue("?", income4)
            ' Parameters are added in index order, so `xRows(0)` goes to Bill1 and `xRows(27)`
            ' goes to Bill28.
            For i As Integer = 0 To 27
                SqlCmd.Parameters.AddWithValue("?", xRows(i))
            Next

            SqlCmd.Connection = Form1.cnMain

            DA.InsertCommand = SqlCmd
            ' The earlier `Update` already accepted the deletion, so this call sends only the
            ' Added row, even though `DeleteCommand` still points at this same command.
            DA.Update(dsMaster, xTableName)
            ' Committing only after both statements succeed makes the delete and insert take
            ' effect together.
            SqlCmd.Transaction.Commit()
            Catch
                ' Rolling back restores the deleted record in the database, but the DataTable has
                ' already lost it and gained the new row, so it is rebuilt next.
                SqlCmd.Transaction.Rollback()
                ' The DataSet is filled again with the record that was kept.
                dsMaster.Clear()
                ' `Fill` reloads the table from the database, bringing back the record kept by the
                ' rollback.
                DA.Fill(dsMaster, xTableName)
                ' `Throw` with no argument rethrows the original exception with its stack trace,
                ' so the outer handlers can report it.
                Throw
            End Try

            ' This runs only after a commit and reloads the sheet from the table just written.
            UpdateData()

            txtMessages.Text = "File Updated"

        Catch ex As ArgumentNullException
            ' This handler treats the exception as no file being open and flags the file label
            ' cleared at the start.
            txtMessages.BackColor = Color.LightYellow
            ErrorProvider1.SetError(lblCurrentFile, "Please Open a file for editing")
            txtMessages.Text = "Error. Please open a file." & vbNewLine &
               ex.ToString
            Exit Sub
        Catch ex As IO.FileNotFoundException
            txtMessages.BackColor = Color.LightYellow
            txtMessages.Text = "File not Found. Please open a file." & vbNewLine &
               ex.ToString
            Exit Sub
        Catch ex As Exception
            ' This handler catches every other error, including those rethrown after a rollback,
            ' and shows the full exception text.
            txtMessages.BackColor = Color.LightYellow
            txtMessages.Text = "Error Detected." & vbNewLine & ex.ToString
            Exit Sub
        End Try
    End Sub


End Class
