Imports WindowsApplication1.net.webservicex
Imports ADOX
Imports ADODB
Imports System.Data.OleDb
Imports System.Data.SqlTypes
Imports System.IO.Path
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' ForeignCurrency rates for Cheques and Accounts
    ''' </summary>
    Sub ImportCurrency()
        ' Form1's own members under the names this routine uses.
        Dim Cnt As OleDb.OleDbConnection = cnMain
        ' Form1's connection text (Load builds it from hidden parts) in its two parts: up to the
        ' database path dataBasePath, and the rest, with the password dbPassword.
        Dim CachedPath As String = cnMain.ConnectionString.Substring(0, cnMain.ConnectionString.IndexOf(dataBasePath) + dataBasePath.Length)
        Dim CachedPw As String = cnMain.ConnectionString.Substring(CachedPath.Length)
        Dim MainForm As TextBox = frv
        Dim AddForeignExchange As ToolStripStatusLabel = DateStatus
        Dim dt As DataSet = dsEUR, dt2 As DataSet = dsGBP, dt3 As DataSet = dsCAD, dt4 As DataSet = dsAUD, dt5 As DataSet = dsJPY, dt6 As DataSet = dsMXN, dt7 As DataSet = dsUSD
        Dim Rates() As Double = gs, Rates2() As Double = gt, Rates3() As Double = B2AAA, Rates4() As Double = gu, Rates5() As Double = gv, Rates6() As Double = gw, Rates7() As Double = gr
        ' Each adapter, once made, is kept as Form1's adpEUR, adpGBP, adpCAD, adpAUD, adpJPY, adpMXN, adpUSD (USDExchData uses them).
        Dim da, da2, da3, da4, da5, da6, da7 As OleDb.OleDbDataAdapter

        ' A:EUR,B:GBP,C:CAD,D:AUD,E:JPY,F:MXN,G:USD
        ' 7 foreign currency: GBP,CAD,AUD,JPY,MXN,USD + EUR

        Try

            '-- BackColor
            MainForm.BackColor = System.Drawing.Color.White

            ' A False flag sends the run through table creation and a first fetch. True assumes
            ' the tables exist.
            If HasRateTables = False Then

                ' If table not exist, create table

                '1 Create an access DB with Tables for all these countries
                Cnt.Close()
                ' The schema is changed through a separate ADODB connection. Cnt is closed
                ' meanwhile and reopened once the tables exist, or once an append has failed.
                Dim con As New ADODB.Connection
                ' The cached path and password are joined with semicolons, so each must already
                ' hold complete keyword=value parts.
                con.ConnectionString = "" & _
                CachedPath & ";" & CachedPw & ";"
                con.Open()

                Dim cat As New ADOX.Catalog

                Dim tbl As ADOX.Table = New ADOX.Table

                '-- tables
                Dim tbl2 As ADOX.Table = New ADOX.Table
                Dim tbl3 As ADOX.Table = New ADOX.Table
                Dim tbl4 As ADOX.Table = New ADOX.Table
                Dim tbl5 As ADOX.Table = New ADOX.Table
                Dim tbl6 As ADOX.Table = New ADOX.Table
                Dim tbl7 As ADOX.Table = New ADOX.Table
                Dim k As New ADOX.Key

                ' The catalog must have its connection before any table is appended, because it
                ' writes the schema through it.
                Try
                cat.ActiveConnection = con

                ' Define "EURGBP" (raw)
                tbl.Name = "ExchangeRates"
                ' The table is tied to the catalog before its columns are added, so
                ' provider-specific column properties can be used.
                tbl.ParentCatalog = cat
                ' Every column is created as variable-length text. Dates and rates are stored as
                ' strings and are converted back to numbers when they are read.
                tbl.Columns.Append("Date", ADOX.DataTypeEnum.adVarWChar)
                tbl.Columns.Append("EUR", ADOX.DataTypeEnum.adVarWChar)
                tbl.Columns.Append("GBP", ADOX.DataTypeEnum.adVarWChar)
                tbl.Columns.Append("CAD", ADOX.DataTypeEnum.adVarWChar)
                tbl.Columns.Append("AUD", ADOX.DataTypeEnum.adVarWChar)
                tbl.Columns.Append("JPY", ADOX.DataTypeEnum.adVarWChar)
                tbl.Columns.Append("MXN", ADOX.DataTypeEnum.adVarWChar)
                tbl.Columns.Append("USD", ADOX.DataTypeEnum.adVarWChar)
                ' Append creates the table in the database at once. It fails if a table of that
                ' name already exists; con is then closed and Cnt reopened before that failure
                ' lands in the general handler below.
                cat.Tables.Append(tbl)


                ' Define "GBPEUR" (inverted)
                tbl2.Name = "GBPExchanges"
                tbl2.ParentCatalog = cat
                tbl2.Columns.Append("Date", ADOX.DataTypeEnum.adVarWChar)
                tbl2.Columns.Append("EUR", ADOX.DataTypeEnum.adVarWChar)
                tbl2.Columns.Append("GBP", ADOX.DataTypeEnum.adVarWChar)
                tbl2.Columns.Append("CAD", ADOX.DataTypeEnum.adVarWChar)
                tbl2.Columns.Append("AUD", ADOX.DataTypeEnum.adVarWChar)
                tbl2.Columns.Append("JPY", ADOX.DataTypeEnum.adVarWChar)
                tbl2.Columns.Append("MXN", ADOX.DataTypeEnum.adVarWChar)
                tbl2.Columns.Append("USD", ADOX.DataTypeEnum.adVarWChar)
                cat.Tables.Append(tbl2)

                ' Define "EURCAD" (raw)
                tbl3.Name = "CADExchanges"
                tbl3.ParentCatalog = cat
                tbl3.Columns.Append("Date", ADOX.DataTypeEnum.adVarWChar)
                tbl3.Columns.Append("EUR", ADOX.DataTypeEnum.adVarWChar)
                tbl3.Columns.Append("GBP", ADOX.DataTypeEnum.adVarWChar)
                tbl3.Columns.Append("CAD", ADOX.DataTypeEnum.adVarWChar)
                tbl3.Columns.Append("AUD", ADOX.DataTypeEnum.adVarWChar)
                tbl3.Columns.Append("JPY", ADOX.DataTypeEnum.adVarWChar)
                tbl3.Columns.Append("MXN", ADOX.DataTypeEnum.adVarWChar)
                tbl3.Columns.Append("USD", ADOX.DataTypeEnum.adVarWChar)
                cat.Tables.Append(tbl3)

                ' Define "EURAUD" (raw)
                tbl4.Name = "AUDExchanges"
                tbl4.ParentCatalog = cat
                tbl4.Columns.Append("Date", ADOX.DataTypeEnum.adVarWChar)
                tbl4.Columns.Append("EUR", ADOX.DataTypeEnum.adVarWChar)
                tbl4.Columns.Append("GBP", ADOX.DataTypeEnum.adVarWChar)
                tbl4.Columns.Append("CAD", ADOX.DataTypeEnum.adVarWChar)
                tbl4.Columns.Append("AUD", ADOX.DataTypeEnum.adVarWChar)
                tbl4.Columns.Append("JPY", ADOX.DataTypeEnum.adVarWChar)
                tbl4.Columns.Append("MXN", ADOX.DataTypeEnum.adVarWChar)
                tbl4.Columns.Append("USD", ADOX.DataTypeEnum.adVarWChar)
                cat.Tables.Append(tbl4)

                ' Define "EURJPY" (raw)
                tbl5.Name = "JPYExchanges"
                tbl5.ParentCatalog = cat
                tbl5.Columns.Append("Date", ADOX.DataTypeEnum.adVarWChar)
                tbl5.Columns.Append("EUR", ADOX.DataTypeEnum.adVarWChar)
                tbl5.Columns.Append("GBP", ADOX.DataTypeEnum.adVarWChar)
                tbl5.Columns.Append("CAD", ADOX.DataTypeEnum.adVarWChar)
                tbl5.Columns.Append("AUD", ADOX.DataTypeEnum.adVarWChar)
                tbl5.Columns.Append("JPY", ADOX.DataTypeEnum.adVarWChar)
                tbl5.Columns.Append("MXN", ADOX.DataTypeEnum.adVarWChar)
                tbl5.Columns.Append("USD", ADOX.DataTypeEnum.adVarWChar)
                cat.Tables.Append(tbl5)

                ' "EURMXN" (raw)
                tbl6.Name = "MXNExchanges"
                tbl6.ParentCatalog = cat
                tbl6.Columns.Append("Date", ADOX.DataTypeEnum.adVarWChar)
                tbl6.Columns.Append("EUR", ADOX.DataTypeEnum.adVarWChar)
                tbl6.Columns.Append("GBP", ADOX.DataTypeEnum.adVarWChar)
                tbl6.Columns.Append("CAD", ADOX.DataTypeEnum.adVarWChar)
                tbl6.Columns.Append("AUD", ADOX.DataTypeEnum.adVarWChar)
                tbl6.Columns.Append("JPY", ADOX.DataTypeEnum.adVarWChar)
                tbl6.Columns.Append("MXN", ADOX.DataTypeEnum.adVarWChar)
                tbl6.Columns.Append("USD", ADOX.DataTypeEnum.adVarWChar)
                cat.Tables.Append(tbl6)

                ' Define "EURUSD" (raw)
                tbl7.Name = "USDExchanges"
                tbl7.ParentCatalog = cat
                tbl7.Columns.Append("Date", ADOX.DataTypeEnum.adVarWChar)
                tbl7.Columns.Append("EUR", ADOX.DataTypeEnum.adVarWChar)
                tbl7.Columns.Append("GBP", ADOX.DataTypeEnum.adVarWChar)
                tbl7.Columns.Append("CAD", ADOX.DataTypeEnum.adVarWChar)
                tbl7.Columns.Append("AUD", ADOX.DataTypeEnum.adVarWChar)
                tbl7.Columns.Append("JPY", ADOX.DataTypeEnum.adVarWChar)
                tbl7.Columns.Append("MXN", ADOX.DataTypeEnum.adVarWChar)
                tbl7.Columns.Append("USD", ADOX.DataTypeEnum.adVarWChar)
                cat.Tables.Append(tbl7)
                Catch
                    con.Close()
                    Cnt.Open()
                    Throw
                End Try

                ' Cnt is reopened here so the OLE DB adapters below can read the new tables.
                Cnt.Open()

                '-- erase objects to avoid corruptions
                k = Nothing
                tbl = Nothing
                cat = Nothing
                con.Close()
                con = Nothing

                '== store rates into array
                ' 1 Create a OLEdb interface with the table "Currency"
                da = New OleDb.OleDbDataAdapter("SELECT * FROM ExchangeRates", Cnt)
                adpEUR = da

                ' 2 Fill the EXISTING table with the data
                dt.Clear()
                ' Fill appends to whatever the data set already holds. It must therefore follow
                ' the Clear above, or rows from an earlier run would be counted again in the row
                ' checks below.
                da.Fill(dt, "ExchangeRates")
                '- create command reference
                Dim update As New OleDbCommand

                ' Get all rates, fill the rows and add it still flag to false
                HasRateTables = True

                Dim dr As DataRow = dt.Tables("ExchangeRates").NewRow
                ' EUR is the base currency, so its rate against itself is 1.
                Rates(0) = 1
                ' get EUR.GBP rate
                Rates(1) = CurrencyService.ConversionRate(Currency.EUR, Currency.GBP).ToString("0.0000")
                ' Each fetched rate advances the bar one step.
                Form6.ProgressBar1.PerformStep()

                ' get EUR.CAD rate
                Rates(2) = CurrencyService.ConversionRate(Currency.EUR, Currency.CAD).ToString("0.0000")
                Form6.ProgressBar1.PerformStep()

                ' get EUR.AUD rate
                Rates(3) = CurrencyService.ConversionRate(Currency.EUR, Currency.AUD).ToString("0.0000")
                Form6.ProgressBar1.PerformStep()

                ' get EUR.JPY rate
                Rates(4) = CurrencyService.ConversionRate(Currency.EUR, Currency.JPY).ToString("0.0000")
                Form6.ProgressBar1.PerformStep()

                ' get EUR.MXN rate
                Rates(5) = CurrencyService.ConversionRate(Currency.EUR, Currency.MXN).ToString("0.0000")
                Form6.ProgressBar1.PerformStep()

                ' get EUR.USD rate
                Rates(6) = CurrencyService.ConversionRate(Currency.EUR, Currency.USD).ToString("0.0000")
                Form6.ProgressBar1.PerformStep()

                dr.Item("Date") = Date.Today.ToShortDateString
                dr.Item("EUR") = Rates(0).ToString
                dr.Item("GBP") = Rates(1).ToString
                dr.Item("CAD") = Rates(2).ToString
                dr.Item("AUD") = Rates(3).ToString
                dr.Item("JPY") = Rates(4).ToString
                dr.Item("MXN") = Rates(5).ToString
                dr.Item("USD") = Rates(6).ToString

                ' This shows which date the current rates belong to.
                AddForeignExchange.Text = Date.Today.ToShortDateString

                dt.Tables("ExchangeRates").Rows.Add(dr)

                ' create the Sql string if any data is different
                update.CommandText = "INSERT INTO ExchangeRates VALUES(?, ?, ?, ?, ?, ?, ?, ?)"
                ' The eight values fill the eight "?" marks in order: the date first, then the
                ' seven rates.
                SetInsertParameters(update, Rates)

                update.Connection = Cnt
                ' Update runs this command once for each row in the Added state. Rows loaded by
                ' Fill are Unchanged and are not sent again, so only the one row added above
                ' becomes an insert.
                da.InsertCommand = update

                '- Update data (only differences)
                da.Update(dt, "ExchangeRates")

            Else
                'table already created

                ' 1 Create a OLEdb interface with the table "Currency"
                da = New OleDb.OleDbDataAdapter("SELECT * FROM ExchangeRates", Cnt)
                adpEUR = da

                ' 2 Fill the EXISTING table with the data
                dt.Clear()
                da.Fill(dt, "ExchangeRates")

                ' An empty lastdate means that no stored row carries today's date. It decides
                ' below whether the service is called.
                Dim lastdate = ""

                If dt.Tables("ExchangeRates").Rows.Count = 1 Then
                    ' The stored date is text, so this is a string match against today's short
                    ' date in the current culture. A row saved under another date format never
                    ' matches, and a second row for the same day is added.
                    If dt.Tables("ExchangeRates").Rows(0).Item(0) = Date.Today.ToShortDateString Then
                        lastdate = dt.Tables("ExchangeRates").Rows(0).Item(0)
                        ' Stored text is read back into the rate array. It must convert to numbers
                        ' in the current culture, or the cross-rate divisions below fail.
                        Rates(0) = dt.Tables("ExchangeRates").Rows(0).Item(1).ToString
                        Rates(1) = dt.Tables("ExchangeRates").Rows(0).Item(2).ToString
                        Rates(2) = dt.Tables("ExchangeRates").Rows(0).Item(3).ToString
                        Rates(3) = dt.Tables("ExchangeRates").Rows(0).Item(4).ToString
                        Rates(4) = dt.Tables("ExchangeRates").Rows(0).Item(5).ToString
                        Rates(5) = dt.Tables("ExchangeRates").Rows(0).Item(6).ToString
                        Rates(6) = dt.Tables("ExchangeRates").Rows(0).Item(7).ToString
                        AddForeignExchange.Text = lastdate
                    End If
                Else
                    ' Each match overwrites the rates, so the last row dated today wins.
                    For i = 0 To dt.Tables("ExchangeRates").Rows.Count - 1
                        If dt.Tables("ExchangeRates").Rows(i).Item(0) = Date.Today.ToShortDateString Then
                            lastdate = dt.Tables("ExchangeRates").Rows(i).Item(0)
                            Rates(0) = dt.Tables("ExchangeRates").Rows(i).Item(1).ToString
                            Rates(1) = dt.Tables("ExchangeRates").Rows(i).Item(2).ToString
                            Rates(2) = dt.Tables("ExchangeRates").Rows(i).Item(3).ToString
                            Rates(3) = dt.Tables("ExchangeRates").Rows(i).Item(4).ToString
                            Rates(4) = dt.Tables("ExchangeRates").Rows(i).Item(5).ToString
                            Rates(5) = dt.Tables("ExchangeRates").Rows(i).Item(6).ToString
                            Rates(6) = dt.Tables("ExchangeRates").Rows(i).Item(7).ToString
                            AddForeignExchange.Text = lastdate
                        End If
                    Next
                End If


                ' The service is called only when today's row is missing. This keeps a run to at
                ' most one fetch and one stored row a day.
                If lastdate = "" Then

                    ' Not updated yet

                    Dim update As New OleDbCommand

                    ' Get all rates, fill the rows and add it still flag to false
                    Dim dr As DataRow = dt.Tables("ExchangeRates").NewRow
                    Rates(0) = 1
                    ' This path steps once before the first fetch. A daily fetch therefore
                    ' advances the bar seven times here, against six on the creation path.
                    Form6.ProgressBar1.PerformStep()
                    ' get EUR.GBP rate
                    Rates(1) = CurrencyService.ConversionRate(Currency.EUR, Currency.GBP).ToString("0.0000")
                    Form6.ProgressBar1.PerformStep()

                    ' get EUR.CAD rate
                    Rates(2) = CurrencyService.ConversionRate(Currency.EUR, Currency.CAD).ToString("0.0000")
                    Form6.ProgressBar1.PerformStep()

                    ' get EUR.AUD rate
                    Rates(3) = CurrencyService.ConversionRate(Currency.EUR, Currency.AUD).ToString("0.0000")
                    Form6.ProgressBar1.PerformStep()

                    ' get EUR.JPY rate
                    Rates(4) = CurrencyService.ConversionRate(Currency.EUR, Currency.JPY).ToString("0.0000")
                    Form6.ProgressBar1.PerformStep()

                    ' get EUR.MXN rate
                    Rates(5) = CurrencyService.ConversionRate(Currency.EUR, Currency.MXN).ToString("0.0000")
                    Form6.ProgressBar1.PerformStep()

                    ' get EUR.USD rate
                    Rates(6) = CurrencyService.ConversionRate(Currency.EUR, Currency.USD).ToString("0.0000")
                    Form6.ProgressBar1.PerformStep()

                    ' ----fill the fields-----
                    AddForeignExchange.Text = Date.Today.ToShortDateString
                    dr.Item("Date") = Date.Today.ToShortDateString
                    dr.Item("EUR") = Rates(0).ToString
                    dr.Item("GBP") = Rates(1).ToString
                    dr.Item("CAD") = Rates(2).ToString
                    dr.Item("AUD") = Rates(3).ToString
                    dr.Item("JPY") = Rates(4).ToString
                    dr.Item("MXN") = Rates(5).ToString
                    dr.Item("USD") = Rates(6).ToString


                    '* add rows to the data set and update it
                    dt.Tables("ExchangeRates").Rows.Add(dr)

                    ' create the Sql string if any data is different
                    update.CommandText = "INSERT INTO ExchangeRates VALUES(?, ?, ?, ?, ?, ?, ?, ?)"
                    SetInsertParameters(update, Rates)

                    update.Connection = Cnt
                    da.InsertCommand = update

                    '- Update data (only differences)
                    da.Update(dt, "ExchangeRates")

                End If
            End If

            '* Inverse rates for GBP/xxx
            Rates2(0) = (1 / Rates(1)).ToString("0.0000")
            ' A currency against itself is always 1. Each table holds it on its own diagonal.
            Rates2(1) = 1
            ' This is EUR.CAD divided by EUR.GBP. With 1.4500 / 0.8500, GBP.CAD is 1.7059.
            Rates2(2) = (Rates(2) / Rates(1)).ToString("0.0000")
            Rates2(3) = (Rates(3) / Rates(1)).ToString("0.0000")
            Rates2(4) = (Rates(4) / Rates(1)).ToString("0.0000")
            Rates2(5) = (Rates(5) / Rates(1)).ToString("0.0000")
            Rates2(6) = (Rates(6) / Rates(1)).ToString("0.0000")

            'GBP.CAD
            da2 = New OleDb.OleDbDataAdapter("SELECT * FROM GBPExchanges", Cnt)
            adpGBP = da2

            ' 2 Fill the EXISTING table with the data
            dt2.Clear()
            da2.Fill(dt2, "GBPExchanges")

            ' data table contains only one record (or none)

            If dt2.Tables("GBPExchanges").Rows.Count = 1 Then

                ' table contains only one row, get date, it must be different from current date
                If dt2.Tables("GBPExchanges").Rows(0).Item(0) <> Date.Today.ToShortDateString Then
                    Dim update As New OleDbCommand


                    ' need to add one rows with the latest info
                    Dim dr As DataRow = dt2.Tables("GBPExchanges").NewRow

                    dr.Item("Date") = Date.Today.ToShortDateString
                    dr.Item("EUR") = Rates2(0).ToString
                    dr.Item("GBP") = Rates2(1).ToString
                    dr.Item("CAD") = Rates2(2).ToString
                    dr.Item("AUD") = Rates2(3).ToString
                    dr.Item("JPY") = Rates2(4).ToString
                    dr.Item("MXN") = Rates2(5).ToString
                    dr.Item("USD") = Rates2(6).ToString

                    dt2.Tables("GBPExchanges").Rows.Add(dr)

                    update.CommandText = "INSERT INTO GBPExchanges VALUES(?, ?, ?, ?, ?, ?, ?, ?)"
                    SetInsertParameters(update, Rates2)

                    update.Connection = Cnt
                    da2.InsertCommand = update

                    '- Update data (only editions)
                    da2.Update(dt2, "GBPExchanges")

                End If
            Else
                ' * more than 1 record, or none

                Dim lastdate2 = ""

                ' current date shouldn't exist in the code
                For i = 0 To dt2.Tables("GBPExchanges").Rows.Count - 1

                    ' Any row dated today marks the day as already stored.
                    If dt2.Tables("GBPExchanges").Rows(i).Item(0) = Date.Today.ToShortDateString Then
                        lastdate2 = Date.Today.ToShortDateString
                    End If

                Next

                ' the lastdate2 variable shouldn't change, if the new date = Today has been inserted
                ' so, if the variable equals, there is no new date present in the data base, so create it
                If lastdate2 = "" Then

                    Dim update As New OleDbCommand

                    Dim dr As DataRow = dt2.Tables("GBPExchanges").NewRow

                    dr.Item("Date") = Date.Today.ToShortDateString
                    dr.Item("EUR") = Rates2(0).ToString
                    dr.Item("GBP") = Rates2(1).ToString
                    dr.Item("CAD") = Rates2(2).ToString
                    dr.Item("AUD") = Rates2(3).ToString
                    dr.Item("JPY") = Rates2(4).ToString
                    dr.Item("MXN") = Rates2(5).ToString
                    dr.Item("USD") = Rates2(6).ToString

                    dt2.Tables("GBPExchanges").Rows.Add(dr)

                    update.CommandText = "INSERT INTO GBPExchanges VALUES(?, ?, ?, ?, ?, ?, ?, ?)"
                    SetInsertParameters(update, Rates2)

                    update.Connection = Cnt
                    da2.InsertCommand = update

                    '- Update data (only differences)
                    da2.Update(dt2, "GBPExchanges")


                End If

            End If


            '* Inverse rates for CAD/xxx
            Rates3(0) = (1 / Rates(2)).ToString("0.0000")
            ' This is the inverse of the already rounded GBP.CAD, so Rates2 must be computed
            ' before this block. With 1 / 1.7059 it gives 0.5862. The result can differ in the
            ' last decimal from a value taken straight from the euro rates.
            Rates3(1) = (1 / Rates2(2)).ToString("0.0000")
            ' The CAD row keeps EUR and GBP before its own 1, following the column order A to G
            ' above.
            Rates3(2) = 1
            Rates3(3) = (Rates(3) / Rates(2)).ToString("0.0000")
            Rates3(4) = (Rates(4) / Rates(2)).ToString("0.0000")
            Rates3(5) = (Rates(5) / Rates(2)).ToString("0.0000")
            Rates3(6) = (Rates(6) / Rates(2)).ToString("0.0000")

            'CAD.AUD
            da3 = New OleDb.OleDbDataAdapter("SELECT * FROM CADExchanges", Cnt)
            adpCAD = da3

            ' 2 Fill the EXISTING table with the data
            dt3.Clear()
            da3.Fill(dt3, "CADExchanges")

            ' data table contains only one record (or none)
            If dt3.Tables("CADExchanges").Rows.Count = 1 Then
                ' table contains only one row, get date, it must be different from current date
                If dt3.Tables("CADExchanges").Rows(0).Item(0) <> Date.Today.ToShortDateString Then
                    Dim update As New OleDbCommand

                    ' need to add one rows with the latest info
                    Dim dr As DataRow = dt3.Tables("CADExchanges").NewRow

                    dr.Item("Date") = Date.Today.ToShortDateString
                    dr.Item("EUR") = Rates3(0).ToString
                    dr.Item("GBP") = Rates3(1).ToString
                    dr.Item("CAD") = Rates3(2).ToString
                    dr.Item("AUD") = Rates3(3).ToString
                    dr.Item("JPY") = Rates3(4).ToString
                    dr.Item("MXN") = Rates3(5).ToString
                    dr.Item("USD") = Rates3(6).ToString

                    dt3.Tables("CADExchanges").Rows.Add(dr)

                    update.CommandText = "INSERT INTO CADExchanges VALUES(?, ?, ?, ?, ?, ?, ?, ?)"
                    SetInsertParameters(update, Rates3)

                    update.Connection = Cnt
                    da3.InsertCommand = update

                    '- Update data (only editions)
                    da3.Update(dt3, "CADExchanges")

                End If
            Else
                ' * more than 1 record, or none

                Dim lastdate3 = ""

                ' current date shouldn't exist in the code
                For i = 0 To dt3.Tables("CADExchanges").Rows.Count - 1

                    If dt3.Tables("CADExchanges").Rows(i).Item(0) = Date.Today.ToShortDateString Then
                        lastdate3 = Date.Today.ToShortDateString
                    End If

                Next

                ' the lastdate variable shouldn't change, if the new date = Today has been inserted
                ' so, if the variable equals, there is no new date present in the data base, so create it
                If lastdate3 = "" Then

                    Dim update As New OleDbCommand

                    Dim dr As DataRow = dt3.Tables("CADExchanges").NewRow

                    dr.Item("Date") = Date.Today.ToShortDateString
                    dr.Item("EUR") = Rates3(0).ToString
                    dr.Item("GBP") = Rates3(1).ToString
                    dr.Item("CAD") = Rates3(2).ToString
                    dr.Item("AUD") = Rates3(3).ToString
                    dr.Item("JPY") = Rates3(4).ToString
                    dr.Item("MXN") = Rates3(5).ToString
                    dr.Item("USD") = Rates3(6).ToString

                    dt3.Tables("CADExchanges").Rows.Add(dr)

                    update.CommandText = "INSERT INTO CADExchanges VALUES(?, ?, ?, ?, ?, ?, ?, ?)"
                    SetInsertParameters(update, Rates3)

                    update.Connection = Cnt
                    da3.InsertCommand = update

                    '- Update data (only differences)
                    da3.Update(dt3, "CADExchanges")


                End If

            End If


            '* Inverse rates for AUD/xxx
            Rates4(0) = (1 / Rates(3)).ToString("0.0000")
            Rates4(1) = (1 / Rates2(3)).ToString("0.0000")
            ' This depends on Rates3, so the blocks must run in the order GBP, CAD, AUD, JPY, MXN,
            ' USD. Each block inverts values that earlier blocks produced.
            Rates4(2) = (1 / Rates3(3)).ToString("0.0000")
            Rates4(3) = 1
            Rates4(4) = (Rates(4) / Rates(3)).ToString("0.0000")
            Rates4(5) = (Rates(5) / Rates(3)).ToString("0.0000")
            Rates4(6) = (Rates(6) / Rates(3)).ToString("0.0000")

            'AUD.JPY
            da4 = New OleDb.OleDbDataAdapter("SELECT * FROM AUDExchanges", Cnt)
            adpAUD = da4

            ' 2 Fill the EXISTING table with the data
            dt4.Clear()
            da4.Fill(dt4, "AUDExchanges")

            ' data table contains only one record (or none)
            If dt4.Tables("AUDExchanges").Rows.Count = 1 Then
                ' table contains only one row, get date, it must be different from current date
                If dt4.Tables("AUDExchanges").Rows(0).Item(0) <> Date.Today.ToShortDateString Then
                    Dim update As New OleDbCommand

                    ' need to add one rows with the latest info
                    Dim dr As DataRow = dt4.Tables("AUDExchanges").NewRow

                    dr.Item("Date") = Date.Today.ToShortDateString
                    dr.Item("EUR") = Rates4(0).ToString
                    dr.Item("GBP") = Rates4(1).ToString
                    dr.Item("CAD") = Rates4(2).ToString
                    dr.Item("AUD") = Rates4(3).ToString
                    dr.Item("JPY") = Rates4(4).ToString
                    dr.Item("MXN") = Rates4(5).ToString
                    dr.Item("USD") = Rates4(6).ToString

                    dt4.Tables("AUDExchanges").Rows.Add(dr)

                    update.CommandText = "INSERT INTO AUDExchanges VALUES(?, ?, ?, ?, ?, ?, ?, ?)"
                    SetInsertParameters(update, Rates4)


                    update.Connection = Cnt
                    da4.InsertCommand = update

                    '- Update data (only editions)
                    da4.Update(dt4, "AUDExchanges")

                End If
            Else
                ' * more than 1 record, or none

                Dim lastdate4 = ""

                ' current date shouldn't exist in the code
                For i = 0 To dt4.Tables("AUDExchanges").Rows.Count - 1

                    If dt4.Tables("AUDExchanges").Rows(i).Item(0) = Date.Today.ToShortDateString Then
                        lastdate4 = Date.Today.ToShortDateString
                    End If

                Next

                ' the lastdate4 variable shouldn't change, if the new date = Today has been inserted
                ' so, if the variable equals, there is no new date present in the data base, so create it
                If lastdate4 = "" Then

                    Dim update As New OleDbCommand

                    Dim dr As DataRow = dt4.Tables("AUDExchanges").NewRow

                    dr.Item("Date") = Date.Today.ToShortDateString
                    dr.Item("EUR") = Rates4(0).ToString
                    dr.Item("GBP") = Rates4(1).ToString
                    dr.Item("CAD") = Rates4(2).ToString
                    dr.Item("AUD") = Rates4(3).ToString
                    dr.Item("JPY") = Rates4(4).ToString
                    dr.Item("MXN") = Rates4(5).ToString
                    dr.Item("USD") = Rates4(6).ToString

                    dt4.Tables("AUDExchanges").Rows.Add(dr)

                    update.CommandText = "INSERT INTO AUDExchanges VALUES(?, ?, ?, ?, ?, ?, ?, ?)"
                    SetInsertParameters(update, Rates4)

                    update.Connection = Cnt
                    da4.InsertCommand = update

                    '- Update data (only differences)
                    da4.Update(dt4, "AUDExchanges")


                End If

            End If


            '* Inverse rates for JPY/xxx
            Rates5(0) = (1 / Rates(4)).ToString("0.0000")
            ' Every entry before the diagonal is the inverse of a value from an earlier table, and
            ' every entry after it is a ratio of two euro rates.
            Rates5(1) = (1 / Rates2(4)).ToString("0.0000")
            Rates5(2) = (1 / Rates3(4)).ToString("0.0000")
            Rates5(3) = (1 / Rates4(4)).ToString("0.0000")
            Rates5(4) = 1
            Rates5(5) = (Rates(5) / Rates(4)).ToString("0.0000")
            Rates5(6) = (Rates(6) / Rates(4)).ToString("0.0000")

            '*JPY.MXN
            da5 = New OleDb.OleDbDataAdapter("SELECT * FROM JPYExchanges", Cnt)
            adpJPY = da5

            ' 2 Fill the EXISTING table with the data
            dt5.Clear()
            da5.Fill(dt5, "JPYExchanges")

            ' data table contains only one record (or none)
            If dt5.Tables("JPYExchanges").Rows.Count = 1 Then
                ' table contains only one row, get date, it must be different from current date
                If dt5.Tables("JPYExchanges").Rows(0).Item(0) <> Date.Today.ToShortDateString Then
                    Dim update As New OleDbCommand

                    ' need to add one rows with the latest info
                    Dim dr As DataRow = dt5.Tables("JPYExchanges").NewRow

                    dr.Item("Date") = Date.Today.ToShortDateString
                    dr.Item("EUR") = Rates5(0).ToString
                    dr.Item("GBP") = Rates5(1).ToString
                    dr.Item("CAD") = Rates5(2).ToString
                    dr.Item("AUD") = Rates5(3).ToString
                    dr.Item("JPY") = Rates5(4).ToString
                    dr.Item("MXN") = Rates5(5).ToString
                    dr.Item("USD") = Rates5(6).ToString

                    dt5.Tables("JPYExchanges").Rows.Add(dr)

                    update.CommandText = "INSERT INTO JPYExchanges VALUES(?, ?, ?, ?, ?, ?, ?, ?)"
                    SetInsertParameters(update, Rates5)

                    update.Connection = Cnt
                    da5.InsertCommand = update

                    '- Update data (only editions)
                    da5.Update(dt5, "JPYExchanges")

                End If
            Else
                ' * more than 1 record, or none

                Dim lastdate5 = ""

                ' current date shouldn't exist in the code
                For i = 0 To dt5.Tables("JPYExchanges").Rows.Count - 1

                    If dt5.Tables("JPYExchanges").Rows(i).Item(0) = Date.Today.ToShortDateString Then
                        lastdate5 = Date.Today.ToShortDateString
                    End If

                Next

                ' the lastdate5 variable shouldn't change, if the new date = Today has been inserted
                ' so, if the variable equals, there is no new date present in the data base, so create it
                If lastdate5 = "" Then

                    Dim update As New OleDbCommand

                    Dim dr As DataRow = dt5.Tables("JPYExchanges").NewRow

                    dr.Item("Date") = Date.Today.ToShortDateString
                    dr.Item("EUR") = Rates5(0).ToString
                    dr.Item("GBP") = Rates5(1).ToString
                    dr.Item("CAD") = Rates5(2).ToString
                    dr.Item("AUD") = Rates5(3).ToString
                    dr.Item("JPY") = Rates5(4).ToString
                    dr.Item("MXN") = Rates5(5).ToString
                    dr.Item("USD") = Rates5(6).ToString

                    dt5.Tables("JPYExchanges").Rows.Add(dr)

                    update.CommandText = "INSERT INTO JPYExchanges VALUES(?, ?, ?, ?, ?, ?, ?, ?)"
                    SetInsertParameters(update, Rates5)

                    update.Connection = Cnt
                    da5.InsertCommand = update

                    '- Update data (only differences)
                    da5.Update(dt5, "JPYExchanges")


                End If

            End If

            '* Inverse rates for MXN/xxx
            Rates6(0) = (1 / Rates(5)).ToString("0.0000")
            Rates6(1) = (1 / Rates2(5)).ToString("0.0000")
            Rates6(2) = (1 / Rates3(5)).ToString("0.0000")
            Rates6(3) = (1 / Rates4(5)).ToString("0.0000")
            Rates6(4) = (1 / Rates5(5)).ToString("0.0000")
            Rates6(5) = 1
            Rates6(6) = (Rates(6) / Rates(5)).ToString("0.0000")

            'MXN.USD
            da6 = New OleDb.OleDbDataAdapter("SELECT * FROM MXNExchanges", Cnt)
            adpMXN = da6

            ' 2 Fill the EXISTING table with the data
            dt6.Clear()
            da6.Fill(dt6, "MXNExchanges")

            ' data table contains only one record (or none)
            If dt6.Tables("MXNExchanges").Rows.Count = 1 Then
                ' table contains only one row, get date, it must be different from current date
                If dt6.Tables("MXNExchanges").Rows(0).Item(0) <> Date.Today.ToShortDateString Then
                    Dim update As New OleDbCommand

                    ' need to add one rows with the latest info
                    Dim dr As DataRow = dt6.Tables("MXNExchanges").NewRow

                    dr.Item("Date") = Date.Today.ToShortDateString
                    dr.Item("EUR") = Rates6(0).ToString
                    dr.Item("GBP") = Rates6(1).ToString
                    dr.Item("CAD") = Rates6(2).ToString
                    dr.Item("AUD") = Rates6(3).ToString
                    dr.Item("JPY") = Rates6(4).ToString
                    dr.Item("MXN") = Rates6(5).ToString
                    dr.Item("USD") = Rates6(6).ToString

                    dt6.Tables("MXNExchanges").Rows.Add(dr)

                    update.CommandText = "INSERT INTO MXNExchanges VALUES(?, ?, ?, ?, ?, ?, ?, ?)"
                    SetInsertParameters(update, Rates6)

                    update.Connection = Cnt
                    da6.InsertCommand = update

                    '- Update data (only editions)
                    da6.Update(dt6, "MXNExchanges")

                End If
            Else
                ' * more than 1 record, or none

                Dim lastdate6 = ""

                ' current date shouldn't exist in the code
                For i = 0 To dt6.Tables("MXNExchanges").Rows.Count - 1

                    If dt6.Tables("MXNExchanges").Rows(i).Item(0) = Date.Today.ToShortDateString Then
                        lastdate6 = Date.Today.ToShortDateString
                    End If

                Next

                ' the lastdate6 variable shouldn't change, if the new date = Today has been inserted
                ' so, if the variable equals, there is no new date present in the data base, so create it
                If lastdate6 = "" Then

                    Dim update As New OleDbCommand

                    Dim dr As DataRow = dt6.Tables("MXNExchanges").NewRow

                    dr.Item("Date") = Date.Today.ToShortDateString
                    dr.Item("EUR") = Rates6(0).ToString
                    dr.Item("GBP") = Rates6(1).ToString
                    dr.Item("CAD") = Rates6(2).ToString
                    dr.Item("AUD") = Rates6(3).ToString
                    dr.Item("JPY") = Rates6(4).ToString
                    dr.Item("MXN") = Rates6(5).ToString
                    dr.Item("USD") = Rates6(6).ToString

                    dt6.Tables("MXNExchanges").Rows.Add(dr)

                    update.CommandText = "INSERT INTO MXNExchanges VALUES(?, ?, ?, ?, ?, ?, ?, ?)"
                    SetInsertParameters(update, Rates6)

                    update.Connection = Cnt
                    da6.InsertCommand = update

                    '- Update data (only differences)
                    da6.Update(dt6, "MXNExchanges")


                End If

            End If


            '* Inverse rates for USD/xxx
            Rates7(0) = (1 / Rates(6)).ToString("0.0000")
            Rates7(1) = (1 / Rates2(6)).ToString("0.0000")
            Rates7(2) = (1 / Rates3(6)).ToString("0.0000")
            Rates7(3) = (1 / Rates4(6)).ToString("0.0000")
            Rates7(4) = (1 / Rates5(6)).ToString("0.0000")
            ' Each of these inverses depends on all the previous blocks, so every rounding step so
            ' far carries into the USD row.
            Rates7(5) = (1 / Rates6(6)).ToString("0.0000")
            Rates7(6) = 1

            'USD.EUR
            da7 = New OleDb.OleDbDataAdapter("SELECT * FROM USDExchanges", Cnt)
            adpUSD = da7

            ' 2 Fill the EXISTING table with the data
            dt7.Clear()
            da7.Fill(dt7, "USDExchanges")

            ' data table contains only one record (or none)
            If dt7.Tables("USDExchanges").Rows.Count = 1 Then
                ' table contains only one row, get date, it must be different from current date
                If dt7.Tables("USDExchanges").Rows(0).Item(0) <> Date.Today.ToShortDateString Then
                    Dim update As New OleDbCommand

                    ' need to add one rows with the latest info
                    Dim dr As DataRow = dt7.Tables("USDExchanges").NewRow

                    dr.Item("Date") = Date.Today.ToShortDateString
                    dr.Item("EUR") = Rates7(0).ToString
                    dr.Item("GBP") = Rates7(1).ToString
                    dr.Item("CAD") = Rates7(2).ToString
                    dr.Item("AUD") = Rates7(3).ToString
                    dr.Item("JPY") = Rates7(4).ToString
                    dr.Item("MXN") = Rates7(5).ToString
                    dr.Item("USD") = Rates7(6).ToString


                    dt7.Tables("USDExchanges").Rows.Add(dr)

                    update.CommandText = "INSERT INTO USDExchanges VALUES(?, ?, ?, ?, ?, ?, ?, ?)"
                    SetInsertParameters(update, Rates7)

                    '- Update data (only editions)
                    update.Connection = Cnt
                    da7.InsertCommand = update
                    da7.Update(dt7, "USDExchanges")

                End If
            Else
                ' * more than 1 record, or none

                Dim lastdate7 = ""

                ' current date shouldn't exist in the code
                For i = 0 To dt7.Tables("USDExchanges").Rows.Count - 1

                    If dt7.Tables("USDExchanges").Rows(i).Item(0) = Date.Today.ToShortDateString Then
                        lastdate7 = Date.Today.ToShortDateString
                    End If

                Next

                ' the lastdate7 variable shouldn't change, if the new date = Today has been inserted
                ' so, if the variable equals, there is no new date present in the data base, so create it
                If lastdate7 = "" Then

                    Dim update As New OleDbCommand

                    Dim dr As DataRow = dt7.Tables("USDExchanges").NewRow

                    dr.Item("Date") = Date.Today.ToShortDateString
                    dr.Item("EUR") = Rates7(0).ToString
                    dr.Item("GBP") = Rates7(1).ToString
                    dr.Item("CAD") = Rates7(2).ToString
                    dr.Item("AUD") = Rates7(3).ToString
                    dr.Item("JPY") = Rates7(4).ToString
                    dr.Item("MXN") = Rates7(5).ToString
                    dr.Item("USD") = Rates7(6).ToString

                    dt7.Tables("USDExchanges").Rows.Add(dr)

                    update.CommandText = "INSERT INTO USDExchanges VALUES(?, ?, ?, ?, ?, ?, ?, ?)"
                    SetInsertParameters(update, Rates7)

                    update.Connection = Cnt
                    da7.InsertCommand = update

                    '- Update data (only differences)
                    da7.Update(dt7, "USDExchanges")


                End If

            End If

            ' Final step. In total the bar has advanced 7 steps on the creation path, 8 on a daily
            ' fetch, and 1 when today's rates were already stored.
            Form6.ProgressBar1.PerformStep()

            ' A successful run clears any error text left in the title bar by an earlier failure.
            MainForm.Text = ""

        Catch Ex As System.Net.WebException
            ' WebException is caught ahead of the general handler, since it is the more specific
            ' type. It covers the case where the service cannot be reached.
            MainForm.BackColor = System.Drawing.Color.LightYellow
            Dim ask As Long = MsgBox("Would you like to enter Foreign currency rate manually?", MsgBoxStyle.YesNo, "Internet not available")
            If ask = MsgBoxResult.Yes Then
                ' yes
                Dim frm As New EnterManual
                ' ShowDialog blocks until the manual entry form is closed. Only then are the
                ' tables shown again.
                frm.ShowDialog()
                DBGTables()

            ElseIf ask = MsgBoxResult.No Then
                ' no
                MsgBox("OK. You can use the last exchange rate, if exists, or do it manually.", MsgBoxStyle.OkOnly)
                ' The combo box is filled from whatever rates are already stored.
                FillCombo()
                ' The full exception text is kept in the title bar so the cause stays visible.
                MainForm.Text = "No rates, connect to internet. Details: " & Ex.ToString
            End If

        Catch exc As Exception

            Dim ask As Long = MsgBox("Would you like to enter Foreign currency rate manually?", MsgBoxStyle.YesNo, "General Exception")
            If ask = MsgBoxResult.Yes Then
                ' yes
                Dim frm As New EnterManual
                frm.ShowDialog()
                DBGTables()

            ElseIf ask = MsgBoxResult.No Then
                ' no
                MsgBox("OK. You can use the last exchange rate, if exists, or do it manually.", MsgBoxStyle.OkOnly)
                ' Only the general-failure path sets ratesFlag. The network-failure path leaves it
                ' as it was.
                ratesFlag = True
                FillCombo()
                MainForm.BackColor = System.Drawing.Color.LightYellow
                MainForm.Text = "Problems with web service. Details: " & exc.ToString
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Loads the last stored rates of the seven tables into the rate arrays and shows them (ExchangeRate), as
    ''' Load does when the rates are not downloaded.
    ''' </summary>
    Private Sub FillCombo()
        Dim sets() As DataSet = {dsEUR, dsGBP, dsCAD, dsAUD, dsJPY, dsMXN, dsUSD}
        Dim tables() As String = {"ExchangeRates", "GBPExchanges", "CADExchanges", "AUDExchanges", "JPYExchanges", "MXNExchanges", "USDExchanges"}
        Dim rates()() As Double = {gs, gt, B2AAA, gu, gv, gw, gr}
        Dim adapters(6) As OleDb.OleDbDataAdapter
        For n As Integer = 0 To 6
            adapters(n) = New OleDb.OleDbDataAdapter("SELECT * FROM " & tables(n), cnMain)
            sets(n).Clear()
            adapters(n).Fill(sets(n), tables(n))
            Dim rows As DataRowCollection = sets(n).Tables(tables(n)).Rows
            If rows.Count > 0 Then
                For i As Integer = 0 To 6
                    rates(n)(i) = rows(rows.Count - 1).Item(i + 1)
                Next
                DateStatus.Text = rows(rows.Count - 1).Item(0)
            End If
        Next
        adpEUR = adapters(0) : adpGBP = adapters(1) : adpCAD = adapters(2) : adpAUD = adapters(3) : adpJPY = adapters(4) : adpMXN = adapters(5) : adpUSD = adapters(6)
        ExchangeRate()
    End Sub

    ' Set when the rates could not be fetched or stored today.
    Private ratesFlag As Boolean

    ''' <summary>
    ''' Passes the date and the seven rates to an insert command as parameters
    ''' </summary>
    Private Shared Sub SetInsertParameters(ByVal cmd As OleDbCommand, ByVal values() As Double)
        ' The date is read when the command is built, not taken from the row.
        cmd.Parameters.AddWithValue("@Date", Date.Today.ToShortDateString)
        For n As Integer = 0 To 6
            ' The values are taken from the array, not from any DataRow, and no SourceColumn is
            ' set. Whatever is put into the new row therefore never reaches the database; only
            ' this array does. Values must hold at least seven entries, or this loop throws.
            cmd.Parameters.AddWithValue("@Rate" & n, values(n).ToString)
        Next
    End Sub

End Class
