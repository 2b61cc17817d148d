Imports System.IO

''' <summary>
''' The daily exchange-rate job (Form6 -> Form1.ImportCurrency), begun behind the licence check and
''' the hidden connection text: a fresh Form1 on a fresh database, its service pointed at the stand-in.
''' </summary>
Public Class ExchangeRates

    ' The service stand-in with rates of its own: one euro buys 0.85 GBP, 1.45 CAD, 1.6 AUD, 160 JPY,
    ' 20 MXN, 1.1 USD. Nothing listens at deadUrl.
    Private ReadOnly url As String = StartServiceStandIn() & "CurrencyConvertor.asmx"
    Private ReadOnly deadUrl As String = "http://127.0.0.1:" & FreePort() & "/CurrencyConvertor.asmx"
    Private ReadOnly today As String = Date.Today.ToShortDateString
    Private ReadOnly tables() As String = {"ExchangeRates", "GBPExchanges", "CADExchanges", "AUDExchanges", "JPYExchanges", "MXNExchanges", "USDExchanges"}

    Public Sub New()
        File.WriteAllLines(RatesFile, {"EUR 1", "GBP 0.85", "CAD 1.45", "AUD 1.6", "JPY 160", "MXN 20", "USD 1.1"})
        WindowsApplication1.My.MyProject.Forms.Form1 = Nothing ' a new start: no rate tables known
        OpenTestDatabase()
        Main.CurrencyService.Url = url
    End Sub

    Private Function Row(ByVal table As String, Optional ByVal index As Integer = 0) As String
        Return String.Join(" ", Query("SELECT * FROM " & table).Rows(index).ItemArray)
    End Function

    ' Each stored row is moved back a day, so the next run is a new day's.
    Private Sub StoredYesterday()
        For Each t In tables
            Execute("UPDATE " & t & " SET [Date] = ?", Date.Today.AddDays(-1).ToShortDateString)
        Next
    End Sub

    <Fact>
    Public Sub FirstRunCreatesTheTablesStoresTodaysRatesAndShowsThem()
        Main.DefaultCurrency = "Japanese Yen"
        Dim dialogs = WithDialogs(Sub() WindowsApplication1.My.MyProject.Forms.Form6.ShowDialog())
        Assert.Empty(dialogs)
        For Each t In tables
            Assert.Equal(1, Query("SELECT * FROM " & t).Rows.Count)
        Next
        Assert.Equal(today & " 1 0.85 1.45 1.6 160 20 1.1", Row("ExchangeRates"))
        ' Form6 shows the default currency's row: one yen in EUR, GBP, CAD, AUD, JPY, MXN, USD
        Dim shown = {Main.fuj, Main.ful, Main.fun, Main.fup, Main.fur, Main.fut, Main.fuv}.Select(Function(l) l.Text)
        Assert.Equal({"0.0063", "0.0053", "0.0091", "0.01", "1", "0.125", "0.0069"}, shown)
        Assert.Equal(today, Main.DateStatus.Text)
    End Sub

    <Fact>
    Public Sub CrossRatesAreRatiosOfTheEuroRatesRoundedStepByStep()
        Main.ImportCurrency()
        Assert.Equal(today & " 1.1765 1 1.7059 1.8824 188.2353 23.5294 1.2941", Row("GBPExchanges"))
        ' CAD's GBP rate inverts the rounded GBP.CAD (1 / 1.7059), not 0.85 / 1.45 (0.5862 both here)
        Assert.Equal(today & " 0.6897 0.5862 1 1.1034 110.3448 13.7931 0.7586", Row("CADExchanges"))
        ' USD's row inverts each earlier table's USD rate: 1 / 0.0069 gives 144.9275, not 160 / 1.1
        Assert.Equal(today & " 0.9091 0.7727 1.3182 1.4545 144.9275 18.1818 1", Row("USDExchanges"))
        Assert.Equal({0.625, 0.5312, 0.9063, 1, 100, 12.5, 0.6875}, Main.gu.Take(7))
    End Sub

    <Fact>
    Public Sub AFailedTableCreationReopensFormOnesConnection()
        ' A rate table left from an earlier run (not the first one), so its append fails.
        Execute("CREATE TABLE USDExchanges ([Date] TEXT, EUR TEXT, GBP TEXT, CAD TEXT, AUD TEXT, JPY TEXT, MXN TEXT, USD TEXT)")
        Dim dialogs = WithDialogs(AddressOf Main.ImportCurrency,
                                  Sub(f) If f.Text = "General Exception" Then f.DialogResult = DialogResult.No Else f.Close())
        Assert.StartsWith("General Exception", dialogs(0))
        Assert.Equal(ConnectionState.Open, Main.cnMain.State)
        Assert.StartsWith("Problems with web service", Main.frv.Text)
    End Sub

    <Fact>
    Public Sub ASecondRunTheSameDayFetchesAndStoresNothing()
        Main.ImportCurrency()
        Main.CurrencyService.Url = deadUrl ' a fetch now would fail and ask
        Array.Clear(Main.gs, 0, 7)
        Assert.Empty(WithDialogs(AddressOf Main.ImportCurrency))
        For Each t In tables
            Assert.Equal(1, Query("SELECT * FROM " & t).Rows.Count)
        Next
        Assert.Equal({1, 0.85, 1.45, 1.6, 160, 20, 1.1}, Main.gs.Take(7)) ' read back from today's row
    End Sub

    <Fact>
    Public Sub UnreachableServiceFallsBackToTheLastStoredRates()
        Main.ImportCurrency()
        StoredYesterday()
        Main.CurrencyService.Url = deadUrl
        Array.Clear(Main.gv, 0, 7)
        Dim dialogs = WithDialogs(AddressOf Main.ImportCurrency,
                                  Sub(f) If f.Text = "Internet not available" Then f.DialogResult = DialogResult.No Else f.Close())
        Assert.Equal(2, dialogs.Count)
        Assert.StartsWith("Internet not available: Would you like to enter Foreign currency rate manually?", dialogs(0))
        Assert.Equal({0.0063, 0.0053, 0.0091, 0.01, 1, 0.125, 0.0069}, Main.gv.Take(7)) ' FillCombo: yesterday's row
        Assert.StartsWith("No rates, connect to internet. Details: System.Net.WebException", Main.frv.Text)
        Assert.Equal(1, Query("SELECT * FROM ExchangeRates").Rows.Count)
    End Sub

    <Fact>
    Public Sub ManualEntryTakesAYenRateAboveOneHundredThenStopsAtAHiddenText()
        Main.ImportCurrency()
        StoredYesterday()
        Main.CurrencyService.Url = deadUrl
        Dim dialogs = WithDialogs(AddressOf Main.ImportCurrency,
                                  Sub(f)
                                      If f.Text = "Internet not available" Then
                                          f.DialogResult = DialogResult.Yes
                                      ElseIf TypeOf f Is WindowsApplication1.EnterManual Then
                                          Dim entry = DirectCast(f, WindowsApplication1.EnterManual)
                                          entry.JPYAmount.Value = 162.5D
                                          entry.OKButton.PerformClick()
                                      Else
                                          f.Close()
                                      End If
                                  End Sub)
        Assert.Equal(162.5, Main.xchangerates(4))
        ' DBGTables stops at its hidden SQL (sgvBdRtN): its message (hidden, empty) shows, the last
        ' stored rates are loaded instead, and nothing is stored.
        Assert.Equal(3, dialogs.Count)
        Assert.Equal("WindowsApplication1: ", dialogs(2))
        Assert.Equal(Drawing.Color.LightYellow, Main.frv.BackColor)
        Assert.Equal(1, Query("SELECT * FROM ExchangeRates").Rows.Count)
        Assert.Equal({1, 0.85, 1.45, 1.6, 160, 20, 1.1}, Main.gs.Take(7))
    End Sub

    <Fact>
    Public Sub HistoryShowsAndPrintsOneCurrencysRatesOverADateRange()
        Main.ImportCurrency()
        StoredYesterday()
        Execute("UPDATE JPYExchanges SET EUR = '0.007'")
        Main.ImportCurrency() ' today's rates join yesterday's
        Using view As New WindowsApplication1.USDExchData
            view.Show()
            view.CurrencySelect.SelectedItem = "JPY"
            view.DateTimePicker1.Value = Date.Today.AddDays(-1)
            Assert.Equal({Date.Today.AddDays(-1).ToShortDateString, today}, view.lstDate.Items.Cast(Of String))
            Assert.Equal({"0.007", "0.0063"}, view.lstEUR.Items.Cast(Of String))
            Assert.Equal({"1", "1"}, view.lstJPY.Items.Cast(Of String))
            Dim printed As DataTable = Nothing
            WithDialogs(Sub() view.PrintToolStripMenuItem.PerformClick(),
                        Sub(f)
                            Dim report = DirectCast(f, WindowsApplication1.PrintCheckbook).CrystalReportViewer1.ReportSource
                            printed = DirectCast(report, CrystalDecisions.CrystalReports.Engine.ReportDocument).DataTable
                            f.Close()
                        End Sub)
            Assert.Equal("", view.txtMessages.Text)
            Assert.Equal("JPYExchanges", printed.TableName)
            Assert.Equal(2, printed.Rows.Count)
        End Using
    End Sub
    <Fact>
    Public Sub HistoryListsTheRowsFromTheFirstPickersDayToTheSecondsWhateverTheTimeOfDay()
        Main.ImportCurrency()
        Execute("UPDATE ExchangeRates SET [Date] = ?", Date.Today.AddDays(-3).ToShortDateString)
        Main.ImportCurrency() ' today's rates join those of three days ago
        Using view As New WindowsApplication1.USDExchData
            view.Show()
            view.CurrencySelect.SelectedItem = "EUR"
            view.DateTimePicker1.Value = Date.Today.AddDays(-3)
            Assert.Equal({Date.Today.AddDays(-3).ToShortDateString, today}, view.lstDate.Items.Cast(Of String))
            ' a day with no row, at noon: the rows from then on
            view.DateTimePicker1.Value = Date.Today.AddDays(-1).AddHours(12)
            Assert.Equal({today}, view.lstDate.Items.Cast(Of String))
            Assert.Equal({"1"}, view.lstEUR.Items.Cast(Of String))
        End Using
    End Sub
End Class
