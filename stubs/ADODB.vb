' Stand-in replacing ADODB.Connection (ADO, a COM library that does not exist here), handing the
' work to SQLite through Mono.Data.Sqlite. It opens the same SQLite file as the OleDb stand-in, with
' the same Jet connection text and the same password check. ADOX.Catalog writes through it.
Imports Mono.Data.Sqlite

Namespace Global.ADODB

    Public Class Connection

        Public Property ConnectionString As String = ""
        Friend Inner As SqliteConnection

        ''' <summary>
        ''' Opens the file named by ConnectionString (or by the text given here). The user ID,
        ''' password and options are ADO's; the Jet database password rides in the connection text.
        ''' </summary>
        Public Sub Open(Optional ByVal ConnectionString As String = "", Optional ByVal UserID As String = "",
                        Optional ByVal Password As String = "", Optional ByVal Options As Integer = -1)
            If Inner IsNot Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is open.")
            If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
            Inner = Global.System.Data.OleDb.JetFile.Open(Me.ConnectionString)
        End Sub

        Public Sub Close()
            If Inner Is Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
            Inner.Dispose()
            Inner = Nothing
        End Sub
    End Class

End Namespace
