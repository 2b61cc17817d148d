' Runs the main form's start-up in one pass. It does a machine registration check that locks or
' unlocks menu items, then a login that picks a per-user folder and a password-protected database
' file. After that it creates any missing settings tables and loads settings and rate data.
' Form1_Load moves between the GoTo labels: LoginNow is reached again after a failed open,
' CreateNow builds a new file, and cont1 joins both paths. The fields below are the shared state.
' cnMain is the main OleDb connection and is closed and reopened around each ADOX schema change,
' and the public adapters and DataSets filled here stay available to the rest of the form.
Imports System.Data.OleDb
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load runs in a fixed order. It checks the registration and sets the menus, then shows the
    ''' login, opens or creates the user's database, adds any missing tables and loads the data. The
    ''' Finally block starts SyncTimer on every exit path, including cancel and errors.
    ''' </summary>
    Private Sub Form1_Load(ByVal e As System.Object, ByVal o As System.EventArgs) Handles MyBase.Load
        ' appCon serves only the registration check and is kept apart from cnMain, which later
        ' holds the user's database.
        Dim appCon As OleDb.OleDbConnection
        Dim appDad As OleDb.OleDbDataAdapter
        Dim appDat As New DataSet

        appCon = New OleDb.OleDbConnection()

        Try
            ' Relative paths used below, such as the FG04A.CC0AA file and the user folder built
            ' from the current directory, resolve against the startup folder because of this step.
            If Directory.GetCurrentDirectory <> Application.StartupPath Then
                Directory.SetCurrentDirectory(Application.StartupPath)
            End If

            Try
                ' When the file is missing, the check is skipped and hn becomes False, which locks
                ' the menus below.
                If File.Exists(FG04A.CC0AA) Then
                    appCon.ConnectionString = FG04A.bus
                    appCon.Open()
                    appDad = New OleDb.OleDbDataAdapter(FG04A.buu, appCon)
                    appDat.Clear()
                    appDad.Fill(appDat, FG04A.buw)
                    ' Row 0 is compared with this machine: column 0 with the computer name, column
                    ' 1 with the total physical memory and column 2 with the total size of the
                    ' drive holding the program.
                    If appDat.Tables(FG04A.buy).Rows.Count > 0 Then
                        Dim hash, ram, hdd As String
                        hash = appDat.Tables(FG04A.bva).Rows.Item(0).ItemArray(0).ToString
                        ram = appDat.Tables(FG04A.bvc).Rows.Item(0).ItemArray(1).ToString
                        hdd = appDat.Tables(FG04A.bve).Rows.Item(0).ItemArray(2).ToString
                        ' The terms are joined with Or, so any one match is enough. For a startup
                        ' path of C:\Apps\Tool the first three characters give C:\, and that
                        ' drive's size in bytes, written as decimal text, must equal the stored
                        ' text exactly. Memory is compared the same way.
                        If hash = My.Computer.Name.ToString Or _
                           ram = My.Computer.Info.TotalPhysicalMemory.ToString Or _
                           hdd = My.Computer.FileSystem.GetDriveInfo(Application.StartupPath.Chars(0) & _
                                                                   Application.StartupPath.Chars(1) & _
                                                                   Application.StartupPath.Chars(2)).TotalSize.ToString Then
                            hn = True
                        Else
                            hn = False
                        End If
                    Else
                        hn = False
                    End If
                    appCon.Close()
                Else
                    hn = False
                End If
            Catch ex As Exception
                ' Any error in the check, such as a missing table or an empty row, shows this
                ' message and leaves hn False.
                MsgBox(FG04A.bvg)
                hn = False
            End Try

            ' When hn is True, fvp is disabled and the other eleven items are enabled with their
            ' tooltips cleared. When it is False, this is reversed, each locked item gets an
            ' explanatory tooltip and RegPopup is shown.
            If hn Then
                fvp.Enabled = False
                fvl.Enabled = True
                fvl.ToolTipText = ""

                fuz.Enabled = True
                fuz.ToolTipText = ""
                fvn.Enabled = True
                fvn.ToolTipText = ""
                fva.Enabled = True
                fva.ToolTipText = ""
                fvm.Enabled = True
                fvm.ToolTipText = ""
                fta.Enabled = True
                fta.ToolTipText = ""
                ftu.Enabled = True
                ftu.ToolTipText = ""
                BD0AA.Enabled = True
                BD0AA.ToolTipText = ""
                fvq.Enabled = True
                fvq.ToolTipText = ""
                fvu.Enabled = True
                fvu.ToolTipText = ""
                fwo.Enabled = True
                fwo.ToolTipText = ""
            Else
                fvp.Enabled = True
                fvl.Enabled = False
                fvl.ToolTipText = FG04A.bvi
                fuz.Enabled = False
                fuz.ToolTipText = FG04A.bvk
                fvn.Enabled = False
                fvn.ToolTipText = FG04A.BD0AA
                fva.Enabled = False
                fva.ToolTipText = FG04A.CD0AA
                fvm.Enabled = False
                fvm.ToolTipText = FG04A.bvm
                fta.Enabled = False
                fta.ToolTipText = FG04A.bvo
                ftu.Enabled = False
                ftu.ToolTipText = FG04A.bvq
                BD0AA.Enabled = False
                BD0AA.ToolTipText = FG04A.bvs
                fvq.Enabled = False
                fvq.ToolTipText = FG04A.bvu
                fvu.Enabled = False
                fvu.ToolTipText = FG04A.bvw
                fwo.Enabled = False
                fwo.ToolTipText = FG04A.bvy
                Dim regForm As New WindowsApplication1.RegPopup
                ' Load waits here until the popup closes, then carries on to the login whatever
                ' happened in it.
                regForm.ShowDialog()
            End If

            frv.BackColor = Color.White

            ' C61A0 is a shared field that is also the index of the schema scan below, so it is
            ' set to 0 here and again after the loop.
            C61A0 = 0

            ' Do ... Loop Until runs the body before testing, so indices 0 to 6 are set to 1.0 in
            ' seven passes.
            Do
                gr(C61A0) = 1.0
                gs(C61A0) = 1.0
                gu(C61A0) = 1.0
                gw(C61A0) = 1.0
                gv(C61A0) = 1.0
                B2AAA(C61A0) = 1.0
                gt(C61A0) = 1.0
                xchangerates(C61A0) = 1.0

                C61A0 = C61A0 + 1
            Loop Until C61A0 > 6


            C61A0 = 0

            ' On entry UserFolder is a suffix for the current folder. Afterwards it holds the full data
            ' folder path, and the user name is appended to it later.
            fl = Directory.GetCurrentDirectory

            ' Example: with a current folder of C:\Apps\Tool and a UserFolder of \Data\, fl and
            ' then UserFolder become C:\Apps\Tool\Data\.
            fl = fl + UserFolder

            UserFolder = fl

            If Directory.Exists(UserFolder) Then

            Else
                ' Creating the folder first lets the SetCurrentDirectory call below succeed on a
                ' first run.
                Directory.CreateDirectory(UserFolder)
            End If

            Directory.SetCurrentDirectory(UserFolder)
' Control comes back to this label after a failed database open and shows a new login.
LoginNow:
            Dim lgn11 As New WindowsApplication1.LoginForm1
            lgn11.ShowDialog()

            If lgn11.IfCancel Then
                ' ExitThread ends the message loop, and the Finally block still runs before the
                ' Sub returns.
                Application.ExitThread()
                Exit Sub
            Else
                dbPassword = CStr(lgn11.GetPass())
                ' The user name is appended directly to UserFolder, and no separator is inserted here.
                gn = CStr(UserFolder & lgn11.GetUser())

                ' On a retry after a failed open, openFailed is 1, so the folder steps are skipped
                ' and the current directory stays where the previous pass left it.
                If openFailed = 0 Then
                    If Directory.Exists(gn) Then
                        UserFolder = gn + FG04A.bwa
                        ' If UserFolder is not an existing folder, SetCurrentDirectory throws
                        ' below and the outer Catch ends Load.
                        File.SetAttributes(UserFolder, FileAttributes.Normal)
                        Directory.SetCurrentDirectory(UserFolder)
                    Else
                        Directory.CreateDirectory(gn)
                        UserFolder = gn + FG04A.bwc
                        File.SetAttributes(UserFolder, FileAttributes.Normal)
                        Directory.SetCurrentDirectory(UserFolder)
                    End If
                End If

                ' openFailed is reset at once, so the check below always passes.
                openFailed = 0

                If openFailed <= 0 Then
                    ' GetFileName keeps only the part after the last separator, so dataBasePath is
                    ' a bare file name opened relative to the user folder just made current.
                    dataBasePath = Path.GetFileName(gn + FG04A.bwe)
                    If Not File.Exists(dataBasePath) = True Then
                        ' A missing file skips the open and the schema scan. On a first pass the
                        ' four settings flags are still False, so after CreateNow every settings
                        ' table is created below.
                        GoTo CreateNow
                    Else
                        ' Setting Normal clears a read-only flag that would stop the database from
                        ' being written.
                        File.SetAttributes(dataBasePath, FileAttributes.Normal)
                    End If

                    ' The login password is joined into the connection string, so a wrong password
                    ' makes Open throw and leads to the Catch below.
                    cnMain.ConnectionString = _
                        FG04A.BE0AA + dataBasePath + FG04A.CE0AA + dbPassword + ";"

                    Try
                        cnMain.Open()

                        ' Only the fourth restriction is given, which filters the schema rows by
                        ' type and leaves the first three open.
                        Dim schemaSupported() As String = New String() {Nothing, _
                                                             Nothing, Nothing, _
                                                             FG04A.bwg}


                        dtTables = cnMain.GetSchema(FG04A.bwi, schemaSupported)

                        ' Each row's third column is compared with fixed names. Exact matches set
                        ' the five setting flags, and the Contains tests run only after them, so a
                        ' settings table is never listed. The first Contains test that matches
                        ' wins, and names caught by the two empty branches are counted nowhere.
                        For C61A0 = 0 To dtTables.Rows.Count - 1
                            If dtTables.Rows(C61A0).Item(2).ToString = FG04A.bwk Then
                                HasCurrencySetting = True
                            ElseIf dtTables.Rows(C61A0).Item(2).ToString = FG04A.bwm Then
                                HasRateTables = True
                            ElseIf dtTables.Rows(C61A0).Item(2).ToString = FG04A.bwo Then
                                HasAutoUpdateSetting = True
                            ElseIf dtTables.Rows(C61A0).Item(2).ToString = FG04A.bwq Then
                                HasExchangeSetting = True
                            ElseIf dtTables.Rows(C61A0).Item(2).ToString = FG04A.bws Then
                                HasStockSetting = True
                            ElseIf dtTables.Rows(C61A0).Item(2).ToString.Contains(FG04A.bwu) Then
                                ' These names fill TableList on this form, while the next branch
                                ' fills ListBox1 on the Budget form.
                                TableList.Items.Add(dtTables.Rows(C61A0).Item(2).ToString)
                            ElseIf dtTables.Rows(C61A0).Item(2).ToString.Contains(FG04A.bww) Then
                                My.Forms.Budget.ListBox1.Items.Add(dtTables.Rows(C61A0).Item(2).ToString)
                            ElseIf dtTables.Rows(C61A0).Item(2).ToString.Contains(FG04A.bwy) Then

                            ElseIf dtTables.Rows(C61A0).Item(2).ToString.Contains(FG04A.BF0AA) Then

                            ElseIf dtTables.Rows(C61A0).Item(2).ToString.Contains(FG04A.CF0AA) Then
                                ' TotalTables counts every table name containing FG04A.CF0AA.
                                HasStocks = True
                                TotalTables = TotalTables + 1
                            End If
                        Next
                        ' On success the code jumps past CreateNow, so an existing database is
                        ' never recreated.
                        GoTo cont1
                    Catch ex As Exception
                        ' Something went wrong.
                        MessageBox.Show(FG04A.bxa + ex.Source + FG04A.bxc + _
                                        ex.Message, FG04A.bxe, MessageBoxButtons.OK, _
                                        MessageBoxIcon.Exclamation)
                        ' openFailed is 1 only after a failed open. Execution then falls to the GoTo below
                        ' and the login is shown again.
                        openFailed = 1
                    End Try
                End If
                ' Reached only after the Catch above, because a successful scan leaves through
                ' GoTo cont1 and a missing file through GoTo CreateNow.
                GoTo LoginNow

CreateNow:
                Dim myCat As New ADOX.Catalog()

                Try
                    ' This creates a new database file protected by the user's password, then
                    ' reopens it through cnMain.
                    myCat.Create(FG04A.bxg + dataBasePath + FG04A.bxi + dbPassword + FG04A.bxk)
                    myCat = Nothing


                    Me.cnMain.ConnectionString = _
                        FG04A.bxm + dataBasePath + FG04A.bxo + dbPassword + ";"
                    Me.cnMain.Open()

                Catch ex As Exception
                    ' Something went wrong.
                    MessageBox.Show(FG04A.bxq + ex.Source + FG04A.bxs + ex.Message, FG04A.BG0AA, MessageBoxButtons.OK, _
                                            MessageBoxIcon.Exclamation)
                    ' A failed create does not return to the login; execution falls through to
                    ' cont1 just as a successful one does.
                    MsgBox(ex.ToString)
                End Try
                myCat = Nothing


cont1:
                If openFailed > 0 Then
                    Application.ExitThread()
                End If

                ' HasCurrencySetting is False when the table named by FG04A.bxw was not found.
                If (Not HasCurrencySetting) Then

                    ' cnMain is closed while the ADO connection changes the schema. It is reopened
                    ' only after the table is appended, so its later queries see the new table.
                    cnMain.Close()

                    Dim conctx As New ADODB.Connection()

                    ' ADOX needs an ADO connection rather than the OleDb one, so a separate
                    ' connection is built from the same file name and password.
                    conctx.ConnectionString = FG04A.CG0AA + dataBasePath + FG04A.bxu + dbPassword + ";"
                    conctx.Open()

                    Dim myCatxs As New ADOX.Catalog()
                    Dim myTablexs As New ADOX.Table()
                    Dim myKeyx As New ADOX.Key()

                    myCatxs.ActiveConnection = conctx

                    myTablexs.Name = FG04A.bxw

                    myTablexs.ParentCatalog = myCatxs
                    ' The new table gets one variable-length Unicode text column. No key is added,
                    ' because myKeyx is created and then discarded.
                    myTablexs.Columns.Append(FG04A.bxy, ADOX.DataTypeEnum.adVarWChar)

                    myCatxs.Tables.Append(myTablexs)

                    cnMain.Open()

                    myKeyx = Nothing
                    myTablexs = Nothing
                    myCatxs = Nothing
                    conctx.Close()
                    conctx = Nothing

                    adpCurrency = New OleDb.OleDbDataAdapter(FG04A.bya, cnMain)
                    dsCurrency.Clear()
                    adpCurrency.Fill(dsCurrency, FG04A.byc)

                    ' This branch runs for a new database, so DefaultCurrency is taken from the form instead of
                    ' being read from the table.
                    MsgBox(FG04A.bye)
                    C91A0 = True

                    ' A new table has no rows yet, so the currency shown on the form becomes the
                    ' default.
                    DefaultCurrency = CurrencyStatus.Text
                    CurrencyLabel.Text = CurrencyStatus.Text

                    ResetCurrency()
                Else

                    adpCurrency = New OleDb.OleDbDataAdapter(FG04A.byg, cnMain)
                    dsCurrency.Clear()
                    adpCurrency.Fill(dsCurrency, FG04A.byi)
                    ' Only row 0, column 0 is read. An existing but empty table makes Item(0)
                    ' throw, and the outer Catch then ends Load.
                    DefaultCurrency = dsCurrency.Tables(FG04A.byk).Rows.Item(0).ItemArray(0).ToString
                    CurrencyStatus.Text = DefaultCurrency
                    CurrencyLabel.Text = DefaultCurrency
                    ResetCurrency()
                End If

                If HasAutoUpdateSetting Then
                    AutoUpdateAdapter = New OleDb.OleDbDataAdapter(FG04A.bym, cnMain)
                    AutoUpdateDB.Clear()
                    AutoUpdateAdapter.Fill(AutoUpdateDB, FG04A.BH0AA)

                    ' CheckForUpdates gets Load's own sender and event arguments. After the flag
                    ' is cleared here, HasAutoUpdateSetting no longer tells whether the table
                    ' exists.
                    If AutoUpdateDB.Tables(FG04A.CH0AA).Rows.Item(0).ItemArray(0).ToString = FG04A.byo Then
                        CheckForUpdates(e, o)
                        HasAutoUpdateSetting = False
                    End If
                Else
                    Dim ComandTbla As New OleDb.OleDbCommand
                    cnMain.Close()
                    Dim AddTable1 As New ADODB.Connection

                    AddTable1.ConnectionString = _
                        FG04A.byq + dataBasePath + FG04A.bys + dbPassword + ";"

                    ' -1 leaves ADO's connect option unspecified, so the open is synchronous and
                    ' the empty user and password defer to the connection string.
                    AddTable1.Open("", "", "", -1)

                    Dim catx2s As New ADOX.Catalog
                    Dim Table4x As New ADOX.Table
                    Dim Keyx As New ADOX.Key

                    catx2s.ActiveConnection = AddTable1

                    Table4x.Name = FG04A.byu

                    Table4x.ParentCatalog = catx2s
                    Table4x.Columns.Append(FG04A.byw, ADOX.DataTypeEnum.adVarWChar)

                    catx2s.Tables.Append(Table4x)
                    cnMain.Open()

                    Keyx = Nothing
                    Table4x = Nothing
                    catx2s = Nothing
                    AddTable1.Close()
                    AddTable1 = Nothing

                    AutoUpdateAdapter = New OleDb.OleDbDataAdapter(FG04A.byy, cnMain)
                    AutoUpdateDB.Clear()
                    AutoUpdateAdapter.Fill(AutoUpdateDB, FG04A.bza)

                    Dim FieldRow As DataRow
                    FieldRow = AutoUpdateDB.Tables(FG04A.bzc).NewRow
                    FieldRow.Item(FG04A.bze) = FG04A.bzg
                    ' Adding the row marks it Added, so the Update below runs InsertCommand once.
                    AutoUpdateDB.Tables(FG04A.BA1AA).Rows.Add(FieldRow)

                    ComandTbla.CommandText = FG04A.CA1AA
                    ComandTbla.Connection = cnMain
                    ' The command has no parameters, so the stored values come from CommandText
                    ' alone and the row's own value is not bound to it.
                    AutoUpdateAdapter.InsertCommand = ComandTbla
                    AutoUpdateAdapter.Update(AutoUpdateDB, FG04A.bzi)
                    AutoUpdateDB.Clear()
                    ' Refilling replaces the in-memory row with what the database now holds.
                    AutoUpdateAdapter.Fill(AutoUpdateDB, FG04A.bzk)

                End If

                If HasStockSetting Then
                    StockAdapter = New OleDb.OleDbDataAdapter(FG04A.bzm, cnMain)
                    StockDB.Clear()
                    StockAdapter.Fill(StockDB, FG04A.bzo)

                    If StockDB.Tables(FG04A.bzq).Rows.Item(0).ItemArray(0).ToString = FG04A.bzs Then
                        ' HasStocks is True only when the scan found a table whose name contains
                        ' FG04A.CF0AA. A new database has none, so StockLoad is not shown for it.
                        If HasStocks Then

                            Dim Stock_Load As New WindowsApplication1.StockLoad()
                            Stock_Load.ShowDialog()

                            HasStocks = False
                        End If
                        HasStockSetting = False
                    End If
                Else

                    Dim ComandTbla As New OleDb.OleDbCommand

                    cnMain.Close()

                    Dim AddTablexx As New ADODB.Connection

                    AddTablexx.ConnectionString = _
                        FG04A.bzu + dataBasePath + FG04A.bzw + dbPassword + ";"

                    ' The stock settings table is built with the same steps as the auto-update
                    ' one: a separate ADO connection, one text column, one row inserted through a
                    ' parameterless command, then a refill.
                    AddTablexx.Open("", "", "", -1)

                    Dim MyCatez1x As New ADOX.Catalog
                    Dim dtaTablez1 As New ADOX.Table
                    Dim Keyz1x As New ADOX.Key

                    MyCatez1x.ActiveConnection = AddTablexx

                    dtaTablez1.Name = FG04A.bzy

                    dtaTablez1.ParentCatalog = MyCatez1x
                    dtaTablez1.Columns.Append(FG04A.caa, ADOX.DataTypeEnum.adVarWChar)

                    MyCatez1x.Tables.Append(dtaTablez1)
                    cnMain.Open()

                    Keyz1x = Nothing
                    dtaTablez1 = Nothing
                    MyCatez1x = Nothing
                    AddTablexx.Close()
                    AddTablexx = Nothing

                    ' The adapter is created against the reopened cnMain, so the Fill sees the
                    ' table just appended.
                    StockAdapter = New OleDb.OleDbDataAdapter(FG04A.B01AA, cnMain)
                    StockDB.Clear()
                    StockAdapter.Fill(StockDB, FG04A.C01AA)

                    Dim FieldRow1z As DataRow

                    FieldRow1z = StockDB.Tables(FG04A.cac).NewRow
                    FieldRow1z.Item(FG04A.cae) = FG04A.cag
                    StockDB.Tables(FG04A.cai).Rows.Add(FieldRow1z)

                    ComandTbla.CommandText = FG04A.cak
                    ComandTbla.Connection = cnMain
                    StockAdapter.InsertCommand = ComandTbla
                    StockAdapter.Update(StockDB, FG04A.cam)
                    StockDB.Clear()
                    StockAdapter.Fill(StockDB, FG04A.cao)

                End If

                If HasExchangeSetting Then
                    ExchAdapter = New OleDb.OleDbDataAdapter(FG04A.caq, cnMain)
                    ExchangeDB.Clear()
                    ExchAdapter.Fill(ExchangeDB, FG04A.cas)
                    ' When the first value matches, Form6 is shown instead of loading the seven
                    ' DataSets, and ExchangeRate is not called.
                    If ExchangeDB.Tables(FG04A.cau).Rows.Item(0).ItemArray(0).ToString = FG04A.B11AA Then
                        My.Forms.Form6.ShowDialog()
                        HasExchangeSetting = False
                    Else
                        ' The seven adapters stay in public fields, so other code can use them
                        ' again to refresh or update the same DataSets.
                        adpEUR = New OleDb.OleDbDataAdapter(FG04A.C11AA, cnMain)
                        dsEUR.Clear()
                        adpEUR.Fill(dsEUR, FG04A.caw)

                        adpGBP = New OleDb.OleDbDataAdapter(FG04A.cay, cnMain)
                        dsGBP.Clear()
                        adpGBP.Fill(dsGBP, FG04A.cba)
                        adpCAD = New OleDb.OleDbDataAdapter(FG04A.cbc, cnMain)
                        dsCAD.Clear()
                        adpCAD.Fill(dsCAD, FG04A.cbe)
                        adpAUD = New OleDb.OleDbDataAdapter(FG04A.cbg, cnMain)
                        dsAUD.Clear()
                        adpAUD.Fill(dsAUD, FG04A.cbi)

                        adpMXN = New OleDb.OleDbDataAdapter(FG04A.cbk, cnMain)
                        dsMXN.Clear()
                        adpMXN.Fill(dsMXN, FG04A.cbm)

                        adpJPY = New OleDb.OleDbDataAdapter(FG04A.cbo, cnMain)
                        dsJPY.Clear()
                        adpJPY.Fill(dsJPY, FG04A.B21AA)

                        adpUSD = New OleDb.OleDbDataAdapter(FG04A.C21AA, cnMain)
                        dsUSD.Clear()
                        adpUSD.Fill(dsUSD, FG04A.cbq)

                        ' ExchangeRate runs only after all seven DataSets are filled.
                        ExchangeRate()
                    End If

                Else
                    Dim ComandTbla As New OleDb.OleDbCommand

                    ' When the exchange table is first created, the seven rate DataSets are not
                    ' filled and ExchangeRate is not called during this Load.
                    cnMain.Close()

                    Dim AddTable1z As New ADODB.Connection

                    AddTable1z.ConnectionString = _
                        FG04A.cbs + dataBasePath + FG04A.cbu + dbPassword + ";"

                    AddTable1z.Open("", "", "", -1)

                    Dim catx2sz As New ADOX.Catalog
                    Dim Table4xz As New ADOX.Table
                    Dim Keyxz As New ADOX.Key

                    catx2sz.ActiveConnection = AddTable1z

                    Table4xz.Name = FG04A.cbw

                    Table4xz.ParentCatalog = catx2sz
                    Table4xz.Columns.Append(FG04A.cby, ADOX.DataTypeEnum.adVarWChar)

                    catx2sz.Tables.Append(Table4xz)
                    cnMain.Open()

                    Keyxz = Nothing
                    Table4xz = Nothing
                    catx2sz = Nothing
                    AddTable1z.Close()
                    AddTable1z = Nothing

                    ExchAdapter = New OleDb.OleDbDataAdapter(FG04A.cca, cnMain)
                    ExchangeDB.Clear()
                    ' The Fill loads the freshly created, empty table into ExchangeDB. Its schema
                    ' lets NewRow below build a row with the column just created.
                    ExchAdapter.Fill(ExchangeDB, FG04A.ccc)

                    Dim FieldRowz As DataRow
                    FieldRowz = ExchangeDB.Tables(FG04A.cce).NewRow
                    FieldRowz.Item(FG04A.ccg) = FG04A.cci

                    ExchangeDB.Tables(FG04A.B31AA).Rows.Add(FieldRowz)
                    ComandTbla.CommandText = FG04A.C31AA

                    ComandTbla.Connection = cnMain
                    ExchAdapter.InsertCommand = ComandTbla
                    ExchAdapter.Update(ExchangeDB, FG04A.cck)
                    ExchangeDB.Clear()
                    ExchAdapter.Fill(ExchangeDB, FG04A.ccm)

                End If

                CADSymbol.Text = "$"
                USDSymbol.Text = "$"
                MXNSymbol.Text = "$"
                AUDSymbol.Text = "$"
                ' Three of the seven symbols come from FG04A, and the four dollar currencies share
                ' "$".
                JPYSymbol.Text = FG04A.cco
                GBPSymbol.Text = FG04A.ccq
                EURSymbol.Text = FG04A.ccs
                frv.BackColor = Color.White
                EntryDate.Value = Date.Today

                ' The label shows the bare user name, not the folder path held in gn.
                C4AAA.Text = CStr(lgn11.GetUser())


                ' Exit Sub still runs the Finally block, which starts SyncTimer.
                Exit Sub
            End If
        Catch ex As System.IO.FileNotFoundException
            ' A missing file is reported in frv on a yellow background. Load then ends and the
            ' Finally block still runs.
            frv.BackColor = Color.LightYellow
            frv.Text = FG04A.ccu & ex.ToString
        Catch ex As Exception
            frv.BackColor = Color.LightYellow
            frv.Text = FG04A.ccw & ex.ToString
            ' Unlike the FileNotFoundException case, a general error also sets C91A0 to True
            ' before leaving.
            C91A0 = True
            Exit Sub
        Finally
            ' A 1 ms interval makes SyncTimer fire as soon as the message loop runs.
            SyncTimer.Interval = 1
            SyncTimer.Enabled = True
            SyncTimer.Start()
            ' The date label is set on every exit path, because it sits in Finally.
            DateStatus.Text = Date.Today.ToShortDateString
        End Try
    End Sub

    ''' <summary>
    ''' Holds a suffix before Load runs and the full per-user folder after login. Each later step in
    ''' Load uses it as the current directory.
    ''' </summary>
    Private UserFolder As String
    Private fl As String
    ''' <summary>
    ''' Holds only a file name, so it is valid only while the current directory is the user's folder
    ''' set during login.
    ''' </summary>
    Public dataBasePath As String
    ''' <summary>
    ''' Holds the schema rows from the last successful open and keeps them after Load.
    ''' </summary>
    Public dtTables As DataTable
    Private dsCurrency As New DataSet
    Public dsEUR As New DataSet
    Public dsGBP As New DataSet
    Public dsCAD As New DataSet
    Public dsAUD As New DataSet
    Public dsJPY As New DataSet
    Public dsMXN As New DataSet
    Public dsUSD As New DataSet
    Public AutoUpdateDB As New DataSet
    Public AutoUpdateAdapter As OleDb.OleDbDataAdapter
    Public ExchangeDB As New DataSet
    Public ExchAdapter As OleDb.OleDbDataAdapter
    Public StockDB As New DataSet
    Public StockAdapter As OleDb.OleDbDataAdapter
    Private adpCurrency As OleDb.OleDbDataAdapter
    Public adpEUR As OleDb.OleDbDataAdapter
    Public adpGBP As OleDb.OleDbDataAdapter
    Public adpCAD As OleDb.OleDbDataAdapter
    Public adpAUD As OleDb.OleDbDataAdapter
    Public adpJPY As OleDb.OleDbDataAdapter
    Public adpMXN As OleDb.OleDbDataAdapter
    Public adpUSD As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' cnMain and the DataSets are used in Load without being created there, so they must exist before
    ''' Load runs.
    ''' </summary>
    Public cnMain As New OleDb.OleDbConnection
    ''' <summary>
    ''' Kept for the life of the form because each ADO connection built in Load joins it into its
    ''' connection string.
    ''' </summary>
    Public dbPassword As String
    Private gn As String
    Public DefaultCurrency As String
    ''' <summary>
    ''' An upper bound of 7 gives eight elements, indices 0 to 7. Load sets indices 0 to 6 to 1.0.
    ''' </summary>
    Public gr(7) As Double
    Public gs(7) As Double
    Public gt(7) As Double
    Public gu(7) As Double
    Public B2AAA(7) As Double
    Public gv(7) As Double
    Public gw(7) As Double
    Public xchangerates(7) As Double
    ''' <summary>
    ''' It is 0 before a login attempt and 1 after a failed open, and it decides at LoginNow whether
    ''' the user folder is rebuilt.
    ''' </summary>
    Private openFailed As Integer
    ''' <summary>
    ''' The reset loop and the schema scan both use this shared index, and each overwrites its
    ''' value.
    ''' </summary>
    Private C61A0 As Integer
    Private HasCurrencySetting As Boolean
    Private HasRateTables As Boolean
    Public HasStocks As Boolean
    ''' <summary>
    ''' Counts scanned tables whose names contain FG04A.CF0AA. Load only increases it and never
    ''' resets it.
    ''' </summary>
    Public TotalTables As Integer
    Private hn As Boolean
    ''' <summary>
    ''' These flags are set by the scan and may be cleared once their setting has been acted on, so
    ''' after Load they do not reliably tell whether the tables exist.
    ''' </summary>
    Private HasAutoUpdateSetting As Boolean
    Private HasExchangeSetting As Boolean
    Private HasStockSetting As Boolean
    Private C91A0 As Boolean

    ''' <summary>
    ''' One handler serves both menu items, and Me.Close raises the form's usual closing events.
    ''' </summary>
    Private Sub Exit_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles fth.Click, B8AAA.Click
        Me.Close()
    End Sub
    Private Sub ShowAbout_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles AboutMenuItem.Click, AboutFormMenuItem.Click
        ' The box is held as Object, so the method named by FG04A.ccy is found by late binding. A
        ' name that matches no public method fails only when the item is clicked.
        Dim about_box As Object = New WindowsApplication1.AboutBox1()
        CallByName(about_box, FG04A.ccy, CallType.Method)
    End Sub
End Class
