' Toggles a paid marker on five bill columns of the open budget, and copies another budget into
' it. Each Bill button saves through ProcessFile, reads its cell from row 0 of spr, and rebuilds
' each match of pattern with or without the _?!Cleared marker. It writes each rebuilt text with an
' UPDATE keyed on the old cell text, flips its caption between Paid and UnPaid, and saves again.
' The copy handler briefly points fname and odaddapter at the budget picked in ListBox2 and runs
' readfname and readmtype against it, then points both back and refills spr. fname, odaddapter and
' spr are shared by these handlers and must name the same table whenever a Bill button reads row
' 0.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Partial Public Class BudgetWeekly
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Name of the open budget's table. It names the DataSet table inside spr and is bracketed
    ''' straight into each SELECT and UPDATE here. Button3_Click swaps it to the source budget and
    ''' back, so after that method returns it names the open budget again.
    ''' </summary>
    Dim fname As String
    ''' <summary>
    ''' Holds the open budget in a table named by fname; the handlers always read row 0.
    ''' Cleared and refilled through odaddapter before each update in every handler.
    ''' </summary>
    Dim spr As New DataSet
    ''' <summary>
    ''' Select-all adapter over Form1.cnMain for the table in fname; the Bill handlers use it only
    ''' to refill spr. It has to be rebuilt whenever fname changes, which Button3_Click does both
    ''' times it switches tables.
    ''' </summary>
    Dim odaddapter As OleDbDataAdapter
    ' ProcessFile saves the sheet, as Calculate does.
    Private ReadOnly ProcessFile As EventHandler = AddressOf btnCalculate_Click
    ' The copy blanks the sheet, then fills it from the source budget that fname and odaddapter
    ' name at that moment.
    Private ReadOnly readfname As Action = AddressOf ClearBudget
    ''' <summary>
    ''' Button3_Click calls this right after readfname, while fname and odaddapter still name the
    ''' source budget rather than the open one.
    ''' </summary>
    Private ReadOnly readmtype As Action = AddressOf NextWeek

