Imports System.Data.OleDb

Public Class StockLoad


    Public TableList As DataTable
    Dim num As Integer = 0
    Public MyStock(2) As String
    Public MyStockString As String = ""


    Dim StockQuoteServ As New net.webservicex.www.StockQuote

    Private Sub StockLoad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Step is an Integer, so the quotient is rounded: with TotalTables = 3, 100 / 3 = 33.33
        ' becomes 33, and three steps reach 99. TotalTables must not be zero.
        ProgressBar1.Step = 100 / Form1.TotalTables


    End Sub

    Private Sub StockLoad_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        Label1.Show()
        ProgressBar1.Show()
        PictureBox1.Show()
        Label3.Show()

        ' The whole load runs on the UI thread inside this handler, so the form is repainted now
        ' to show the label, bar and picture before the blocking work starts.
        Me.Update()

        Try

            ' The OleDb "tables" schema takes four restrictions (catalog, schema, table name,
            ' table type); only the type is set, so every user table is returned.
            Dim restrictions(3) As String
            restrictions(0) = Nothing
            restrictions(1) = Nothing
            restrictions(2) = Nothing
            restrictions(3) = "TABLE"

            TableList = Form1.cnMain.GetSchema("tables", restrictions)


            ' num is the class field, so it still holds the last table index after the loop ends
            ' or fails.
            For num = 0 To TableList.Rows.Count - 1

                ' Column 2 of the schema row holds the table name. Any table whose name contains
                ' "_stocks" is treated as a per-symbol quote table.
                If TableList.Rows(num).Item(2).ToString.Contains("_stocks") Then

                    'Split the Table up to get the right name of the Stock
                    Dim AlreadyInDB As Boolean = False
                    Dim dsin As New DataSet
                    ' For a table named "ABC_stocks", Split gives {"ABC", "stocks"}, and
                    ' MyStock(0) = "ABC" is the symbol sent to the quote service.
                    MyStock = TableList.Rows(num).Item(2).ToString.Split("_")

                    MyStockString = StockQuoteServ.GetQuote(MyStock(0))
                    ProgressBar1.PerformStep()

                    Dim tbname As String = MyStock(0) & "_stocks"

                    Dim mg(16) As System.Text.RegularExpressions.Group

                    Dim PrefixRegEx As String = ".*?\d+?\/\d+?\/\d+?\s.*?\s\u0024?\u20AC?\u00A3?\u00A5?\s?(?<value>[+-]?\d+(\.\d+)?)"

                    ' Anchored with ^ and $, this matches the whole reply only when it is one
                    ' StockQuotes element holding one Stock with all sixteen tags in exactly this
                    ' order. So the loop below runs at most once.
                    Dim pattern As String = "^\<StockQuotes\>[\s\S]*?\<Stock\>[\s\S]*?\<Symbol\>(?<Symbol>.*?)\<\/Symbol\>[\s\S]*?\<Last\>(?<Last>.*?)\<\/Last\>[\s\S]*?\<Date\>(?<Date>.*?)\<\/Date\>[\s\S]*?\<Time\>(?<Time>.*?)\<\/Time\>[\s\S]*?\<Change\>(?<Change>.*?)\<\/Change\>[\s\S]*?\<Open\>(?<Open>.*?)\<\/Open\>[\s\S]*?\<High\>(?<High>.*?)\<\/High\>[\s\S]*?\<Low\>(?<Low>.*?)\<\/Low\>[\s\S]*?\<Volume\>(?<Volume>.*?)\<\/Volume\>[\s\S]*?\<MktCap\>(?<MktCap>.*?)\<\/MktCap\>[\s\S]*?\<PreviousClose\>(?<PreviousClose>.*?)\<\/PreviousClose\>[\s\S]*?\<PercentageChange\>(?<PercentageChange>.*?)\<\/PercentageChange\>[\s\S]*?\<AnnRange\>(?<AnnRange>.*?)\<\/AnnRange\>[\s\S]*?\<Earns\>(?<Earns>.*?)\<\/Earns\>[\s\S]*?\<P-E\>(?<PE>.*?)\<\/P-E\>[\s\S]*?\<Name\>(?<Name>.*?)\<\/Name\>[\s\S]*?\<\/Stock\>[\s\S]*?\<\/StockQuotes\>$"

                    For Each StockMatch As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(MyStockString, pattern)

                        If System.Text.RegularExpressions.Regex.IsMatch(MyStockString, pattern) Then

                            ' The slots map as follows: 0 Symbol, 1 Last, 2 Date, 3 Time, 4
                            ' Change, 5 Open, 6 High, 7 Low, 8 Volume, 9 MktCap, 10 PreviousClose,
                            ' 11 PercentageChange, 12 AnnRange, 13 Earns, 14 PE, 15 Name.
                            mg(0) = StockMatch.Groups("Symbol")
                            mg(1) = StockMatch.Groups("Last")
                            mg(2) = StockMatch.Groups("Date")
                            mg(3) = StockMatch.Groups("Time")
                            mg(4) = StockMatch.Groups("Change")
                            mg(5) = StockMatch.Groups("Open")
                            mg(6) = StockMatch.Groups("High")
                            mg(7) = StockMatch.Groups("Low")
                            mg(8) = StockMatch.Groups("Volume")
                            mg(9) = StockMatch.Groups("MktCap")
                            mg(10) = StockMatch.Groups("PreviousClose")
                            mg(11) = StockMatch.Groups("PercentageChange")
                            mg(12) = StockMatch.Groups("AnnRange")
                            mg(13) = StockMatch.Groups("Earns")
                            mg(14) = StockMatch.Groups("PE")
                            mg(15) = StockMatch.Groups("Name")


                        End If
                    Next


                    ' The same adapter reads every existing row here and later performs the insert
                    ' through its InsertCommand.
                    Dim da1 As New OleDbDataAdapter("SELECT * FROM " & tbname & "", Form1.cnMain)
                    dsin.Clear()
                    da1.Fill(dsin, tbname)

                    'Check to see if Database has your current time entry in it stopping repeated entries
                    If dsin.Tables(tbname).Rows.Count > 0 Then
                        Dim counter As Integer = 0
                        For counter = 0 To dsin.Tables(tbname).Rows.Count - 1

                            ' Column 1 holds the stored timestamp. The row counts as a duplicate
                            ' if it equals either the current local short date and time or the
                            ' quote's Date and Time joined by a space, which is the same format
                            ' written at 115.
                            If System.DateTime.Today.ToShortDateString & " " & System.DateTime.Now.ToShortTimeString() = dsin.Tables(tbname).Rows(counter).Item(1).ToString() Or mg(2).ToString() & " " & mg(3).ToString() = dsin.Tables(tbname).Rows(counter).Item(1).ToString() Then
                                AlreadyInDB = True

                            End If

                        Next
                    ElseIf dsin.Tables(tbname).Rows.Count = 0 Then
                        AlreadyInDB = False
                    End If


                    ' When a matching entry exists, nothing is written for this symbol.
                    If AlreadyInDB = True Then

                    Else
                        Dim cdin As New OleDbCommand
                        Dim drin1 As DataRow = dsin.Tables(tbname).NewRow

                        drin1("Symbol") = mg(0).ToString()
                        drin1("Date") = mg(2).ToString() & " " & mg(3).ToString()
                        drin1("Last") = mg(1).ToString()
                        drin1("Change") = mg(4).ToString()
                        drin1("ChangePercent") = mg(11).ToString()
                        drin1("Open") = mg(5).ToString()
                        drin1("High") = mg(6).ToString()
                        drin1("Low") = mg(7).ToString()
                        drin1("PreviousClose") = mg(10).ToString()
                        drin1("Volume") = mg(8).ToString()
                        drin1("Earns") = mg(13).ToString()
                        drin1("MktCap") = mg(9).ToString()
                        drin1("AnnRange") = mg(12).ToString()
                        drin1("PE") = mg(14).ToString()


                        ' Adding the row marks it as Added, which is what makes Update call the
                        ' InsertCommand for it.
                        dsin.Tables(tbname).Rows.Add(drin1)
                        ' OleDb binds ? placeholders by position, so the value order below must
                        ' match the table's column order. The Name group (mg(15)) is not stored.
                        cdin.CommandText = "INSERT INTO " & tbname & " VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                        For Each value As String In New String() {mg(0).ToString(), mg(2).ToString() & " " & mg(3).ToString(), mg(1).ToString(), mg(4).ToString(), mg(11).ToString(), mg(5).ToString(), mg(6).ToString(), mg(7).ToString(), mg(10).ToString(), mg(8).ToString(), mg(13).ToString(), mg(9).ToString(), mg(12).ToString(), mg(14).ToString()}
                            cdin.Parameters.AddWithValue("?", value)
                        Next
                        cdin.Connection = Form1.cnMain
                        da1.InsertCommand = cdin
                        ' Update runs the insert once for the single added row. The parameters
                        ' hold fixed values rather than being mapped to row columns.
                        da1.Update(dsin, tbname)


                    End If

                End If


            Next

            Label3.Text = "Complete!"


        Catch ex As Exception
            ' The first exception from any table ends the whole loop, so later tables get no
            ' quote. MyStock(0) names the symbol being processed when it stopped.
            MsgBox("Cannot load current Stock Quotes, stopped at " & MyStock(0) & ": " & ex.Message)
            Form1.tmrAutoBackup.Enabled = False

        End Try

        ' The form closes after both success and failure.
        Me.Close()

    End Sub

End Class
