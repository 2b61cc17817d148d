' Builds and refreshes seven daily rate tables in the Access database behind cnMain, one table for
' each base currency, and then shows the chosen base's rates in seven status labels. DBGTables
' first settles the seven base rates. On a database without rate tables it creates all seven
' tables through ADOX and stores the entered rates. Otherwise it reuses today's stored row, or
' stores the entered rates when no row is dated today. From those seven numbers it derives six
' more arrays in turn, each later one reusing reciprocals of the earlier ones, and adds a dated
' row to each derived table only when that table has no row for today. The properties and private
' strings below supply the form members, SQL, table, column, format and message texts that the
' routine names.
Imports System.Data.OleDb

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Runs top to bottom and returns early only at the Yes_No guard or in the Catch. The order of
    ''' the normalization blocks matters: B7AAA, B8AAA, B9AAA and B10AAA read entries of the arrays
    ''' filled before them. If a block were moved above one it reads from, it would pick up whatever
    ''' values an earlier run left in those arrays.
    ''' </summary>
    Private Sub DBGTables()
        ' Form1's own members under the names this routine uses (as ImportCurrency has them).
        Dim cnAccess As OleDbConnection = cnMain, AccessFile As String = dataBasePath, AccessPassword As String = dbPassword
        ' The two flags and the currency key are copied once on entry. The branches and the final
        ' Select Case therefore use the values the form held when the routine started, even if
        ' those members change while it runs.
        Dim chNewDB As Boolean = Yes_No, valMySql As Boolean = HasRateTables, strBzrat As String = DefaultCurrency
        ' fCN: the rates EnterManual took; then EUR, GBP, CAD, AUD, JPY, MXN and USD based rates.
        Dim fCN() As Double = xchangerates, FloatCn() As Double = gs, FloatCn6() As Double = gt, B7AAA() As Double = gu, B8AAA() As Double = gv, B9AAA() As Double = gw, B10AAA() As Double = gr
        ' The seven DataSets are shared with the form in the same way. Each is cleared and filled
        ' again from the database just before its block, so rows from a previous run never take
        ' part in the today check.
        Dim gBindRate As DataSet = dsEUR, gDesignById As DataSet = dsGBP, gDDesignByPs As DataSet = dsCAD, gDesignByPd As DataSet = dsAUD, gBuildById As DataSet = dsJPY, gBuildByPs As DataSet = dsMXN, gBuildByPd As DataSet = dsUSD
        ' At the end, the labels receive entries 0 to 6 of whichever array the currency key
        ' selects, in the order they are listed here.
        Dim txtOhRate As ToolStripStatusLabel = fuj, txtCnRate As ToolStripStatusLabel = ful, txtDeRate As ToolStripStatusLabel = fun, txtPsRate As ToolStripStatusLabel = fup, txtPeRate As ToolStripStatusLabel = fur, txtPdRate As ToolStripStatusLabel = fut, txtCmRate As ToolStripStatusLabel = fuv
        ' Each adapter, once made, is kept as Form1's adpEUR, adpGBP, adpCAD, adpAUD, adpJPY, adpMXN, adpUSD.
        Dim AdaptergvBindRate, AdapterDesignByid, AdapterDesignByPs, AdapterDesignByPd, AdapterBuildById, AdapterBuildByPs, AdapterBuildByPd As OleDbDataAdapter

        Try
            ' When Yes_No is False, nothing is read or written. The form is marked as needing a
            ' save, the message is shown, and the routine leaves before touching the database or
            ' the rate arrays.
            If chNewDB = False Then
                chSaveNeeded = True
                MsgBox(msgSaveChange)
                Exit Sub
            End If

            ' White undoes the LightYellow that the Catch block leaves after a failed run, so a
            ' new attempt starts without the old error highlight.
            Me.gvBindRate.BackColor = Color.White

            ' When HasRateTables is False, the seven tables are created first and the entered
            ' rates become their first row. When it is True, the tables are read, and a row is
            ' added only where no row is dated today.
            If valMySql = False Then
                Dim MyAccessFile As ADOX.Catalog
                Dim MyDB As ADODB.Connection
                Dim MytblDesignRate, MytblDesignById, MytblDesignByPs, MytblDesignByPd, MytblBuildById, MytblBuildByPs, MytblBuildByPd As ADOX.Table
                Dim MyIndex As ADOX.Key

                ' cnAccess stays closed while the ADOX catalog changes the file through its own
                ' ADODB connection. It is opened again once all seven tables are appended, or once
                ' an append has failed, which closes that connection before the Catch runs.
                cnAccess.Close()
                MyDB = New ADODB.Connection

                ' The connection text is strProvider, the database path, strJetOLEDB and the
                ' password joined in that order and closed with a semicolon. Opening with an empty
                ' argument makes ADODB use the ConnectionString just set.
                MyDB.ConnectionString = strProvider & AccessFile & strJetOLEDB & AccessPassword & ";"
                MyDB.Open("")

                ' The catalog and the seven table objects exist only in memory until each
                ' Tables.Append below writes its table into the database.
                MyAccessFile = New ADOX.Catalog
                MytblDesignRate = New ADOX.Table ' table
                MytblDesignById = New ADOX.Table ' table
                MytblDesignByPs = New ADOX.Table ' table
                MytblDesignByPd = New ADOX.Table ' table
                MytblBuildById = New ADOX.Table ' table
                MytblBuildByPs = New ADOX.Table ' table
                MytblBuildByPd = New ADOX.Table ' table

                MyIndex = New ADOX.Key ' key

                Try
                ' Binding the catalog to MyDB is what lets each later Tables.Append create a real
                ' table in the database opened above.
                MyAccessFile.ActiveConnection = MyDB

                '============================================
                '  Table Design Rate
                '============================================
                ' next table
                ' set name of table
                MytblDesignRate.Name = stblDesignRate
                ' Each table's parent catalog is set before its columns are defined. All eight
                ' columns of this table, like those of the other six, are variable-length Unicode
                ' text, so every rate is stored as text and becomes a number again only when it is
                ' read back.
                MytblDesignRate.ParentCatalog = MyAccessFile
                ' columns
                MytblDesignRate.Columns.Append(sfldOhRate, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignRate.Columns.Append(sCN_Rate, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignRate.Columns.Append(sDE_Rate, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignRate.Columns.Append(sPS_Rate, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignRate.Columns.Append(sPE_Rate, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignRate.Columns.Append(sPD_Rate, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignRate.Columns.Append(sCM_Rate, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignRate.Columns.Append(sUS_Rate, ADOX.DataTypeEnum.adVarWChar, 0)
                ' append to Files
                MyAccessFile.Tables.Append(MytblDesignRate)

                '============================================
                ' table Design Bind Rate
                '============================================
                ' next table
                ' set name of table
                MytblDesignById.Name = stblDesignById
                ' Every block follows the same steps: name, parent catalog, eight text columns,
                ' then append. Tables appended before a failing Append remain in the database,
                ' because each Append writes its table at once.
                MytblDesignById.ParentCatalog = MyAccessFile
                ' columns
                MytblDesignById.Columns.Append(sfldBzRate, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignById.Columns.Append(sB_Rate, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignById.Columns.Append(sC_Rate, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignById.Columns.Append(sD_Rate, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignById.Columns.Append(sE_Rate, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignById.Columns.Append(sF_Rate, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignById.Columns.Append(sG_Rate, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignById.Columns.Append(sH_Rate, ADOX.DataTypeEnum.adVarWChar, 0)
                ' append to Files
                MyAccessFile.Tables.Append(MytblDesignById)

                '============================================
                ' table Design Plant Rate
                '============================================
                ' next table
                ' set name of table
                MytblDesignByPs.Name = stblDesignByPs
                MytblDesignByPs.ParentCatalog = MyAccessFile
                ' columns
                MytblDesignByPs.Columns.Append(sfldD4, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignByPs.Columns.Append(sfldB5, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignByPs.Columns.Append(sfldC5, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignByPs.Columns.Append(sfldD5, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignByPs.Columns.Append(sfldE5, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignByPs.Columns.Append(sfldF5, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignByPs.Columns.Append(sfldG5, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignByPs.Columns.Append(sfldH5, ADOX.DataTypeEnum.adVarWChar, 0)
                ' append to Files
                MyAccessFile.Tables.Append(MytblDesignByPs)

                '============================================
                ' table Design Pd Rate
                '============================================
                ' next table
                ' set name of table
                MytblDesignByPd.Name = stblDesignByPd
                MytblDesignByPd.ParentCatalog = MyAccessFile
                ' columns
                MytblDesignByPd.Columns.Append(sfldD5_, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignByPd.Columns.Append(sfldB6, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignByPd.Columns.Append(sfldC6, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignByPd.Columns.Append(sfldD6, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignByPd.Columns.Append(sfldE6, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignByPd.Columns.Append(sfldF6, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignByPd.Columns.Append(sfldG6, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblDesignByPd.Columns.Append(sfldH6, ADOX.DataTypeEnum.adVarWChar, 0)
                ' append to Files
                MyAccessFile.Tables.Append(MytblDesignByPd)

                '============================================
                ' table Build By Id Rate
                '============================================
                ' next table
                ' set name of table
                MytblBuildById.Name = stblBuildById
                MytblBuildById.ParentCatalog = MyAccessFile
                ' columns
                MytblBuildById.Columns.Append(sfldBzRate17, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblBuildById.Columns.Append(sB_Rate17, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblBuildById.Columns.Append(sC_Rate17, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblBuildById.Columns.Append(sD_Rate17, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblBuildById.Columns.Append(sE_Rate17, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblBuildById.Columns.Append(sF_Rate17, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblBuildById.Columns.Append(sG_Rate17, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblBuildById.Columns.Append(sH_Rate17, ADOX.DataTypeEnum.adVarWChar, 0)
                ' append to Files
                MyAccessFile.Tables.Append(MytblBuildById)

                '============================================
                ' table Build By Plant Rate
                '============================================
                ' next table
                ' set name of table
                MytblBuildByPs.Name = stblBuildByPs
                MytblBuildByPs.ParentCatalog = MyAccessFile
                ' columns
                MytblBuildByPs.Columns.Append(sfldD10, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblBuildByPs.Columns.Append(sfldB11, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblBuildByPs.Columns.Append(sfldC11, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblBuildByPs.Columns.Append(sfldD11, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblBuildByPs.Columns.Append(sfldE11, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblBuildByPs.Columns.Append(sfldF11, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblBuildByPs.Columns.Append(sfldG11, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblBuildByPs.Columns.Append(sfldH11, ADOX.DataTypeEnum.adVarWChar, 0)
                ' append to Files
                MyAccessFile.Tables.Append(MytblBuildByPs)

                '============================================
                ' table Build By Pd Rate
                '============================================
                ' next table
                ' set name of table
                MytblBuildByPd.Name = stblBuildByPd
                MytblBuildByPd.ParentCatalog = MyAccessFile
                ' columns
                MytblBuildByPd.Columns.Append(sfldD11_, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblBuildByPd.Columns.Append(sfldB12, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblBuildByPd.Columns.Append(sfldC12, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblBuildByPd.Columns.Append(sfldD12, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblBuildByPd.Columns.Append(sfldE12, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblBuildByPd.Columns.Append(sfldF12, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblBuildByPd.Columns.Append(sfldG12, ADOX.DataTypeEnum.adVarWChar, 0)
                MytblBuildByPd.Columns.Append(sfldH12, ADOX.DataTypeEnum.adVarWChar, 0)
                ' append to Files
                MyAccessFile.Tables.Append(MytblBuildByPd)
                Catch
                    MyDB.Close()
                    cnAccess.Open()
                    ' Throw without an argument passes the same exception, with its stack trace,
                    ' to the outer Catch, which reports it in gvBindRate.
                    Throw
                End Try

                '=============================================================================================
                cnAccess.Open()
                ' give null to instances
                MyIndex = Nothing
                MytblDesignRate = Nothing
                MyAccessFile = Nothing
                ' MyDB is closed only after the catalog and table references have been dropped.
                ' From here on, every read and write goes through cnAccess.
                MyDB.Close()
                MyDB = Nothing
                ' command add
                AdaptergvBindRate = New OleDbDataAdapter(sgvBindRate, cnAccess)
                adpEUR = AdaptergvBindRate
                ' Clearing before Fill leaves the new row as the only row in Added state, so the
                ' fixed-text InsertCommand runs once when Update is called. The same
                ' Clear-then-Fill step precedes every table below.
                gBindRate.Clear()
                ' On a freshly created table, Fill returns no rows but still gives the DataSet the
                ' table's column layout, which the NewRow call below relies on.
                AdaptergvBindRate.Fill(gBindRate, DesignRateTable)
                Dim GLcommand As New OleDbCommand
                Dim Rowdr36 As DataRow
                Rowdr36 = gBindRate.Tables(DesignById).NewRow
                ' The entered rates are copied one value at a time into FloatCn, which every
                ' derived array below is computed from. Both fCN and FloatCn need at least seven
                ' elements; otherwise the index error ends in the outer Catch.
                FloatCn(0) = fCN(0)
                FloatCn(1) = fCN(1)
                FloatCn(2) = fCN(2)
                FloatCn(3) = fCN(3)
                FloatCn(4) = fCN(4)
                FloatCn(5) = fCN(5)
                FloatCn(6) = fCN(6)
                ' ToShortDateString follows the current culture. Later runs compare stored dates
                ' against this same text, so a stored date only counts as today while the
                ' short-date format stays unchanged.
                Rowdr36(sRate_Date) = Date.Today.ToShortDateString
                Rowdr36(sRateA) = FloatCn(0).ToString
                Rowdr36(sRateB) = FloatCn(1).ToString
                Rowdr36(sRateC) = FloatCn(2).ToString
                Rowdr36(sRateD) = FloatCn(3).ToString
                Rowdr36(sRateE) = FloatCn(4).ToString
                Rowdr36(sRateF) = FloatCn(5).ToString
                Rowdr36(sRateG) = FloatCn(6).ToString
                Me.lbRateDate.Text = Date.Today.ToShortDateString
                gBindRate.Tables(tbsDesignById).Rows.Add(Rowdr36)
                '  add new record
                GLcommand.CommandText = strADgvRate & Date.Today.ToShortDateString & "','" & FloatCn(0).ToString & "','" & FloatCn(1).ToString & "','" & _
                FloatCn(2).ToString & "','" & FloatCn(3).ToString & "','" & FloatCn(4).ToString & "','" & _
                FloatCn(5).ToString & "','" & FloatCn(6).ToString & "')"
                ' The command text adds no quote before the date, so the strADgvRate prefix
                ' supplies it. The values are joined by quote-comma-quote and closed by a quote
                ' and a parenthesis. Because the command has no parameters, Update runs it exactly
                ' as written for each Added row.
                GLcommand.Connection = cnAccess
                AdaptergvBindRate.InsertCommand = GLcommand
                ' Update sends the Added rows of the DataSet table named by sgvBindRate through
                ' that InsertCommand. It then accepts them, so the same row is not sent again.
                AdaptergvBindRate.Update(gBindRate, sgvBindRate)

            Else
                ' Here the tables already exist. The entered rates in fCN are used only if no
                ' stored base row is dated today.
                AdaptergvBindRate = New OleDbDataAdapter(sgvBdRtN, cnAccess)
                adpEUR = AdaptergvBindRate
                gBindRate.Clear()
                AdaptergvBindRate.Fill(gBindRate, DesignRateTable)
                Dim DateRecord As String = ""
                ' A single stored row is checked directly. Zero or several rows go to the loop,
                ' which does nothing when there are zero rows, so DateRecord stays empty and the
                ' entered rates are stored below.
                If gBindRate.Tables(DesignRate).Rows.Count = 1 Then
                    ' The stored value in item 0 is compared as text with today's short date, so
                    ' only identical characters count as a match.
                    If gBindRate.Tables(DesignRate).Rows(0).Item(0) = Date.Today.ToShortDateString Then

                        DateRecord = gBindRate.Tables(DesignRate).Rows(0).Item(0)
                        ' Item 0 holds the date and items 1 to 7 hold the seven rates. Each text
                        ' is converted to Double in the current culture, and text that is not a
                        ' number throws into the outer Catch.
                        FloatCn(0) = gBindRate.Tables(DesignById).Rows(0).Item(1).ToString
                        FloatCn(1) = gBindRate.Tables(DesignById).Rows(0).Item(2).ToString
                        FloatCn(2) = gBindRate.Tables(DesignById).Rows(0).Item(3).ToString
                        FloatCn(3) = gBindRate.Tables(DesignById).Rows(0).Item(4).ToString
                        FloatCn(4) = gBindRate.Tables(DesignById).Rows(0).Item(5).ToString
                        FloatCn(5) = gBindRate.Tables(DesignById).Rows(0).Item(6).ToString
                        FloatCn(6) = gBindRate.Tables(DesignById).Rows(0).Item(7).ToString
                        ' With today's row found, the stored rates replace FloatCn and the date
                        ' label shows the stored date. Rates entered again later the same day in
                        ' fCN are therefore not used.
                        lbRateDate.Text = DateRecord

                    End If

                Else
                    ' The loop loads every row dated today without leaving early. If several rows
                    ' match, the rates of the last one are kept.
                    For RecNo = 0 To gBindRate.Tables(DesignRate).Rows.Count - 1
                        If (gBindRate.Tables(DesignRate).Rows(RecNo).Item(0) = Date.Today.ToShortDateString) Then

                            DateRecord = gBindRate.Tables(DesignRate).Rows(RecNo).Item(0)
                            FloatCn(0) = gBindRate.Tables(DesignById).Rows(RecNo).Item(1).ToString
                            FloatCn(1) = gBindRate.Tables(DesignById).Rows(RecNo).Item(2).ToString
                            FloatCn(2) = gBindRate.Tables(DesignById).Rows(RecNo).Item(3).ToString
                            FloatCn(3) = gBindRate.Tables(DesignById).Rows(RecNo).Item(4).ToString
                            FloatCn(4) = gBindRate.Tables(DesignById).Rows(RecNo).Item(5).ToString
                            FloatCn(5) = gBindRate.Tables(DesignById).Rows(RecNo).Item(6).ToString
                            FloatCn(6) = gBindRate.Tables(DesignById).Rows(RecNo).Item(7).ToString
                            lbRateDate.Text = DateRecord

                        End If
                    Next
                End If

                ' An empty DateRecord means no row is dated today. The entered rates are then
                ' stored as today's row and become the source for all the derived arrays.
                If DateRecord = "" Then

                    Dim GLcommand As New OleDbCommand()
                    Dim rowdr As DataRow = gBindRate.Tables(tbsDesignRate).NewRow
                    FloatCn(0) = fCN(0)
                    FloatCn(1) = fCN(1)
                    FloatCn(2) = fCN(2)
                    FloatCn(3) = fCN(3)
                    FloatCn(4) = fCN(4)
                    FloatCn(5) = fCN(5)
                    FloatCn(6) = fCN(6)
                    Me.lbRateDate.Text = Date.Today.ToShortDateString
                    rowdr(sRate_Dated) = Date.Today.ToShortDateString
                    rowdr(sRateAd) = FloatCn(0).ToString
                    rowdr(sRateBd) = FloatCn(1).ToString
                    rowdr(sRateCd) = FloatCn(2).ToString
                    rowdr(sRateDd) = FloatCn(3).ToString
                    rowdr(sRateEd) = FloatCn(4).ToString
                    rowdr(sRateFd) = FloatCn(5).ToString
                    rowdr(sRateGd) = FloatCn(6).ToString
                    ' Designrate is the same field as DesignRate, since Visual Basic names ignore
                    ' case.
                    gBindRate.Tables(Designrate).Rows.Add(rowdr)
                    '  add new record
                    GLcommand.CommandText = strADgvRdSQL & Date.Today.ToShortDateString & "','" & FloatCn(0).ToString & "','" & FloatCn(1).ToString & "','" & _
                    FloatCn(2).ToString & "','" & FloatCn(3).ToString & "','" & FloatCn(4).ToString & "','" & _
                    FloatCn(5).ToString & "','" & FloatCn(6).ToString & "')"
                    GLcommand.Connection = cnAccess
                    AdaptergvBindRate.InsertCommand = GLcommand
                    ' Here Update looks for Added rows in the DataSet table named DesignRateTable,
                    ' the name Fill used above, and sends them through the strADgvRdSQL insert.
                    AdaptergvBindRate.Update(gBindRate, DesignRateTable)

                End If
            End If
            ' normalization
            FloatCn6(0) = (1 / FloatCn(1)).ToString(fne1)
            ' Each derived value is formatted with fne1 and converted back to Double, so the
            ' stored and displayed numbers keep only the precision fne1 shows. Example before
            ' rounding: FloatCn = {1, 0.8, 1.5, 1.6, 150, 20, 1.1} gives FloatCn6 = {1.25, 1,
            ' 1.875, 2, 187.5, 25, 1.375}. Each entry is divided by FloatCn(1), with entry 0 taken
            ' as 1.
            FloatCn6(1) = 1
            ' A zero in FloatCn(1) makes these quotients infinite rather than raising an error,
            ' since Double division does not throw.
            FloatCn6(2) = (FloatCn(2) / FloatCn(1)).ToString(fne1)
            FloatCn6(3) = (FloatCn(3) / FloatCn(1)).ToString(fne1)
            FloatCn6(4) = (FloatCn(4) / FloatCn(1)).ToString(fne1)
            FloatCn6(5) = (FloatCn(5) / FloatCn(1)).ToString(fne1)
            FloatCn6(6) = (FloatCn(6) / FloatCn(1)).ToString(fne1)

            ' command add
            AdapterDesignByid = New OleDbDataAdapter(sgvDesignById, cnAccess)
            adpGBP = AdapterDesignByid
            gDesignById.Clear()
            AdapterDesignByid.Fill(gDesignById, DesignById)
            ' With one stored row, only that row is checked. With zero or several rows, the loop
            ' records whether any row is today's, and zero rows always lead to an insert.
            If gDesignById.Tables(DesignById).Rows.Count = 1 Then
                ' Unlike the base table, an existing row for today is not read back here. The
                ' freshly computed FloatCn6 is still what later arrays and the labels use.
                If gDesignById.Tables(DesignById).Rows(0).Item(0) <> Date.Today.ToShortDateString Then
                    Dim GLcommand As New OleDbCommand
                    Dim rowdr36 As DataRow = gDesignById.Tables(DesignById).NewRow
                    rowdr36(sRate_Date17) = Date.Today.ToShortDateString
                    rowdr36(sRateA17) = FloatCn6(0).ToString
                    rowdr36(sRateB17) = FloatCn6(1).ToString
                    rowdr36(sRateC17) = FloatCn6(2).ToString
                    rowdr36(sRateD17) = FloatCn6(3).ToString
                    rowdr36(sRateE17) = FloatCn6(4).ToString
                    rowdr36(sRateF17) = FloatCn6(5).ToString
                    rowdr36(sRateG17) = FloatCn6(6).ToString
                    gDesignById.Tables(tbsDesignById).Rows.Add(rowdr36)
                    '  add new record
                    GLcommand.CommandText = strADgvRate17 & Date.Today.ToShortDateString & "','" & FloatCn6(0).ToString & "','" & FloatCn6(1).ToString & "','" & _
                    FloatCn6(2).ToString & "','" & FloatCn6(3).ToString & "','" & FloatCn6(4).ToString & "','" & _
                    FloatCn6(5).ToString & "','" & FloatCn6(6).ToString & "')"
                    ' The insert text has the same layout as the base insert: the strADgvRate17
                    ' prefix, the quoted date, then seven quoted values.
                    GLcommand.Connection = cnAccess
                    AdapterDesignByid.InsertCommand = GLcommand
                    AdapterDesignByid.Update(gDesignById, sgvDesignById)
                End If
            Else
                Dim strDesignId As String = ""
                ' The loop only records that a row for today exists and does not stop at the first
                ' match, so duplicate rows for today are left as they are.
                For RecNo = 0 To gDesignById.Tables(DesignById).Rows.Count - 1
                    If gDesignById.Tables(DesignById).Rows(RecNo).Item(0) = Date.Today.ToShortDateString Then
                        strDesignId = Date.Today.ToShortDateString
                    End If
                Next
                If strDesignId = "" Then

                    Dim GLcommand As New OleDbCommand()
                    Dim rowdr36 As DataRow = gDesignById.Tables(DesignById).NewRow
                    rowdr36(sRate_Date17) = Date.Today.ToShortDateString
                    rowdr36(sRateA17) = FloatCn6(0).ToString
                    rowdr36(sRateB17) = FloatCn6(1).ToString
                    rowdr36(sRateC17) = FloatCn6(2).ToString
                    rowdr36(sRateD17) = FloatCn6(3).ToString
                    rowdr36(sRateE17) = FloatCn6(4).ToString
                    rowdr36(sRateF17) = FloatCn6(5).ToString
                    rowdr36(sRateG17) = FloatCn6(6).ToString
                    gDesignById.Tables(tbsDesignById).Rows.Add(rowdr36)
                    '  add new record
                    GLcommand.CommandText = strADgvRate17 & Date.Today.ToShortDateString & "','" & FloatCn6(0).ToString & "','" & FloatCn6(1).ToString & "','" & _
                    FloatCn6(2).ToString & "','" & FloatCn6(3).ToString & "','" & FloatCn6(4).ToString & "','" & _
                    FloatCn6(5).ToString & "','" & FloatCn6(6).ToString & "')"
                    GLcommand.Connection = cnAccess
                    AdapterDesignByid.InsertCommand = GLcommand
                    AdapterDesignByid.Update(gDesignById, sgvDesignById)
                End If

            End If

            ' Row for base index 2. Entry 1 is the reciprocal of FloatCn6(2), the already-rounded
            ' value, rather than a new FloatCn(1)/FloatCn(2). With the example rates, FloatCn(2) =
            ' 1.5 gives B2AAA of about {0.6667, 0.5333, 1, 1.0667, 100, 13.333, 0.7333}; 1/1.875
            ' and 0.8/1.5 both give 0.5333.
            B2AAA(0) = (1 / FloatCn(2)).ToString(fne1)
            B2AAA(1) = (1 / FloatCn6(2)).ToString(fne1)
            B2AAA(2) = 1
            B2AAA(3) = (FloatCn(3) / FloatCn(2)).ToString(fne1)
            B2AAA(4) = (FloatCn(4) / FloatCn(2)).ToString(fne1)
            B2AAA(5) = (FloatCn(5) / FloatCn(2)).ToString(fne1)
            B2AAA(6) = (FloatCn(6) / FloatCn(2)).ToString(fne1)

            ' Same check-and-insert steps as above, writing B2AAA through the strADvgB prefix into
            ' the dataset kept as adpCAD's.
            AdapterDesignByPs = New OleDbDataAdapter(sgvDesignByPs, cnAccess)
            adpCAD = AdapterDesignByPs
            gDDesignByPs.Clear()
            AdapterDesignByPs.Fill(gDDesignByPs, DesignByPs)

            If gDDesignByPs.Tables(DesignByPs).Rows.Count = 1 Then
                ' With one stored row, an insert happens only when that row's date text differs
                ' from today's.
                If gDDesignByPs.Tables(DesignByPs).Rows(0).Item(0) <> Date.Today.ToShortDateString Then
                    Dim commvgKB As New OleDbCommand
                    Dim rowdr41 As DataRow = gDDesignByPs.Tables(DesignByPs).NewRow
                    rowdr41(sRate_Date4) = Date.Today.ToShortDateString
                    rowdr41(sRateB5) = B2AAA(0).ToString
                    rowdr41(sRateC5) = B2AAA(1).ToString
                    rowdr41(sRateD5) = B2AAA(2).ToString
                    rowdr41(sRateE5) = B2AAA(3).ToString
                    rowdr41(sRateF5) = B2AAA(4).ToString
                    rowdr41(sRateG5) = B2AAA(5).ToString
                    rowdr41(sRateH5) = B2AAA(6).ToString
                    gDDesignByPs.Tables(tbsDesignByPs).Rows.Add(rowdr41)
                    '  add new record
                    commvgKB.CommandText = strADvgB & Date.Today.ToShortDateString & "','" & B2AAA(0).ToString & "','" & B2AAA(1).ToString & "','" & _
                    B2AAA(2).ToString & "','" & B2AAA(3).ToString & "','" & B2AAA(4).ToString & "','" & _
                    B2AAA(5).ToString & "','" & B2AAA(6).ToString & "')"
                    commvgKB.Connection = cnAccess
                    AdapterDesignByPs.InsertCommand = commvgKB
                    AdapterDesignByPs.Update(gDDesignByPs, sgvDesignByPs)
                End If
            Else
                Dim lrDesignByPs As String = ""
                ' When this table is empty, the loop does not run and lrDesignByPs stays empty, so
                ' today's B2AAA row is added.
                For RecNo = 0 To gDDesignByPs.Tables(DesignByPs).Rows.Count - 1
                    If gDDesignByPs.Tables(DesignByPs).Rows(RecNo).Item(0) = Date.Today.ToShortDateString Then
                        lrDesignByPs = Date.Today.ToShortDateString
                    End If
                Next
                If lrDesignByPs = "" Then
                    Dim commvgKB As New OleDbCommand
                    Dim rowdr41 As DataRow = gDDesignByPs.Tables(DesignByPs).NewRow
                    rowdr41(sRate_Date4) = Date.Today.ToShortDateString
                    rowdr41(sRateB5) = B2AAA(0).ToString
                    rowdr41(sRateC5) = B2AAA(1).ToString
                    rowdr41(sRateD5) = B2AAA(2).ToString
                    rowdr41(sRateE5) = B2AAA(3).ToString
                    rowdr41(sRateF5) = B2AAA(4).ToString
                    rowdr41(sRateG5) = B2AAA(5).ToString
                    rowdr41(sRateH5) = B2AAA(6).ToString
                    gDDesignByPs.Tables(tbsDesignByPs).Rows.Add(rowdr41)
                    '  add new record
                    commvgKB.CommandText = strADvgB & Date.Today.ToShortDateString & "','" & B2AAA(0).ToString & "','" & B2AAA(1).ToString & "','" & _
                    B2AAA(2).ToString & "','" & B2AAA(3).ToString & "','" & B2AAA(4).ToString & "','" & _
                    B2AAA(5).ToString & "','" & B2AAA(6).ToString & "')"
                    commvgKB.Connection = cnAccess
                    AdapterDesignByPs.InsertCommand = commvgKB
                    AdapterDesignByPs.Update(gDDesignByPs, sgvDesignByPs)
                End If
            End If

            ' normalization
            B7AAA(0) = (1 / FloatCn(3)).ToString(fne1)
            ' Base index 3. Entries below the diagonal are reciprocals of entry 3 of FloatCn,
            ' FloatCn6 and B2AAA, so every B7AAA(k) comes to about FloatCn(k)/FloatCn(3). With the
            ' example rates, FloatCn(3) = 1.6 gives {0.625, 0.5, 0.9375, 1, 93.75, 12.5, 0.6875}.
            B7AAA(1) = (1 / FloatCn6(3)).ToString(fne1)
            ' Rounding compounds here. 1/B2AAA(3) inverts a value fne1 has already rounded, so it
            ' can differ in the last shown digit from FloatCn(2)/FloatCn(3).
            B7AAA(2) = (1 / B2AAA(3)).ToString(fne1)
            B7AAA(3) = 1
            B7AAA(4) = (FloatCn(4) / FloatCn(3)).ToString(fne1)
            B7AAA(5) = (FloatCn(5) / FloatCn(3)).ToString(fne1)
            B7AAA(6) = (FloatCn(6) / FloatCn(3)).ToString(fne1)

            AdapterDesignByPd = New OleDbDataAdapter(sgvDesignByPd, cnAccess)
            adpAUD = AdapterDesignByPd
            gDesignByPd.Clear()
            AdapterDesignByPd.Fill(gDesignByPd, DesignByPd)
            ' The same single-row and loop checks guard the B7AAA insert. Like the blocks above,
            ' an existing row for today is left untouched and not read back.
            If gDesignByPd.Tables(DesignByPd).Rows.Count = 1 Then
                If gDesignByPd.Tables(DesignByPd).Rows(0).Item(0) <> Date.Today.ToShortDateString Then
                    Dim commvgKB As New OleDbCommand
                    Dim rowdrK41 As DataRow = gDesignByPd.Tables(DesignByPd).NewRow
                    rowdrK41(sRate_Date6) = Date.Today.ToShortDateString
                    rowdrK41(sRateD5j) = B7AAA(0).ToString
                    rowdrK41(sRateE5j) = B7AAA(1).ToString
                    rowdrK41(sRateF5j) = B7AAA(2).ToString
                    rowdrK41(sRateG5j) = B7AAA(3).ToString
                    rowdrK41(sRateH5j) = B7AAA(4).ToString
                    rowdrK41(sRateI5j) = B7AAA(5).ToString
                    rowdrK41(sRateJ5j) = B7AAA(6).ToString
                    gDesignByPd.Tables(tbsDesignByPd).Rows.Add(rowdrK41)
                    '  add new record
                    commvgKB.CommandText = strADvgU & Date.Today.ToShortDateString & "','" & B7AAA(0).ToString & "','" & B7AAA(1).ToString & "','" & _
                    B7AAA(2).ToString & "','" & B7AAA(3).ToString & "','" & B7AAA(4).ToString & "','" & _
                    B7AAA(5).ToString & "','" & B7AAA(6).ToString & "')"
                    commvgKB.Connection = cnAccess
                    AdapterDesignByPd.InsertCommand = commvgKB
                    AdapterDesignByPd.Update(gDesignByPd, sgvDesignByPd)
                End If
            Else
                Dim lrDesignByPd As String = ""
                For RecNo = 0 To gDesignByPd.Tables(DesignByPd).Rows.Count - 1
                    If gDesignByPd.Tables(DesignByPd).Rows(RecNo).Item(0) = Date.Today.ToShortDateString Then
                        lrDesignByPd = Date.Today.ToShortDateString
                    End If
                Next
                If lrDesignByPd = "" Then
                    Dim commvgKB As New OleDbCommand
                    Dim rowdrK41 As DataRow = gDesignByPd.Tables(DesignByPd).NewRow
                    rowdrK41(sRate_Date6) = Date.Today.ToShortDateString
                    rowdrK41(sRateD5j) = B7AAA(0).ToString
                    rowdrK41(sRateE5j) = B7AAA(1).ToString
                    rowdrK41(sRateF5j) = B7AAA(2).ToString
                    rowdrK41(sRateG5j) = B7AAA(3).ToString
                    rowdrK41(sRateH5j) = B7AAA(4).ToString
                    rowdrK41(sRateI5j) = B7AAA(5).ToString
                    rowdrK41(sRateJ5j) = B7AAA(6).ToString
                    gDesignByPd.Tables(tbsDesignByPd).Rows.Add(rowdrK41)
                    '  add new record
                    commvgKB.CommandText = strADvgU & Date.Today.ToShortDateString & "','" & B7AAA(0).ToString & "','" & B7AAA(1).ToString & "','" & _
                    B7AAA(2).ToString & "','" & B7AAA(3).ToString & "','" & B7AAA(4).ToString & "','" & _
                    B7AAA(5).ToString & "','" & B7AAA(6).ToString & "')"
                    commvgKB.Connection = cnAccess
                    AdapterDesignByPd.InsertCommand = commvgKB
                    AdapterDesignByPd.Update(gDesignByPd, sgvDesignByPd)
                End If

            End If

            ' normalization
            B8AAA(0) = (1 / FloatCn(4)).ToString(fne1)
            ' Base index 4 reuses entry 4 of every earlier array. With the example rates,
            ' FloatCn(4) = 150 gives B8AAA of about {0.00667, 0.00533, 0.01, 0.01067, 1, 0.1333,
            ' 0.00733} before fne1 rounding.
            B8AAA(1) = (1 / FloatCn6(4)).ToString(fne1)
            B8AAA(2) = (1 / B2AAA(4)).ToString(fne1)
            B8AAA(3) = (1 / B7AAA(4)).ToString(fne1)
            B8AAA(4) = 1
            B8AAA(5) = (FloatCn(5) / FloatCn(4)).ToString(fne1)
            B8AAA(6) = (FloatCn(6) / FloatCn(4)).ToString(fne1)
            AdapterBuildById = New OleDbDataAdapter(sgvBuildById, cnAccess)
            adpJPY = AdapterBuildById
            gBuildById.Clear()
            AdapterBuildById.Fill(gBuildById, BuildById)

            ' This table and the next two repeat the branching above, so each gets at most one
            ' insert per run.
            If gBuildById.Tables(BuildById).Rows.Count = 1 Then
                If gBuildById.Tables(BuildById).Rows(0).Item(0) <> Date.Today.ToShortDateString Then
                    Dim commvgKB As New OleDbCommand
                    Dim rowdrK41 As DataRow = gBuildById.Tables(BuildById).NewRow
                    ' These rows use the sRate_Date17 column names, the same group the FloatCn6
                    ' rows use.
                    rowdrK41(sRate_Date17) = Date.Today.ToShortDateString
                    rowdrK41(sRateA17) = B8AAA(0).ToString
                    rowdrK41(sRateB17) = B8AAA(1).ToString
                    rowdrK41(sRateC17) = B8AAA(2).ToString
                    rowdrK41(sRateD17) = B8AAA(3).ToString
                    rowdrK41(sRateE17) = B8AAA(4).ToString
                    rowdrK41(sRateF17) = B8AAA(5).ToString
                    rowdrK41(sRateG17) = B8AAA(6).ToString
                    gBuildById.Tables(tbsBuildById).Rows.Add(rowdrK41)
                    '  add new record
                    commvgKB.CommandText = strADgBzRate & Date.Today.ToShortDateString & "','" & B8AAA(0).ToString & "','" & B8AAA(1).ToString & "','" & _
                    B8AAA(2).ToString & "','" & B8AAA(3).ToString & "','" & B8AAA(4).ToString & "','" & _
                    B8AAA(5).ToString & "','" & B8AAA(6).ToString & "')"
                    commvgKB.Connection = cnAccess
                    AdapterBuildById.InsertCommand = commvgKB
                    AdapterBuildById.Update(gBuildById, sgvBuildById)
                End If
            Else
                Dim BzrecDate As String = ""
                For RecNo = 0 To gBuildById.Tables(BuildById).Rows.Count - 1
                    If gBuildById.Tables(BuildById).Rows(RecNo).Item(0) = Date.Today.ToShortDateString Then
                        BzrecDate = Date.Today.ToShortDateString
                    End If
                Next
                ' BzrecDate stays empty only when no stored row has today's date text, including
                ' when the table is empty.
                If BzrecDate = "" Then
                    Dim commvgKB As New OleDbCommand
                    Dim rowdrK41 As DataRow = gBuildById.Tables(BuildById).NewRow
                    rowdrK41(sRate_Date17) = Date.Today.ToShortDateString
                    rowdrK41(sRateA17) = B8AAA(0).ToString
                    rowdrK41(sRateB17) = B8AAA(1).ToString
                    rowdrK41(sRateC17) = B8AAA(2).ToString
                    rowdrK41(sRateD17) = B8AAA(3).ToString
                    rowdrK41(sRateE17) = B8AAA(4).ToString
                    rowdrK41(sRateF17) = B8AAA(5).ToString
                    rowdrK41(sRateG17) = B8AAA(6).ToString
                    gBuildById.Tables(tbsBuildById).Rows.Add(rowdrK41)
                    '  add new record
                    commvgKB.CommandText = strADgBzRate & Date.Today.ToShortDateString & "','" & B8AAA(0).ToString & "','" & B8AAA(1).ToString & "','" & _
                    B8AAA(2).ToString & "','" & B8AAA(3).ToString & "','" & B8AAA(4).ToString & "','" & _
                    B8AAA(5).ToString & "','" & B8AAA(6).ToString & "')"
                    commvgKB.Connection = cnAccess
                    AdapterBuildById.InsertCommand = commvgKB
                    AdapterBuildById.Update(gBuildById, sgvBuildById)
                End If
            End If

            ' normalization
            B9AAA(0) = (1 / FloatCn(5)).ToString(fne1)
            ' Base index 5. Its only fresh ratio is FloatCn(6)/FloatCn(5). With the example rates,
            ' FloatCn(5) = 20 gives B9AAA of about {0.05, 0.04, 0.075, 0.08, 7.5, 1, 0.055}; for
            ' instance 1/B8AAA(5) = 1/0.1333 = 7.5.
            B9AAA(1) = (1 / FloatCn6(5)).ToString(fne1)
            B9AAA(2) = (1 / B2AAA(5)).ToString(fne1)
            B9AAA(3) = (1 / B7AAA(5)).ToString(fne1)
            B9AAA(4) = (1 / B8AAA(5)).ToString(fne1)
            B9AAA(5) = 1
            B9AAA(6) = (FloatCn(6) / FloatCn(5)).ToString(fne1)
            AdapterBuildByPs = New OleDbDataAdapter(sgvBuildByPs, cnAccess)
            adpMXN = AdapterBuildByPs
            gBuildByPs.Clear()
            AdapterBuildByPs.Fill(gBuildByPs, BuildByPs)

            ' Same check as the other derived tables, now writing B9AAA through the strADBvU
            ' prefix.
            If gBuildByPs.Tables(BuildByPs).Rows.Count = 1 Then
                If gBuildByPs.Tables(BuildByPs).Rows(0).Item(0) <> Date.Today.ToShortDateString Then
                    Dim commvgKB As New OleDbCommand
                    Dim rowdrK41 As DataRow = gBuildByPs.Tables(BuildByPs).NewRow
                    rowdrK41(sRate_Date11) = Date.Today.ToShortDateString
                    rowdrK41(sRateB11) = B9AAA(0).ToString
                    rowdrK41(sRateC11) = B9AAA(1).ToString
                    rowdrK41(sRateD11) = B9AAA(2).ToString
                    rowdrK41(sRateE11) = B9AAA(3).ToString
                    rowdrK41(sRateF11) = B9AAA(4).ToString
                    rowdrK41(sRateG11) = B9AAA(5).ToString
                    rowdrK41(sRateH11) = B9AAA(6).ToString
                    gBuildByPs.Tables(tbsBuildByPs).Rows.Add(rowdrK41)
                    '  add new record
                    commvgKB.CommandText = strADBvU & Date.Today.ToShortDateString & "','" & B9AAA(0).ToString & "','" & B9AAA(1).ToString & "','" & _
                    B9AAA(2).ToString & "','" & B9AAA(3).ToString & "','" & B9AAA(4).ToString & "','" & _
                    B9AAA(5).ToString & "','" & B9AAA(6).ToString & "')"
                    commvgKB.Connection = cnAccess
                    AdapterBuildByPs.InsertCommand = commvgKB
                    AdapterBuildByPs.Update(gBuildByPs, sgvBuildByPs)
                End If

            Else
                Dim BsrecDate As String = ""
                For RecNo = 0 To gBuildByPs.Tables(BuildByPs).Rows.Count - 1
                    If gBuildByPs.Tables(BuildByPs).Rows(RecNo).Item(0) = Date.Today.ToShortDateString Then
                        BsrecDate = Date.Today.ToShortDateString
                    End If
                Next
                If BsrecDate = "" Then
                    Dim commvgKB As New OleDbCommand
                    Dim rowdrK41 As DataRow = gBuildByPs.Tables(BuildByPs).NewRow
                    rowdrK41(sRate_Date11) = Date.Today.ToShortDateString
                    rowdrK41(sRateB11) = B9AAA(0).ToString
                    rowdrK41(sRateC11) = B9AAA(1).ToString
                    rowdrK41(sRateD11) = B9AAA(2).ToString
                    rowdrK41(sRateE11) = B9AAA(3).ToString
                    rowdrK41(sRateF11) = B9AAA(4).ToString
                    rowdrK41(sRateG11) = B9AAA(5).ToString
                    rowdrK41(sRateH11) = B9AAA(6).ToString
                    gBuildByPs.Tables(tbsBuildByPs).Rows.Add(rowdrK41)
                    '  add new record
                    commvgKB.CommandText = strADBvU & Date.Today.ToShortDateString & "','" & B9AAA(0).ToString & "','" & B9AAA(1).ToString & "','" & _
                    B9AAA(2).ToString & "','" & B9AAA(3).ToString & "','" & B9AAA(4).ToString & "','" & _
                    B9AAA(5).ToString & "','" & B9AAA(6).ToString & "')"
                    commvgKB.Connection = cnAccess
                    AdapterBuildByPs.InsertCommand = commvgKB
                    AdapterBuildByPs.Update(gBuildByPs, sgvBuildByPs)
                End If

            End If

            ' normalization
            B10AAA(0) = (1 / FloatCn(6)).ToString(fne1)
            ' Base index 6 has no fresh ratios left. Every entry but the last is the reciprocal of
            ' entry 6 of an earlier array, so the values can only be as exact as those roundings
            ' allow. With the example rates, FloatCn(6) = 1.1 gives about {0.909, 0.727, 1.364,
            ' 1.455, 136.4, 18.18, 1}.
            B10AAA(1) = (1 / FloatCn6(6)).ToString(fne1)
            B10AAA(2) = (1 / B2AAA(6)).ToString(fne1)
            B10AAA(3) = (1 / B7AAA(6)).ToString(fne1)
            B10AAA(4) = (1 / B8AAA(6)).ToString(fne1)
            B10AAA(5) = (1 / B9AAA(6)).ToString(fne1)
            B10AAA(6) = 1
            AdapterBuildByPd = New OleDbDataAdapter(sgvBuildByPd, cnAccess)
            adpUSD = AdapterBuildByPd
            gBuildByPd.Clear()
            AdapterBuildByPd.Fill(gBuildByPd, BuildByPd)
            If gBuildByPd.Tables(BuildByPd).Rows.Count = 1 Then
                If gBuildByPd.Tables(BuildByPd).Rows(0).Item(0) <> Date.Today.ToShortDateString Then
                    Dim commvgKB As New OleDbCommand
                    Dim rowdrK41 As DataRow = gBuildByPd.Tables(BuildByPd).NewRow
                    ' The date goes into sRate_Date6, the date column name the B7AAA rows use,
                    ' since the j-suffixed group of eleven-series names declares no date name of
                    ' its own.
                    rowdrK41(sRate_Date6) = Date.Today.ToShortDateString
                    rowdrK41(sRateD11j) = B10AAA(0).ToString
                    rowdrK41(sRateE11j) = B10AAA(1).ToString
                    rowdrK41(sRateF11j) = B10AAA(2).ToString
                    rowdrK41(sRateG11j) = B10AAA(3).ToString
                    rowdrK41(sRateH11j) = B10AAA(4).ToString
                    rowdrK41(sRateI11j) = B10AAA(5).ToString
                    rowdrK41(sRateJ11j) = B10AAA(6).ToString
                    gBuildByPd.Tables(tbsBuildByPd).Rows.Add(rowdrK41)
                    '  add new record
                    commvgKB.CommandText = strADBvPd & Date.Today.ToShortDateString & "','" & B10AAA(0).ToString & "','" & B10AAA(1).ToString & "','" & _
                    B10AAA(2).ToString & "','" & B10AAA(3).ToString & "','" & B10AAA(4).ToString & "','" & _
                    B10AAA(5).ToString & "','" & B10AAA(6).ToString & "')"
                    commvgKB.Connection = cnAccess
                    AdapterBuildByPd.InsertCommand = commvgKB
                    AdapterBuildByPd.Update(gBuildByPd, sgvBuildByPd)
                End If

            Else
                ' This BzrecDate is a new local inside this Else block, separate from the one in
                ' the BuildById block above.
                Dim BzrecDate As String = ""
                For RecNo = 0 To gBuildByPd.Tables(BuildByPd).Rows.Count - 1
                    If gBuildByPd.Tables(BuildByPd).Rows(RecNo).Item(0) = Date.Today.ToShortDateString Then
                        BzrecDate = Date.Today.ToShortDateString
                    End If
                Next
                If BzrecDate = "" Then
                    Dim commvgKB As New OleDbCommand
                    Dim rowdrK41 As DataRow = gBuildByPd.Tables(BuildByPd).NewRow
                    rowdrK41(sRate_Date6) = Date.Today.ToShortDateString
                    rowdrK41(sRateD11j) = B10AAA(0).ToString
                    rowdrK41(sRateE11j) = B10AAA(1).ToString
                    rowdrK41(sRateF11j) = B10AAA(2).ToString
                    rowdrK41(sRateG11j) = B10AAA(3).ToString
                    rowdrK41(sRateH11j) = B10AAA(4).ToString
                    rowdrK41(sRateI11j) = B10AAA(5).ToString
                    rowdrK41(sRateJ11j) = B10AAA(6).ToString
                    gBuildByPd.Tables(tbsBuildByPd).Rows.Add(rowdrK41)
                    '  add new record
                    commvgKB.CommandText = strADBvPd & Date.Today.ToShortDateString & "','" & B10AAA(0).ToString & "','" & B10AAA(1).ToString & "','" & _
                    B10AAA(2).ToString & "','" & B10AAA(3).ToString & "','" & B10AAA(4).ToString & "','" & _
                    B10AAA(5).ToString & "','" & B10AAA(6).ToString & "')"
                    commvgKB.Connection = cnAccess
                    AdapterBuildByPd.InsertCommand = commvgKB
                    AdapterBuildByPd.Update(gBuildByPd, sgvBuildByPd)
                End If
            End If

            ' The currency key read on entry picks which array fills the labels. fcAcurText shows
            ' FloatCn as read or entered, fbBz0 to fbBz5 show FloatCn6 and B2AAA to B10AAA in that
            ' order, and any other key shows 1 in all seven labels. If two keys hold the same
            ' text, the first matching Case wins.
            Select Case strBzrat
                Case fcAcurText

                    ' Assigning a Double to Text converts it in the current culture. The labels
                    ' therefore show the fne1-rounded values for the derived arrays but FloatCn's
                    ' values exactly as they were read or entered.
                    txtOhRate.Text = FloatCn(0)
                    txtCnRate.Text = FloatCn(1)
                    txtDeRate.Text = FloatCn(2)
                    txtPsRate.Text = FloatCn(3)
                    txtPeRate.Text = FloatCn(4)
                    txtPdRate.Text = FloatCn(5)
                    txtCmRate.Text = FloatCn(6)
                Case fbBz0
                    txtOhRate.Text = FloatCn6(0)
                    txtCnRate.Text = FloatCn6(1)
                    txtDeRate.Text = FloatCn6(2)
                    txtPsRate.Text = FloatCn6(3)
                    txtPeRate.Text = FloatCn6(4)
                    txtPdRate.Text = FloatCn6(5)
                    txtCmRate.Text = FloatCn6(6)
                Case fbBz1
                    txtOhRate.Text = B2AAA(0)
                    txtCnRate.Text = B2AAA(1)
                    txtDeRate.Text = B2AAA(2)
                    txtPsRate.Text = B2AAA(3)
                    txtPeRate.Text = B2AAA(4)
                    txtPdRate.Text = B2AAA(5)
                    txtCmRate.Text = B2AAA(6)
                Case fbBz2
                    txtOhRate.Text = B7AAA(0)
                    txtCnRate.Text = B7AAA(1)
                    txtDeRate.Text = B7AAA(2)
                    txtPsRate.Text = B7AAA(3)
                    txtPeRate.Text = B7AAA(4)
                    txtPdRate.Text = B7AAA(5)
                    txtCmRate.Text = B7AAA(6)
                Case fbBz3
                    txtOhRate.Text = B8AAA(0)
                    txtCnRate.Text = B8AAA(1)
                    txtDeRate.Text = B8AAA(2)
                    txtPsRate.Text = B8AAA(3)
                    txtPeRate.Text = B8AAA(4)
                    txtPdRate.Text = B8AAA(5)
                    txtCmRate.Text = B8AAA(6)
                Case fbBz4
                    txtOhRate.Text = B9AAA(0)
                    txtCnRate.Text = B9AAA(1)
                    txtDeRate.Text = B9AAA(2)
                    txtPsRate.Text = B9AAA(3)
                    txtPeRate.Text = B9AAA(4)
                    txtPdRate.Text = B9AAA(5)
                    txtCmRate.Text = B9AAA(6)
                Case fbBz5
                    txtOhRate.Text = B10AAA(0)
                    txtCnRate.Text = B10AAA(1)
                    txtDeRate.Text = B10AAA(2)
                    txtPsRate.Text = B10AAA(3)
                    txtPeRate.Text = B10AAA(4)
                    txtPdRate.Text = B10AAA(5)
                    txtCmRate.Text = B10AAA(6)
                Case Else
                    ' With an unrecognised key all labels show 1, while every table has already
                    ' been written above.
                    txtOhRate.Text = 1
                    txtCnRate.Text = 1
                    txtDeRate.Text = 1
                    txtPsRate.Text = 1
                    txtPeRate.Text = 1
                    txtPdRate.Text = 1
                    txtCmRate.Text = 1
            End Select

            ' This line is reached only when every step succeeded, and fne2 replaces any error
            ' text left in the box from an earlier run.
            Me.gvBindRate.Text = fne2
        Catch exp As Exception
            ' Any failure in the routine ends here, including an ADOX error rethrown by the inner
            ' Catch. The save flag is set, FillCombo runs, and the box turns LightYellow and shows
            ' fne4 followed by the exception text.
            MsgBox(msgErrAddRecTime)
            chSaveNeeded = True
            FillCombo()
            Me.gvBindRate.BackColor = Color.LightYellow
            ' Exception.ToString includes the type, message and stack trace, so the box shows more
            ' than the message alone.
            gvBindRate.Text = fne4 & exp.ToString
            Exit Sub

        Finally
        End Try

    End Sub

    ' Form1's members that the lines above name with Me.
    Private ReadOnly Property gvBindRate As TextBox
        Get
            ' Every Me.gvBindRate read or write, the background colour as well as the text, acts
            ' on the form's frv box.
            Return frv
        End Get
    End Property

    Private ReadOnly Property lbRateDate As ToolStripStatusLabel
        Get
            ' This label shows either today's date or the stored date of today's base row,
            ' whichever branch set it last.
            Return DateStatus
        End Get
    End Property

    ' The flag ImportCurrency calls ratesFlag.
    Private Property chSaveNeeded As Boolean
        Get
            ' Both the Yes_No exit and the Catch set this to True; nothing in DBGTables sets it
            ' back to False.
            Return ratesFlag
        End Get
        Set(ByVal value As Boolean)
            ratesFlag = value
        End Set
    End Property

    ' The hidden texts DBGTables names (connection text parts, SQL, table, column and currency
    ' names, the number format, messages). Like FG04A's, they are declared without text, so this
    ' routine stops where it first needs one.
    Private strProvider, strJetOLEDB, sgvBindRate, sgvBdRtN, sgvDesignById, sgvDesignByPs, sgvDesignByPd, sgvBuildById, sgvBuildByPs, sgvBuildByPd As String
    ''' <summary>
    ''' Insert prefixes, one for each table. Each is followed directly by the date text, so it has
    ''' to end with the quote that opens the date value.
    ''' </summary>
    Private strADgvRate, strADgvRdSQL, strADgvRate17, strADvgB, strADvgU, strADgBzRate, strADBvU, strADBvPd As String
    ''' <summary>
    ''' Names given to the seven ADOX tables when the database has no rate tables yet.
    ''' </summary>
    Private stblDesignRate, stblDesignById, stblDesignByPs, stblDesignByPd, stblBuildById, stblBuildByPs, stblBuildByPd As String
    ''' <summary>
    ''' DataSet table names. Fill loads under DesignRateTable for the base rates and under
    ''' DesignById to BuildByPd for the derived tables, and the same names address rows when reading
    ''' and adding.
    ''' </summary>
    Private DesignRateTable, DesignRate, DesignById, DesignByPs, DesignByPd, BuildById, BuildByPs, BuildByPd As String
    ''' <summary>
    ''' These are the names that new rows are added under in the derived blocks and the
    ''' table-creation branch; tbsDesignRate supplies the NewRow in the existing-tables branch.
    ''' </summary>
    Private tbsDesignRate, tbsDesignById, tbsDesignByPs, tbsDesignByPd, tbsBuildById, tbsBuildByPs, tbsBuildByPd As String
    ''' <summary>
    ''' Column names for the ADOX tables, eight per line and one line for each table, in the order
    ''' the tables are created.
    ''' </summary>
    Private sfldOhRate, sCN_Rate, sDE_Rate, sPS_Rate, sPE_Rate, sPD_Rate, sCM_Rate, sUS_Rate As String
    Private sfldBzRate, sB_Rate, sC_Rate, sD_Rate, sE_Rate, sF_Rate, sG_Rate, sH_Rate As String
    Private sfldD4, sfldB5, sfldC5, sfldD5, sfldE5, sfldF5, sfldG5, sfldH5 As String
    Private sfldD5_, sfldB6, sfldC6, sfldD6, sfldE6, sfldF6, sfldG6, sfldH6 As String
    Private sfldBzRate17, sB_Rate17, sC_Rate17, sD_Rate17, sE_Rate17, sF_Rate17, sG_Rate17, sH_Rate17 As String
    Private sfldD10, sfldB11, sfldC11, sfldD11, sfldE11, sfldF11, sfldG11, sfldH11 As String
    Private sfldD11_, sfldB12, sfldC12, sfldD12, sfldE12, sfldF12, sfldG12, sfldH12 As String
    ''' <summary>
    ''' DataRow column names, each line giving the date column first and then the seven rates, used
    ''' when new rows are filled.
    ''' </summary>
    Private sRate_Date, sRateA, sRateB, sRateC, sRateD, sRateE, sRateF, sRateG As String
    Private sRate_Dated, sRateAd, sRateBd, sRateCd, sRateDd, sRateEd, sRateFd, sRateGd As String
    Private sRate_Date17, sRateA17, sRateB17, sRateC17, sRateD17, sRateE17, sRateF17, sRateG17 As String
    Private sRate_Date4, sRateB5, sRateC5, sRateD5, sRateE5, sRateF5, sRateG5, sRateH5 As String
    Private sRate_Date6, sRateD5j, sRateE5j, sRateF5j, sRateG5j, sRateH5j, sRateI5j, sRateJ5j As String
    Private sRate_Date11, sRateB11, sRateC11, sRateD11, sRateE11, sRateF11, sRateG11, sRateH11 As String
    ''' <summary>
    ''' Only seven names here, because the BuildByPd rows take their date column from sRate_Date6.
    ''' </summary>
    Private sRateD11j, sRateE11j, sRateF11j, sRateG11j, sRateH11j, sRateI11j, sRateJ11j As String
    ''' <summary>
    ''' fcAcurText and fbBz0 to fbBz5 are the keys matched in the Select Case, fne1 is the number
    ''' format for derived values, and fne2 and fne4 are the success and error texts shown in
    ''' gvBindRate.
    ''' </summary>
    Private fcAcurText, fbBz0, fbBz1, fbBz2, fbBz3, fbBz4, fbBz5, fne1, fne2, fne4, msgSaveChange, msgErrAddRecTime As String

End Class