#Region "Bill Payment ToolStrips"

    'Changes Payment Toolstrip Amount
    Private Sub Billtwentyfourbtn_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles Billtwentyfourbtn.Click
        ' The cell is read by ordinal 28 but written by name as Bill24. Each of the five handlers
        ' keeps that offset of four (Bill25 is 29, on up to Bill28 at 32), so the ordinal and the
        ' column name must be changed together or the handler rewrites a different column than it
        ' read.
        Try
            ' Runs before the cell is read, so the value taken from spr follows the save; it runs
            ' again at the end, after the database has been changed.
            ProcessFile(e, o)
            Dim regexResults As Text.RegularExpressions.MatchCollection
            Dim findthis As String = ""
            Dim newtext As String = ""
            Dim m As Text.RegularExpressions.Match
            ' The button text is changed only after the column is updated, so if a step throws,
            ' the button keeps the state the column holds.
            If Billtwentyfourbtn.Text = "UnPaid" Then
                'Need to Mark the payment as paid.
                findthis = spr.Tables(fname).Rows(0).Item(28).ToString
                ' The named groups value, one, two and three of pattern are joined back into one
                ' string per match. A cell with no match runs no UPDATE, yet the caption below
                ' still flips.
                regexResults = Regex.Matches(findthis, pattern)
                For Each m In regexResults
                    Dim x As Text.RegularExpressions.Group = m.Groups("value")
                    Dim amt As Text.RegularExpressions.Group = m.Groups("one")
                    Dim text1 As Text.RegularExpressions.Group = m.Groups("two")
                    Dim text2 As Text.RegularExpressions.Group = m.Groups("three")
                    Dim addition As OleDbCommand
                    ' Paid form: group one, then the ten-character marker _?!Cleared, then a
                    ' dollar sign, the value and the two text groups. With one=A, value=12.50,
                    ' two=rent and three=due this gives A_?!Cleared $12.50 rent due.
                    newtext = amt.Value.ToString + "_?!Cleared $" + x.Value.ToString + " " + text1.Value.ToString + " " + text2.Value.ToString
                    ' spr is cleared and refilled before the UPDATE runs, so until the final
                    ' ProcessFile call it holds the values from before this change.
                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    ' OleDb binds each ? by position and ignores the parameter names, so newtext
                    ' must be added before findthis. The WHERE compares against the whole cell
                    ' text read before the loop, not against the single match.
                    addition = New OleDbCommand("Update [" + fname + "] Set Bill24=? where Bill24=?", Form1.cnMain)
                    addition.Parameters.AddWithValue("@newtext", newtext)
                    addition.Parameters.AddWithValue("@findthis", findthis)
                    addition.ExecuteNonQuery()
                Next
                Billtwentyfourbtn.Text = "Paid"
            Else
                ' UnPaid direction: rereads the same ordinal, expecting the marker that the Paid
                ' branch appended to group one.
                findthis = spr.Tables(fname).Rows(0).Item(28).ToString
                regexResults = Regex.Matches(findthis, pattern)
                For Each m In regexResults
                    Dim x As Text.RegularExpressions.Group = m.Groups("value")
                    Dim amt As Text.RegularExpressions.Group = m.Groups("one")
                    Dim text1 As Text.RegularExpressions.Group = m.Groups("two")
                    Dim text2 As Text.RegularExpressions.Group = m.Groups("three")
                    Dim addition As OleDbCommand
                    ' Remove cuts 10 characters starting at the last underscore, exactly the
                    ' length of _?!Cleared, and " $" replaces the "_?!Cleared $" joint. With
                    ' one=A_?!Cleared this yields A $12.50 rent due. If group one holds no
                    ' underscore, LastIndexOf gives -1 and Remove throws into the Catch, leaving
                    ' the caption unchanged.
                    newtext = amt.Value.ToString.Remove(amt.Value.ToString().LastIndexOf("_"), 10) + " $" + x.Value.ToString + " " + text1.Value.ToString + " " + text2.Value.ToString
                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    addition = New OleDbCommand("Update [" + fname + "] Set Bill24=? where Bill24=?", Form1.cnMain)
                    addition.Parameters.AddWithValue("@newtext", newtext)
                    addition.Parameters.AddWithValue("@findthis", findthis)
                    addition.ExecuteNonQuery()
                Next
                Billtwentyfourbtn.Text = "UnPaid"
            End If
            ' Called again after the UPDATEs, since spr was last filled before them.
            ProcessFile(e, o)
        Catch obj As Exception
            ' Any failure, including a Remove on text without the marker, ends here; the exception
            ' text follows the label with no separator.
            txtMessages.Text = "Error Detected" + obj.ToString
        End Try
    End Sub
    'Changes Payment Toolstrip Amount
    Private Sub Billtwentyfivebtn_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles Billtwentyfivebtn.Click
        ' Same toggle as the Bill24 button, on ordinal 29 and column Bill25; those two are the
        ' only values that differ.
        Try
            ProcessFile(e, o)
            Dim regexResults As Text.RegularExpressions.MatchCollection
            Dim findthis As String = ""
            Dim newtext As String = ""
            Dim m As Text.RegularExpressions.Match
            If Billtwentyfivebtn.Text = "UnPaid" Then
                'Need to Mark the payment as paid.
                findthis = spr.Tables(fname).Rows(0).Item(29).ToString
                ' Each match is rewritten into the Paid form; a cell with no match leaves the
                ' database as it was.
                regexResults = Regex.Matches(findthis, pattern)
                For Each m In regexResults
                    Dim x As Text.RegularExpressions.Group = m.Groups("value")
                    Dim amt As Text.RegularExpressions.Group = m.Groups("one")
                    Dim text1 As Text.RegularExpressions.Group = m.Groups("two")
                    Dim text2 As Text.RegularExpressions.Group = m.Groups("three")
                    Dim addition As OleDbCommand
                    newtext = amt.Value.ToString + "_?!Cleared $" + x.Value.ToString + " " + text1.Value.ToString + " " + text2.Value.ToString
                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    ' Bill25 in both SET and WHERE must name the column read above as ordinal 29.
                    addition = New OleDbCommand("Update [" + fname + "] Set Bill25=? where Bill25=?", Form1.cnMain)
                    addition.Parameters.AddWithValue("@newtext", newtext)
                    addition.Parameters.AddWithValue("@findthis", findthis)
                    addition.ExecuteNonQuery()
                Next
                Billtwentyfivebtn.Text = "Paid"
            Else
                ' Reads the same ordinal 29 for the UnPaid direction.
                findthis = spr.Tables(fname).Rows(0).Item(29).ToString
                regexResults = Regex.Matches(findthis, pattern)
                For Each m In regexResults
                    Dim x As Text.RegularExpressions.Group = m.Groups("value")
                    Dim amt As Text.RegularExpressions.Group = m.Groups("one")
                    Dim text1 As Text.RegularExpressions.Group = m.Groups("two")
                    Dim text2 As Text.RegularExpressions.Group = m.Groups("three")
                    Dim addition As OleDbCommand
                    ' Strips the ten characters of _?!Cleared from the last underscore of group
                    ' one; fewer than ten characters from that underscore to the end makes Remove
                    ' throw.
                    newtext = amt.Value.ToString.Remove(amt.Value.ToString().LastIndexOf("_"), 10) + " $" + x.Value.ToString + " " + text1.Value.ToString + " " + text2.Value.ToString
                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    addition = New OleDbCommand("Update [" + fname + "] Set Bill25=? where Bill25=?", Form1.cnMain)
                    addition.Parameters.AddWithValue("@newtext", newtext)
                    addition.Parameters.AddWithValue("@findthis", findthis)
                    addition.ExecuteNonQuery()
                Next
                Billtwentyfivebtn.Text = "UnPaid"
            End If
            ProcessFile(e, o)
        Catch obj As Exception
            txtMessages.Text = "Error Detected" + obj.ToString
        End Try
    End Sub
    'Changes Payment Toolstrip Amount
    Private Sub Billtwentysixbtn_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles Billtwentysixbtn.Click
        ' Toggles Bill26, which this handler reads as ordinal 30.
        Try
            ProcessFile(e, o)
            Dim regexResults As Text.RegularExpressions.MatchCollection
            Dim findthis As String = ""
            Dim newtext As String = ""
            Dim m As Text.RegularExpressions.Match
            If Billtwentysixbtn.Text = "UnPaid" Then
                'Need to Mark the payment as paid.
                findthis = spr.Tables(fname).Rows(0).Item(30).ToString
                regexResults = Regex.Matches(findthis, pattern)
                For Each m In regexResults
                    Dim x As Text.RegularExpressions.Group = m.Groups("value")
                    Dim amt As Text.RegularExpressions.Group = m.Groups("one")
                    Dim text1 As Text.RegularExpressions.Group = m.Groups("two")
                    Dim text2 As Text.RegularExpressions.Group = m.Groups("three")
                    Dim addition As OleDbCommand
                    newtext = amt.Value.ToString + "_?!Cleared $" + x.Value.ToString + " " + text1.Value.ToString + " " + text2.Value.ToString
                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    ' Positional parameters: the new text fills SET and the old cell text fills
                    ' WHERE.
                    addition = New OleDbCommand("Update [" + fname + "] Set Bill26=? where Bill26=?", Form1.cnMain)
                    addition.Parameters.AddWithValue("@newtext", newtext)
                    addition.Parameters.AddWithValue("@findthis", findthis)
                    addition.ExecuteNonQuery()
                Next
                Billtwentysixbtn.Text = "Paid"
            Else
                findthis = spr.Tables(fname).Rows(0).Item(30).ToString
                regexResults = Regex.Matches(findthis, pattern)
                For Each m In regexResults
                    Dim x As Text.RegularExpressions.Group = m.Groups("value")
                    Dim amt As Text.RegularExpressions.Group = m.Groups("one")
                    Dim text1 As Text.RegularExpressions.Group = m.Groups("two")
                    Dim text2 As Text.RegularExpressions.Group = m.Groups("three")
                    Dim addition As OleDbCommand
                    ' Undoes the Paid form built in the other branch, as in the Bill24 handler.
                    newtext = amt.Value.ToString.Remove(amt.Value.ToString().LastIndexOf("_"), 10) + " $" + x.Value.ToString + " " + text1.Value.ToString + " " + text2.Value.ToString
                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    addition = New OleDbCommand("Update [" + fname + "] Set Bill26=? where Bill26=?", Form1.cnMain)
                    addition.Parameters.AddWithValue("@newtext", newtext)
                    addition.Parameters.AddWithValue("@findthis", findthis)
                    addition.ExecuteNonQuery()
                Next
                Billtwentysixbtn.Text = "UnPaid"
            End If
            ' The second ProcessFile call follows the caption flip in either branch.
            ProcessFile(e, o)
        Catch obj As Exception
            txtMessages.Text = "Error Detected" + obj.ToString
        End Try
    End Sub
    'Changes Payment Toolstrip Amount
    Private Sub Billtwentysevenbtn_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles Billtwentysevenbtn.Click
        ' Toggles Bill27, read as ordinal 31.
        Try
            ProcessFile(e, o)
            Dim regexResults As Text.RegularExpressions.MatchCollection
            Dim findthis As String = ""
            Dim newtext As String = ""
            Dim m As Text.RegularExpressions.Match
            If Billtwentysevenbtn.Text = "UnPaid" Then
                'Need to Mark the payment as paid.
                findthis = spr.Tables(fname).Rows(0).Item(31).ToString
                regexResults = Regex.Matches(findthis, pattern)
                For Each m In regexResults
                    Dim x As Text.RegularExpressions.Group = m.Groups("value")
                    Dim amt As Text.RegularExpressions.Group = m.Groups("one")
                    Dim text1 As Text.RegularExpressions.Group = m.Groups("two")
                    Dim text2 As Text.RegularExpressions.Group = m.Groups("three")
                    Dim addition As OleDbCommand
                    newtext = amt.Value.ToString + "_?!Cleared $" + x.Value.ToString + " " + text1.Value.ToString + " " + text2.Value.ToString
                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    ' The WHERE matches rows whose Bill27 equals the full old cell text read from
                    ' row 0.
                    addition = New OleDbCommand("Update [" + fname + "] Set Bill27=? where Bill27=?", Form1.cnMain)
                    addition.Parameters.AddWithValue("@newtext", newtext)
                    addition.Parameters.AddWithValue("@findthis", findthis)
                    addition.ExecuteNonQuery()
                Next
                Billtwentysevenbtn.Text = "Paid"
            Else
                findthis = spr.Tables(fname).Rows(0).Item(31).ToString
                regexResults = Regex.Matches(findthis, pattern)
                For Each m In regexResults
                    Dim x As Text.RegularExpressions.Group = m.Groups("value")
                    Dim amt As Text.RegularExpressions.Group = m.Groups("one")
                    Dim text1 As Text.RegularExpressions.Group = m.Groups("two")
                    Dim text2 As Text.RegularExpressions.Group = m.Groups("three")
                    Dim addition As OleDbCommand
                    ' Ten characters from the last underscore are dropped, which is the marker
                    ' length only when group one ends in _?!Cleared.
                    newtext = amt.Value.ToString.Remove(amt.Value.ToString().LastIndexOf("_"), 10) + " $" + x.Value.ToString + " " + text1.Value.ToString + " " + text2.Value.ToString
                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    addition = New OleDbCommand("Update [" + fname + "] Set Bill27=? where Bill27=?", Form1.cnMain)
                    addition.Parameters.AddWithValue("@newtext", newtext)
                    addition.Parameters.AddWithValue("@findthis", findthis)
                    addition.ExecuteNonQuery()
                Next
                Billtwentysevenbtn.Text = "UnPaid"
            End If
            ProcessFile(e, o)
        Catch obj As Exception
            txtMessages.Text = "Error Detected" + obj.ToString
        End Try
    End Sub
    'Changes Payment Toolstrip Amount
    Private Sub Billtwentyeightbtn_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles Billtwentyeightbtn.Click
        ' Toggles Bill28, read as ordinal 32, the last of the five.
        Try
            ProcessFile(e, o)
            Dim regexResults As Text.RegularExpressions.MatchCollection
            Dim findthis As String = ""
            Dim newtext As String = ""
            Dim m As Text.RegularExpressions.Match
            If Billtwentyeightbtn.Text = "UnPaid" Then
                'Need to Mark the payment as paid.
                findthis = spr.Tables(fname).Rows(0).Item(32).ToString
                regexResults = Regex.Matches(findthis, pattern)
                For Each m In regexResults
                    Dim x As Text.RegularExpressions.Group = m.Groups("value")
                    Dim amt As Text.RegularExpressions.Group = m.Groups("one")
                    Dim text1 As Text.RegularExpressions.Group = m.Groups("two")
                    Dim text2 As Text.RegularExpressions.Group = m.Groups("three")
                    Dim addition As OleDbCommand
                    newtext = amt.Value.ToString + "_?!Cleared $" + x.Value.ToString + " " + text1.Value.ToString + " " + text2.Value.ToString
                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    ' The new text is bound before the old one because OleDb fills placeholders in
                    ' order.
                    addition = New OleDbCommand("Update [" + fname + "] Set Bill28=? where Bill28=?", Form1.cnMain)
                    addition.Parameters.AddWithValue("@newtext", newtext)
                    addition.Parameters.AddWithValue("@findthis", findthis)
                    addition.ExecuteNonQuery()
                Next
                Billtwentyeightbtn.Text = "Paid"
            Else
                findthis = spr.Tables(fname).Rows(0).Item(32).ToString
                regexResults = Regex.Matches(findthis, pattern)
                For Each m In regexResults
                    Dim x As Text.RegularExpressions.Group = m.Groups("value")
                    Dim amt As Text.RegularExpressions.Group = m.Groups("one")
                    Dim text1 As Text.RegularExpressions.Group = m.Groups("two")
                    Dim text2 As Text.RegularExpressions.Group = m.Groups("three")
                    Dim addition As OleDbCommand
                    ' Same marker removal as the other UnPaid branches.
                    newtext = amt.Value.ToString.Remove(amt.Value.ToString().LastIndexOf("_"), 10) + " $" + x.Value.ToString + " " + text1.Value.ToString + " " + text2.Value.ToString
                    spr.Clear()
                    odaddapter.Fill(spr, fname)
                    addition = New OleDbCommand("Update [" + fname + "] Set Bill28=? where Bill28=?", Form1.cnMain)
                    addition.Parameters.AddWithValue("@newtext", newtext)
                    addition.Parameters.AddWithValue("@findthis", findthis)
                    addition.ExecuteNonQuery()
                Next
                Billtwentyeightbtn.Text = "UnPaid"
            End If
            ProcessFile(e, o)
        Catch obj As Exception
            ' Errors are written to txtMessages rather than shown in a message box, unlike the
            ' copy handler.
            txtMessages.Text = "Error Detected" + obj.ToString
        End Try
    End Sub

