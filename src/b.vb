Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

''' <summary>
''' Form that checks the two entered values against rows read from MySQL. On a match it raises that
''' row's use count, builds a local Access table holding machine details, and enables commands on
''' Form1.
''' </summary>
Public Class b

    ''' <summary>
    ''' Text placed between the parts of the success message that fxk_Click shows.
    ''' </summary>
    Private messageSeparator As Object = FG04A.fmc
    Private shortValue1 As Short
    Private shortValue2 As Short
    Private shortValue3 As Short
    Private intValue1 As Integer
    Private intValue2 As Integer
    Private intValue3 As Integer
    Private intValue4 As Integer
    Private intValue5 As Integer
    Private intValue6 As Integer
    Private textValue1 As String
    Private textValue2 As String
    Private textValue3 As String
    Private textValue4 As String
    Private textValue5 As String
    Private textValue6 As String
    Private textValue7 As String
    Private textValue8 As String
    Private textValue9 As String
    Private textValue10 As String
    Private textValue11 As String
    Private textValue12 As String
    Private textValue13 As String
    Private textValue14 As String
    Private textValue15 As String
    Private textValue16 As String
    Private textValue17 As String
    Private textValue18 As String
    Private flag1 As Boolean = False
    Private flag2 As Boolean = False
    Private flag3 As Boolean = False
    Private flag4 As Boolean = False
    Private flag5 As Boolean = False
    Private flag6 As Boolean = False
    Private accessConnection As New OleDb.OleDbConnection
    Private accessDataSet As New DataSet
    Private accessAdapter As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Set by the row scan in fxk_Click. True only when a row matched both inputs and was still
    ''' within its limit, and it decides whether the Access and Form1 steps run.
    ''' </summary>
    Private keyAccepted As Boolean = False
    ''' <summary>
    ''' The matched row's column 3 plus one, which is the count just written back. It is shown in
    ''' the success message.
    ''' </summary>
    Private useCount As Integer = 0

    ''' <summary>
    ''' Starts with both inputs empty and the cursor in fxe. fxm_Click does the same reset.
    ''' </summary>
    Private Sub Form7_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        fxe.Text = ""
        CB1AA.Text = ""
        fxe.Focus()
    End Sub
    Private Sub fxk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fxk.Click

        Try
            ' Shows fxl and forces a repaint before the blocking database work, so it is visible
            ' while the UI thread is busy.
            fxl.Visible = True
            fxl.Show()
            Me.Update()

            Dim con5 As New MySqlConnection
            Dim ds5 As New DataSet
            con5.ConnectionString = FG04A.fom
            con5.Open()

            ' Loads the query result into ds5 while con5 stays open, because the update below
            ' reuses it.
            Dim da5 As New MySqlDataAdapter(FG04A.foo, con5)
            da5.Fill(ds5, FG04A.foq)

            'Tình trạng buộc:
            Dim i5 As Integer = 0
            ' With no rows the loop never runs, so keyAccepted keeps its earlier value, which
            ' starts as False.
            For i5 = 0 To ds5.Tables(FG04A.fot).Rows.Count - 1
                ' Column 1 must equal fxe and column 2 must equal CB1AA, both trimmed. A
                ' non-matching row sets keyAccepted False, but the scan goes on.
                If ds5.Tables(FG04A.fov).Rows(i5).Item(1) = fxe.Text.Trim() And ds5.Tables(FG04A.fox).Rows(i5).Item(2) = CB1AA.Text.Trim() Then
                    ' Column 3 is compared with column 5. For example, with 4 and 5 the key is
                    ' accepted and 5 is written back. With 5 and 5 it is still accepted and
                    ' becomes 6. With 6 and 5 it is rejected.
                    If ds5.Tables(FG04A.foz).Rows(i5).Item(3) <= ds5.Tables(FG04A.fpb).Rows(i5).Item(5) Then
                        ' Builds the update from literal pieces. Backslashes and single quotes in
                        ' the two key values are doubled, so those values stay inside their quoted
                        ' strings. The statement ends with the closing quote.
                        Dim ins5 As String = FG04A.fpd & (ds5.Tables(FG04A.BE7AA).Rows(i5).Item(3) + 1) & FG04A.CE7AA & Convert.ToString(ds5.Tables(FG04A.fpf).Rows(i5).Item(1)).Replace("\", "\\").Replace("'", "''") & FG04A.fph & Convert.ToString(ds5.Tables(FG04A.fpj).Rows(i5).Item(2)).Replace("\", "\\").Replace("'", "''") & "'"   'Số lượng
                        Dim cms5 As New MySqlCommand(ins5)
                        cms5.Connection = con5
                        cms5.ExecuteNonQuery()

                        keyAccepted = True
                        useCount = ds5.Tables(FG04A.fpl).Rows(i5).Item(3) + 1

                        ' Stops at the first match, so only one row is updated and keyAccepted
                        ' stays True.
                        Exit For
                    Else
                        ' Over the limit: the form reports, closes the connection and itself, and
                        ' leaves without reaching the close at the end.
                        fxl.Visible = False
                        fxl.Hide()
                        MsgBox(FG04A.fpn)
                        keyAccepted = False
                        ds5.Clear()
                        con5.Close()
                        Me.Close()
                        Exit Sub
                    End If
                Else
                    keyAccepted = False
                End If
            Next

            con5.Close()
            If keyAccepted = True Then
                fxl.Visible = False
                fxl.Hide()
                ' Only reached on a match. The message is built from FG04A pieces,
                ' messageSeparator and the new useCount.
                MsgBox(FG04A.fpp & messageSeparator & " " & messageSeparator & FG04A.fpr & messageSeparator & FG04A.fpt & messageSeparator & FG04A.fpv & FG04A.fpx & FG04A.BF7AA & useCount & FG04A.CF7AA, , FG04A.fpz)

                'Tạo file Access:
                Dim myCat As New ADOX.Catalog()
                ' From here on, any exception goes to the Catch, even though the MySQL count has
                ' already been raised.
                myCat.Create(FG04A.fqb)
                myCat = Nothing
                'Kết nối tới CSDL:
                accessConnection.ConnectionString = FG04A.fqd
                'Tạo bảng:
                Dim appcat As New ADODB.Connection()
                appcat.ConnectionString = FG04A.fqf
                appcat.Open()
                Dim cat As New ADOX.Catalog()
                Dim tbl As New ADOX.Table()
                Dim key As New ADOX.Key()
                cat.ActiveConnection = appcat
                tbl.Name = FG04A.fqh
                tbl.ParentCatalog = cat
                tbl.Columns.Append(FG04A.fqj, ADOX.DataTypeEnum.adVarWChar)
                tbl.Columns.Append(FG04A.fql, ADOX.DataTypeEnum.adVarWChar)
                tbl.Columns.Append(FG04A.fqn, ADOX.DataTypeEnum.adVarWChar)
                cat.Tables.Append(tbl)

                'Lưu dữ liệu vào Access:
                accessConnection.Open()

                ' Drops the ADOX and ADODB references once the table exists. Only the OleDb
                ' connection is used after this.
                key = Nothing
                tbl = Nothing
                cat = Nothing
                appcat.Close()
                appcat = Nothing

                accessAdapter = New OleDb.OleDbDataAdapter(FG04A.fqp, accessConnection)
                accessDataSet.Clear()
                ' The Fill supplies the table schema that NewRow needs for the three named
                ' columns.
                accessAdapter.Fill(accessDataSet, FG04A.fqr)
                Dim acms As New OleDbCommand
                Dim drow As DataRow
                drow = accessDataSet.Tables(FG04A.BG7AA).NewRow

                drow.Item(FG04A.CG7AA) = My.Computer.Name.ToString
                drow.Item(FG04A.fqt) = My.Computer.Info.TotalPhysicalMemory.ToString
                ' The first three characters of the startup path give the drive root. For example,
                ' C:\App gives C:\, and that drive's total size is stored.
                drow.Item(FG04A.fqv) = My.Computer.FileSystem.GetDriveInfo(Application.StartupPath.Chars(0) & Application.StartupPath.Chars(1) & Application.StartupPath.Chars(2)).TotalSize.ToString
                accessDataSet.Tables(FG04A.fqx).Rows.Add(drow)
                ' The insert text repeats the same three values directly instead of reading them
                ' from the row.
                acms.CommandText = FG04A.fqz & My.Computer.Name.ToString & FG04A.frb & My.Computer.Info.TotalPhysicalMemory.ToString & FG04A.frd & My.Computer.FileSystem.GetDriveInfo(Application.StartupPath.Chars(0) & Application.StartupPath.Chars(1) & Application.StartupPath.Chars(2)).TotalSize.ToString & FG04A.frf
                acms.Connection = accessConnection
                accessAdapter.InsertCommand = acms
                ' Update runs InsertCommand for the one added row.
                accessAdapter.Update(accessDataSet, FG04A.frh)
                accessConnection.Close()

                'Chuyen quyen sang noi lap du Form3
                With My.Forms.Form1
                    ' fvp is disabled. Every other listed control on the default Form1 is enabled
                    ' and has its tooltip cleared.
                    .fvp.Enabled = False
                    .fvl.Enabled = True     'Liet ke
                    .fvl.ToolTipText = ""
                    .fuz.Enabled = True     'Tim kiem
                    .fuz.ToolTipText = ""
                    .fvn.Enabled = True     'Bao cao
                    .fvn.ToolTipText = ""
                    .fva.Enabled = True     'Thong ke theo ten
                    .fva.ToolTipText = ""
                    .fvm.Enabled = True     'Bao cao chi tiet
                    .fvm.ToolTipText = ""
                    .fta.Enabled = True     'Nhan vien vao form3
                    .fta.ToolTipText = ""
                    .ftu.Enabled = True     'Thay doi gioi tinh
                    .ftu.ToolTipText = ""
                    .BD0AA.Enabled = True   'Cua hang vao form3
                    .BD0AA.ToolTipText = ""
                    .fvq.Enabled = True     'Bao cao theo nhan vien
                    .fvq.ToolTipText = ""
                    .fvu.Enabled = True     'Huong dan su dung
                    .fvu.ToolTipText = ""
                    .fwo.Enabled = True
                    .fwo.ToolTipText = ""
                End With


            Else
                ' A matching row was not found: the form only reports this and then closes below.
                fxl.Visible = False
                fxl.Hide()
                MsgBox(FG04A.frj)
            End If
        Catch ex As Exception
            ' Shows a fixed message and then the full exception text.
            fxl.Visible = False
            fxl.Hide()
            MsgBox(FG04A.frl)
            MsgBox(ex.ToString)
        End Try
        ' Closes the form after success, after no match and after an exception alike.
        Me.Close()

    End Sub
    Private Sub fxm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fxm.Click
        fxe.Text = ""
        CB1AA.Text = ""
        fxe.Focus()
    End Sub
    ''' <summary>
    ''' Closes the form without any check.
    ''' </summary>
    Private Sub fxh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fxh.Click
        Me.Close()
    End Sub

    Private Sub C81AA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C81AA.Click
        Try
            ' Launches whatever FG04A.BH7AA names. A failed start shows FG04A.CH7AA instead of
            ' propagating.
            Process.Start(FG04A.BH7AA)
        Catch ex As Exception
            MsgBox(FG04A.CH7AA)
        End Try

    End Sub

End Class
