''' <summary>
''' The Stocks form and StockLoad on a test database, quotes from the service stand-in's quotes.txt.
''' </summary>
Public Class StockQuotes

    Private Function OpenStocks(ByVal ParamArray symbols() As String) As WindowsApplication1.Stocks
        OpenTestDatabase()
        WindowsApplication1.My.MySettings.Default("CheckBook_net_webservicex_www_StockQuote") = StartServiceStandIn() & "stockquote.asmx"
        Dim form As New WindowsApplication1.Stocks
        form.Show()
        For Each symbol In symbols
            form.TextBox1.Text = symbol
            form.Button1.PerformClick()
        Next
        Return form
    End Function

    ' Clicks a button; the message boxes it opens are closed, StockLoad's own screen runs its course.
    Private Function Click(ByVal button As Button) As List(Of String)
        Return WithDialogs(AddressOf button.PerformClick, Sub(f) If Not TypeOf f Is WindowsApplication1.StockLoad Then f.Close())
    End Function

    ''' <summary>
    ''' A table name cannot be a query parameter, so it is concatenated; tests pass only names built
    ''' from their own symbols.
    ''' </summary>
    Private Function Rows(ByVal table As String) As DataRowCollection
        Return Query("SELECT * FROM " & table).Rows
    End Function

    <Fact>
    Public Sub AddingASymbolCreatesItsTableWithTheColumnsStockLoadWrites()
        ' The lowercase "msft" is listed as "MSFT_stocks": the symbol is upper-cased and given the
        ' suffix.
        Using form = OpenStocks("msft")
            Assert.Equal({"MSFT_stocks"}, form.ListBox1.Items.Cast(Of String))
            Assert.Equal({"Symbol", "Date", "Last", "Change", "ChangePercent", "Open", "High", "Low", "PreviousClose", "Volume", "Earns", "MktCap", "AnnRange", "PE"},
                         Query("SELECT * FROM MSFT_stocks").Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
            Assert.Equal(1, Main.TotalTables)
            ' StockLoad reads the symbol up to the first "_": such a name is refused.
            form.TextBox1.Text = "BRK_B"
            ' Single() also checks that the refusal opened exactly one message box.
            Assert.Contains("new stock symbol", Click(form.Button1).Single())
            ' The count stays at one, so the refused name added no table.
            Assert.Equal(1, form.ListBox1.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub FirstLoadStoresTodaysQuoteOnceAndASecondLoadNothing()
        Using form = OpenStocks("IBM", "MSFT")
            ' An older quote stored already does not hold today's back.
            Execute("INSERT INTO MSFT_stocks ([Date]) VALUES (?)", "3/7/2024 4:00pm")
            Click(form.Button2)
            Assert.Equal(1, Rows("IBM_stocks").Count)
            Assert.Equal(2, Rows("MSFT_stocks").Count)
            ' Index 1 is the row the load stored, after the inserted one.
            Assert.Equal({"MSFT", "3/8/2024 4:00pm", "415.26", "-1.16", "-0.28%", "418.35", "421.10", "413.42", "416.42", "21850123", "11.06", "3.085T", "309.45 - 430.82", "37.55"},
                         Rows("MSFT_stocks")(1).ItemArray.Cast(Of String))
            ' The second load finds today's quote already stored and adds nothing.
            Click(form.Button2)
            Assert.Equal(1, Rows("IBM_stocks").Count)
            Assert.Equal(2, Rows("MSFT_stocks").Count)
        End Using
    End Sub

    <Fact>
    Public Sub AStockTheServiceDoesNotKnowEndsTheLoadWithAMessage()
        Using form = OpenStocks("AAPL", "ZZZZ")
            ' AAPL, added first, keeps its row while ZZZZ's table stays empty.
            Assert.Contains(Click(form.Button2), Function(t) t.Contains("Cannot load current Stock Quotes"))
            Assert.Equal(1, Rows("AAPL_stocks").Count)
            Assert.Equal(0, Rows("ZZZZ_stocks").Count)
        End Using
    End Sub

    <Fact>
    Public Sub TheChosenStocksQuotesAreShownAndPrinted()
        Using form = OpenStocks("GOOG", "T")
            form.ListBox1.SelectedItem = "T_stocks"
            Click(form.Button2)
            Assert.Equal(1, form.DataGridView1.Rows.Count)
            Dim printed As DataTable = Nothing
            ' The print screen's report viewer holds a grid whose DataSource is the table being
            ' printed.
            WithDialogs(AddressOf form.Button3.PerformClick,
                        Sub(f)
                            printed = CType(f, WindowsApplication1.PrintCheckbook).CrystalReportViewer1.Controls.OfType(Of DataGridView).Single().DataSource
                            f.Close()
                        End Sub)
            Assert.Equal("T_stocks", printed.TableName)
            Assert.Equal("17.19", printed.Rows.Cast(Of DataRow).Single()("Last"))
            ' Printing leaves the shared PrintStocks flag false.
            Assert.False(WindowsApplication1.Stocks.PrintStocks)
        End Using
    End Sub

End Class
