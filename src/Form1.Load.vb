Imports System.Data.OleDb
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load runs in a fixed order. It checks the registration and sets the menus, then shows the
    ''' login, opens or creates the user's database, adds any missing tables and loads the data. The
    ''' Finally block starts fwp on every exit path, including cancel and errors.
    ''' </summary>
    Private Sub Form1_Load(ByVal e As System.Object, ByVal o As System.EventArgs) Handles MyBase.Load
        Dim appCon As OleDb.OleDbConnection
        Dim appDad As OleDb.OleDbDataAdapter
        Dim appDat As New DataSet

        appCon = New OleDb.OleDbConnection()

        Try
            ' Relative names such as FG04A.CC0AA resolve against the current directory, so it is
            ' pointed at the program folder before File.Exists runs.
            If Directory.GetCurrentDirectory <> Application.StartupPath Then
                Directory.SetCurrentDirectory(Application.StartupPath)
            End If

            Try
                If File.Exists(FG04A.CC0AA) Then
                    appCon.ConnectionString = FG04A.bus
                    appCon.Open()
                    appDad = New OleDb.OleDbDataAdapter(FG04A.buu, appCon)
                    appDat.Clear()
                    appDad.Fill(appDat, FG04A.buw)
                    If appDat.Tables(FG04A.buy).Rows.Count > 0 Then
                        Dim hash, ram, hdd As String
                        hash = appDat.Tables(FG04A.bva).Rows.Item(0).ItemArray(0).ToString
                        ram = appDat.Tables(FG04A.bvc).Rows.Item(0).ItemArray(1).ToString
                        hdd = appDat.Tables(FG04A.bve).Rows.Item(0).ItemArray(2).ToString
                        ' Or evaluates all three comparisons, so the drive query runs even when
                        ' the name already matches. Any single match of computer name, memory size
                        ' or drive size counts as registered.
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
                MsgBox(FG04A.bvg)
                hn = False
            End Try

            ' fvp is always set to the opposite of the other menu items.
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
                ' hn is not re-read after this dialog closes, so the menu state set above stands
                ' for this load.
                Dim regForm As New WindowsApplication1.RegPopup
                regForm.ShowDialog()
            End If

            frv.BackColor = Color.White

            C61A0 = 0

            ' The loop covers indexes 0 through 6, so each array must already hold at least seven
            ' elements.
            Do
                gr(C61A0) = 1.0
                gs(C61A0) = 1.0
                gu(C61A0) = 1.0
                gw(C61A0) = 1.0
                gv(C61A0) = 1.0
                B2AAA(C61A0) = 1.0
                gt(C61A0) = 1.0
                gy(C61A0) = 1.0

                C61A0 = C61A0 + 1
            Loop Until C61A0 > 6


            C61A0 = 0

            ' On entry ez is a suffix for the current folder. Afterwards it holds the full data
            ' folder path, and the user name is appended to it later.
            fl = Directory.GetCurrentDirectory

            fl = fl + ez

            ez = fl

            If Directory.Exists(ez) Then

            Else
                Directory.CreateDirectory(ez)
            End If

            ' From here on, relative file names resolve inside the data folder.
            Directory.SetCurrentDirectory(ez)
' A failed database open jumps back here and shows the login again.
LoginNow:
            Dim lgn11 As New WindowsApplication1.LoginForm1
            lgn11.ShowDialog()

            ' Exit Sub still runs the Finally block, so the timer starts even on cancel.
            If lgn11.IfCancel Then
                Application.ExitThread()
                Exit Sub
            Else
                gm = CStr(lgn11.GetPass())
                ' The user name is appended directly to ez, and no separator is inserted here.
                gn = CStr(ez & lgn11.GetUser())

                ' This is skipped when returning after a failed open, so the current directory
                ' stays where the previous pass left it.
                If gz = 0 Then
                    If Directory.Exists(gn) Then
                        ez = gn + FG04A.bwa
                        ' This throws FileNotFoundException if the path is missing, which is
                        ' handled by the outer catch.
                        File.SetAttributes(ez, FileAttributes.Normal)
                        Directory.SetCurrentDirectory(ez)
                    Else
                        Directory.CreateDirectory(gn)
                        ez = gn + FG04A.bwc
                        File.SetAttributes(ez, FileAttributes.Normal)
                        Directory.SetCurrentDirectory(ez)
                    End If
                End If

                ' gz is reset at once, so the check below always passes.
                gz = 0

                If gz <= 0 Then
                    ' GetFileName keeps only the file name, so the file is looked up in the
                    ' current directory set above.
                    fm = Path.GetFileName(gn + FG04A.bwe)
                    If Not File.Exists(fm) = True Then
                        GoTo CreateNow
                    Else
                        File.SetAttributes(fm, FileAttributes.Normal)
                    End If

                    gl.ConnectionString = _
                        FG04A.BE0AA + fm + FG04A.CE0AA + gm + ";"

                    Try
                        gl.Open()

                        ' Only the fourth restriction is set. The three Nothing entries leave
                        ' those restrictions open.
                        Dim schemaSupported() As String = New String() {Nothing, _
                                                             Nothing, Nothing, _
                                                             FG04A.bwg}


                        fn = gl.GetSchema(FG04A.bwi, schemaSupported)

                        ' This is an ElseIf chain, so a name matching an exact test never reaches
                        ' the Contains tests, and the first matching Contains wins. The flags are
                        ' only set here, never cleared.
                        For C61A0 = 0 To fn.Rows.Count - 1
                            If fn.Rows(C61A0).Item(2).ToString = FG04A.bwk Then
                                hc = True
                            ElseIf fn.Rows(C61A0).Item(2).ToString = FG04A.bwm Then
                                hd = True
                            ElseIf fn.Rows(C61A0).Item(2).ToString = FG04A.bwo Then
                                ho = True
                            ElseIf fn.Rows(C61A0).Item(2).ToString = FG04A.bwq Then
                                hq = True
                            ElseIf fn.Rows(C61A0).Item(2).ToString = FG04A.bws Then
                                hr = True
                            ElseIf fn.Rows(C61A0).Item(2).ToString.Contains(FG04A.bwu) Then
                                fve.Items.Add(fn.Rows(C61A0).Item(2).ToString)
                            ElseIf fn.Rows(C61A0).Item(2).ToString.Contains(FG04A.bww) Then
                                My.Forms.Budget.ListBox1.Items.Add(fn.Rows(C61A0).Item(2).ToString)
                            ElseIf fn.Rows(C61A0).Item(2).ToString.Contains(FG04A.bwy) Then

                            ElseIf fn.Rows(C61A0).Item(2).ToString.Contains(FG04A.BF0AA) Then

                            ElseIf fn.Rows(C61A0).Item(2).ToString.Contains(FG04A.CF0AA) Then
                                ' hg counts every table name containing FG04A.CF0AA.
                                hf = True
                                hg = hg + 1
                            End If
                        Next
                        ' A successful open skips the database creation below.
                        GoTo cont1
                    Catch ex As Exception
                        ' Something went wrong.
                        MessageBox.Show(FG04A.bxa + ex.Source + FG04A.bxc + _
                                        ex.Message, FG04A.bxe, MessageBoxButtons.OK, _
                                        MessageBoxIcon.Exclamation)
                        ' gz is 1 only after a failed open. Execution then falls to the GoTo below
                        ' and the login is shown again.
                        gz = 1
                    End Try
                End If
                GoTo LoginNow

CreateNow:
                Dim myCat As New ADOX.Catalog()

                Try
                    ' This creates a new database file protected by the user's password, then
                    ' reopens it through gl.
                    myCat.Create(FG04A.bxg + fm + FG04A.bxi + gm + FG04A.bxk)
                    myCat = Nothing


                    Me.gl.ConnectionString = _
                        FG04A.bxm + fm + FG04A.bxo + gm + ";"
                    Me.gl.Open()

                Catch ex As Exception
                    ' Something went wrong.
                    MessageBox.Show(FG04A.bxq + ex.Source + FG04A.bxs + ex.Message, FG04A.BG0AA, MessageBoxButtons.OK, _
                                            MessageBoxIcon.Exclamation)
                    MsgBox(ex.ToString)
                End Try
                myCat = Nothing


cont1:
                If gz > 0 Then
                    Application.ExitThread()
                End If

                ' hc is False when the table named by FG04A.bxw was not found.
                If (Not hc) Then

                    ' gl is closed while the ADO connection changes the schema. It is reopened
                    ' only after the table is appended, so its later queries see the new table.
                    gl.Close()

                    Dim conctx As New ADODB.Connection()

                    conctx.ConnectionString = FG04A.CG0AA + fm + FG04A.bxu + gm + ";"
                    conctx.Open()

                    Dim myCatxs As New ADOX.Catalog()
                    Dim myTablexs As New ADOX.Table()
                    Dim myKeyx As New ADOX.Key()

                    myCatxs.ActiveConnection = conctx

                    myTablexs.Name = FG04A.bxw

                    myTablexs.ParentCatalog = myCatxs
                    myTablexs.Columns.Append(FG04A.bxy, ADOX.DataTypeEnum.adVarWChar)

                    myCatxs.Tables.Append(myTablexs)

                    gl.Open()

                    myKeyx = Nothing
                    myTablexs = Nothing
                    myCatxs = Nothing
                    conctx.Close()
                    conctx = Nothing

                    ge = New OleDb.OleDbDataAdapter(FG04A.bya, gl)
                    fp.Clear()
                    ge.Fill(fp, FG04A.byc)

                    ' This branch runs for a new database, so gp is taken from the form instead of
                    ' being read from the table.
                    MsgBox(FG04A.bye)
                    C91A0 = True

                    gp = fuh.Text
                    ftq.Text = fuh.Text

                    ResetCurrency()
                Else

                    ge = New OleDb.OleDbDataAdapter(FG04A.byg, gl)
                    fp.Clear()
                    ge.Fill(fp, FG04A.byi)
                    ' Row 0 must exist. An empty table throws, the general catch handles it, and
                    ' the rest of loading is skipped.
                    gp = fp.Tables(FG04A.byk).Rows.Item(0).ItemArray(0).ToString
                    fuh.Text = gp
                    ftq.Text = gp
                    ResetCurrency()
                End If

                If ho Then
                    fx = New OleDb.OleDbDataAdapter(FG04A.bym, gl)
                    fw.Clear()
                    fx.Fill(fw, FG04A.BH0AA)

                    ' This reads row 0, so an empty table goes to the general catch. When the
                    ' value equals FG04A.byo, kb runs with the Load arguments.
                    If fw.Tables(FG04A.CH0AA).Rows.Item(0).ItemArray(0).ToString = FG04A.byo Then
                        CheckForUpdates(e, o)
                        ho = False
                    End If
                Else
                    Dim ComandTbla As New OleDb.OleDbCommand
                    gl.Close()
                    Dim AddTable1 As New ADODB.Connection

                    AddTable1.ConnectionString = _
                        FG04A.byq + fm + FG04A.bys + gm + ";"

                    ' The empty user ID and password leave the credentials to the connection
                    ' string. -1 is ADO's unspecified connect option.
                    AddTable1.Open("", "", "", -1)

                    Dim catx2s As New ADOX.Catalog
                    Dim Table4x As New ADOX.Table
                    Dim Keyx As New ADOX.Key

                    catx2s.ActiveConnection = AddTable1

                    Table4x.Name = FG04A.byu

                    Table4x.ParentCatalog = catx2s
                    Table4x.Columns.Append(FG04A.byw, ADOX.DataTypeEnum.adVarWChar)

                    catx2s.Tables.Append(Table4x)
                    gl.Open()

                    Keyx = Nothing
                    Table4x = Nothing
                    catx2s = Nothing
                    AddTable1.Close()
                    AddTable1 = Nothing

                    fx = New OleDb.OleDbDataAdapter(FG04A.byy, gl)
                    fw.Clear()
                    fx.Fill(fw, FG04A.bza)

                    ' The new table is seeded with one row, so the read of row 0 above has a row
                    ' on the next start.
                    Dim FieldRow As DataRow
                    FieldRow = fw.Tables(FG04A.bzc).NewRow
                    FieldRow.Item(FG04A.bze) = FG04A.bzg
                    fw.Tables(FG04A.BA1AA).Rows.Add(FieldRow)

                    ' No parameters are added to this insert command, so its text alone decides
                    ' what is written.
                    ComandTbla.CommandText = FG04A.CA1AA
                    ComandTbla.Connection = gl
                    fx.InsertCommand = ComandTbla
                    fx.Update(fw, FG04A.bzi)
                    ' The table is refilled after Update so the DataSet reflects what the database
                    ' now holds.
                    fw.Clear()
                    fx.Fill(fw, FG04A.bzk)

                End If

                If hr Then
                    gb = New OleDb.OleDbDataAdapter(FG04A.bzm, gl)
                    ga.Clear()
                    gb.Fill(ga, FG04A.bzo)

                    If ga.Tables(FG04A.bzq).Rows.Item(0).ItemArray(0).ToString = FG04A.bzs Then
                        ' StockLoad is shown only when this table's first value matches and a
                        ' table containing FG04A.CF0AA was seen.
                        If hf Then

                            Dim Stock_Load As New WindowsApplication1.StockLoad()
                            Stock_Load.ShowDialog()

                            hf = False
                        End If
                        hr = False
                    End If
                Else

                    Dim ComandTbla As New OleDb.OleDbCommand

                    gl.Close()

                    Dim AddTablexx As New ADODB.Connection

                    AddTablexx.ConnectionString = _
                        FG04A.bzu + fm + FG04A.bzw + gm + ";"

                    AddTablexx.Open("", "", "", -1)

                    Dim MyCatez1x As New ADOX.Catalog
                    Dim dtaTablez1 As New ADOX.Table
                    Dim Keyz1x As New ADOX.Key

                    MyCatez1x.ActiveConnection = AddTablexx

                    dtaTablez1.Name = FG04A.bzy

                    dtaTablez1.ParentCatalog = MyCatez1x
                    dtaTablez1.Columns.Append(FG04A.caa, ADOX.DataTypeEnum.adVarWChar)

                    MyCatez1x.Tables.Append(dtaTablez1)
                    gl.Open()

                    Keyz1x = Nothing
                    dtaTablez1 = Nothing
                    MyCatez1x = Nothing
                    AddTablexx.Close()
                    AddTablexx = Nothing

                    gb = New OleDb.OleDbDataAdapter(FG04A.B01AA, gl)
                    ga.Clear()
                    gb.Fill(ga, FG04A.C01AA)

                    Dim FieldRow1z As DataRow

                    FieldRow1z = ga.Tables(FG04A.cac).NewRow
                    FieldRow1z.Item(FG04A.cae) = FG04A.cag
                    ga.Tables(FG04A.cai).Rows.Add(FieldRow1z)

                    ComandTbla.CommandText = FG04A.cak
                    ComandTbla.Connection = gl
                    gb.InsertCommand = ComandTbla
                    gb.Update(ga, FG04A.cam)
                    ga.Clear()
                    gb.Fill(ga, FG04A.cao)

                End If

                If hq Then
                    fz = New OleDb.OleDbDataAdapter(FG04A.caq, gl)
                    fy.Clear()
                    fz.Fill(fy, FG04A.cas)
                    ' When the first value matches, Form6 is shown instead of loading the seven
                    ' DataSets, and ExchangeRate is not called.
                    If fy.Tables(FG04A.cau).Rows.Item(0).ItemArray(0).ToString = FG04A.B11AA Then
                        My.Forms.Form6.ShowDialog()
                        hq = False
                    Else
                        gf = New OleDb.OleDbDataAdapter(FG04A.C11AA, gl)
                        fq.Clear()
                        gf.Fill(fq, FG04A.caw)

                        gg = New OleDb.OleDbDataAdapter(FG04A.cay, gl)
                        fr.Clear()
                        gg.Fill(fr, FG04A.cba)
                        B70AA = New OleDb.OleDbDataAdapter(FG04A.cbc, gl)
                        C70AA.Clear()
                        B70AA.Fill(C70AA, FG04A.cbe)
                        gh = New OleDb.OleDbDataAdapter(FG04A.cbg, gl)
                        fs.Clear()
                        gh.Fill(fs, FG04A.cbi)

                        gj = New OleDb.OleDbDataAdapter(FG04A.cbk, gl)
                        fu.Clear()
                        gj.Fill(fu, FG04A.cbm)

                        gi = New OleDb.OleDbDataAdapter(FG04A.cbo, gl)
                        ft.Clear()
                        gi.Fill(ft, FG04A.B21AA)

                        gk = New OleDb.OleDbDataAdapter(FG04A.C21AA, gl)
                        fv.Clear()
                        gk.Fill(fv, FG04A.cbq)

                        ExchangeRate()
                    End If

                Else
                    Dim ComandTbla As New OleDb.OleDbCommand

                    gl.Close()

                    Dim AddTable1z As New ADODB.Connection

                    AddTable1z.ConnectionString = _
                        FG04A.cbs + fm + FG04A.cbu + gm + ";"

                    AddTable1z.Open("", "", "", -1)

                    Dim catx2sz As New ADOX.Catalog
                    Dim Table4xz As New ADOX.Table
                    Dim Keyxz As New ADOX.Key

                    catx2sz.ActiveConnection = AddTable1z

                    Table4xz.Name = FG04A.cbw

                    Table4xz.ParentCatalog = catx2sz
                    Table4xz.Columns.Append(FG04A.cby, ADOX.DataTypeEnum.adVarWChar)

                    catx2sz.Tables.Append(Table4xz)
                    gl.Open()

                    Keyxz = Nothing
                    Table4xz = Nothing
                    catx2sz = Nothing
                    AddTable1z.Close()
                    AddTable1z = Nothing

                    fz = New OleDb.OleDbDataAdapter(FG04A.cca, gl)
                    fy.Clear()
                    fz.Fill(fy, FG04A.ccc)

                    Dim FieldRowz As DataRow
                    FieldRowz = fy.Tables(FG04A.cce).NewRow
                    FieldRowz.Item(FG04A.ccg) = FG04A.cci

                    fy.Tables(FG04A.B31AA).Rows.Add(FieldRowz)
                    ComandTbla.CommandText = FG04A.C31AA

                    ComandTbla.Connection = gl
                    fz.InsertCommand = ComandTbla
                    fz.Update(fy, FG04A.cck)
                    fy.Clear()
                    fz.Fill(fy, FG04A.ccm)

                End If

                C30AA.Text = "$"
                ftc.Text = "$"
                ftd.Text = "$"
                ftf.Text = "$"
                fte.Text = FG04A.cco
                C20AA.Text = FG04A.ccq
                ftb.Text = FG04A.ccs
                frv.BackColor = Color.White
                fsn.Value = Date.Today

                ' This shows the bare user name, without the folder prefix held in gn.
                C4AAA.Text = CStr(lgn11.GetUser())


                ' Exit Sub still runs the Finally block.
                Exit Sub
            End If
        Catch ex As System.IO.FileNotFoundException
            frv.BackColor = Color.LightYellow
            frv.Text = FG04A.ccu & ex.ToString
        Catch ex As Exception
            frv.BackColor = Color.LightYellow
            frv.Text = FG04A.ccw & ex.ToString
            C91A0 = True
            Exit Sub
        Finally
            ' A 1 ms interval makes fwp fire as soon as the message loop runs.
            fwp.Interval = 1
            fwp.Enabled = True
            fwp.Start()
            fws.Text = Date.Today.ToShortDateString
        End Try
    End Sub

    Private ez As String
    Private fl As String
    Public fm As String
    Public fn As DataTable
    Private fp As New DataSet
    Public fq As New DataSet
    Public fr As New DataSet
    Public C70AA As New DataSet
    Public fs As New DataSet
    Public ft As New DataSet
    Public fu As New DataSet
    Public fv As New DataSet
    Public fw As New DataSet
    Public fx As OleDb.OleDbDataAdapter
    Public fy As New DataSet
    Public fz As OleDb.OleDbDataAdapter
    Public ga As New DataSet
    Public gb As OleDb.OleDbDataAdapter
    Private ge As OleDb.OleDbDataAdapter
    Public gf As OleDb.OleDbDataAdapter
    Public gg As OleDb.OleDbDataAdapter
    Public B70AA As OleDb.OleDbDataAdapter
    Public gh As OleDb.OleDbDataAdapter
    Public gi As OleDb.OleDbDataAdapter
    Public gj As OleDb.OleDbDataAdapter
    Public gk As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' gl and the DataSets are used in Load without being created there, so they must exist before
    ''' Load runs.
    ''' </summary>
    Public gl As New OleDb.OleDbConnection
    Public gm As String
    Private gn As String
    Public gp As String
    ''' <summary>
    ''' Load writes indexes 0 to 6 of these arrays.
    ''' </summary>
    Public gr(7) As Double
    Public gs(7) As Double
    Public gt(7) As Double
    Public gu(7) As Double
    Public B2AAA(7) As Double
    Public gv(7) As Double
    Public gw(7) As Double
    Public gy(7) As Double
    Private gz As Integer
    Private C61A0 As Integer
    Private hc As Boolean
    Private hd As Boolean
    Public hf As Boolean
    Public hg As Integer
    Private hn As Boolean
    Private ho As Boolean
    Private hq As Boolean
    Private hr As Boolean
    Private C91A0 As Boolean

    Private Sub Exit_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles fth.Click, B8AAA.Click
        Me.Close()
    End Sub
    Private Sub ShowAbout_Click(ByVal e As System.Object, ByVal o As System.EventArgs) Handles fsz.Click, fud.Click
        Dim about_box As Object = New WindowsApplication1.AboutBox1()
        ' The method named by FG04A.ccy is resolved at run time, so a missing member fails only
        ' when clicked.
        CallByName(about_box, FG04A.ccy, CallType.Method)
    End Sub
End Class
