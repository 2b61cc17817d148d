' Toggles bills 17 through 23 of the weekly sheet between paid and unpaid, with one click handler
' per bill button. Each handler runs the Calculate handler, reads the bill's cell from row 0 of
' the table named by advancedListFill, and splits it with the listFill pattern into the value,
' one, two and three groups. Paying rebuilds the text with "_?!Cleared" after the description, and
' unpaying cuts those 10 characters back out. The rebuilt text is written through an OleDb UPDATE
' on the shared Form1.cnMain connection. The button label is then flipped and Calculate runs
' again.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions


Partial Public Class BudgetWeekly
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Regex pattern passed to Regex.Matches for each bill cell. Every handler reads the named
    ''' groups value, one, two and three from its matches, so the pattern has to define them.
    ''' </summary>
    Private ReadOnly Property listFill As String
        Get
            Return pattern
        End Get
    End Property
    ''' <summary>
    ''' Table name used in two places: as the key of the DataSet table, and in brackets as the table
    ''' of each UPDATE statement. Both uses therefore name the same table.
    ''' </summary>
    Private ReadOnly Property advancedListFill As String
        Get
            Return fname
        End Get
    End Property
    ''' <summary>
    ''' DataSet holding the bill row. Handlers read row 0 of the advancedListFill table from it,
    ''' then clear it and refill it through dataaddaptBudget.
    ''' </summary>
    Private ReadOnly Property datasetBudget As DataSet
        Get
            Return spr
        End Get
    End Property
    ''' <summary>
    ''' Adapter that reloads datasetBudget under the table name advancedListFill after each Clear.
    ''' </summary>
    Private ReadOnly Property dataaddaptBudget As OleDbDataAdapter
        Get
            Return odaddapter
        End Get
    End Property
    ' SaveWeek saves the sheet, as Calculate does.
    Private ReadOnly SaveWeek As EventHandler = AddressOf btnCalculate_Click

    ''' <summary>
    ''' Flips bill 17 between paid and unpaid. Here e is the sender and o the event arguments, and
    ''' both go unchanged to SaveWeek. The button text holds the state: exactly "UnPaid" takes the
    ''' paying branch, and any other text takes the unpaying branch.
    ''' </summary>
    Private Sub Billseventeenbtn_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles Billseventeenbtn.Click
        Try
            ' Calculate runs once before the cell is read and once more at the end, after the
            ' database has been written.
            SaveWeek(e, o)
            Dim string17 As String = ""
            Dim billaux17 As String = ""
            ' The label flips only after the read and the update, so an exception on the way
            ' leaves the label as it was.
            If Billseventeenbtn.Text = "UnPaid" Then
                ' Column index 21 is Bill17's cell in row 0, and each handler reads column N+4 for
                ' BillN. A change in column order has to move all seven indices together. The
                ' whole cell text is kept in string17 as the match key for the UPDATE.
                string17 = datasetBudget.Tables(advancedListFill).Rows(0)(21).ToString
                ' One UPDATE is issued per match. If the cell yields no match, nothing is written,
                ' but the label below still flips.
                For Each m As Match In Regex.Matches(string17, listFill)
                    Dim total As Group = m.Groups("value")
                    Dim description As Group = m.Groups("one")
                    Dim day As Group = m.Groups("two")
                    Dim type As Group = m.Groups("three")
                    ' Rebuilds the entry with the marker after the description. For example, value
                    ' 500, one Rent, two Mon and three Auto give "Rent_?!Cleared $500 Mon Auto".
                    billaux17 = description.Value & "_?!Cleared " & "$" & total.Value & " " & day.Value & " " & type.Value
                    ' Clear empties every table in the DataSet before Fill reloads the named one.
                    ' string17 was copied out beforehand, so the match key is unaffected.
                    datasetBudget.Clear()
                    dataaddaptBudget.Fill(datasetBudget, advancedListFill)
                    ' OleDb binds the ? placeholders by position and ignores the @ names, so
                    ' newValue has to be added before oldValue. The WHERE clause compares against
                    ' the full original cell text, so only a Bill17 value equal to it changes.
                    ' ExecuteNonQuery needs Form1.cnMain open; if it is not, the call throws and
                    ' the catch reports it.
                    Dim updatecmd As New OleDbCommand(("Update [" & advancedListFill & "] Set Bill17=? where Bill17=?"), Form1.cnMain)
                    updatecmd.Parameters.AddWithValue("@newValue", billaux17)
                    updatecmd.Parameters.AddWithValue("@oldValue", string17)
                    updatecmd.ExecuteNonQuery()

                Next m
                ' Reached only when every read, refill and update above succeeded.
                Billseventeenbtn.Text = "Paid"
            Else
                string17 = datasetBudget.Tables(advancedListFill).Rows(0)(21).ToString
                For Each m As Match In Regex.Matches(string17, listFill)
                    Dim total As Group = m.Groups("value")
                    Dim description As Group = m.Groups("one")
                    Dim day As Group = m.Groups("two")
                    Dim type As Group = m.Groups("three")
                    ' Strips the marker: LastIndexOf finds the last underscore, and Remove drops
                    ' 10 characters from there, which is the length of "_?!Cleared". For
                    ' "Rent_?!Cleared", index 4 leaves "Rent", giving "Rent $500 Mon Auto". With
                    ' no underscore, LastIndexOf returns -1, and fewer than 10 characters from the
                    ' last underscore is too short. Either case makes Remove throw, which the
                    ' catch below handles.
                    billaux17 = description.Value.ToString.Remove(description.Value.ToString.LastIndexOf("_"), 10) & " " & "$" & total.Value & " " & day.Value & " " & type.Value
                    datasetBudget.Clear()
                    dataaddaptBudget.Fill(datasetBudget, advancedListFill)
                    ' Same positional binding as the paying branch: the restored text replaces a
                    ' Bill17 value that exactly equals the cell as read.
                    Dim updatecmd As New OleDbCommand(("Update [" & advancedListFill & "] Set Bill17=? where Bill17=?"), Form1.cnMain)
                    updatecmd.Parameters.AddWithValue("@newValue", billaux17)
                    updatecmd.Parameters.AddWithValue("@oldValue", string17)
                    updatecmd.ExecuteNonQuery()

                Next m
                ' The label returns to "UnPaid", so the next click takes the paying branch again.
                Billseventeenbtn.Text = "UnPaid"
            End If
            ' Runs after the label flip and the database writes, so the Calculate handler sees the
            ' new state.
            SaveWeek(e, o)

        Catch ex As Exception
            ' Shows the full exception text, stack trace included. Updates already executed and
            ' the first Calculate run stay in effect.
            txtMessages.Text = "Error Detected" & ex.ToString
        End Try

    End Sub

    ''' <summary>
    ''' Same toggle for bill 18, reading column 22 and updating Bill18.
    ''' </summary>
    Private Sub Billeightteenbtn_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles Billeightteenbtn.Click
        Try
            SaveWeek(e, o)
            Dim string18 As String = ""
            Dim billaux18 As String = ""
            If Billeightteenbtn.Text = "UnPaid" Then

                ' Index 22 pairs with Bill18 through the offset of 4 used in every handler.
                string18 = datasetBudget.Tables(advancedListFill).Rows(0)(22).ToString
                For Each m As Match In Regex.Matches(string18, listFill)
                    Dim total As Group = m.Groups("value")
                    Dim description As Group = m.Groups("one")
                    Dim day As Group = m.Groups("two")
                    Dim type As Group = m.Groups("three")
                    ' Paid form: the description, then "_?!Cleared ", then "$" and the three
                    ' remaining groups separated by spaces.
                    billaux18 = description.Value & "_?!Cleared " & "$" & total.Value & " " & day.Value & " " & type.Value
                    datasetBudget.Clear()
                    dataaddaptBudget.Fill(datasetBudget, advancedListFill)
                    ' The table name is joined into the SQL text in brackets, while both cell
                    ' values go in as parameters.
                    Dim updatecmd As New OleDbCommand(("Update [" & advancedListFill & "] Set Bill18=? where Bill18=?"), Form1.cnMain)
                    updatecmd.Parameters.AddWithValue("@newValue", billaux18)
                    updatecmd.Parameters.AddWithValue("@oldValue", string18)
                    updatecmd.ExecuteNonQuery()
                Next m
                ' The label flips only after the loop finishes without an exception.
                Billeightteenbtn.Text = "Paid"

            Else
                string18 = datasetBudget.Tables(advancedListFill).Rows(0)(22).ToString
                For Each m As Match In Regex.Matches(string18, listFill)
                    Dim total As Group = m.Groups("value")
                    Dim description As Group = m.Groups("one")
                    Dim day As Group = m.Groups("two")
                    Dim type As Group = m.Groups("three")
                    ' The label text, not the cell, picks this branch. If the cell's description
                    ' lacks the marker while the label reads "Paid", Remove throws and the label
                    ' stays as it was.
                    billaux18 = description.Value.ToString.Remove(description.Value.ToString.LastIndexOf("_"), 10) & " " & "$" & total.Value & " " & day.Value & " " & type.Value
                    datasetBudget.Clear()
                    dataaddaptBudget.Fill(datasetBudget, advancedListFill)
                    Dim updatecmd As New OleDbCommand(("Update [" & advancedListFill & "] Set Bill18=? where Bill18=?"), Form1.cnMain)
                    updatecmd.Parameters.AddWithValue("@newValue", billaux18)
                    updatecmd.Parameters.AddWithValue("@oldValue", string18)
                    updatecmd.ExecuteNonQuery()
                Next m
                Billeightteenbtn.Text = "UnPaid"

            End If
            ' Second Calculate run, after the Bill18 writes.
            SaveWeek(e, o)

        Catch ex As Exception
            ' Reports the error. Writes already done for Bill18 are not rolled back.
            txtMessages.Text = "Error Detected" & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Same toggle for bill 19, reading column 23 and updating Bill19.
    ''' </summary>
    Private Sub Billnineteenbtn_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles Billnineteenbtn.Click
        Try
            SaveWeek(e, o)
            Dim string19 As String = ""
            Dim billaux19 As String = ""
            If Billnineteenbtn.Text = "UnPaid" Then
                ' Index 23 is Bill19's cell, following the offset of 4.
                string19 = datasetBudget.Tables(advancedListFill).Rows(0)(23).ToString
                For Each m As Match In Regex.Matches(string19, listFill)
                    Dim total As Group = m.Groups("value")
                    Dim description As Group = m.Groups("one")
                    Dim day As Group = m.Groups("two")
                    Dim type As Group = m.Groups("three")
                    ' Appends the 10-character marker that the unpaying branch removes again.
                    billaux19 = description.Value & "_?!Cleared " & "$" & total.Value & " " & day.Value & " " & type.Value
                    datasetBudget.Clear()
                    dataaddaptBudget.Fill(datasetBudget, advancedListFill)
                    ' OleDb order matters here too: the new value is bound first, then the old
                    ' value.
                    Dim updatecmd As New OleDbCommand(("Update [" & advancedListFill & "] Set Bill19=? where Bill19=?"), Form1.cnMain)
                    updatecmd.Parameters.AddWithValue("@newValue", billaux19)
                    updatecmd.Parameters.AddWithValue("@oldValue", string19)
                    updatecmd.ExecuteNonQuery()
                Next m
                ' State flips to "Paid" only after the updates succeed.
                Billnineteenbtn.Text = "Paid"
            Else
                string19 = datasetBudget.Tables(advancedListFill).Rows(0)(23).ToString
                For Each m As Match In Regex.Matches(string19, listFill)
                    Dim total As Group = m.Groups("value")
                    Dim description As Group = m.Groups("one")
                    Dim day As Group = m.Groups("two")
                    Dim type As Group = m.Groups("three")
                    ' Removes 10 characters from the last underscore, undoing the marker added in
                    ' the paying branch.
                    billaux19 = description.Value.ToString.Remove(description.Value.ToString.LastIndexOf("_"), 10) & " " & "$" & total.Value & " " & day.Value & " " & type.Value
                    datasetBudget.Clear()
                    dataaddaptBudget.Fill(datasetBudget, advancedListFill)

                    Dim updatecmd As New OleDbCommand(("Update [" & advancedListFill & "] Set Bill19=? where Bill19=?"), Form1.cnMain)
                    updatecmd.Parameters.AddWithValue("@newValue", billaux19)
                    updatecmd.Parameters.AddWithValue("@oldValue", string19)
                    updatecmd.ExecuteNonQuery()
                Next m
                Billnineteenbtn.Text = "UnPaid"
            End If
            ' Calculate runs again after the Bill19 changes.
            SaveWeek(e, o)

        Catch ex As Exception
            txtMessages.Text = "Error Detected" & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Same toggle for bill 20, reading column 24 and updating Bill20.
    ''' </summary>
    Private Sub Billtwentybtn_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles Billtwentybtn.Click
        Try
            SaveWeek(e, o)
            Dim string20 As String = ""
            Dim billaux20 As String = ""
            If Billtwentybtn.Text = "UnPaid" Then

                ' Index 24 is Bill20's cell, four past its bill number.
                string20 = datasetBudget.Tables(advancedListFill).Rows(0)(24).ToString
                For Each m As Match In Regex.Matches(string20, listFill)
                    Dim total As Group = m.Groups("value")
                    Dim description As Group = m.Groups("one")
                    Dim day As Group = m.Groups("two")
                    Dim type As Group = m.Groups("three")
                    ' Builds the paid text, for example "Rent_?!Cleared $500 Mon Auto".
                    billaux20 = description.Value & "_?!Cleared " & "$" & total.Value & " " & day.Value & " " & type.Value
                    datasetBudget.Clear()
                    ' Refill reloads the advancedListFill table before the UPDATE runs.
                    dataaddaptBudget.Fill(datasetBudget, advancedListFill)
                    Dim updatecmd As New OleDbCommand(("Update [" & advancedListFill & "] Set Bill20=? where Bill20=?"), Form1.cnMain)
                    updatecmd.Parameters.AddWithValue("@newValue", billaux20)
                    updatecmd.Parameters.AddWithValue("@oldValue", string20)
                    updatecmd.ExecuteNonQuery()
                Next m
                Billtwentybtn.Text = "Paid"
            Else
                string20 = datasetBudget.Tables(advancedListFill).Rows(0)(24).ToString
                For Each m As Match In Regex.Matches(string20, listFill)
                    Dim total As Group = m.Groups("value")
                    Dim description As Group = m.Groups("one")
                    Dim day As Group = m.Groups("two")
                    Dim type As Group = m.Groups("three")
                    ' For "Rent_?!Cleared", the last underscore is at index 4, so removing 10
                    ' characters leaves "Rent".
                    billaux20 = description.Value.ToString.Remove(description.Value.ToString.LastIndexOf("_"), 10) & " " & "$" & total.Value & " " & day.Value & " " & type.Value
                    datasetBudget.Clear()
                    dataaddaptBudget.Fill(datasetBudget, advancedListFill)

                    Dim updatecmd As New OleDbCommand(("Update [" & advancedListFill & "] Set Bill20=? where Bill20=?"), Form1.cnMain)
                    updatecmd.Parameters.AddWithValue("@newValue", billaux20)
                    updatecmd.Parameters.AddWithValue("@oldValue", string20)
                    updatecmd.ExecuteNonQuery()
                Next m
                Billtwentybtn.Text = "UnPaid"
            End If
            ' Second Calculate run, after the Bill20 writes.
            SaveWeek(e, o)

        Catch ex As Exception
            txtMessages.Text = "Error Detected" & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Same toggle for bill 21, reading column 25 and updating Bill21.
    ''' </summary>
    Private Sub BilltwentyOnebtn_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles BilltwentyOnebtn.Click
        Try
            SaveWeek(e, o)
            Dim string21 As String = ""
            Dim billaux21 As String = ""
            If BilltwentyOnebtn.Text = "UnPaid" Then
                ' Index 25 is Bill21's cell under the offset of 4.
                string21 = datasetBudget.Tables(advancedListFill).Rows(0)(25).ToString
                For Each m As Match In Regex.Matches(string21, listFill)
                    Dim total As Group = m.Groups("value")
                    Dim description As Group = m.Groups("one")
                    Dim day As Group = m.Groups("two")
                    Dim type As Group = m.Groups("three")
                    billaux21 = description.Value & "_?!Cleared " & "$" & total.Value & " " & day.Value & " " & type.Value
                    datasetBudget.Clear()
                    dataaddaptBudget.Fill(datasetBudget, advancedListFill)
                    ' The WHERE clause matches the full original text of Bill21, not a row key.
                    Dim updatecmd As New OleDbCommand(("Update [" & advancedListFill & "] Set Bill21=? where Bill21=?"), Form1.cnMain)
                    updatecmd.Parameters.AddWithValue("@newValue", billaux21)
                    updatecmd.Parameters.AddWithValue("@oldValue", string21)
                    updatecmd.ExecuteNonQuery()
                Next m
                BilltwentyOnebtn.Text = "Paid"
            Else
                ' The unpaying branch reads the same column as the paying one.
                string21 = datasetBudget.Tables(advancedListFill).Rows(0)(25).ToString
                For Each m As Match In Regex.Matches(string21, listFill)
                    Dim total As Group = m.Groups("value")
                    Dim description As Group = m.Groups("one")
                    Dim day As Group = m.Groups("two")
                    Dim type As Group = m.Groups("three")
                    ' Throws if the description has no underscore or fewer than 10 characters from
                    ' its last one; the catch reports it.
                    billaux21 = description.Value.ToString.Remove(description.Value.ToString.LastIndexOf("_"), 10) & " " & "$" & total.Value & " " & day.Value & " " & type.Value
                    datasetBudget.Clear()
                    dataaddaptBudget.Fill(datasetBudget, advancedListFill)

                    Dim updatecmd As New OleDbCommand(("Update [" & advancedListFill & "] Set Bill21=? where Bill21=?"), Form1.cnMain)
                    updatecmd.Parameters.AddWithValue("@newValue", billaux21)
                    updatecmd.Parameters.AddWithValue("@oldValue", string21)
                    updatecmd.ExecuteNonQuery()
                Next m
                BilltwentyOnebtn.Text = "UnPaid"
            End If
            ' Calculate runs again after the Bill21 changes.
            SaveWeek(e, o)

        Catch ex As Exception
            txtMessages.Text = "Error Detected" & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Same toggle for bill 22, reading column 26 and updating Bill22.
    ''' </summary>
    Private Sub Billtwentytwobtn_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles Billtwentytwobtn.Click
        Try
            SaveWeek(e, o)
            Dim string22 As String = ""
            Dim billaux22 As String = ""
            If Billtwentytwobtn.Text = "UnPaid" Then
                ' Index 26 is Bill22's cell under the offset of 4.
                string22 = datasetBudget.Tables(advancedListFill).Rows(0)(26).ToString
                For Each m As Match In Regex.Matches(string22, listFill)
                    Dim total As Group = m.Groups("value")
                    Dim description As Group = m.Groups("one")
                    Dim day As Group = m.Groups("two")
                    Dim type As Group = m.Groups("three")
                    ' Marks the entry paid by placing "_?!Cleared" right after the description.
                    billaux22 = description.Value & "_?!Cleared " & "$" & total.Value & " " & day.Value & " " & type.Value
                    datasetBudget.Clear()
                    dataaddaptBudget.Fill(datasetBudget, advancedListFill)
                    Dim updatecmd As New OleDbCommand(("Update [" & advancedListFill & "] Set Bill22=? where Bill22=?"), Form1.cnMain)
                    updatecmd.Parameters.AddWithValue("@newValue", billaux22)
                    updatecmd.Parameters.AddWithValue("@oldValue", string22)
                    updatecmd.ExecuteNonQuery()

                Next m
                ' "Paid" makes the next click take the unpaying branch.
                Billtwentytwobtn.Text = "Paid"
            Else
                string22 = datasetBudget.Tables(advancedListFill).Rows(0)(26).ToString
                For Each m As Match In Regex.Matches(string22, listFill)
                    Dim total As Group = m.Groups("value")
                    Dim description As Group = m.Groups("one")
                    Dim day As Group = m.Groups("two")
                    Dim type As Group = m.Groups("three")
                    ' Cuts the 10-character marker out of the description, then rebuilds the same
                    ' "$value two three" tail.
                    billaux22 = description.Value.ToString.Remove(description.Value.ToString.LastIndexOf("_"), 10) & " " & "$" & total.Value & " " & day.Value & " " & type.Value
                    datasetBudget.Clear()
                    dataaddaptBudget.Fill(datasetBudget, advancedListFill)

                    Dim updatecmd As New OleDbCommand(("Update [" & advancedListFill & "] Set Bill22=? where Bill22=?"), Form1.cnMain)
                    updatecmd.Parameters.AddWithValue("@newValue", billaux22)
                    updatecmd.Parameters.AddWithValue("@oldValue", string22)
                    updatecmd.ExecuteNonQuery()
                Next m
                Billtwentytwobtn.Text = "UnPaid"
            End If
            ' Second Calculate run, after the Bill22 writes.
            SaveWeek(e, o)

        Catch ex As Exception
            txtMessages.Text = "Error Detected" & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Same toggle for bill 23, the last of the seven, reading column 27 and updating Bill23.
    ''' </summary>
    Private Sub Billtwentythreebtn_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles Billtwentythreebtn.Click
        Try
            SaveWeek(e, o)
            Dim string23 As String = ""
            Dim billaux23 As String = ""
            If Billtwentythreebtn.Text = "UnPaid" Then
                ' Index 27 is Bill23's cell, the highest column these handlers read.
                string23 = datasetBudget.Tables(advancedListFill).Rows(0)(27).ToString
                For Each m As Match In Regex.Matches(string23, listFill)
                    Dim total As Group = m.Groups("value")
                    Dim description As Group = m.Groups("one")
                    Dim day As Group = m.Groups("two")
                    Dim type As Group = m.Groups("three")
                    ' Paid form for Bill23, built like the other six.
                    billaux23 = description.Value & "_?!Cleared " & "$" & total.Value & " " & day.Value & " " & type.Value
                    datasetBudget.Clear()
                    dataaddaptBudget.Fill(datasetBudget, advancedListFill)
                    ' Bill23 is both the column set and the column matched, so only cells holding
                    ' exactly string23 change.
                    Dim updatecmd As New OleDbCommand(("Update [" & advancedListFill & "] Set Bill23=? where Bill23=?"), Form1.cnMain)
                    updatecmd.Parameters.AddWithValue("@newValue", billaux23)
                    updatecmd.Parameters.AddWithValue("@oldValue", string23)
                    updatecmd.ExecuteNonQuery()
                Next m
                Billtwentythreebtn.Text = "Paid"
            Else
                string23 = datasetBudget.Tables(advancedListFill).Rows(0)(27).ToString
                For Each m As Match In Regex.Matches(string23, listFill)
                    Dim total As Group = m.Groups("value")
                    Dim description As Group = m.Groups("one")
                    Dim day As Group = m.Groups("two")
                    Dim type As Group = m.Groups("three")
                    ' Marker removal works as in the other handlers; the 10 here has to stay equal
                    ' to the length of "_?!Cleared".
                    billaux23 = description.Value.ToString.Remove(description.Value.ToString.LastIndexOf("_"), 10) & " " & "$" & total.Value & " " & day.Value & " " & type.Value
                    datasetBudget.Clear()
                    dataaddaptBudget.Fill(datasetBudget, advancedListFill)

                    Dim updatecmd As New OleDbCommand(("Update [" & advancedListFill & "] Set Bill23=? where Bill23=?"), Form1.cnMain)
                    updatecmd.Parameters.AddWithValue("@newValue", billaux23)
                    updatecmd.Parameters.AddWithValue("@oldValue", string23)
                    updatecmd.ExecuteNonQuery()
                Next m
                ' Back to "UnPaid" once the restore updates complete.
                Billtwentythreebtn.Text = "UnPaid"
            End If
            ' Calculate runs again after the Bill23 changes.
            SaveWeek(e, o)

        Catch ex As Exception
            ' Any failure in this handler ends here, leaving the label unchanged and the message
            ' box showing the exception.
            txtMessages.Text = "Error Detected" & ex.ToString
        End Try
    End Sub

End Class
