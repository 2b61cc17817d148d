' Marks the week's bills 3 to 9 as cleared or not cleared by rewriting their cells in the current
' week's table. Each click runs the Calculate handler through w32BQ0 and then reads the bill's
' cell from row 0 of the cached DataSet. Each BillRE match in that cell is rebuilt, either with
' the "_?!Cleared" marker added after the "one" group or with that marker cut back out. The result
' is written back with a parameterized OleDb UPDATE keyed on the cell's old text. Then the button
' caption flips and w32BQ0 runs again, so the caption is the only state that decides which way the
' next click goes.
Option Explicit On
Imports System.Text.RegularExpressions

Partial Public Class BudgetWeekly
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A bill button's caption is also its paid flag. The text "UnPaid" makes the next click add
    ''' the cleared marker and set the caption to "Paid". Any other text, including "Paid", makes
    ''' the click remove the marker and set "UnPaid".
    ''' </summary>
    Friend WithEvents Billsevenbtn As System.Windows.Forms.Button
    Friend WithEvents Billsixbtn As System.Windows.Forms.Button
    Friend WithEvents Billfivebtn As System.Windows.Forms.Button
    Friend WithEvents Billfourbtn As System.Windows.Forms.Button
    Friend WithEvents Billthreebtn As System.Windows.Forms.Button

    ''' <summary>
    ''' Every handler reads the named groups value, one, two and three from each match. A name the
    ''' pattern does not define, or a group that did not take part in the match, gives an empty
    ''' Value, so that part of the rebuilt cell is simply blank.
    ''' </summary>
    Private ReadOnly Property BillRE As String ' The regular expression string...
        Get
            Return pattern
        End Get
    End Property
    ''' <summary>
    ''' Used twice: as the DataTable name inside dsBillapp and as the database table name in each
    ''' UPDATE. In the UPDATE it is concatenated between square brackets, because OleDb parameters
    ''' can carry only values, not table names.
    ''' </summary>
    Private ReadOnly Property selTable As String ' the weekly table name...
        Get
            Return fname
        End Get
    End Property
    ''' <summary>
    ''' The cached copy of the week's table that the handlers read row 0 from. Inside each match
    ''' loop it is cleared and refilled before the UPDATE runs, so it reflects the table as it was
    ''' before that command.
    ''' </summary>
    Private ReadOnly Property dsBillapp As DataSet
        Get
            Return spr
        End Get
    End Property
    ''' <summary>
    ''' Fills dsBillapp under the table name selTable; the handlers use it only for that refill,
    ''' never to write changes back.
    ''' </summary>
    Private ReadOnly Property daBillapp As OleDb.OleDbDataAdapter
        Get
            Return odaddapter
        End Get
    End Property
    ' w32BQ0 saves the sheet, as Calculate does.
    Private ReadOnly w32BQ0 As EventHandler = AddressOf btnCalculate_Click

    ''' <summary>
    ''' Toggles Bill3, which is read from column index 7. The handlers for bills 4 to 9 repeat this
    ''' exact logic with only the button, the column index and the BillN column name changed, so a
    ''' change here has to be copied into all seven.
    ''' </summary>
    Private Sub Billthreebtn_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles Billthreebtn.Click
        ' Any exception leaves the caption unchanged and skips the second w32BQ0 call. It can come
        ' from the calculate call, the row lookup, the marker removal or the database. UPDATEs
        ' that already ran before the failure stay in the table.
        Try
            ' Runs the Calculate click handler with this click's own sender and arguments, before
            ' the cell is read, so the handler works from whatever state that call leaves.
            w32BQ0(e, o)
            Dim records As String = "" ' Holds the Cell records...
            Dim newrecord As String = "" ' Holds the new Cell records...
            If Billthreebtn.Text = "UnPaid" Then
                ' Rows(0) throws if the table holds no rows. A DBNull cell converts to an empty
                ' string, which gives no matches.
                records = dsBillapp.Tables(selTable).Rows(0)(7).ToString ' Holds the current record in the table
                ' If there is no match, no Update runs, but the label still changes after the loop.
                For Each m As Match In Regex.Matches(records, BillRE)
                    Dim sqlWeekBill As String
                    Dim DaGroupV As Group = m.Groups("value")
                    Dim DaGroup1 As Group = m.Groups("one")
                    Dim DaGroup2 As Group = m.Groups("two")
                    Dim DaGroup3 As Group = m.Groups("three")
                    ' Worked example: with one = "Rent", value = "500", two = "a" and three = "b",
                    ' the new text is "Rent_?!Cleared $500 a b". The marker goes straight after
                    ' the "one" text, which is what the other branch later cuts out.
                    newrecord = DaGroup1.Value & "_?!Cleared $" & DaGroupV.Value & " " & DaGroup2.Value & " " & DaGroup3.Value
                    ' The table is cleared first so that Fill reloads it rather than merging rows
                    ' into what is already cached. The records string was captured earlier, so
                    ' this refresh does not change what the WHERE clause compares against.
                    dsBillapp.Clear()
                    daBillapp.Fill(dsBillapp, selTable)
                    ' The row is found by its old Bill3 text, not by a key. Every row in the table
                    ' whose Bill3 equals that text is rewritten, and a row whose text changed
                    ' since records was read is not touched.
                    sqlWeekBill = "Update [" & selTable & "] Set Bill3=? where Bill3=?"
                    Dim daBillcmd As New OleDb.OleDbCommand(sqlWeekBill, Form1.cnMain)
                    ' OleDb binds "?" placeholders by position, not by name. So the new text must
                    ' be added first for SET, and the old text second for WHERE.
                    daBillcmd.Parameters.AddWithValue("?", newrecord)
                    daBillcmd.Parameters.AddWithValue("?", records)
                    ' Needs Form1.cnMain to be open already, because nothing here opens it. If the
                    ' cell holds several matches, the first UPDATE changes the cell, so later
                    ' passes compare against text no longer in that row and report zero rows
                    ' without an error.
                    daBillcmd.ExecuteNonQuery()
                Next
                ' The caption is set only when the loop finishes without throwing, including when
                ' there were no matches at all.
                Billthreebtn.Text = "Paid"
            Else
                ' Reached for any caption other than "UnPaid". The cell is re-read from the cache,
                ' which the first w32BQ0 call may have changed.
                records = dsBillapp.Tables(selTable).Rows(0)(7).ToString ' Holds the current record in the table
                For Each m As Match In Regex.Matches(records, BillRE)
                    Dim DaGroupV As Group = m.Groups("value")
                    Dim DaGroup1 As Group = m.Groups("one")
                    Dim DaGroup2 As Group = m.Groups("two")
                    Dim DaGroup3 As Group = m.Groups("three")
                    Dim sqlWeekBill As String
                    ' Worked example: with one = "Rent_?!Cleared", LastIndexOf("_") is 4, and
                    ' Remove(4, 10) cuts exactly the ten characters "_?!Cleared", leaving "Rent
                    ' $500 a b". If "one" has no underscore, the index is -1; if fewer than ten
                    ' characters follow it, the range is too short. Either way Remove throws and
                    ' the catch shows the error.
                    newrecord = DaGroup1.Value.ToString.Remove(DaGroup1.Value.ToString.LastIndexOf("_"), 10) & " $" & DaGroupV.Value & " " & DaGroup2.Value & " " & DaGroup3.Value
                    dsBillapp.Clear()
                    daBillapp.Fill(dsBillapp, selTable)
                    sqlWeekBill = "Update [" & selTable & "] Set Bill3=? where Bill3=?"
                    Dim daBillcmd As New OleDb.OleDbCommand(sqlWeekBill, Form1.cnMain)
                    daBillcmd.Parameters.AddWithValue("?", newrecord)
                    daBillcmd.Parameters.AddWithValue("?", records)
                    daBillcmd.ExecuteNonQuery()
                Next
                ' The caption goes back to "UnPaid" only after every match was rewritten without
                ' an exception.
                Billthreebtn.Text = "UnPaid"
            End If
            ' This second call comes after the caption change and after all UPDATEs, so the
            ' Calculate handler sees the new cell text.
            w32BQ0(e, o)
        Catch ex As Exception
            ' ex.ToString includes the exception type, message and stack trace. It replaces the
            ' message box text rather than adding to it.
            txtMessages.Text = "Error Detected" & ex.ToString
        End Try

    End Sub
    ''' <summary>
    ''' Same toggle as Billthreebtn_Click, applied to Bill4 at column index 8.
    ''' </summary>
    Private Sub Billfourbtn_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles Billfourbtn.Click
        Try
            w32BQ0(e, o)
            Dim records As String = "" ' Holds the Cell records...
            Dim newrecord As String = "" ' Holds the new Cell records...
            If Billfourbtn.Text = "UnPaid" Then
                ' Index 8 is Bill4: each bill's index is its number plus 4, from Bill3 at 7 to
                ' Bill9 at 13.
                records = dsBillapp.Tables(selTable).Rows(0)(8).ToString ' Holds the current record in the table
                For Each m As Match In Regex.Matches(records, BillRE)
                    Dim DaGroupV As Group = m.Groups("value")
                    Dim DaGroup1 As Group = m.Groups("one")
                    Dim DaGroup2 As Group = m.Groups("two")
                    Dim DaGroup3 As Group = m.Groups("three")
                    Dim sqlWeekBill As String
                    newrecord = DaGroup1.Value & "_?!Cleared $" & DaGroupV.Value & " " & DaGroup2.Value & " " & DaGroup3.Value
                    dsBillapp.Clear()
                    daBillapp.Fill(dsBillapp, selTable)
                    ' Both the SET and the WHERE column have to name Bill4, matching column index
                    ' 8. Otherwise the old text from one bill would be looked up in another bill's
                    ' column.
                    sqlWeekBill = "Update [" & selTable & "] Set Bill4=? where Bill4=?"
                    Dim daBillcmd As New OleDb.OleDbCommand(sqlWeekBill, Form1.cnMain)
                    daBillcmd.Parameters.AddWithValue("?", newrecord)
                    daBillcmd.Parameters.AddWithValue("?", records)
                    daBillcmd.ExecuteNonQuery()
                Next
                Billfourbtn.Text = "Paid"
            Else
                records = dsBillapp.Tables(selTable).Rows(0)(8).ToString ' Holds the current record in the table
                For Each m As Match In Regex.Matches(records, BillRE)
                    Dim DaGroupV As Group = m.Groups("value")
                    Dim DaGroup1 As Group = m.Groups("one")
                    Dim DaGroup2 As Group = m.Groups("two")
                    Dim DaGroup3 As Group = m.Groups("three")
                    Dim sqlWeekBill As String
                    ' Strips the ten-character marker from the last underscore in "one". An
                    ' underscore that belongs to the bill's own name is kept, because only the
                    ' last one is cut.
                    newrecord = DaGroup1.Value.ToString.Remove(DaGroup1.Value.ToString.LastIndexOf("_"), 10) & " $" & DaGroupV.Value & " " & DaGroup2.Value & " " & DaGroup3.Value
                    dsBillapp.Clear()
                    daBillapp.Fill(dsBillapp, selTable)
                    sqlWeekBill = "Update [" & selTable & "] Set Bill4=? where Bill4=?"
                    Dim daBillcmd As New OleDb.OleDbCommand(sqlWeekBill, Form1.cnMain)
                    daBillcmd.Parameters.AddWithValue("?", newrecord)
                    daBillcmd.Parameters.AddWithValue("?", records)
                    daBillcmd.ExecuteNonQuery()
                Next
                Billfourbtn.Text = "UnPaid"
            End If
            w32BQ0(e, o)
        Catch ex As Exception
            txtMessages.Text = "Error Detected" & ex.ToString
        End Try

    End Sub
    ''' <summary>
    ''' Same toggle for Bill5, read from column index 9.
    ''' </summary>
    Private Sub Billfivebtn_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles Billfivebtn.Click
        Try
            w32BQ0(e, o)
            Dim records As String = "" ' Holds the Cell records...
            Dim newrecord As String = "" ' Holds the new Cell records...
            If Billfivebtn.Text = "UnPaid" Then
                records = dsBillapp.Tables(selTable).Rows(0)(9).ToString ' Holds the current record in the table
                For Each m As Match In Regex.Matches(records, BillRE)
                    Dim DaGroupV As Group = m.Groups("value")
                    Dim DaGroup1 As Group = m.Groups("one")
                    Dim DaGroup2 As Group = m.Groups("two")
                    Dim DaGroup3 As Group = m.Groups("three")
                    Dim sqlWeekBill As String
                    newrecord = DaGroup1.Value & "_?!Cleared $" & DaGroupV.Value & " " & DaGroup2.Value & " " & DaGroup3.Value
                    dsBillapp.Clear()
                    daBillapp.Fill(dsBillapp, selTable)
                    ' The SQL names Bill5 while the read uses index 9; both must change together
                    ' if the column order of the table changes.
                    sqlWeekBill = "Update [" & selTable & "] Set Bill5=? where Bill5=?"
                    Dim daBillcmd As New OleDb.OleDbCommand(sqlWeekBill, Form1.cnMain)
                    daBillcmd.Parameters.AddWithValue("?", newrecord)
                    daBillcmd.Parameters.AddWithValue("?", records)
                    daBillcmd.ExecuteNonQuery()
                Next
                Billfivebtn.Text = "Paid"
            Else
                records = dsBillapp.Tables(selTable).Rows(0)(9).ToString ' Holds the current record in the table
                For Each m As Match In Regex.Matches(records, BillRE)
                    Dim DaGroupV As Group = m.Groups("value")
                    Dim DaGroup1 As Group = m.Groups("one")
                    Dim DaGroup2 As Group = m.Groups("two")
                    Dim DaGroup3 As Group = m.Groups("three")
                    Dim sqlWeekBill As String
                    ' Relies on "one" ending with the exact "_?!Cleared" text that the other
                    ' branch appends. A cell edited by hand into another form makes Remove cut the
                    ' wrong characters or throw.
                    newrecord = DaGroup1.Value.ToString.Remove(DaGroup1.Value.ToString.LastIndexOf("_"), 10) & " $" & DaGroupV.Value & " " & DaGroup2.Value & " " & DaGroup3.Value
                    dsBillapp.Clear()
                    daBillapp.Fill(dsBillapp, selTable)
                    sqlWeekBill = "Update [" & selTable & "] Set Bill5=? where Bill5=?"
                    Dim daBillcmd As New OleDb.OleDbCommand(sqlWeekBill, Form1.cnMain)
                    daBillcmd.Parameters.AddWithValue("?", newrecord)
                    daBillcmd.Parameters.AddWithValue("?", records)
                    daBillcmd.ExecuteNonQuery()
                Next
                Billfivebtn.Text = "UnPaid"
            End If
            w32BQ0(e, o)
        Catch ex As Exception
            txtMessages.Text = "Error Detected" & ex.ToString
        End Try

    End Sub
    ''' <summary>
    ''' Same toggle for Bill6, read from column index 10.
    ''' </summary>
    Private Sub Billsixbtn_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles Billsixbtn.Click
        Try
            w32BQ0(e, o)
            Dim records As String = "" ' Holds the Cell records...
            Dim newrecord As String = "" ' Holds the new Cell records...
            If Billsixbtn.Text = "UnPaid" Then
                records = dsBillapp.Tables(selTable).Rows(0)(10).ToString ' Holds the current record in the table
                For Each m As Match In Regex.Matches(records, BillRE)
                    Dim DaGroupV As Group = m.Groups("value")
                    Dim DaGroup1 As Group = m.Groups("one")
                    Dim DaGroup2 As Group = m.Groups("two")
                    Dim DaGroup3 As Group = m.Groups("three")
                    Dim sqlWeekBill As String
                    newrecord = DaGroup1.Value & "_?!Cleared $" & DaGroupV.Value & " " & DaGroup2.Value & " " & DaGroup3.Value
                    ' Reloads the whole week's table on every match, so a cell with several
                    ' matches does several full refills.
                    dsBillapp.Clear()
                    daBillapp.Fill(dsBillapp, selTable)
                    sqlWeekBill = "Update [" & selTable & "] Set Bill6=? where Bill6=?"
                    Dim daBillcmd As New OleDb.OleDbCommand(sqlWeekBill, Form1.cnMain)
                    daBillcmd.Parameters.AddWithValue("?", newrecord)
                    daBillcmd.Parameters.AddWithValue("?", records)
                    daBillcmd.ExecuteNonQuery()
                Next
                Billsixbtn.Text = "Paid"
            Else
                records = dsBillapp.Tables(selTable).Rows(0)(10).ToString ' Holds the current record in the table
                For Each m As Match In Regex.Matches(records, BillRE)
                    Dim DaGroupV As Group = m.Groups("value")
                    Dim DaGroup1 As Group = m.Groups("one")
                    Dim DaGroup2 As Group = m.Groups("two")
                    Dim DaGroup3 As Group = m.Groups("three")
                    Dim sqlWeekBill As String
                    ' With a cleared cell whose "one" is "Gas_?!Cleared", the last underscore is
                    ' at index 3. Removing ten characters from there leaves "Gas" before " $" and
                    ' the amount.
                    newrecord = DaGroup1.Value.ToString.Remove(DaGroup1.Value.ToString.LastIndexOf("_"), 10) & " $" & DaGroupV.Value & " " & DaGroup2.Value & " " & DaGroup3.Value
                    dsBillapp.Clear()
                    daBillapp.Fill(dsBillapp, selTable)
                    sqlWeekBill = "Update [" & selTable & "] Set Bill6=? where Bill6=?"
                    Dim daBillcmd As New OleDb.OleDbCommand(sqlWeekBill, Form1.cnMain)
                    daBillcmd.Parameters.AddWithValue("?", newrecord)
                    daBillcmd.Parameters.AddWithValue("?", records)
                    daBillcmd.ExecuteNonQuery()
                Next
                Billsixbtn.Text = "UnPaid"
            End If
            w32BQ0(e, o)
        Catch ex As Exception
            txtMessages.Text = "Error Detected" & ex.ToString
        End Try

    End Sub
    ''' <summary>
    ''' Same toggle for Bill7, read from column index 11.
    ''' </summary>
    Private Sub Billsevenbtn_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles Billsevenbtn.Click
        Try
            w32BQ0(e, o)
            Dim records As String = "" ' Holds the Cell records...
            Dim newrecord As String = "" ' Holds the new Cell records...
            If Billsevenbtn.Text = "UnPaid" Then
                records = dsBillapp.Tables(selTable).Rows(0)(11).ToString ' Holds the current record in the table
                For Each m As Match In Regex.Matches(records, BillRE)
                    Dim DaGroupV As Group = m.Groups("value")
                    Dim DaGroup1 As Group = m.Groups("one")
                    Dim DaGroup2 As Group = m.Groups("two")
                    Dim DaGroup3 As Group = m.Groups("three")
                    Dim sqlWeekBill As String
                    newrecord = DaGroup1.Value & "_?!Cleared $" & DaGroupV.Value & " " & DaGroup2.Value & " " & DaGroup3.Value
                    dsBillapp.Clear()
                    daBillapp.Fill(dsBillapp, selTable)
                    ' The table name comes from selTable, and the UPDATE applies to every row in
                    ' that table holding the old Bill7 text.
                    sqlWeekBill = "Update [" & selTable & "] Set Bill7=? where Bill7=?"
                    Dim daBillcmd As New OleDb.OleDbCommand(sqlWeekBill, Form1.cnMain)
                    daBillcmd.Parameters.AddWithValue("?", newrecord)
                    daBillcmd.Parameters.AddWithValue("?", records)
                    daBillcmd.ExecuteNonQuery()
                Next
                ' If the regex finds nothing, the caption still becomes "Paid" even though the
                ' cell was not rewritten.
                Billsevenbtn.Text = "Paid"
            Else
                records = dsBillapp.Tables(selTable).Rows(0)(11).ToString ' Holds the current record in the table
                For Each m As Match In Regex.Matches(records, BillRE)
                    Dim DaGroupV As Group = m.Groups("value")
                    Dim DaGroup1 As Group = m.Groups("one")
                    Dim DaGroup2 As Group = m.Groups("two")
                    Dim DaGroup3 As Group = m.Groups("three")
                    Dim sqlWeekBill As String
                    newrecord = DaGroup1.Value.ToString.Remove(DaGroup1.Value.ToString.LastIndexOf("_"), 10) & " $" & DaGroupV.Value & " " & DaGroup2.Value & " " & DaGroup3.Value
                    dsBillapp.Clear()
                    daBillapp.Fill(dsBillapp, selTable)
                    sqlWeekBill = "Update [" & selTable & "] Set Bill7=? where Bill7=?"
                    Dim daBillcmd As New OleDb.OleDbCommand(sqlWeekBill, Form1.cnMain)
                    daBillcmd.Parameters.AddWithValue("?", newrecord)
                    daBillcmd.Parameters.AddWithValue("?", records)
                    daBillcmd.ExecuteNonQuery()
                Next
                Billsevenbtn.Text = "UnPaid"
            End If
            w32BQ0(e, o)
        Catch ex As Exception
            txtMessages.Text = "Error Detected" & ex.ToString
        End Try

    End Sub
    ''' <summary>
    ''' Same toggle for Bill8, read from column index 12.
    ''' </summary>
    Private Sub Billeightbtn_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles Billeightbtn.Click
        Try
            w32BQ0(e, o)
            Dim records As String = "" ' Holds the Cell records...
            Dim newrecord As String = "" ' Holds the new Cell records...
            If Billeightbtn.Text = "UnPaid" Then
                records = dsBillapp.Tables(selTable).Rows(0)(12).ToString ' Holds the current record in the table
                For Each m As Match In Regex.Matches(records, BillRE)
                    Dim DaGroupV As Group = m.Groups("value")
                    Dim DaGroup1 As Group = m.Groups("one")
                    Dim DaGroup2 As Group = m.Groups("two")
                    Dim DaGroup3 As Group = m.Groups("three")
                    Dim sqlWeekBill As String
                    newrecord = DaGroup1.Value & "_?!Cleared $" & DaGroupV.Value & " " & DaGroup2.Value & " " & DaGroup3.Value
                    dsBillapp.Clear()
                    daBillapp.Fill(dsBillapp, selTable)
                    ' New text and old text are passed as parameters, so quotes or dollar signs in
                    ' a bill's text need no escaping in the SQL.
                    sqlWeekBill = "Update [" & selTable & "] Set Bill8=? where Bill8=?"
                    Dim daBillcmd As New OleDb.OleDbCommand(sqlWeekBill, Form1.cnMain)
                    daBillcmd.Parameters.AddWithValue("?", newrecord)
                    daBillcmd.Parameters.AddWithValue("?", records)
                    daBillcmd.ExecuteNonQuery()
                Next
                Billeightbtn.Text = "Paid"
            Else
                records = dsBillapp.Tables(selTable).Rows(0)(12).ToString ' Holds the current record in the table
                For Each m As Match In Regex.Matches(records, BillRE)
                    Dim DaGroupV As Group = m.Groups("value")
                    Dim DaGroup1 As Group = m.Groups("one")
                    Dim DaGroup2 As Group = m.Groups("two")
                    Dim DaGroup3 As Group = m.Groups("three")
                    Dim sqlWeekBill As String
                    ' The " $" added back here, together with the value group, rebuilds the plain
                    ' form that the "UnPaid" branch of this handler expects to mark again.
                    newrecord = DaGroup1.Value.ToString.Remove(DaGroup1.Value.ToString.LastIndexOf("_"), 10) & " $" & DaGroupV.Value & " " & DaGroup2.Value & " " & DaGroup3.Value
                    dsBillapp.Clear()
                    daBillapp.Fill(dsBillapp, selTable)
                    sqlWeekBill = "Update [" & selTable & "] Set Bill8=? where Bill8=?"
                    Dim daBillcmd As New OleDb.OleDbCommand(sqlWeekBill, Form1.cnMain)
                    daBillcmd.Parameters.AddWithValue("?", newrecord)
                    daBillcmd.Parameters.AddWithValue("?", records)
                    daBillcmd.ExecuteNonQuery()
                Next
                Billeightbtn.Text = "UnPaid"
            End If
            w32BQ0(e, o)
        Catch ex As Exception
            txtMessages.Text = "Error Detected" & ex.ToString
        End Try

    End Sub
    ''' <summary>
    ''' Same toggle for Bill9, the highest bill here, read from column index 13.
    ''' </summary>
    Private Sub Billninebtn_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles Billninebtn.Click
        Try
            w32BQ0(e, o)
            Dim records As String = "" ' Holds the Cell records...
            Dim newrecord As String = "" ' Holds the new Cell records...
            If Billninebtn.Text = "UnPaid" Then
                ' Index 13 is the last bill column these handlers read; a table with fewer columns
                ' throws here and the catch reports it.
                records = dsBillapp.Tables(selTable).Rows(0)(13).ToString ' Holds the current record in the table
                For Each m As Match In Regex.Matches(records, BillRE)
                    Dim DaGroupV As Group = m.Groups("value")
                    Dim DaGroup1 As Group = m.Groups("one")
                    Dim DaGroup2 As Group = m.Groups("two")
                    Dim DaGroup3 As Group = m.Groups("three")
                    Dim sqlWeekBill As String
                    newrecord = DaGroup1.Value & "_?!Cleared $" & DaGroupV.Value & " " & DaGroup2.Value & " " & DaGroup3.Value
                    dsBillapp.Clear()
                    daBillapp.Fill(dsBillapp, selTable)
                    sqlWeekBill = "Update [" & selTable & "] Set Bill9=? where Bill9=?"
                    Dim daBillcmd As New OleDb.OleDbCommand(sqlWeekBill, Form1.cnMain)
                    daBillcmd.Parameters.AddWithValue("?", newrecord)
                    daBillcmd.Parameters.AddWithValue("?", records)
                    daBillcmd.ExecuteNonQuery()
                Next
                ' The caption now means the cell carries the cleared marker, so the next click
                ' takes the branch that removes it.
                Billninebtn.Text = "Paid"
            Else
                records = dsBillapp.Tables(selTable).Rows(0)(13).ToString ' Holds the current record in the table
                For Each m As Match In Regex.Matches(records, BillRE)
                    Dim DaGroupV As Group = m.Groups("value")
                    Dim DaGroup1 As Group = m.Groups("one")
                    Dim DaGroup2 As Group = m.Groups("two")
                    Dim DaGroup3 As Group = m.Groups("three")
                    Dim sqlWeekBill As String
                    newrecord = DaGroup1.Value.ToString.Remove(DaGroup1.Value.ToString.LastIndexOf("_"), 10) & " $" & DaGroupV.Value & " " & DaGroup2.Value & " " & DaGroup3.Value
                    dsBillapp.Clear()
                    daBillapp.Fill(dsBillapp, selTable)
                    ' SET and WHERE both name Bill9, so this command never writes into another
                    ' bill's column.
                    sqlWeekBill = "Update [" & selTable & "] Set Bill9=? where Bill9=?"
                    Dim daBillcmd As New OleDb.OleDbCommand(sqlWeekBill, Form1.cnMain)
                    daBillcmd.Parameters.AddWithValue("?", newrecord)
                    daBillcmd.Parameters.AddWithValue("?", records)
                    daBillcmd.ExecuteNonQuery()
                Next
                Billninebtn.Text = "UnPaid"
            End If
            ' Runs only when every step above succeeded, keeping the order: calculate, rewrite the
            ' cells, set the caption, calculate again.
            w32BQ0(e, o)
        Catch ex As Exception
            txtMessages.Text = "Error Detected" & ex.ToString
        End Try

    End Sub
End Class