#End Region

#Region "Edit Toolstrips"
    ''' <summary>
    ''' Copies another budget into the open one: ListBox2 names the source, and fname must already
    ''' name the target.
    ''' </summary>
    Private Sub Button3_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles Button3.Click
        Try
            ' VB compares Nothing as an empty string, so both halves test the same thing, and the
            ' branch runs only for a selected, non-empty item.
            If ListBox2.SelectedItem <> "" Or ListBox2.SelectedItem <> Nothing Then
                ' Requires an open budget; the same Nothing-as-empty comparison applies to fname.
                If fname <> "" Or fname <> Nothing Then
                    ' pname keeps the open budget's name so the Finally block can return to it.
                    Dim pname As String = fname
                    fname = ListBox2.SelectedItem.ToString
                    ' From here until the Finally, fname and odaddapter name the source table, not
                    ' the open budget.
                    odaddapter = New OleDbDataAdapter("SELECT * FROM [" + fname + "]", Form1.cnMain)
                    ' readfname and readmtype run while fname and odaddapter both point at the
                    ' selected budget, so they must stay between the two adapter assignments.
                    ' Both are pointed back at the open budget even when reading the source fails.
                    Try
                        readfname()
                        readmtype()
                    Finally
                        fname = pname
                        odaddapter = New OleDbDataAdapter("SELECT * FROM [" + fname + "]", Form1.cnMain)
                        ' Clearing and refilling spr puts the open budget's row back at row 0,
                        ' which the Bill handlers read.
                        spr.Clear()
                        odaddapter.Fill(spr, fname)
                    End Try
                    ' Runs only after the restore, so it sees the open budget's name and adapter.
                    ProcessFile(e, o)
                    MsgBox("Copy Successful")
                Else
                    ' Clearing the selection means the next copy has to pick a source again.
                    MsgBox("Open a file on your budget form to copy to first.") : ListBox2.SelectedIndex = -1
                End If
            Else
                MsgBox("Select a file to copy from first.")
            End If
        Catch obj As Exception
            ' If readfname or readmtype throws, fname and odaddapter already point back at the
            ' open budget.
            MsgBox("Error with Copying Budget. Please try again later.")
            ' The full exception text is shown in a second box after the general message.
            MsgBox(obj.ToString)
            ' Clears the source choice so a retry starts from a fresh pick.
            ListBox2.SelectedIndex = -1
        End Try
    End Sub

    ''' <summary>
    ''' Clearing ListBox2's selection makes Button3_Click answer with Select a file to copy from
    ''' first until a new source is chosen.
    ''' </summary>
    Private Sub Button4_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles Button4.Click
        ListBox2.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Both menu items run the same copy as Button3.
    ''' </summary>
    Private Sub CopyFileToolStripMenuItem_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles ToolStripMenuItem4.Click, CopyFileToolStripMenuItem.Click
        Try
            ' Button3_Click catches its own exceptions, so this Catch only sees one thrown from
            ' inside that handler's Catch block.
            Button3_Click(e, o)
        Catch obj As Exception
            MsgBox("Error with Copying Budget. Please try again later.")
            MsgBox(obj.ToString)
            ListBox2.SelectedIndex = -1
        End Try
    End Sub


#End Region

End Class
