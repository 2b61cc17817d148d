Imports System.IO
Imports WindowsApplication1

''' <summary>
''' The start, as My.Application runs it: Form1's default instance is shown and its Load checks the
''' registration, shows the reg popup and the login, and stops at the hidden connection text.
''' </summary>
Public Class MainFormTests

    ' Runs a start from scratch: a new default Form1; afterwards its windows are closed and a quit
    ' that Load's Application.ExitThread left for the message loop is taken off the queue.
    Private Shared Sub FromScratch(ByVal action As Action)
        WindowsApplication1.My.MyProject.Forms.Form1 = Nothing
        Try
            action()
        Finally
            For Each f In Application.OpenForms.Cast(Of Form).ToList()
                f.Dispose()
            Next
            Application.DoEvents()
        End Try
    End Sub

    ' Shows Form1 and answers the start's dialogs: the reg popup (waiting for its OK when asked),
    ' the login (OK or Cancel) and the message boxes. Returns the dialogs' texts.
    Private Shared Function Start(ByVal login As Boolean, Optional ByVal waitForPopup As Boolean = False, Optional ByVal user As String = "tester") As List(Of String)
        Return WithDialogs(Sub() Main.Show(),
            Sub(f)
                If TypeOf f Is RegPopup Then
                    Dim popup = DirectCast(f, RegPopup)
                    Assert.False(popup.Button1.Enabled)
                    ' Only the start's own test waits the popup's 10 s.
                    If Not waitForPopup Then popup.Timer1.Interval = 1
                    Dim poll As New Timer With {.Interval = 200}
                    AddHandler poll.Tick, Sub()
                                              If popup.Button1.Enabled Then poll.Stop() : popup.Button1.PerformClick()
                                          End Sub
                    poll.Start()
                ElseIf TypeOf f Is ThreadExceptionDialog Then
                    f.DialogResult = DialogResult.Ignore
                ElseIf TypeOf f Is LoginForm1 Then
                    Dim lg = DirectCast(f, LoginForm1)
                    lg.UsernameTextBox.Text = user
                    lg.PasswordTextBox.Text = "pw"
                    If login Then lg.OK.PerformClick() Else lg.Cancel.PerformClick()
                Else
                    f.Close()
                End If
            End Sub)
    End Function

    ' Shown opens the options, which read the settings that Load would have filled from the
    ' user's database; the hidden connection text leaves them empty, so the test gives them.
    Private Shared Sub GiveSettings()
        Main.AutoUpdateDB.Tables.Add("AutoUpdate")
        Main.ExchangeDB.Tables.Add("ExchDownload")
        Main.StockDB.Tables.Add("StockDownload")
    End Sub

    <Fact>
    Public Sub StartChecksTheRegistrationLogsInStopsAtTheHiddenConnectionTextAndRunsOn()
        FromScratch(Sub()
                        ' My.Application's handler shows the exceptions that handlers leave.
                        Assert.NotNull(WindowsApplication1.My.MyProject.Application)
                        Dim seen = Start(True, waitForPopup:=True)
                        Assert.StartsWith("Please Register", seen(0))
                        Assert.StartsWith("Login", seen(1))
                        ' Without the settings the database would hold, the options' Load throws:
                        ' Ignore goes on to the options and the main window stays.
                        Dim shown = seen.FindIndex(Function(s) s.Contains("OptionsForm_Load"))
                        Assert.True(shown > 1, String.Join(vbLf, seen))
                        Assert.StartsWith("Option", seen(shown + 1))
                        ' No registration: the licensed items are off and registering is on.
                        For Each item In {Main.fvl, Main.fuz, Main.fvn, Main.fva, Main.fvm, Main.fta, Main.ftu, Main.BD0AA, Main.fvq, Main.fvu, Main.fwo}
                            Assert.False(item.Enabled, item.Name)
                        Next
                        Assert.True(Main.fvp.Enabled)
                        ' The user's folder is made from the login, and the database step stops at
                        ' the hidden connection text.
                        Assert.True(Directory.Exists(Application.StartupPath & "tester"))
                        Assert.Equal(Drawing.Color.LightYellow, Main.frv.BackColor)
                        Assert.True(Main.Visible)
                        Assert.Equal(6, Main.frx.Items.Count)
                        Main.Close()
                    End Sub)
    End Sub

    <Fact>
    Public Sub CancellingTheLoginEndsTheProgram()
        FromScratch(Sub()
                        Dim seen = Start(False, user:="quitter")
                        Assert.StartsWith("Login", seen(1))
                        ' Load leaves before the user's folder and database (under My.Application its
                        ' Application.ExitThread then ends the program's message loop).
                        Assert.False(Directory.Exists(Application.StartupPath & "quitter"))
                        Assert.Null(Main.dbPassword)
                    End Sub)
    End Sub

    <Fact>
    Public Sub CtrlVAndCtrlXInATextBoxAreItsOwnPasteAndCutKeys()
        FromScratch(Sub()
                        ' A key as the focused box hands it on, up to the form and the menus' shortcuts.
                        Dim box = Main.NewTableName
                        Dim processCmdKey = GetType(Control).GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        Dim taken = Function(key As Keys)
                                        Dim result As Boolean
                                        WithDialogs(Sub() result = processCmdKey.Invoke(box, {Message.Create(box.Handle, &H100, IntPtr.Zero, IntPtr.Zero), key}))
                                        Return result
                                    End Function
                        Assert.True(taken(Keys.Control Or Keys.P)) ' print the register
                        Assert.False(taken(Keys.Control Or Keys.V))
                        Assert.False(taken(Keys.Control Or Keys.X))
                    End Sub)
    End Sub

    <Fact>
    Public Sub TheExitItemsCloseTheWindowThroughFormClosing()
        For Each exitItem As Func(Of ToolStripMenuItem) In {Function() Main.fth, Function() Main.B8AAA}
            FromScratch(Sub()
                            GiveSettings()
                            Start(True)
                            Dim file = OpenTestDatabase()
                            IO.File.SetAttributes(file, FileAttributes.ReadOnly)
                            exitItem().PerformClick()
                            ' FormClosing closed the connection and reset the file's attributes.
                            Assert.Equal(ConnectionState.Closed, Main.cnMain.State)
                            Assert.False(IO.File.GetAttributes(file).HasFlag(FileAttributes.ReadOnly))
                            Assert.False(Main.Visible)
                        End Sub)
        Next
    End Sub

End Class
