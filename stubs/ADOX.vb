' Stand-in replacing ADOX (ADO Extensions, a COM library that does not exist here), handing the work
' to SQLite through Mono.Data.Sqlite: Catalog.Create makes the SQLite file and keeps its Jet
' password in it, Tables.Append runs CREATE TABLE on the catalog's ADODB connection. Only the
' members the program calls are here.
Imports System.Linq

Namespace Global.ADOX

    Public Enum DataTypeEnum
        adInteger = 3
        adVarWChar = 202
    End Enum

    Public Class Catalog

        Public Property ActiveConnection As ADODB.Connection
        Public ReadOnly Property Tables As New Tables(Me)

        ''' <summary>
        ''' Creates the database file named by the Jet connection text, with its password.
        ''' </summary>
        Public Sub Create(ByVal ConnectString As String)
            Global.System.Data.OleDb.JetFile.Create(ConnectString)
        End Sub
    End Class

    Public Class Tables

        Private ReadOnly catalog As Catalog

        Friend Sub New(ByVal catalog As Catalog)
            Me.catalog = catalog
        End Sub

        ''' <summary>
        ''' Creates the table at once; fails if a table of that name exists, as in Jet.
        ''' </summary>
        Public Sub Append(ByVal item As Table)
            Dim con = catalog.ActiveConnection
            If con Is Nothing OrElse con.Inner Is Nothing Then Throw New InvalidOperationException("The catalog has no open ActiveConnection.")
            Using cmd = con.Inner.CreateCommand()
                cmd.CommandText = "CREATE TABLE [" & item.Name & "] (" & String.Join(", ", item.Columns.List.Select(Function(c) c.Definition)) & ")"
                cmd.ExecuteNonQuery()
            End Using
        End Sub
    End Class

    Public Class Table
        Public Property Name As String
        Public Property ParentCatalog As Catalog
        Public ReadOnly Property Columns As New Columns
    End Class

    ''' <summary>
    ''' The table's column definitions, in the order appended.
    ''' </summary>
    Public Class Columns

        Friend ReadOnly List As New List(Of Column)

        Public Sub Append(ByVal Name As String, Optional ByVal Type As DataTypeEnum = DataTypeEnum.adVarWChar, Optional ByVal DefinedSize As Integer = 0)
            List.Add(New Column With {.Name = Name, .Type = Type})
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As Column
            Get
                Dim found = List.Find(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase))
                If found Is Nothing Then Throw New ArgumentException("Item cannot be found in the collection corresponding to the requested name or ordinal.")
                Return found
            End Get
        End Property
    End Class

    Public Class Column

        Public Property Name As String
        Public Property Type As DataTypeEnum
        Private ReadOnly autoIncrement As New [Property]

        ''' <summary>
        ''' Only the provider property "AutoIncrement" is known.
        ''' </summary>
        Public ReadOnly Property Properties(ByVal name As String) As [Property]
            Get
                If Not String.Equals(name, "AutoIncrement", StringComparison.OrdinalIgnoreCase) Then
                    Throw New ArgumentException("Item cannot be found in the collection corresponding to the requested name or ordinal.")
                End If
                Return autoIncrement
            End Get
        End Property

        ''' <summary>
        ''' The SQLite column: text as TEXT (read back as String), Jet's Long as INT (Int32), an
        ''' AutoIncrement column as SQLite's own counter.
        ''' </summary>
        Friend ReadOnly Property Definition As String
            Get
                If CBool(If(autoIncrement.Value, False)) Then Return "[" & Name & "] INTEGER PRIMARY KEY AUTOINCREMENT"
                Return "[" & Name & "] " & If(Type = DataTypeEnum.adInteger, "INT", "TEXT")
            End Get
        End Property
    End Class

    Public Class [Property]
        Public Property Value As Object
    End Class

    ''' <summary>
    ''' The program creates keys but sets nothing on them.
    ''' </summary>
    Public Class Key
    End Class

End Namespace
