' Displays one Crystal report, choosing report and data table once, on viewer load, from public
' flags and datasets on Form1, USDExchData and Stocks, so callers must set a flag first. The
' viewer is sized on load and resize; all three reports are disposed on close.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports
Public Class PrintCheckbook

    Private Sub CrystalReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer1.Load

        ' Keeps the viewer 35 pixels shorter and 13 narrower than the form; the Resize handler
        ' repeats these offsets, so change both together.
        Me.CrystalReportViewer1.Height = Me.Height - 35
        Me.CrystalReportViewer1.Width = Me.Width - 13

        Dim cryRpt As New CheckBookReport
        Dim cryRpt2 As New ExchDataReport
        Dim cryRpt3 As New StockReport1

        ' Flags are tested in this order and only the first true one is used; if none is set the
        ' viewer gets no report.
        If Form1.PrintReport = True Then

            cryRpt.SetDataSource(Form1.CurrentData.Tables(Form1.CurrentTable))

            CrystalReportViewer1.ReportSource = cryRpt

        ElseIf USDExchData.PrintUSD = True Then

            ' Every currency branch reuses the one exchange report and changes only the table; the
            ' euro branch reads a table named "ExchangeRates".
            cryRpt2.SetDataSource(Form1.dsUSD.Tables("USDExchanges"))

            CrystalReportViewer1.ReportSource = cryRpt2

        ElseIf USDExchData.PrintMXN = True Then

            cryRpt2.SetDataSource(Form1.dsMXN.Tables("MXNExchanges"))

            CrystalReportViewer1.ReportSource = cryRpt2

        ElseIf USDExchData.PrintJPY = True Then

            cryRpt2.SetDataSource(Form1.dsJPY.Tables("JPYExchanges"))

            CrystalReportViewer1.ReportSource = cryRpt2

        ElseIf USDExchData.PrintAUD = True Then

            cryRpt2.SetDataSource(Form1.dsAUD.Tables("AUDExchanges"))

            CrystalReportViewer1.ReportSource = cryRpt2

        ElseIf USDExchData.PrintCAD = True Then

            cryRpt2.SetDataSource(Form1.dsCAD.Tables("CADExchanges"))

            CrystalReportViewer1.ReportSource = cryRpt2

        ElseIf USDExchData.PrintGBP = True Then

            cryRpt2.SetDataSource(Form1.dsGBP.Tables("GBPExchanges"))

            CrystalReportViewer1.ReportSource = cryRpt2

        ElseIf USDExchData.PrintEUR = True Then

            cryRpt2.SetDataSource(Form1.dsEUR.Tables("ExchangeRates"))

            CrystalReportViewer1.ReportSource = cryRpt2


        ElseIf Stocks.PrintStocks = True Then

            ' The table name comes from Stocks.StockName, so it must name a table in
            ' MyStockDataSet.
            cryRpt3.SetDataSource(Stocks.MyStockDataSet.Tables(Stocks.StockName))

            CrystalReportViewer1.ReportSource = cryRpt3

        End If

        ' The callers show the viewer with ShowDialog and never dispose it, so the reports are
        ' released when it closes.
        AddHandler FormClosed, Sub()
                                   cryRpt.Dispose()
                                   cryRpt2.Dispose()
                                   cryRpt3.Dispose()
                               End Sub

    End Sub

    Private Sub PrintCheckbook_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        Me.CrystalReportViewer1.Height = Me.Height - 35
        Me.CrystalReportViewer1.Width = Me.Width - 13

    End Sub

End Class
