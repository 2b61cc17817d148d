' Handles the file side of the weekly budget form. It lists the Access tables whose names contain
' TableEnd, opens one, creates one through ADOX and drops one. It also prints a screen capture of
' the form and marks bills 1 and 2 paid or unpaid. Opening or creating a budget sets FileText to
' the table name and builds monthlyTAV over it before FillCashflowGrid fills the sheet. A budget
' therefore has to be open before the bill buttons run, since they read that table from
' ProcessDTBW. All database work goes through the shared connection Form1.cnMain, except table
' creation, which closes it and uses its own ADODB connection.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Text.RegularExpressions
Partial Public Class BudgetWeekly
    Inherits System.Windows.Forms.Form

    ' The open budget's table name, DataSet, adapter and bill pattern under this file's names
    ' (fname, spr and odaddapter in BudgetWeekly.Bills24To28.vb, pattern in BudgetWeekly.vb).
    Private Property FileText As String
        Get
            Return fname
        End Get
        Set(ByVal value As String)
            fname = value
        End Set
    End Property
    Private ReadOnly Property ProcessDTBW As DataSet
        Get
            Return spr
        End Get
    End Property
    Private Property monthlyTAV As OleDbDataAdapter
        Get
            Return odaddapter
        End Get
        Set(ByVal value As OleDbDataAdapter)
            odaddapter = value
        End Set
    End Property
    Private ReadOnly Property txtMatchWeek As String
        Get
            Return pattern
        End Get
    End Property
    ''' <summary>
    ''' Holds a second copy of the table name, set only when an existing budget is opened through
    ''' Button1.
    ''' </summary>
    Dim BFT As String
    ' The end of this form's budget table names (BudgetBi keeps its own).
    Protected TableEnd As String = "_BW"
    ' Anytask saves the sheet, as Calculate does.
    Private ReadOnly Anytask As EventHandler = AddressOf btnCalculate_Click
    ' Blanks the sheet before a budget is opened or made and after one is deleted.
    Private ReadOnly RecordRetrieval As Action = AddressOf ClearBudget
    ' Fills the sheet from the open budget's table.
    Private ReadOnly FillCashflowGrid As Action = AddressOf NextWeek
    ' The picture of the form that PrintPage draws.
    Private memoryImage As Bitmap

    ''' <summary>
    ''' Captures the form as it appears on screen into memoryImage, sized to the whole window
    ''' including its border, for PrintPage to draw. CopyFromScreen reads screen pixels at the
    ''' form's Location, so any window lying over the form at that moment is captured too.
    ''' </summary>
    Private Sub DoPrint()
        ' get a Graphics object from the form
        Dim myGraphics As Graphics = Me.CreateGraphics()
        Dim s As Size = Me.Size
        ' create a bitmap object (the one of the last print is let go)
        If memoryImage IsNot Nothing Then memoryImage.Dispose()
        memoryImage = New Bitmap(s.Width, s.Height, myGraphics)

        ' get a Graphics object from the image 
        Dim memoryGraphics As Graphics = Graphics.FromImage(memoryImage)

        ' copy from the screen to the image 
        memoryGraphics.CopyFromScreen(Location.X, Location.Y, 0, 0, s)
        memoryGraphics.Dispose()
        myGraphics.Dispose()

    End Sub
    ''' <summary>
    ''' Draws the captured image at the page's top-left corner. HasMorePages is never set, so each
    ''' print job is a single page and any part of the image beyond the page is cut off.
    ''' </summary>
    Private Sub printdocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles printdocument1.PrintPage
        e.Graphics.DrawImage(memoryImage, 0, 0)
    End Sub
    Private Sub PrintMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintMenu.Click, PrintToolStripMenuItem.Click
        txtMessages.BackColor = System.Drawing.Color.White
        Try
            ' DoPrint runs before Print so the capture shows the form as it is now and PrintPage
            ' has an image to draw. Landscape is set before the job starts so the page is laid out
            ' that way.
            DoPrint()
            printdocument1.DefaultPageSettings.Landscape = True
            printdocument1.Print()
        Catch ex As Exception
            txtMessages.BackColor = System.Drawing.Color.LightYellow
            txtMessages.Text = "Printer Error" & ex.ToString
        End Try
    End Sub
    ''' <summary>
    ''' Fills both budget lists from the shared connection's schema, then marks all 28 bills unpaid
    ''' and sets their 28 date pickers to today. A failure partway through the Try skips the rest of
    ''' this setup, leaving the remaining buttons and pickers at their designer values.
    ''' </summary>
    Private Sub BudgetMonthly_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Integer = 0
        Dim oDataTechTable As DataTable
        Dim TableFilter(3) As String
        Try
            TableFilter(0) = Nothing
            TableFilter(1) = Nothing
            TableFilter(2) = Nothing
            ' The fourth restriction of the Tables schema collection is the table type, and
            ' "TABLE" keeps out system tables and views. Nothing in the first three leaves
            ' catalog, schema and name unfiltered.
            TableFilter(3) = "TABLE"

            oDataTechTable = Form1.cnMain.GetSchema("tables", TableFilter)

            For i = 0 To oDataTechTable.Rows.Count - 1
                ' Column 2 of each schema row is the table name. Contains matches "_BW" anywhere
                ' in it, not just at the end, so both "Rent_BW" and "Rent_BWold" would be listed.
                If oDataTechTable.Rows(i)(2).ToString.Contains(TableEnd) Then
                    ListBox1.Items.Add(oDataTechTable.Rows(i)(2).ToString)
                    ListBox2.Items.Add(oDataTechTable.Rows(i)(2).ToString)
                End If
            Next

            ''set todays date on forms
            CurrentDateLabel1.Text = System.DateTime.Today.ToShortDateString()

            BillOnebtn.Text = "UnPaid"
            Billtwobtn.Text = "UnPaid"
            Billthreebtn.Text = "UnPaid"
            Billfourbtn.Text = "UnPaid"
            Billfivebtn.Text = "UnPaid"
            Billsixbtn.Text = "UnPaid"
            Billsevenbtn.Text = "UnPaid"
            Billeightbtn.Text = "UnPaid"
            Billninebtn.Text = "UnPaid"
            Billtenbtn.Text = "UnPaid"
            Billelevenbtn.Text = "UnPaid"
            Billtwelvebtn.Text = "UnPaid"
            Billthirteenbtn.Text = "UnPaid"
            Billfourteenbtn.Text = "UnPaid"


            ' Each short date string is turned back into a Date on assignment, so every picker
            ' starts at today with no time part.
            oneB.Value = (System.DateTime.Today.ToShortDateString())
            twoB.Value = (System.DateTime.Today.ToShortDateString())
            threeB.Value = (System.DateTime.Today.ToShortDateString())
            fourB.Value = (System.DateTime.Today.ToShortDateString())
            fiveB.Value = (System.DateTime.Today.ToShortDateString())
            sixB.Value = (System.DateTime.Today.ToShortDateString())
            sevenB.Value = (System.DateTime.Today.ToShortDateString())
            eightB.Value = (System.DateTime.Today.ToShortDateString())
            nineB.Value = (System.DateTime.Today.ToShortDateString())
            tenB.Value = (System.DateTime.Today.ToShortDateString())
            elevenB.Value = (System.DateTime.Today.ToShortDateString())
            twelveB.Value = (System.DateTime.Today.ToShortDateString())
            thirteenB.Value = (System.DateTime.Today.ToShortDateString())
            fourteenB.Value = (System.DateTime.Today.ToShortDateString())

            Billfifteenbtn.Text = "UnPaid"

            Billsixteenbtn.Text = "UnPaid"
            Billseventeenbtn.Text = "UnPaid"
            Billeightteenbtn.Text = "UnPaid"
            Billnineteenbtn.Text = "UnPaid"
            Billtwentybtn.Text = "UnPaid"
            BilltwentyOnebtn.Text = "UnPaid"
            Billtwentytwobtn.Text = "UnPaid"
            Billtwentythreebtn.Text = "UnPaid"
            Billtwentyfourbtn.Text = "UnPaid"
            Billtwentyfivebtn.Text = "UnPaid"
            Billtwentysixbtn.Text = "UnPaid"
            Billtwentysevenbtn.Text = "UnPaid"
            Billtwentyeightbtn.Text = "UnPaid"


            fifteenB.Value = (System.DateTime.Today.ToShortDateString())
            sixteenB.Value = (System.DateTime.Today.ToShortDateString())
            seventeenB.Value = (System.DateTime.Today.ToShortDateString())
            eightteenB.Value = (System.DateTime.Today.ToShortDateString())
            nineteenB.Value = (System.DateTime.Today.ToShortDateString())
            twentyB.Value = (System.DateTime.Today.ToShortDateString())
            twentyoneB.Value = (System.DateTime.Today.ToShortDateString())
            twentytwoB.Value = (System.DateTime.Today.ToShortDateString())
            twentythreeB.Value = (System.DateTime.Today.ToShortDateString())
            twentyfourB.Value = (System.DateTime.Today.ToShortDateString())
            twentyfiveB.Value = (System.DateTime.Today.ToShortDateString())
            twentysixB.Value = (System.DateTime.Today.ToShortDateString())
            twentysevenB.Value = (System.DateTime.Today.ToShortDateString())
            twentyeightB.Value = (System.DateTime.Today.ToShortDateString())


        Catch ex As Exception
            ' The lists stay empty when the tables can't be read; the message says why.
            txtMessages.BackColor = System.Drawing.Color.LightYellow
            txtMessages.Text = "Error Detected." & vbNewLine & ex.ToString
        End Try

    End Sub
    ''' <summary>
    ''' A right-click on the form's own surface opens the form's ContextMenuStrip at the pointer.
    ''' Child controls take their own mouse clicks, which is why the panels below have handlers of
    ''' their own.
    ''' </summary>
    Private Sub ShowMenu(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick


        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip.Show(Me, e.Location)

        End If

    End Sub
    ''' <summary>
    ''' Opens the budget chosen in ListBox1. The sheet is cleared first, then the table name becomes
    ''' the current one and a new adapter is made for it, so the adapter points at the chosen table
    ''' before FillCashflowGrid fills the sheet.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Try

            RecordRetrieval()

            ' SelectedItem is an Object. With nothing selected FileText gets Nothing, and the
            ' query text becomes SELECT * FROM []. The brackets let names with spaces through, and
            ' building the adapter does not touch the database, since its SELECT runs only when it
            ' fills.
            FileText = ListBox1.SelectedItem
            BFT = FileText

            'set adapter to requery data grid
            monthlyTAV = New OleDb.OleDbDataAdapter("SELECT * FROM [" & FileText & "]", Form1.cnMain)


            lblCurrentFile.Text = FileText
            ' TextBox1 gets the full name, "_BW" included. Button2 appends TableEnd to whatever
            ' TextBox1 holds, so creating a budget straight after opening "Rent_BW" would name it
            ' "Rent_BW_BW".
            TextBox1.Text = FileText
            FillCashflowGrid()
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("Failed to connect to database." & ControlChars.NewLine & ControlChars.NewLine & "Error source: " & ex.Source & ControlChars.NewLine & "Error message: " & ex.Message, "Error - DBAccess Module", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Sub
    ''' <summary>
    ''' Creates a budget table named from TextBox1 plus TableEnd ("March" becomes "March_BW"), adds
    ''' it to both lists, makes it current and fills the sheet from it. The table has 33 columns: an
    ''' auto-numbered ID, then MonthlyPay1 to MonthlyPay4 and Bill1 to Bill28 as variable-length
    ''' Unicode text. In a row, ID is column 0, the pays are 1 to 4 and Bill1 is column 5, which the
    ''' bill buttons rely on.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Try
            RecordRetrieval()

            'set empty new file name to add _BW to end
            Dim tableName2 As String = TextBox1.Text & TableEnd

            ' The shared connection is closed while the table is created through a separate ADODB
            ' connection. It is reopened below, or as soon as the table can't be made.
            Form1.cnMain.Close()

            Dim MyConnection2 As ADODB.Connection = New ADODB.Connection

            ' The ADODB connection opens the same database file with the same password as the
            ' shared one, through the Jet 4.0 OLE DB provider.
            MyConnection2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                            "Data source=" & Form1.dataBasePath & ";" & _
                                            "Jet OLEDB:Database Password=" & Form1.dbPassword & ";"

            MyConnection2.Open()
            Dim MyCatalog As New ADOX.Catalog
            Dim MyTable As New ADOX.Table
            Dim MyKey As New ADOX.Key()
            Try
            MyCatalog.ActiveConnection = MyConnection2

            MyTable.Name = tableName2
            ' ParentCatalog is set before the ID column's AutoIncrement property is used. ADOX
            ' exposes provider-specific column properties such as AutoIncrement only once the
            ' table belongs to a catalog.
            MyTable.ParentCatalog = MyCatalog
            MyTable.Columns.Append("ID", ADOX.DataTypeEnum.adInteger)
            MyTable.Columns("ID").Properties("AutoIncrement").Value = True
            ' Define the database columns, types and length.

            MyTable.Columns.Append("MonthlyPay1", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("MonthlyPay2", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("MonthlyPay3", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("MonthlyPay4", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill1", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill2", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill3", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill4", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill5", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill6", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill7", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill8", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill9", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill10", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill11", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill12", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill13", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill14", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill15", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill16", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill17", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill18", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill19", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill20", ADOX.DataTypeEnum.adVarWChar)

            MyTable.Columns.Append("Bill21", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill22", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill23", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill24", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill25", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill26", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill27", ADOX.DataTypeEnum.adVarWChar)
            MyTable.Columns.Append("Bill28", ADOX.DataTypeEnum.adVarWChar)

            ' Add the table to the database.

            MyCatalog.Tables.Append(MyTable)
            Catch
                ' The ADODB connection is closed and the shared one opened again when the table
                ' can't be made (a name already taken), so later queries still work.
                MyConnection2.Close()
                Form1.cnMain.Open()
                Throw
            End Try
            ' Reached only when the table was appended to the catalog; otherwise the inner Catch
            ' has rethrown to the outer message box.
            ListBox1.Items.Add(tableName2)
            ListBox2.Items.Add(tableName2)


            FileText = tableName2
            ' The shared connection is reopened before this budget becomes current, because the
            ' later queries from this form, such as the bill updates, run through Form1.cnMain.
            Form1.cnMain.Open()

            'set adapter to requery data grid
            monthlyTAV = New OleDb.OleDbDataAdapter("SELECT * FROM [" & FileText & "]", Form1.cnMain)

            lblCurrentFile.Text = FileText
            ' The ADOX objects are released before the ADODB connection they used is closed.
            MyKey = Nothing
            MyTable = Nothing
            MyCatalog = Nothing
            MyConnection2.Close()
            MyConnection2 = Nothing
            FillCashflowGrid()
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("Failed to connect to database." & ControlChars.NewLine & ControlChars.NewLine & "Error source: " & ex.Source & ControlChars.NewLine & "Error message: " & ex.Message, "Error - DBAccess Module", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Sub

    ''' <summary>
    ''' Drops the table selected in ListBox1 after a Yes to the prompt, then rebuilds both lists
    ''' from a fresh schema read with the same filter as Load, and blanks the sheet. The schema
    ''' result is stored in Form1.dtTables rather than a local, so Form1 holds the list without the
    ''' dropped table.
    ''' </summary>
    Private Sub DeleteFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click, ToolStripMenuItem3.Click, DeleteFileToolStripMenuItem.Click
        Dim iii As Integer = 0
        Dim myresponse As MsgBoxResult = MsgBox("Do really want to delete this File?", MsgBoxStyle.YesNo, "Delete File")
        If myresponse = MsgBoxResult.Yes Then
            Try
                ' With nothing selected, SelectedItem is Nothing, which compares equal to both ""
                ' and Nothing, so the Else branch asks for a selection.
                If ListBox1.SelectedItem <> "" Or ListBox1.SelectedItem <> Nothing Then
                    Dim tname As String = ListBox1.SelectedItem.ToString
                    ' DROP TABLE runs straight on the shared connection, with the listed name
                    ' placed in brackets as it stands.
                    Dim DeleteTableFromAccess As New OleDb.OleDbCommand("DROP TABLE [" + tname + "]", Form1.cnMain)
                    DeleteTableFromAccess.ExecuteNonQuery()


                    Dim TableFilter2(3) As String
                    TableFilter2(0) = Nothing
                    TableFilter2(1) = Nothing
                    TableFilter2(2) = Nothing
                    TableFilter2(3) = "TABLE"

                    Form1.dtTables = Form1.cnMain.GetSchema("tables", TableFilter2)

                    ListBox1.Items.Clear()
                    ListBox2.Items.Clear()
                    For iii = 0 To Form1.dtTables.Rows.Count - 1
                        If Form1.dtTables.Rows(iii)(2).ToString.Contains(TableEnd) Then
                            ListBox1.Items.Add(Form1.dtTables.Rows(iii)(2).ToString)
                            ListBox2.Items.Add(Form1.dtTables.Rows(iii)(2).ToString)
                        End If
                    Next
                    ' The sheet is blanked after the drop, whichever budget was open, so no
                    ' figures stay on screen from a table that may no longer exist.
                    RecordRetrieval()
                    txtMessages.Text = "File Deleted"
                Else
                    txtMessages.BackColor = System.Drawing.Color.LightYellow
                    txtMessages.Text = "Please select a file to delete"
                End If

            Catch ex As Exception
                txtMessages.BackColor = System.Drawing.Color.LightYellow
                txtMessages.Text = "Error Detected. File not deleted. " & ex.ToString
            End Try
        Else : txtMessages.Text = "File Delete Canceled."
        End If

    End Sub
    ''' <summary>
    ''' ListBox1 and GroupBox1 show ContextMenuStrip1 on right-click, while the form and the table
    ''' layout panels show the form's ContextMenuStrip, so the menu offered depends on where the
    ''' click lands.
    ''' </summary>
    Private Sub Listbox_Mouse_up(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(ListBox1, e.Location)
        End If

    End Sub
    Private Sub GroupBox1_Mouse_up(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(GroupBox1, e.Location)
        End If
    End Sub
    Private Sub TableLayoutPanel1_Mouse_up(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TableLayoutPanel1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip.Show(TableLayoutPanel1, e.Location)
        End If
    End Sub
    Private Sub TableLayoutPanel2_Mouse_up(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TableLayoutPanel2.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip.Show(TableLayoutPanel2, e.Location)
        End If
    End Sub
    Private Sub TableLayoutPanel3_Mouse_up(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TableLayoutPanel3.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip.Show(TableLayoutPanel3, e.Location)
        End If
    End Sub
    Private Sub TableLayoutPanel4_Mouse_up(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TableLayoutPanel4.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip.Show(TableLayoutPanel4, e.Location)
        End If
    End Sub
    ''' <summary>
    ''' Toggles Bill1 between paid and unpaid by rewriting its text in every row whose Bill1 equals
    ''' row 0's value. Anytask saves the sheet first, so the DataSet holds current text when row 0,
    ''' column 5 (Bill1, after ID and the four pays) is read, and it saves again once the cell is
    ''' rewritten.
    ''' </summary>
    Private Sub BillOnebtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillOnebtn.Click
        Try
            Anytask(sender, e)
            Dim Value As String = ""
            Dim RecordNames As String = ""
            ' The button's own caption holds the state. Load sets every caption to "UnPaid", so
            ' the first click takes the paid branch.
            If BillOnebtn.Text = "UnPaid" Then

                'bill is now uncheckedd
                'Bill is going to be paid
                Value = ProcessDTBW.Tables(FileText).Rows(0)(5).ToString
                'put cleared into recordname 
                For Each myMatch2 As Match In Regex.Matches(Value, txtMatchWeek)
                    Dim WordMatch2 As Group = myMatch2.Groups("value")
                    Dim WordOneMatch2 As Group = myMatch2.Groups("one")
                    Dim WordTwoMatch2 As Group = myMatch2.Groups("two")
                    Dim WordThreeMatch2 As Group = myMatch2.Groups("three")
                    ' Paid text is group one, then "_?!Cleared $", then the value, two and three
                    ' groups separated by spaces. With one "Gas", value "40", two "due" and three
                    ' "Fri" this gives "Gas_?!Cleared $40 due Fri".
                    RecordNames = WordOneMatch2.Value & "_?!Cleared $" & WordMatch2.Value & " " & WordTwoMatch2.Value & " " & WordThreeMatch2.Value

                    ' The DataSet is cleared and refilled from the table before the update runs,
                    ' so it holds the text as it was before this change.
                    ProcessDTBW.Clear()
                    monthlyTAV.Fill(ProcessDTBW, FileText)

                    ' OleDb parameters are matched by position, not by name: the first
                    ' AddWithValue fills Set Bill1=? and the second fills where Bill1=?, so their
                    ' order must stay. The where clause compares the whole old cell text, so every
                    ' row with exactly that Bill1 text is rewritten.
                    Dim CmdUpdateTxtFld2 As New OleDb.OleDbCommand("Update [" & FileText & "] Set Bill1=? where Bill1=?", Form1.cnMain)
                    CmdUpdateTxtFld2.Parameters.AddWithValue("@NewBill1", RecordNames)
                    CmdUpdateTxtFld2.Parameters.AddWithValue("@OldBill1", Value)
                    CmdUpdateTxtFld2.ExecuteNonQuery()
                Next
                ' The caption flips even when the pattern found no match and nothing was updated.
                BillOnebtn.Text = "Paid"


            Else

                'bill is now checked 
                'bill is now unchecked 'put unpaid into recordname 
                Value = ProcessDTBW.Tables(FileText).Rows(0)(5).ToString

                For Each myMatch2 As Match In Regex.Matches(Value, txtMatchWeek)
                    Dim WordMatch2 As Group = myMatch2.Groups("value")
                    Dim WordOneMatch2 As Group = myMatch2.Groups("one")
                    Dim WordTwoMatch2 As Group = myMatch2.Groups("two")
                    Dim WordThreeMatch2 As Group = myMatch2.Groups("three")
                    ' Unpaid text drops 10 characters from the last underscore in group one,
                    ' exactly the length of "_?!Cleared", so "Gas_?!Cleared" becomes "Gas" and the
                    ' cell "Gas $40 due Fri". If group one has no underscore, LastIndexOf returns
                    ' -1, Remove throws, and the Catch shows the message without flipping the
                    ' caption.
                    RecordNames = WordOneMatch2.Value.ToString.Remove(WordOneMatch2.Value.ToString.LastIndexOf("_"), 10) & " $" & WordMatch2.Value & " " & WordTwoMatch2.Value & " " & WordThreeMatch2.Value

                    ProcessDTBW.Clear()
                    monthlyTAV.Fill(ProcessDTBW, FileText)


                    Dim CmdUpdateTxtFld2 As New OleDb.OleDbCommand("Update [" & FileText & "] Set Bill1=? where Bill1=?", Form1.cnMain)
                    CmdUpdateTxtFld2.Parameters.AddWithValue("@NewBill1", RecordNames)
                    CmdUpdateTxtFld2.Parameters.AddWithValue("@OldBill1", Value)
                    CmdUpdateTxtFld2.ExecuteNonQuery()
                Next
                BillOnebtn.Text = "UnPaid"

            End If
            ' The save runs a second time, now after both the table update and the caption change.
            Anytask(sender, e)


        Catch ex As Exception
            ' A failure before the caption line, such as no table named FileText in the DataSet
            ' when no budget is open, leaves the caption as it was.
            txtMessages.Text = "Error Detected."
        End Try

    End Sub
    ''' <summary>
    ''' Same toggle as BillOnebtn_Click, but for Bill2: it reads row 0, column 6 and updates the
    ''' Bill2 column. Its error message also carries the exception text.
    ''' </summary>
    Private Sub Bill2btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Billtwobtn.Click
        Try
            Anytask(sender, e)
            Dim Value As String = ""
            Dim RecordNames As String = ""
            If Billtwobtn.Text = "UnPaid" Then

                'bill is now uncheckedd
                'Bill is going to be paid
                Value = ProcessDTBW.Tables(FileText).Rows(0)(6).ToString
                'put cleared into recordname 
                For Each myMatch2 As Match In Regex.Matches(Value, txtMatchWeek)
                    Dim WordMatch2 As Group = myMatch2.Groups("value")
                    Dim WordOneMatch2 As Group = myMatch2.Groups("one")
                    Dim WordTwoMatch2 As Group = myMatch2.Groups("two")
                    Dim WordThreeMatch2 As Group = myMatch2.Groups("three")
                    RecordNames = WordOneMatch2.Value & "_?!Cleared $" & WordMatch2.Value & " " & WordTwoMatch2.Value & " " & WordThreeMatch2.Value

                    ProcessDTBW.Clear()
                    monthlyTAV.Fill(ProcessDTBW, FileText)

                    Dim CmdUpdateTxtFld2 As New OleDb.OleDbCommand("Update [" & FileText & "] Set Bill2=? where Bill2=?", Form1.cnMain)
                    CmdUpdateTxtFld2.Parameters.AddWithValue("@NewBill2", RecordNames)
                    CmdUpdateTxtFld2.Parameters.AddWithValue("@OldBill2", Value)
                    CmdUpdateTxtFld2.ExecuteNonQuery()
                Next
                Billtwobtn.Text = "Paid"


            Else

                'bill is now checked 
                'bill is now unchecked 'put unpaid into recordname 
                Value = ProcessDTBW.Tables(FileText).Rows(0)(6).ToString

                For Each myMatch2 As Match In Regex.Matches(Value, txtMatchWeek)
                    Dim WordMatch2 As Group = myMatch2.Groups("value")
                    Dim WordOneMatch2 As Group = myMatch2.Groups("one")
                    Dim WordTwoMatch2 As Group = myMatch2.Groups("two")
                    Dim WordThreeMatch2 As Group = myMatch2.Groups("three")
                    RecordNames = WordOneMatch2.Value.ToString.Remove(WordOneMatch2.Value.ToString.LastIndexOf("_"), 10) & " $" & WordMatch2.Value & " " & WordTwoMatch2.Value & " " & WordThreeMatch2.Value

                    ProcessDTBW.Clear()
                    monthlyTAV.Fill(ProcessDTBW, FileText)


                    Dim CmdUpdateTxtFld2 As New OleDb.OleDbCommand("Update [" & FileText & "] Set Bill2=? where Bill2=?", Form1.cnMain)
                    CmdUpdateTxtFld2.Parameters.AddWithValue("@NewBill2", RecordNames)
                    CmdUpdateTxtFld2.Parameters.AddWithValue("@OldBill2", Value)
                    CmdUpdateTxtFld2.ExecuteNonQuery()
                Next
                Billtwobtn.Text = "UnPaid"

            End If

            Anytask(sender, e)

        Catch ex As Exception
            txtMessages.Text = "Error Detected" & ex.ToString
        End Try

    End Sub

End Class
