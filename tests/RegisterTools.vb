''' <summary>
''' Graph, AutoBalance, OptionsForm and printing the register, on Form1's connection (begun behind
''' its hidden connection text, see Harness).
''' </summary>
Public Class RegisterTools

    ' A register as CreateTable makes it: ID, date, description, then the amount as text in EUR,
    ' GBP, CAD, AUD, JPY, MXN, USD (columns 3-9). Column k of these holds k times the amount, so
    ' each currency's column gives other sums. rows: description, amount, description, amount...
    Private Sub CreateRegister(ByVal name As String, ByVal ParamArray rows() As Object)
        ' IDs count up from 1 in insertion order; Descriptions orders by them, and the delete test
        ' picks ID 1 as the first row.
        Execute("CREATE TABLE " & name & " (ID INTEGER PRIMARY KEY AUTOINCREMENT, [Date] TEXT, Description TEXT, EUR TEXT, GBP TEXT, CAD TEXT, AUD TEXT, JPY TEXT, MXN TEXT, USD TEXT)")
        ' The rows arrive in pairs, so i steps over the descriptions only: ("Food", -100,
        ' "Payday", 1000) gives i = 0 and 2. An odd count would leave the last rows(i + 1) out of
        ' range.
        For i = 0 To rows.Length - 1 Step 2
            ' A Nothing description is still inserted as a parameter value; the category-less
            ' expense in the Graph error test is made this way.
            Dim a As Integer = rows(i + 1)
            ' Every row gets the same date, and column k holds k times the amount: -100 is stored
            ' as EUR "-100", JPY "-500" and USD "-700".
            Execute("INSERT INTO " & name & " ([Date], Description, EUR, GBP, CAD, AUD, JPY, MXN, USD) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
                    "3/1/2009", rows(i), CStr(a), CStr(2 * a), CStr(3 * a), CStr(4 * a), CStr(5 * a), CStr(6 * a), CStr(7 * a))
        Next
    End Sub

    ' Opens a register as OpenTable does (CurrentTable, and CurrentAdapter selecting from it; its SELECT text is hidden).
    Private Sub OpenRegister(ByVal name As String, ByVal currency As String)
        Main.CurrentTable = name
        Main.DefaultCurrency = currency
        ' The adapter reads the whole table through cnMain; tests that need rows in CurrentData
        ' call its Fill themselves.
        Main.CurrentAdapter = NewAdapter("SELECT * FROM " & name)
        ' Cleared so that no table from an earlier register stays in CurrentData when the next one
        ' is opened.
        Main.CurrentData.Tables.Clear()
    End Sub

    ' The program's OleDbDataAdapter (tests can't name it: System.Data has one too).
    Private Function NewAdapter(ByVal sql As String) As Object
        ' The type is looked up by name in the program's assembly, and the (SQL text, connection)
        ' constructor is chosen from the argument types. Because the result is an Object, calls
        ' such as Fill are late bound.
        Return Activator.CreateInstance(GetType(WindowsApplication1.Form1).Assembly.GetType("System.Data.OleDb.OleDbDataAdapter"), sql, Main.cnMain)
    End Function

    Private Function Field(ByVal form As Object, ByVal name As String) As Double
        ' Reads a private instance field of the form; the Object is converted to Double on return.
        ' A misspelt name makes GetField return Nothing, and the call then throws.
        Return form.GetType().GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form)
    End Function

    ' The texts of the dialogs the action opens, each answered by closing it.
    Private Function Said(ByVal action As Action) As String
        ' Each text is "title: message", so one message box gives "WindowsApplication1: ..." and
        ' no dialog at all gives "".
        Return String.Join(" | ", WithDialogs(action))
    End Function

    Private Function Descriptions(ByVal table As String) As String()
        Return Query("SELECT Description FROM " & table & " ORDER BY ID").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()).ToArray()
    End Function

    ''' <summary>
    ''' Worked sums for the JPY column: spent is (-100 - 350) × 5 = -2250 and earned is 1000 × 5 =
    ''' 5000. 2250 / 5000 gives 45 percent, and the zero refund counts as neither.
    ''' </summary>
    <Fact>
    Public Sub GraphShowsSpentEarnedAndPercentOfTheOpenRegisterAndPrintsIt()
        OpenTestDatabase()
        CreateRegister("home_chkbk", "Food", -100, "Rent_?!Cleared", -350, "Payday", 1000, "Refund", 0)
        OpenRegister("home_chkbk", "Japanese Yen") ' column 7: five times each amount
        Using g As New WindowsApplication1.Graph
            g.Show()
            Application.DoEvents() ' Shown draws the charts
            Assert.Equal("home_chkbk", g.lblCurrentFile.Text)
            Assert.Equal("Chart Drawn Successfully", g.txtMessages.Text)
            Assert.Equal("-2250", g.lblMoneySpent.Text)
            Assert.Equal("5000", g.lblMoneyEarned.Text)
            Assert.Equal("45", g.lblPercentSpent.Text)
            ' The chart prints to the default CUPS queue as one landscape page.
            AssertPages(Printed(AddressOf g.PrintMenuItem.PerformClick), 1, landscape:=True)
            ' Exit disposes the form, and the Using block's later Dispose on the disposed form
            ' does nothing more.
            g.ExitToolStripMenuItem.PerformClick()
            Assert.True(g.IsDisposed)
        End Using
    End Sub

    ''' <summary>
    ''' In EUR the expense pass puts -20 under credit card, -30 under transfer and the uncategorised
    ''' -9 under EURMrk. The positive Other row leaves OtherMrk at 0.
    ''' </summary>
    <Fact>
    Public Sub GraphSumsEachCategoryBySignInTheDefaultCurrencyColumn()
        OpenTestDatabase()
        CreateRegister("home_chkbk", "Credit_Card_?!Cleared", -20, "Transfer", -30, "Gift", -9,
                       "Transfer", 40, "Other_?!Cleared", 5, "Bonus", 7)
        OpenRegister("home_chkbk", "Euro")
        Using g As New WindowsApplication1.Graph
            g.Show()
            ' FindExpenses is private, so it is invoked through reflection to read the expense
            ' pass on its own.
            g.GetType().GetMethod("FindExpenses", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, Nothing)
            Assert.Equal({-20.0, -30, -9, 0}, {Field(g, "CreditCardMrk"), Field(g, "TransferMrk"), Field(g, "EURMrk"), Field(g, "OtherMrk")})
            Main.DefaultCurrency = "Canadian Dollar" ' column 5: three times each amount
            ' The button runs both passes again, and the same fields are left holding the income
            ' sums in CAD: 40×3 = 120, 5×3 = 15, 7×3 = 21. Spent is (-20-30-9)×3 = -177 and earned
            ' is 52×3 = 156.
            g.btnGraph.PerformClick()
            Assert.Equal({120.0, 15, 21, 0}, {Field(g, "TransferMrk"), Field(g, "OtherMrk"), Field(g, "EURMrk"), Field(g, "CreditCardMrk")})
            Assert.Equal("-177", g.lblMoneySpent.Text)
            Assert.Equal("156", g.lblMoneyEarned.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Spent -10 with nothing earned shows "----" instead of a percent. Then 0 spent of 50 earned
    ''' gives "0".
    ''' </summary>
    <Fact>
    Public Sub GraphShowsZeroWhenNothingWasSpentOrEarned()
        OpenTestDatabase()
        CreateRegister("spent_chkbk", "Food", -10)
        CreateRegister("earned_chkbk", "Payday", 50)
        OpenRegister("spent_chkbk", "Euro")
        Using g As New WindowsApplication1.Graph
            g.Show()
            g.btnGraph.PerformClick()
            ' Nothing earned: no percent of it was spent.
            Assert.Equal({"-10", "0", "----"}, {g.lblMoneySpent.Text, g.lblMoneyEarned.Text, g.lblPercentSpent.Text})
            OpenRegister("earned_chkbk", "Euro")
            g.btnGraph.PerformClick()
            Assert.Equal({"0", "50", "0"}, {g.lblMoneySpent.Text, g.lblMoneyEarned.Text, g.lblPercentSpent.Text})
        End Using
    End Sub

    ''' <summary>
    ''' The row with a Null description makes the expense pass fail with InvalidCastException. Its
    ''' yellow error message stays, yet the income pass still sets earned to 50.
    ''' </summary>
    <Fact>
    Public Sub GraphKeepsTheErrorOfTheExpensePassWhenTheIncomePassSucceeds()
        OpenTestDatabase()
        CreateRegister("home_chkbk", "Food", -10, Nothing, -5, "Payday", 50) ' an expense without a category
        OpenRegister("home_chkbk", "Euro")
        Using g As New WindowsApplication1.Graph
            g.Show()
            g.btnGraph.PerformClick()
            Assert.StartsWith("Error" & vbCrLf & "System.InvalidCastException", g.txtMessages.Text)
            Assert.Equal(Drawing.Color.LightYellow, g.txtMessages.BackColor)
            Assert.Equal("50", g.lblMoneyEarned.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AutoBalanceClearsEqualAmountsInBothRegisters()
        OpenTestDatabase()
        CreateRegister("home_chkbk", "Food", -10, "Rent", -300)
        CreateRegister("bank_chkbk", "Rent", -300, "Fee", -2)
        ' This table is not a register, and it is left out of the file list, which holds only the
        ' two _chkbk tables.
        Execute("CREATE TABLE ExchangeRates ([Date] TEXT)")
        ' In the US Dollar column both Rent rows hold -2100 and match. Food (-70) is not found in
        ' the bank register, and Fee (-14) is not accounted for in home.
        OpenRegister("home_chkbk", "US Dollar")
        Using f As New WindowsApplication1.AutoBalance
            f.Show()
            Assert.Equal({"bank_chkbk", "home_chkbk"}, f.ListBox1.Items.Cast(Of String).OrderBy(Function(s) s).ToArray())
            Assert.Equal("home_chkbk", f.Label2.Text)
            Assert.Equal("WindowsApplication1: Select a file to balance with first.", Said(Sub() f.Button1.PerformClick()))
            f.ListBox1.SelectedItem = "bank_chkbk"
            Assert.Equal("WindowsApplication1: Automatic Balance Successful" & vbNewLine & "1 Records Matched." & vbNewLine & "0 Records Skipped." & vbNewLine &
                         "1 Records not Found." & vbNewLine & "1 Records not Accounted for.", Said(Sub() f.Button1.PerformClick()))
            ' A match appends "_?!Cleared" to the description in both registers; unmatched rows
            ' are left unchanged.
            Assert.Equal({"Food", "Rent_?!Cleared"}, Descriptions("home_chkbk"))
            Assert.Equal({"Rent_?!Cleared", "Fee"}, Descriptions("bank_chkbk"))
            ' With no open register the button stops at its first check and shows this message.
            Main.CurrentTable = ""
            Assert.Equal("WindowsApplication1: Open a file on your main form to be balanced first.", Said(Sub() f.Button1.PerformClick()))
        End Using
    End Sub

    ''' <summary>
    ''' Food and Gas take A and B, and each bank row is used once, so Tax (also -10) finds no equal
    ''' amount. Rows already marked cleared are not matched again; the bank's cleared Pay is not
    ''' counted as unaccounted.
    ''' </summary>
    <Fact>
    Public Sub AutoBalanceMatchesEachRowOnceAndSkipsClearedRows()
        OpenTestDatabase()
        CreateRegister("home_chkbk", "Food", -10, "Gas", -10, "Tax", -10, "Rent_?!Cleared", -10, "Pay", 25)
        CreateRegister("bank_chkbk", "A", -10, "B", -10, "Pay_?!Cleared", 25)
        OpenRegister("home_chkbk", "Euro")
        Using f As New WindowsApplication1.AutoBalance
            f.Show()
            f.ListBox1.SelectedItem = "bank_chkbk"
            Assert.EndsWith("2 Records Matched." & vbNewLine & "1 Records Skipped." & vbNewLine & "2 Records not Found." & vbNewLine & "0 Records not Accounted for.", Said(Sub() f.Button1.PerformClick()))
            Assert.Equal({"Food_?!Cleared", "Gas_?!Cleared", "Tax", "Rent_?!Cleared", "Pay"}, Descriptions("home_chkbk"))
            Assert.Equal({"A_?!Cleared", "B_?!Cleared", "Pay_?!Cleared"}, Descriptions("bank_chkbk"))
        End Using
    End Sub

    ' The three settings tables, filled into Form1's DataSets and adapters as Load does (its SQL is hidden).
    Private Sub LoadSettings(ByVal autoUpdate As String, ByVal exch As String, ByVal stock As String)
        For Each t In {"AutoUpdate", "ExchDownload", "StockDownload"}
            ' Each settings table has a single text column, and a Nothing argument leaves that
            ' table empty.
            Execute("CREATE TABLE " & t & " (" & t & "Row TEXT)")
        Next
        If autoUpdate IsNot Nothing Then Execute("INSERT INTO AutoUpdate VALUES (?)", autoUpdate)
        If exch IsNot Nothing Then Execute("INSERT INTO ExchDownload VALUES (?)", exch)
        If stock IsNot Nothing Then Execute("INSERT INTO StockDownload VALUES (?)", stock)
        ' Each DataSet is cleared before Fill so that it holds only the freshly read table, not
        ' one added earlier, for example by GiveSettings.
        Main.AutoUpdateAdapter = NewAdapter("SELECT * FROM AutoUpdate") : Main.AutoUpdateDB.Tables.Clear() : Main.AutoUpdateAdapter.Fill(Main.AutoUpdateDB, "AutoUpdate")
        Main.ExchAdapter = NewAdapter("SELECT * FROM ExchDownload") : Main.ExchangeDB.Tables.Clear() : Main.ExchAdapter.Fill(Main.ExchangeDB, "ExchDownload")
        Main.StockAdapter = NewAdapter("SELECT * FROM StockDownload") : Main.StockDB.Tables.Clear() : Main.StockAdapter.Fill(Main.StockDB, "StockDownload")
    End Sub

    <Fact>
    Public Sub OptionsShowsTheSettingsAndNeedsACurrencyToClose()
        OpenTestDatabase()
        LoadSettings("On", "Off", "On")
        Main.DefaultCurrency = "Euro"
        Dim f = WindowsApplication1.My.MyProject.Forms.OptionsForm
        f.Show()
        ' Order: default currency, then the AutoUpdate, ExchDownload and StockDownload settings.
        Assert.Equal({"Euro", "On", "Off", "On"}, {f.cboExchange.Text, f.ComboBox1.Text, f.ComboBox2.Text, f.ComboBox3.Text})
        f.cboExchange.SelectedItem = "Mexican Peso"
        ' ExchangeRate takes the currency, then stops at its hidden settings table name.
        Assert.Equal("Mexican Peso", Main.DefaultCurrency)
        Assert.Equal(Drawing.Color.LightYellow, Main.frv.BackColor)
        Assert.StartsWith("System.NullReferenceException", Main.frv.Text)
        ' An empty currency makes exit refuse: a message box shows and the form stays open.
        f.cboExchange.SelectedIndex = -1
        Assert.Equal("WindowsApplication1: You must select a Default Currency to Continue.", Said(Sub() f.btnExit.PerformClick()))
        Assert.True(f.Visible)
        f.cboExchange.SelectedItem = "Euro"
        f.btnExit.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    ''' <summary>
    ''' Whether a table starts with a row ("On") or empty, three changes leave exactly one row
    ''' holding the last value.
    ''' </summary>
    <Fact>
    Public Sub OptionsKeepsEachSettingAsTheOneRowOfItsTable()
        OpenTestDatabase()
        LoadSettings("On", Nothing, Nothing)
        Main.DefaultCurrency = "Euro"
        Dim f = WindowsApplication1.My.MyProject.Forms.OptionsForm
        f.Show()
        For Each value In {"Off", "On", "Off"}
            f.ComboBox1.SelectedItem = value
            f.ComboBox2.SelectedItem = value
            f.ComboBox3.SelectedItem = value
        Next
        For Each t In {"AutoUpdate", "ExchDownload", "StockDownload"}
            Assert.Equal("Off", Query("SELECT * FROM " & t).Rows.Cast(Of DataRow).Single()(0))
        Next
        f.Close()
    End Sub

    <Fact>
    Public Sub AnEntryThatFailsPutsTheColumnSelectorBack()
        OpenTestDatabase()
        CreateRegister("home_chkbk", "Food", -10)
        OpenRegister("home_chkbk", "Euro")
        ' The entry needs the open register's rows in CurrentData.
        Main.CurrentAdapter.Fill(Main.CurrentData, "home_chkbk")
        ' An entry in another currency (the selector's names are hidden texts) while the rate
        ' boxes hold no number: the conversion fails.
        Main.fru.SelectedIndex = 4
        Main.CategoryBox.Text = "Bread"
        Main.frt.Value = 5
        Main.fuj.Text = ""
        ' a click on the Add button (the main form is not shown here, so PerformClick would not click)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Main.AddEntryButton, {EventArgs.Empty})
        Assert.StartsWith("System.InvalidCastException", Main.frv.Text)
        ' The failed entry restores the default currency and clears KeepCurrency.
        Assert.Equal("Euro", Main.DefaultCurrency)
        Assert.False(CBool(Main.GetType().GetField("KeepCurrency", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Main)))
    End Sub

    ' Answers the program's file dialog with a file name, as a user types it and presses the button.
    Private Sub ChooseFile(ByVal d As Form, ByVal file As String)
        ' The file name box is the combo box that shows the dialog's current FileName; typing
        ' replaces its text.
        For Each box In d.Controls.OfType(Of ComboBox)().Where(Function(c) c.Text = Main.fvr.FileName)
            box.Text = file
        Next
        ' Single throws unless the dialog has exactly one Open button.
        d.Controls.OfType(Of Button)().Single(Function(b) b.Text = "Open").PerformClick()
    End Sub

    <Fact>
    Public Sub TheCommaSeparatedExportQuotesAFieldThatHoldsAComma()
        OpenTestDatabase()
        CreateRegister("home_chkbk", "Rent, May", -350, "Payday", 1000)
        OpenRegister("home_chkbk", "Euro") ' the export's currency names are hidden: column 9, seven times each amount
        ' A unique temp name keeps test runs from writing over each other's export.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".csv")
        ' Only the file dialog gets the name; any other dialog is closed.
        WithDialogs(AddressOf Main.ExportCsvMenuItem.PerformClick, Sub(d) If d.GetType().Name = "DialogForm" Then ChooseFile(d, file) Else d.Close())
        ' its first line is a hidden header
        Assert.Equal({"", "3/1/2009,""Rent, May"",-2450", "3/1/2009,Payday,7000"}, IO.File.ReadAllLines(file))
    End Sub

    <Fact>
    Public Sub ADeleteThatFailsIsReportedAsNotDone()
        OpenTestDatabase()
        CreateRegister("home_chkbk", "Food", -10, "Payday", 500)
        OpenRegister("home_chkbk", "Euro")
        Main.CurrentAdapter.Fill(Main.CurrentData, "home_chkbk")
        ' "1" is the ID of the first row, Food.
        Main.fue.Items.Add("1")
        Main.fue.SelectedIndex = 0
        ' The row is found; its DELETE (hidden text) fails, and the status says so.
        WithDialogs(AddressOf Main.fwn.PerformClick, Sub(d) d.DialogResult = DialogResult.Yes)
        Assert.Equal(Drawing.Color.LightYellow, Main.frv.BackColor)
        Assert.Equal({"Food", "Payday"}, Descriptions("home_chkbk"))
    End Sub

    <Fact>
    Public Sub PrintShowsTheOpenRegisterInTheViewer()
        OpenTestDatabase()
        CreateRegister("home_chkbk", "Food", -10, "Payday", 500)
        OpenRegister("home_chkbk", "Euro")
        Main.CurrentAdapter.Fill(Main.CurrentData, "home_chkbk") ' as FillRegister does after OpenTable
        Dim shown As DataTable = Nothing
        Dim said = WithDialogs(Sub() Main.ftg.PerformClick(),
                               Sub(d)
                                   Dim viewer = CType(d, WindowsApplication1.PrintCheckbook).CrystalReportViewer1
                                   shown = CType(viewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).DataTable
                                   d.Close()
                               End Sub)
        Assert.Single(said)
        ' Column 2 of the report's table is Description, after ID and Date.
        Assert.Equal({"Food", "Payday"}, shown.Rows.Cast(Of DataRow).Select(Function(r) r(2).ToString()).ToArray())
        ' Printing leaves the PrintReport flag off.
        Assert.False(Main.PrintReport)
    End Sub

End Class
