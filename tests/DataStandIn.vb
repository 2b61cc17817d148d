Imports System.Data
Imports System.Data.Common
Imports System.IO

''' <summary>
''' The Jet database password, kept in the file by the OleDb/ADODB/ADOX stand-ins (stubs/). This
''' project also sees System.Data's own OleDb types, so the stand-in's are reached by name.
''' </summary>
Public Class DataStandIn

    Private Shared Function OleDb(ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return Activator.CreateInstance(GetType(ADOX.Catalog).Assembly.GetType("System.Data.OleDb." & name), args)
    End Function

    <Fact>
    Public Sub ADatabaseOpensOnlyWithItsPassword()
        Dim mdb = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".mdb")
        Dim jet = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & mdb & ";Jet OLEDB:Database Password="
        Try
            ' A missing file is not created by opening it.
            Assert.ThrowsAny(Of DbException)(Sub() CType(OleDb("OleDbConnection", jet & "Secret1;"), DbConnection).Open())
            Assert.False(File.Exists(mdb))

            Dim cat As New ADOX.Catalog
            cat.Create(jet & "Secret1;")
            Dim schema As New ADODB.Connection
            schema.ConnectionString = jet & "Secret1;"
            schema.Open()
            cat.ActiveConnection = schema
            Dim tbl As New ADOX.Table
            tbl.Name = "Rent_chkbk"
            tbl.ParentCatalog = cat
            tbl.Columns.Append("ID", ADOX.DataTypeEnum.adInteger)
            tbl.Columns("ID").Properties("AutoIncrement").Value = True
            tbl.Columns.Append("Description", ADOX.DataTypeEnum.adVarWChar)
            tbl.Columns.Append("Amount", ADOX.DataTypeEnum.adVarWChar)
            cat.Tables.Append(tbl)
            schema.Close()

            Dim con As DbConnection = OleDb("OleDbConnection", jet & "Secret1;")
            con.Open()
            Dim tables = con.GetSchema("tables", New String() {Nothing, Nothing, Nothing, "TABLE"})
            Assert.Equal({"Rent_chkbk"}, tables.Rows.Cast(Of DataRow).Select(Function(r) r(2).ToString))
            Dim adapter As DbDataAdapter = OleDb("OleDbDataAdapter", "SELECT * FROM Rent_chkbk", con)
            Dim ds As New DataSet
            adapter.Fill(ds, "Rent_chkbk")
            ds.Tables("Rent_chkbk").Rows.Add(ds.Tables("Rent_chkbk").NewRow)
            Dim insert As Object = OleDb("OleDbCommand", "INSERT INTO Rent_chkbk (Description, Amount) VALUES (?, ?)", con)
            insert.Parameters.AddWithValue("@Description", "June rent")
            insert.Parameters.AddWithValue("@Amount", "950.00")
            adapter.InsertCommand = insert
            adapter.Update(ds, "Rent_chkbk")
            ds.Clear()
            adapter.Fill(ds, "Rent_chkbk")
            con.Close()
            Assert.Equal({"1", "June rent", "950.00"}, ds.Tables("Rent_chkbk").Rows(0).ItemArray.Select(Function(v) v.ToString))

            ' Passwords are case-sensitive; none at all is refused too. The login then shows again.
            Dim wrong As DbConnection = OleDb("OleDbConnection", jet & "secret1;")
            Assert.ThrowsAny(Of DbException)(Sub() wrong.Open())
            Assert.Equal(ConnectionState.Closed, wrong.State)
            Assert.ThrowsAny(Of DbException)(Sub() Call New ADODB.Connection().Open(jet & ";"))
        Finally
            File.Delete(mdb)
        End Try
    End Sub

End Class
