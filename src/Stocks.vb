' TEMP: issue 6 writes this form.
Public Class Stocks
    Inherits System.Windows.Forms.Form
    Public Shared PrintStocks As Boolean
    Public Shared MyStockDataSet As New DataSet
    Public Shared StockName As String
End Class
