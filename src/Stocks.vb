''' <summary>
''' Keeps one quote table per stock symbol in Form1's database. ListStocks fills the list box and
''' sets Form1.TotalTables. Choosing an entry sets StockName, and ShowStock loads that table into
''' the shared MyStockDataSet for the grid. Adding a symbol creates its table through a second ADO
''' connection and then relists the tables. Quote loading and printing run as modal dialogs, and the
''' grid is refreshed or PrintStocks is reset once they close.
''' </summary>
Public Class Stocks

    ' PrintCheckbook shows StockReport1 over MyStockDataSet.Tables(StockName) while PrintStocks is True.
    Public Shared PrintStocks As Boolean = False
    Public Shared MyStockDataSet As New DataSet
    Public Shared StockName As String = ""

    Private Sub Stocks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cleared on each load because the field is shared and may still name the table chosen
        ' when the form was last open.
        StockName = ""
        ListStocks()
    End Sub

    ''' <summary>
    ''' Lists the SYMBOL_stocks tables. Form1.TotalTables keeps their count (StockLoad steps its bar by it).
    ''' </summary>
    Private Sub ListStocks()
        ' The restriction slots are catalog, schema, name and type; only the type is set, to
        ' "TABLE".
        Dim restrictions(3) As String
        restrictions(3) = "TABLE"
        ListBox1.Items.Clear()
        For Each row As DataRow In Form1.cnMain.GetSchema("tables", restrictions).Rows
            ' Column 2 is the table name; any name containing "_stocks" anywhere is listed.
            If row.Item(2).ToString.Contains("_stocks") Then ListBox1.Items.Add(row.Item(2).ToString)
        Next
        Form1.TotalTables = ListBox1.Items.Count
    End Sub

    'Add Symbol: creates its table with the columns StockLoad writes
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' For example, " msft " becomes "MSFT_stocks" and passes, while "BRK.B" gives
        ' "BRK.B_stocks" and is refused, as is a symbol already in the list.
        Dim tableName As String = TextBox1.Text.Trim.ToUpper & "_stocks"
        ' StockLoad takes the symbol as the text before the first "_" and names the table unquoted.
        If Not System.Text.RegularExpressions.Regex.IsMatch(tableName, "^[A-Z0-9]+_stocks$") Or ListBox1.Items.Contains(tableName) Then
            MsgBox("Enter a new stock symbol (letters and digits)")
            Exit Sub
        End If

        ' cnMain is closed here and reopened only after the ADO connection to the same file has
        ' created the table.
        Form1.cnMain.Close()
        Dim MyConnection2 As ADODB.Connection = New ADODB.Connection
        MyConnection2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                        "Data source=" & Form1.dataBasePath & ";" & _
                                        "Jet OLEDB:Database Password=" & Form1.dbPassword & ";"
        MyConnection2.Open()
        Dim MyCatalog As New ADOX.Catalog
        Dim MyTable As New ADOX.Table
        MyCatalog.ActiveConnection = MyConnection2
        MyTable.Name = tableName
        MyTable.ParentCatalog = MyCatalog
        ' StockLoad inserts the 14 values in this order.
        For Each column As String In New String() {"Symbol", "Date", "Last", "Change", "ChangePercent", "Open", "High", "Low", "PreviousClose", "Volume", "Earns", "MktCap", "AnnRange", "PE"}
            MyTable.Columns.Append(column, ADOX.DataTypeEnum.adVarWChar)
        Next
        MyCatalog.Tables.Append(MyTable)
        MyConnection2.Close()
        Form1.cnMain.Open()

        TextBox1.Clear()
        ListStocks()
    End Sub

    'Show the chosen stock's stored quotes
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Clearing the list in ListStocks also raises this event, with no item selected.
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        StockName = ListBox1.SelectedItem.ToString
        ShowStock()
    End Sub

    Private Sub ShowStock()
        Dim da As New OleDb.OleDbDataAdapter("SELECT * FROM " & StockName & "", Form1.cnMain)
        ' Clear empties every table in the set; without it, Fill would append the rows again to a
        ' table that was already filled.
        MyStockDataSet.Clear()
        da.Fill(MyStockDataSet, StockName)
        DataGridView1.DataSource = MyStockDataSet.Tables(StockName)
    End Sub

    'Get Today's Quotes
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Form1.TotalTables = 0 Then
            MsgBox("Add a stock symbol first")
            Exit Sub
        End If
        Dim Stock_Load As New StockLoad()
        Stock_Load.ShowDialog()
        ' The grid is refreshed after the dialog only if a stock was chosen, since ShowStock needs
        ' a table name.
        If StockName <> "" Then ShowStock()
    End Sub

    'Print
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If StockName = "" Then
            MsgBox("Choose a stock to print")
            Exit Sub
        End If
        ' Set True only while the modal dialog is open, and reset once ShowDialog returns.
        PrintStocks = True
        Dim P1 As New PrintCheckbook
        P1.ShowDialog()
        PrintStocks = False
    End Sub

    'Exit
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

End Class
