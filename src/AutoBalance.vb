' Reconciles the checkbook table open on Form1 against another "_chkbk" table picked in the list
' box, pairing rows whose amounts are equal in the column for the default currency. The Load
' handler fills the list from the connection's table schema. The Click handler marks each matched
' pair by appending "_?!Cleared" to both rows' Description, reloads both tables after every match,
' then counts what is left over and reports the totals. Form1 supplies the shared connection, the
' current table name, its DataSet and adapter, and the currency setting.
Imports System.Data.OleDb
Public Class AutoBalance
    'Button1==Click Event And Button2==Exit Form

    Dim fileopened As String = ""
    ''' <summary>
    ''' Holds the rows of the table picked in the list box; da1 refills it after every match so
    ''' cleared descriptions are seen.
    ''' </summary>
    Dim ds1 As New DataSet
    Dim da1 As OleDbDataAdapter
    Dim idcom1 As OleDbCommand
    Dim idcom2 As OleDbCommand

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'get file you need to sync with
        Try
            ' Column index of the amount to compare; it stays 9 when DefaultCurrency matches none
            ' of the names tested below, and "Euro", for example, gives 3.
            Dim index As Integer = 9   'default store amount in usd
            Dim i As Integer = 0
            Dim i2 As Integer = 0
            Dim matchedrecs As Integer = 0
            Dim notmatchedrecs As Integer = 0
            Dim ignoredrecs As Integer = 0
            Dim blankrecs As Integer = 0

            If ListBox1.SelectedItem <> "" Or ListBox1.SelectedItem <> Nothing Then
                If Form1.CurrentTable <> "" Or Form1.CurrentTable <> Nothing Then
                    fileopened = ListBox1.SelectedItem.ToString
                    da1 = New OleDbDataAdapter("SELECT * FROM " & fileopened & "", Form1.cnMain)
                    ds1.Clear()
                    da1.Fill(ds1, fileopened)
                    Form1.CurrentData.Clear()
                    Form1.CurrentAdapter.Fill(Form1.CurrentData, Form1.CurrentTable) 'fill table with data from open file

                    Dim str As String = Form1.DefaultCurrency
                    If str = "Euro" Then
                        index = 3
                    ElseIf str = "British Pound" Then
                        index = 4
                    ElseIf str = "Canadian Dollar" Then
                        index = 5
                    ElseIf str = "Australian Dollar" Then
                        index = 6
                    ElseIf str = "Japanese Yen" Then
                        index = 7
                    ElseIf str = "Mexican Peso" Then
                        index = 8
                    ElseIf str = "US Dollar" Then
                        index = 9
                    End If

                    ' Rows of the open file that are already marked are counted as skipped. Every
                    ' other row searches the selected file for the first unmarked row with an
                    ' equal amount.
                    For i = 0 To Form1.CurrentData.Tables(Form1.CurrentTable).Rows.Count - 1
                        If Form1.CurrentData.Tables(Form1.CurrentTable).Rows(i).Item(2).ToString.Contains("_?!Cleared") Then
                            ignoredrecs = ignoredrecs + 1
                            Continue For
                        End If
                        For i2 = 0 To ds1.Tables(fileopened).Rows.Count - 1
                            If ds1.Tables(fileopened).Rows(i2).Item(2).ToString.Contains("_?!Cleared") Then
                                Continue For
                            End If
                            ' The same column index is read from both tables, so both must share
                            ' the same column layout. Column 0 supplies the ID and column 2 the
                            ' Description used in the updates.
                            If Form1.CurrentData.Tables(Form1.CurrentTable).Rows(i).Item(index) = ds1.Tables(fileopened).Rows(i2).Item(index) Then
                                idcom1 = New OleDbCommand("Update " & Form1.CurrentTable & " Set Description=? where ID=?", Form1.cnMain)
                                idcom1.Parameters.AddWithValue("@Description", Form1.CurrentData.Tables(Form1.CurrentTable).Rows(i).Item(2).ToString & "_?!Cleared")
                                idcom1.Parameters.AddWithValue("@ID", CInt(Form1.CurrentData.Tables(Form1.CurrentTable).Rows(i).Item(0)))
                                idcom1.ExecuteNonQuery()
                                matchedrecs = matchedrecs + 1
                                idcom2 = New OleDbCommand("Update " & fileopened & " Set Description=? where ID=?", Form1.cnMain)
                                idcom2.Parameters.AddWithValue("@Description", ds1.Tables(fileopened).Rows(i2).Item(2).ToString & "_?!Cleared")
                                idcom2.Parameters.AddWithValue("@ID", CInt(ds1.Tables(fileopened).Rows(i2).Item(0)))
                                idcom2.ExecuteNonQuery()
                                ' Refilling both DataSets pulls in the new "_?!Cleared"
                                ' descriptions, so a row already paired is skipped later. If two
                                ' selected-file rows hold 25.00, the first in table order clears
                                ' with the first open-file row of 25.00, and the second waits for
                                ' another.
                                ds1.Clear() 'ensure no duplicates
                                da1.Fill(ds1, fileopened)

                                Form1.CurrentData.Clear()
                                Form1.CurrentAdapter.Fill(Form1.CurrentData, Form1.CurrentTable)

                                ' Only one partner is cleared for each open-file row.
                                Exit For
                            End If
                        Next i2
                        ' The bar wraps to zero at its maximum, so it keeps stepping when there
                        ' are more rows than its range.
                        If ToolStripProgressBar1.Value = ToolStripProgressBar1.Maximum Then
                            ToolStripProgressBar1.Value = 0
                        End If
                        ToolStripProgressBar1.PerformStep()
                    Next i

                    ' Both tables are reloaded so the closing counts reflect every update already
                    ' executed.
                    ds1.Clear()
                    da1.Fill(ds1, fileopened)

                    Form1.CurrentData.Clear()
                    Form1.CurrentAdapter.Fill(Form1.CurrentData, Form1.CurrentTable)

                    ' Open-file rows still lacking the marker had no partner and are counted as
                    ' not found.
                    For i = 0 To Form1.CurrentData.Tables(Form1.CurrentTable).Rows.Count - 1
                        If Form1.CurrentData.Tables(Form1.CurrentTable).Rows(i).Item(2).ToString.Contains("_?!Cleared") Then
                            Continue For
                        Else
                            notmatchedrecs = notmatchedrecs + 1
                        End If
                    Next i

                    ' Selected-file rows still unmarked were never paired and are reported as not
                    ' accounted for.
                    For i2 = 0 To ds1.Tables(fileopened).Rows.Count - 1
                        If ds1.Tables(fileopened).Rows(i2).Item(2).ToString.Contains("_?!Cleared") Then
                            Continue For
                        Else
                            blankrecs = blankrecs + 1
                        End If
                    Next

                    MsgBox("Automatic Balance Successful" & vbNewLine & matchedrecs & " Records Matched." & vbNewLine & ignoredrecs & " Records Skipped." & vbNewLine & notmatchedrecs & " Records not Found." & vbNewLine & blankrecs & " Records not Accounted for.")
                Else
                    MsgBox("Open a file on your main form to be balanced first.")
                End If
            Else
                MsgBox("Select a file to balance with first.")
            End If
        Catch ex As Exception
            ' Any failure shows the full exception text and closes the form, and updates already
            ' executed are not undone here.
            MsgBox("Error with Automatic Balance. Please try again later.")
            MsgBox(ex.ToString)
            Me.Close()
        End Try
    End Sub

    Private Sub AutoBalance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim i As Integer = 0
            ' The four OleDb "Tables" schema restrictions are catalog, schema, table name and
            ' table type, so only the type is filtered, to plain tables.
            Dim restrict(3) As String
            restrict(0) = Nothing
            restrict(1) = Nothing
            restrict(2) = Nothing
            restrict(3) = "TABLE"

            Dim Table As DataTable
            Table = Form1.cnMain.GetSchema("tables", restrict)
            For i = 0 To Table.Rows.Count - 1
                ' Column 2 of the schema rows is the table name, and only names containing
                ' "_chkbk" are offered for balancing.
                If Table.Rows(i).Item(2).ToString.Contains("_chkbk") Then
                    ListBox1.Items.Add(Table.Rows(i).Item(2).ToString)
                End If
            Next i
            ' Shows which table will be balanced, or a notice when Form1 has none open.
            If Form1.CurrentTable <> "" Then
                Label2.Text = Form1.CurrentTable
            Else
                Label2.Text = "No File Open"
            End If
        Catch ex As Exception
            MsgBox("Cannot list the files to balance with." & vbNewLine & ex.Message)
        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
