' Seven click handlers switch bills ten to sixteen in the weekly budget table named by fname
' between a paid and an unpaid form. Each handler reads its bill's text from row 0 of the spr
' DataSet table and splits it with the shared regex pattern. It then adds or strips a "_?!Cleared"
' marker and writes the new text back with an OleDb UPDATE on Form1.cnMain. The button caption
' holds the state, and btnCalculate_Click runs before and after each switch. Any exception is
' shown in txtMessages instead of being raised to the caller.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Partial Public Class BudgetWeekly
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bill10 is read from column index 14 of row 0, and every handler in this class uses the same
    ''' offset: BillN sits at index N + 4, so Bill16 is at 20. The first parameter is the sender,
    ''' and both arguments are passed on unchanged to btnCalculate_Click.
    ''' </summary>
    Private Sub Billtenbtn_Click(ByVal e As Object, ByVal o As System.EventArgs) Handles Billtenbtn.Click
        Try
            ' Runs before row 0 of spr is read, and again at the end, after the UPDATE has been
            ' executed.
            btnCalculate_Click(e, o)
            Dim g2 As String = ""
            Dim g5 As String = ""
            ' The caption is the only state this handler checks. "UnPaid" selects the branch that
            ' adds the marker, and any other caption selects the branch that strips it.
            If Billtenbtn.Text = "UnPaid" Then
                ' Rows(0) throws if the table has no rows, and the Catch below reports it.
                ' ToString turns a DBNull cell into an empty string, and whether pattern matches
                ' that string decides if the loop runs.
                g2 = spr.Tables(fname).Rows(0).Item(14).ToString
                ' pattern must define the groups value, one, two and three, and a group it lacks
                ' yields an empty string. With no match the loop is skipped and nothing is
                ' written, though the caption still switches after the loop.
                For Each m As Match In Regex.Matches(g2, pattern)
                    Dim pre As Group = m.Groups("value")
                    Dim pre1 As Group = m.Groups("one")
                    Dim pre2 As Group = m.Groups("two")
                    Dim pre3 As Group = m.Groups("three")
                    ' Only the four groups are kept, joined by single spaces, so text that pattern
                    ' does not capture is dropped. E.g. one "Rent", value "500", two "a", three
                    ' "b" gives "Rent_?!Cleared $500 a b".
                    g5 = pre1.Value + "_?!Cleared $" + pre.Value + " " + pre2.Value + " " + pre3.Value
                    ' The DataSet is cleared and refilled before the UPDATE is executed, so spr
                    ' holds the table as it was before this change, not after it.
                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    ' A table name cannot be a parameter, so fname is joined into the SQL text. The
                    ' WHERE clause changes every row whose Bill10 equals g2, not only row 0.
                    Dim abn As New OleDbCommand("Update [" + fname + "] Set Bill10=? where Bill10=?", Form1.cnMain)
                    ' OleDb binds ? placeholders by position and ignores these names. The new
                    ' value must be added first for Set, then the old value for Where; swapping
                    ' the two calls would swap the roles.
                    abn.Parameters.AddWithValue("@newvalue", g5)
                    abn.Parameters.AddWithValue("@oldvalue", g2)
                    ' g2 stays fixed across iterations. If pattern matches more than once, the
                    ' first UPDATE already replaces g2, so later iterations match no rows unless
                    ' g5 happens to equal g2. Only the last g5 built would then be lost.
                    abn.ExecuteNonQuery()
                Next
                ' Set only after the loop, so an exception inside it leaves the caption unchanged.
                Billtenbtn.Text = "Paid"
            Else
                ' Same cell as the UnPaid branch, read from spr as it stands when this branch
                ' starts.
                g2 = spr.Tables(fname).Rows(0).Item(14).ToString
                For Each m As Match In Regex.Matches(g2, pattern)
                    Dim pre As Group = m.Groups("value")
                    Dim pre1 As Group = m.Groups("one")
                    Dim pre2 As Group = m.Groups("two")
                    Dim pre3 As Group = m.Groups("three")
                    ' Removes ten characters from the last underscore in the one group, which is
                    ' the length of "_?!Cleared", and uses a plain " $" separator. E.g. one
                    ' "Rent_?!Cleared" has its last underscore at 4, and Remove(4, 10) leaves
                    ' "Rent", giving "Rent $500 a b". With no underscore, LastIndexOf gives -1; if
                    ' fewer than ten characters follow it, Remove throws
                    ' ArgumentOutOfRangeException, which the Catch reports.
                    g5 = pre1.Value.ToString.Remove(pre1.Value.ToString.LastIndexOf("_"), 10) + " $" + pre.Value + " " + pre2.Value + " " + pre3.Value

                    ' Refreshes spr before the write, as in the UnPaid branch.
                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    ' The table name is joined in as text, and both values go through the
                    ' positional parameters below.
                    Dim abn As New OleDbCommand("Update [" + fname + "] Set Bill10=? where Bill10=?", Form1.cnMain)
                    abn.Parameters.AddWithValue("@newvalue", g5)
                    abn.Parameters.AddWithValue("@oldvalue", g2)
                    abn.ExecuteNonQuery()
                Next
                ' Any caption other than "UnPaid" ends here as "UnPaid", so the next click takes
                ' the marking branch.
                Billtenbtn.Text = "UnPaid"
            End If
            ' Runs again only when no exception occurred; after a failure the Catch runs instead.
            btnCalculate_Click(e, o)
        Catch ex As Exception
            ' ex.ToString includes the exception type, message and stack trace. Any UPDATE already
            ' executed before the failure remains in the database.
            txtMessages.Text = "Error Detected" + ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the Bill10 handler, but for Bill11, read from column index 15.
    ''' </summary>
    Private Sub Billelevenbtn_Click(ByVal e As Object, ByVal o As System.EventArgs) Handles Billelevenbtn.Click
        Try
            btnCalculate_Click(e, o)
            Dim g2 As String = ""
            Dim g5 As String = ""
            If Billelevenbtn.Text = "UnPaid" Then
                ' The index must name the same bill as the SQL column below. Otherwise the WHERE
                ' value comes from another bill and matches nothing.
                g2 = spr.Tables(fname).Rows(0).Item(15).ToString
                For Each m As Match In Regex.Matches(g2, pattern)
                    Dim pre As Group = m.Groups("value")
                    Dim pre1 As Group = m.Groups("one")
                    Dim pre2 As Group = m.Groups("two")
                    Dim pre3 As Group = m.Groups("three")
                    g5 = pre1.Value + "_?!Cleared $" + pre.Value + " " + pre2.Value + " " + pre3.Value
                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    ' Bill11 appears in both Set and Where, so only that column changes, in every
                    ' row that holds g2.
                    Dim abn As New OleDbCommand("Update [" + fname + "] Set Bill11=? where Bill11=?", Form1.cnMain)
                    abn.Parameters.AddWithValue("@newvalue", g5)
                    abn.Parameters.AddWithValue("@oldvalue", g2)
                    abn.ExecuteNonQuery()
                Next
                Billelevenbtn.Text = "Paid"
            Else
                g2 = spr.Tables(fname).Rows(0).Item(15).ToString
                For Each m As Match In Regex.Matches(g2, pattern)
                    Dim pre As Group = m.Groups("value")
                    Dim pre1 As Group = m.Groups("one")
                    Dim pre2 As Group = m.Groups("two")
                    Dim pre3 As Group = m.Groups("three")
                    ' Strips the marker as in Bill10, so the one group must contain an underscore
                    ' followed by at least ten characters.
                    g5 = pre1.Value.ToString.Remove(pre1.Value.ToString.LastIndexOf("_"), 10) + " $" + pre.Value + " " + pre2.Value + " " + pre3.Value

                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    Dim abn As New OleDbCommand("Update [" + fname + "] Set Bill11=? where Bill11=?", Form1.cnMain)
                    abn.Parameters.AddWithValue("@newvalue", g5)
                    abn.Parameters.AddWithValue("@oldvalue", g2)
                    abn.ExecuteNonQuery()
                Next
                Billelevenbtn.Text = "UnPaid"
            End If
            btnCalculate_Click(e, o)
        Catch ex As Exception
            txtMessages.Text = "Error Detected" + ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Handles Bill12, read from column index 16, with the same marking and stripping steps.
    ''' </summary>
    Private Sub Billtwelvebtn_Click(ByVal e As Object, ByVal o As System.EventArgs) Handles Billtwelvebtn.Click
        Try
            btnCalculate_Click(e, o)
            Dim g2 As String = ""
            Dim g5 As String = ""
            If Billtwelvebtn.Text = "UnPaid" Then
                ' Column index 16 pairs with Bill12 in the UPDATE text below.
                g2 = spr.Tables(fname).Rows(0).Item(16).ToString
                For Each m As Match In Regex.Matches(g2, pattern)
                    Dim pre As Group = m.Groups("value")
                    Dim pre1 As Group = m.Groups("one")
                    Dim pre2 As Group = m.Groups("two")
                    Dim pre3 As Group = m.Groups("three")
                    g5 = pre1.Value + "_?!Cleared $" + pre.Value + " " + pre2.Value + " " + pre3.Value
                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    ' Clear and Fill above run before this command, so spr does not yet show the
                    ' new Bill12 value.
                    Dim abn As New OleDbCommand("Update [" + fname + "] Set Bill12=? where Bill12=?", Form1.cnMain)
                    abn.Parameters.AddWithValue("@newvalue", g5)
                    abn.Parameters.AddWithValue("@oldvalue", g2)
                    abn.ExecuteNonQuery()
                Next
                Billtwelvebtn.Text = "Paid"
            Else
                g2 = spr.Tables(fname).Rows(0).Item(16).ToString
                For Each m As Match In Regex.Matches(g2, pattern)
                    Dim pre As Group = m.Groups("value")
                    Dim pre1 As Group = m.Groups("one")
                    Dim pre2 As Group = m.Groups("two")
                    Dim pre3 As Group = m.Groups("three")
                    ' Example: one "Gas_?!Cleared", value "40", two "x", three "y". The underscore
                    ' is at 3, and Remove(3, 10) leaves "Gas", giving "Gas $40 x y".
                    g5 = pre1.Value.ToString.Remove(pre1.Value.ToString.LastIndexOf("_"), 10) + " $" + pre.Value + " " + pre2.Value + " " + pre3.Value

                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    Dim abn As New OleDbCommand("Update [" + fname + "] Set Bill12=? where Bill12=?", Form1.cnMain)
                    abn.Parameters.AddWithValue("@newvalue", g5)
                    abn.Parameters.AddWithValue("@oldvalue", g2)
                    abn.ExecuteNonQuery()
                Next
                Billtwelvebtn.Text = "UnPaid"
            End If
            btnCalculate_Click(e, o)
        Catch ex As Exception
            txtMessages.Text = "Error Detected" + ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Handles Bill13, read from column index 17.
    ''' </summary>
    Private Sub Billthirteenbtn_Click(ByVal e As Object, ByVal o As System.EventArgs) Handles Billthirteenbtn.Click
        Try
            btnCalculate_Click(e, o)
            Dim g2 As String = ""
            Dim g5 As String = ""
            If Billthirteenbtn.Text = "UnPaid" Then
                ' A second click while the first is still running cannot happen on the UI thread.
                ' Each click therefore reads the caption set by the previous one.
                g2 = spr.Tables(fname).Rows(0).Item(17).ToString
                For Each m As Match In Regex.Matches(g2, pattern)
                    Dim pre As Group = m.Groups("value")
                    Dim pre1 As Group = m.Groups("one")
                    Dim pre2 As Group = m.Groups("two")
                    Dim pre3 As Group = m.Groups("three")
                    g5 = pre1.Value + "_?!Cleared $" + pre.Value + " " + pre2.Value + " " + pre3.Value
                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    ' Parameter order again follows the ? order: new value, then old value.
                    Dim abn As New OleDbCommand("Update [" + fname + "] Set Bill13=? where Bill13=?", Form1.cnMain)
                    abn.Parameters.AddWithValue("@newvalue", g5)
                    abn.Parameters.AddWithValue("@oldvalue", g2)
                    abn.ExecuteNonQuery()
                Next
                Billthirteenbtn.Text = "Paid"
            Else
                g2 = spr.Tables(fname).Rows(0).Item(17).ToString
                For Each m As Match In Regex.Matches(g2, pattern)
                    Dim pre As Group = m.Groups("value")
                    Dim pre1 As Group = m.Groups("one")
                    Dim pre2 As Group = m.Groups("two")
                    Dim pre3 As Group = m.Groups("three")
                    ' Strips the marker the UnPaid branch adds. Text written by hand without it
                    ' may throw here and is reported in txtMessages.
                    g5 = pre1.Value.ToString.Remove(pre1.Value.ToString.LastIndexOf("_"), 10) + " $" + pre.Value + " " + pre2.Value + " " + pre3.Value

                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    Dim abn As New OleDbCommand("Update [" + fname + "] Set Bill13=? where Bill13=?", Form1.cnMain)
                    abn.Parameters.AddWithValue("@newvalue", g5)
                    abn.Parameters.AddWithValue("@oldvalue", g2)
                    abn.ExecuteNonQuery()
                Next
                Billthirteenbtn.Text = "UnPaid"
            End If
            btnCalculate_Click(e, o)
        Catch ex As Exception
            txtMessages.Text = "Error Detected" + ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Handles Bill14, read from column index 18.
    ''' </summary>
    Private Sub Billfourteenbtn_Click(ByVal e As Object, ByVal o As System.EventArgs) Handles Billfourteenbtn.Click
        Try
            btnCalculate_Click(e, o)
            Dim g2 As String = ""
            Dim g5 As String = ""
            If Billfourteenbtn.Text = "UnPaid" Then
                ' Column index 18 pairs with Bill14 in the UPDATE text.
                g2 = spr.Tables(fname).Rows(0).Item(18).ToString
                For Each m As Match In Regex.Matches(g2, pattern)
                    Dim pre As Group = m.Groups("value")
                    Dim pre1 As Group = m.Groups("one")
                    Dim pre2 As Group = m.Groups("two")
                    Dim pre3 As Group = m.Groups("three")
                    g5 = pre1.Value + "_?!Cleared $" + pre.Value + " " + pre2.Value + " " + pre3.Value
                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    Dim abn As New OleDbCommand("Update [" + fname + "] Set Bill14=? where Bill14=?", Form1.cnMain)
                    abn.Parameters.AddWithValue("@newvalue", g5)
                    abn.Parameters.AddWithValue("@oldvalue", g2)
                    ' The affected row count is discarded, so an UPDATE that matches nothing still
                    ' lets the caption switch.
                    abn.ExecuteNonQuery()
                Next
                Billfourteenbtn.Text = "Paid"
            Else
                g2 = spr.Tables(fname).Rows(0).Item(18).ToString
                For Each m As Match In Regex.Matches(g2, pattern)
                    Dim pre As Group = m.Groups("value")
                    Dim pre1 As Group = m.Groups("one")
                    Dim pre2 As Group = m.Groups("two")
                    Dim pre3 As Group = m.Groups("three")
                    ' Same marker removal as the other handlers: ten characters from the last
                    ' underscore in the one group.
                    g5 = pre1.Value.ToString.Remove(pre1.Value.ToString.LastIndexOf("_"), 10) + " $" + pre.Value + " " + pre2.Value + " " + pre3.Value

                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    Dim abn As New OleDbCommand("Update [" + fname + "] Set Bill14=? where Bill14=?", Form1.cnMain)
                    abn.Parameters.AddWithValue("@newvalue", g5)
                    abn.Parameters.AddWithValue("@oldvalue", g2)
                    abn.ExecuteNonQuery()
                Next
                Billfourteenbtn.Text = "UnPaid"
            End If
            btnCalculate_Click(e, o)
        Catch ex As Exception
            txtMessages.Text = "Error Detected" + ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Handles Bill15, read from column index 19.
    ''' </summary>
    Private Sub Billfifteenbtn_Click(ByVal e As Object, ByVal o As System.EventArgs) Handles Billfifteenbtn.Click
        Try
            btnCalculate_Click(e, o)
            Dim g2 As String = ""
            Dim g5 As String = ""
            If Billfifteenbtn.Text = "UnPaid" Then
                ' Column index 19 pairs with Bill15 below.
                g2 = spr.Tables(fname).Rows(0).Item(19).ToString
                For Each m As Match In Regex.Matches(g2, pattern)
                    Dim pre As Group = m.Groups("value")
                    Dim pre1 As Group = m.Groups("one")
                    Dim pre2 As Group = m.Groups("two")
                    Dim pre3 As Group = m.Groups("three")
                    ' Example: one "Car", value "120", two "p", three "q" gives "Car_?!Cleared
                    ' $120 p q".
                    g5 = pre1.Value + "_?!Cleared $" + pre.Value + " " + pre2.Value + " " + pre3.Value
                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    Dim abn As New OleDbCommand("Update [" + fname + "] Set Bill15=? where Bill15=?", Form1.cnMain)
                    abn.Parameters.AddWithValue("@newvalue", g5)
                    abn.Parameters.AddWithValue("@oldvalue", g2)
                    abn.ExecuteNonQuery()
                Next
                Billfifteenbtn.Text = "Paid"
            Else
                g2 = spr.Tables(fname).Rows(0).Item(19).ToString
                For Each m As Match In Regex.Matches(g2, pattern)
                    Dim pre As Group = m.Groups("value")
                    Dim pre1 As Group = m.Groups("one")
                    Dim pre2 As Group = m.Groups("two")
                    Dim pre3 As Group = m.Groups("three")
                    ' The value, two and three groups are joined back unchanged; only the one
                    ' group and the separator before the amount differ from the marked text.
                    g5 = pre1.Value.ToString.Remove(pre1.Value.ToString.LastIndexOf("_"), 10) + " $" + pre.Value + " " + pre2.Value + " " + pre3.Value

                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    Dim abn As New OleDbCommand("Update [" + fname + "] Set Bill15=? where Bill15=?", Form1.cnMain)
                    abn.Parameters.AddWithValue("@newvalue", g5)
                    abn.Parameters.AddWithValue("@oldvalue", g2)
                    abn.ExecuteNonQuery()
                Next
                Billfifteenbtn.Text = "UnPaid"
            End If
            btnCalculate_Click(e, o)
        Catch ex As Exception
            txtMessages.Text = "Error Detected" + ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Handles Bill16, read from column index 20, the last bill this class covers.
    ''' </summary>
    Private Sub Billsixteenbtn_Click(ByVal e As Object, ByVal o As System.EventArgs) Handles Billsixteenbtn.Click
        Try
            btnCalculate_Click(e, o)
            Dim g2 As String = ""
            Dim g5 As String = ""
            If Billsixteenbtn.Text = "UnPaid" Then
                ' Column index 20 pairs with Bill16 in the UPDATE text.
                g2 = spr.Tables(fname).Rows(0).Item(20).ToString
                For Each m As Match In Regex.Matches(g2, pattern)
                    Dim pre As Group = m.Groups("value")
                    Dim pre1 As Group = m.Groups("one")
                    Dim pre2 As Group = m.Groups("two")
                    Dim pre3 As Group = m.Groups("three")
                    g5 = pre1.Value + "_?!Cleared $" + pre.Value + " " + pre2.Value + " " + pre3.Value
                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    Dim abn As New OleDbCommand("Update [" + fname + "] Set Bill16=? where Bill16=?", Form1.cnMain)
                    abn.Parameters.AddWithValue("@newvalue", g5)
                    abn.Parameters.AddWithValue("@oldvalue", g2)
                    ' Executes on Form1.cnMain, which must already be open because this handler
                    ' does not open it.
                    abn.ExecuteNonQuery()
                Next
                Billsixteenbtn.Text = "Paid"
            Else
                g2 = spr.Tables(fname).Rows(0).Item(20).ToString
                For Each m As Match In Regex.Matches(g2, pattern)
                    Dim pre As Group = m.Groups("value")
                    Dim pre1 As Group = m.Groups("one")
                    Dim pre2 As Group = m.Groups("two")
                    Dim pre3 As Group = m.Groups("three")
                    ' Reverses the marking from the UnPaid branch. E.g. one "Web_?!Cleared"
                    ' becomes "Web", and the text is rebuilt with " $" before the amount.
                    g5 = pre1.Value.ToString.Remove(pre1.Value.ToString.LastIndexOf("_"), 10) + " $" + pre.Value + " " + pre2.Value + " " + pre3.Value

                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    Dim abn As New OleDbCommand("Update [" + fname + "] Set Bill16=? where Bill16=?", Form1.cnMain)
                    abn.Parameters.AddWithValue("@newvalue", g5)
                    abn.Parameters.AddWithValue("@oldvalue", g2)
                    abn.ExecuteNonQuery()
                Next
                Billsixteenbtn.Text = "UnPaid"
            End If
            ' Runs after the caption has been set to "UnPaid" and the database has been updated.
            btnCalculate_Click(e, o)
        Catch ex As Exception
            txtMessages.Text = "Error Detected" + ex.ToString
        End Try
    End Sub
End Class
