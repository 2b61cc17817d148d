Imports System.Data.Common
Imports System.IO

''' <summary>
''' What the tests share. Load builds Form1's connection text from hidden strings, so a test begins
''' behind it: it opens Form1's one connection (cnMain) on a fresh database of its own, as Load would
''' after the login, and then drives a job through the program's own code.
''' </summary>
Friend Module Harness

    Friend ReadOnly Property Main As WindowsApplication1.Form1
        Get
            Return WindowsApplication1.My.MyProject.Forms.Form1
        End Get
    End Property

    ''' <summary>Creates a database with a password in a new folder and opens Form1's connection on it.</summary>
    Friend Function OpenTestDatabase() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "checkbook-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Directory.SetCurrentDirectory(folder)
        Dim file = Path.Combine(folder, "test.mdb")
        Dim text = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file & ";Jet OLEDB:Database Password=pw;"
        Dim cat As New ADOX.Catalog
        cat.Create(text)
        If Main.cnMain.State <> ConnectionState.Closed Then Main.cnMain.Close()
        Main.cnMain.ConnectionString = text
        Main.cnMain.Open()
        Main.dataBasePath = file
        Main.dbPassword = "pw"
        Return file
    End Function

    ''' <summary>Runs SQL on Form1's connection, e.g. to create the tables a job reads.</summary>
    Friend Sub Execute(ByVal sql As String, ByVal ParamArray values() As Object)
        Dim cmd As DbCommand = Main.cnMain.CreateCommand()
        cmd.CommandText = sql
        For Each v In values
            Dim p = cmd.CreateParameter()
            p.Value = v
            cmd.Parameters.Add(p)
        Next
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>Reads a whole table through Form1's connection.</summary>
    Friend Function Query(ByVal sql As String) As DataTable
        Dim cmd As DbCommand = Main.cnMain.CreateCommand()
        cmd.CommandText = sql
        Dim table As New DataTable
        table.Load(cmd.ExecuteReader())
        Return table
    End Function

    ''' <summary>
    ''' Runs a print job and returns what the stand-in printer (the default CUPS queue, see README)
    ''' received: the job's PostScript, which CUPS keeps in its spool folder.
    ''' </summary>
    Friend Function Printed(ByVal print As Action) As String
        Const spool = "/var/spool/cups"
        Dim before = Directory.GetFiles(spool, "d*-001")
        print()
        Return File.ReadAllText(Directory.GetFiles(spool, "d*-001").Except(before).Single())
    End Function

    ''' <summary>Checks a printed job's page count and orientation, from its PostScript header.</summary>
    Friend Sub AssertPages(ByVal postScript As String, ByVal pages As Integer, ByVal landscape As Boolean)
        Assert.Matches("(?m)^%%Pages: " & pages & "$", postScript)
        Dim media = Text.RegularExpressions.Regex.Match(postScript, "%%DocumentMedia: \S+ (\d+) (\d+)").Groups
        Assert.Equal(landscape, CInt(media(1).Value) > CInt(media(2).Value))
    End Sub

    ''' <summary>
    ''' Runs an action while answering each modal dialog it opens (message boxes, input forms):
    ''' answer gets the dialog and closes it. Returns the texts of the dialogs in order.
    ''' </summary>
    Friend Function WithDialogs(ByVal action As Action, Optional ByVal answer As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim handled As New HashSet(Of Form)
        ' A dialog is answered once its modal loop is idle, i.e. after it has loaded and shown; only
        ' the innermost one runs its loop (one that a failing Load left open waits for its turn).
        Dim onIdle As EventHandler = Sub()
                                         Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(d) d.Modal AndAlso d.Visible)
                                         If f IsNot Nothing AndAlso Not handled.Contains(f) Then
                                             handled.Add(f)
                                             seen.Add(f.Text & ": " & DialogText(f))
                                             If answer IsNot Nothing Then answer(f) Else f.Close()
                                         End If
                                     End Sub
        AddHandler Application.Idle, onIdle
        Try
            action()
        Finally
            RemoveHandler Application.Idle, onIdle
        End Try
        Return seen
    End Function

    ' A message box draws its text itself (Mono keeps it in a private field); other dialogs show it in controls.
    Private Function DialogText(ByVal f As Form) As String
        Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If field IsNot Nothing Then Return CStr(field.GetValue(f))
        Return String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text))
    End Function

End Module
