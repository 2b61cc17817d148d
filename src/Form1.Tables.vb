' Handles the main form's events: choosing a category sets a signed value and its colour, the
' owner-drawn due list colours each row by the sign of a regex group, menu items open other
' windows, and the table buttons open or create a database table. The table handlers share
' CurrentTable, CurrentAdapter and cnMain, and they set the current directory to UserFolder before
' doing any database work. After the adapter is rebuilt, each table handler calls FillRegister.
' Error text goes to frv with a LightYellow background, which Status_TextChanged colours red and
' StatusTimer_Tick later clears.
Imports System.IO
Imports System.Text.RegularExpressions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Variables "
    ''' <summary>
    ''' Regular expression that DueList_DrawItem applies to each list item; its FG04A.eac group
    ''' supplies the total that picks the row colour.
    ''' </summary>
    Private duePattern As String
#End Region

    ''' <summary>
    ''' Maps the chosen category to a sign: twelve listed categories give -1 in red, three give +1
    ''' in green, and any other text gives 0 in black.
    ''' </summary>
    Private Sub CategoryBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CategoryBox.SelectedIndexChanged
        Select Case CategoryBox.Text
            Case FG04A.dzc
                frt.ForeColor = Color.Red
                frt.Value = -1
            Case FG04A.dze
                frt.ForeColor = Color.Red
                frt.Value = -1
            Case FG04A.dzg
                frt.ForeColor = Color.Red
                frt.Value = -1
            Case FG04A.dzi
                frt.ForeColor = Color.Red
                frt.Value = -1
            Case FG04A.dzk
                frt.ForeColor = Color.Red
                frt.Value = -1
            Case FG04A.dzm
                frt.ForeColor = Color.Red
                frt.Value = -1
            Case FG04A.dzo
                frt.ForeColor = Color.Red
                frt.Value = -1
            Case FG04A.BE4AA
                frt.ForeColor = Color.Red
                frt.Value = -1
            Case FG04A.CE4AA
                frt.ForeColor = Color.Red
                frt.Value = -1
            Case FG04A.dzq
                frt.ForeColor = Color.Red
                frt.Value = -1
            Case FG04A.dzs
                frt.ForeColor = Color.Red
                frt.Value = -1
            Case FG04A.dzu
                frt.ForeColor = Color.Red
                frt.Value = -1
            Case FG04A.dzw
                frt.ForeColor = Color.Green
                frt.Value = 1
            Case FG04A.dzy
                frt.ForeColor = Color.Green
                frt.Value = 1
            Case FG04A.eaa
                frt.ForeColor = Color.Green
                frt.Value = 1
            Case Else
                frt.ForeColor = Color.Black
                frt.Value = 0

        End Select
    End Sub

    ''' <summary>
    ''' Colours frt by the sign of its value, for example 2.5 gives green and -3 gives red, so typed
    ''' changes and the category defaults are coloured the same way.
    ''' </summary>
    Private Sub SignValue_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles frt.ValueChanged
        Dim value As Decimal = frt.Value
        Select Case value
            Case Is < 0
                frt.ForeColor = Color.Red
            Case 0
                frt.ForeColor = Color.Black
            Case Is > 0
                frt.ForeColor = Color.Green
            Case Else
                frt.ForeColor = Color.Black
        End Select
    End Sub

    Private Sub Form_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick

        ' Only a right click opens FormMenu, placed at the click point in the form's own
        ' coordinates.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            FormMenu.Show(Me, e.Location)
        End If

    End Sub

#Region "Listbox Events"

    Private Sub DueList_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles fwi.DrawItem
        ' frv's background is set back to white on each draw, so a yellow error from an earlier
        ' failed draw does not stay once a row draws again.
        frv.BackColor = Color.White
        Try
            fwi.DrawMode = DrawMode.OwnerDrawFixed
            e.DrawBackground()
            ' An index of -1 means there is no item to paint, so only the background is drawn.
            If e.Index > -1 Then
                Dim lastMatch As Match 'The last match of the pattern in the item text
                Dim itemBrush As Brush
                ' The loop only leaves lastMatch holding the last match of duePattern in the item
                ' text.
                For Each lastMatch In System.Text.RegularExpressions.Regex.Matches(fwi.Items(e.Index), duePattern)
                Next
                ' When the item text does not match, lastMatch is never read, and the row falls
                ' back to black.
                If System.Text.RegularExpressions.Regex.IsMatch(fwi.Items(e.Index), duePattern) = True Then
                    Dim totalGroup As Group = lastMatch.Groups(FG04A.eac) 'The group holding the due total
                    ' The group value is text, compared with zero through VB's implicit
                    ' conversion: "-12.50" gives Tomato, "7" gives SpringGreen and "0" gives
                    ' black. Text that will not convert throws and is reported by the Catch below.
                    If totalGroup.Value < 0 Then
                        itemBrush = Brushes.Tomato
                    ElseIf totalGroup.Value > 0 Then
                        itemBrush = Brushes.SpringGreen
                    Else
                        itemBrush = Brushes.Black
                    End If
                Else
                    itemBrush = Brushes.Black
                End If

                ' Drawing inside the item's bounds keeps each row's text within its own slot.
                e.Graphics.DrawString( 'This Font is Monospace!
                    CStr(fwi.Items(e.Index)),
                    e.Font,
                    itemBrush,
                    New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))

                e.DrawFocusRectangle()

            End If
        Catch ex As Exception
            ' A LightYellow background marks the message as an error, so Status_TextChanged shows
            ' it in red.
            frv.BackColor = Color.LightYellow
            frv.Text = FG04A.eae & ex.ToString
        End Try

    End Sub

#End Region

    Private Sub ShowGraph_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fua.Click, fuy.Click

        ' ShowDialog blocks until the graph window closes, so FillRegister then reloads the
        ' register with any changes made there.
        Dim graphForm As New Graph
        graphForm.ShowDialog()
        FillRegister()
    End Sub

    Private Sub ShowWeeklyBudget_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fuz.Click, fvn.Click
        ' Each click creates and shows a new modeless weekly budget window.
        Dim budgetForm As BudgetWeekly = New BudgetWeekly
        budgetForm.Show()
    End Sub

    Private Sub ShowBiweeklyBudget_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fva.Click, fvm.Click
        Dim budgetForm As BudgetBi = New BudgetBi
        budgetForm.Show()
    End Sub

    Private Sub ShowBudget_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftw.Click, C60AA.Click
        ' My.Forms.Budget is the default instance, so repeated clicks show the same window instead
        ' of opening more.
        Dim budgetForm As Budget = My.Forms.Budget
        budgetForm.Show()
    End Sub

    Private Sub OpenTable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenTableButton.Click
        Try
            ' Database work runs with UserFolder as the current directory.
            If Directory.GetCurrentDirectory() <> UserFolder Then
                Directory.SetCurrentDirectory(UserFolder)
            End If

            ' If nothing is selected, SelectedItem is Nothing and CurrentTable receives it.
            CurrentTable = TableList.SelectedItem
            ' The selection is cleared once the name has been taken into CurrentTable.
            TableList.ClearSelected()

            ' The adapter's command text is FG04A.eag followed by the table name, and FillRegister
            ' works through this adapter.
            CurrentAdapter = New OleDb.OleDbDataAdapter(FG04A.eag & CurrentTable & "", cnMain)

            TableLabel.Text = CurrentTable

            NewTableName.Clear()

            FillRegister()

        Catch ex As Exception

            ' Any failure above, including the directory change, is reported here, and the earlier
            ' state of CurrentTable or CurrentAdapter may already have been replaced.
            MessageBox.Show(FG04A.eai & ex.Source & FG04A.BF4AA & ex.Message, FG04A.CF4AA, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Sub

    Private Sub CreateTable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CreateTableButton.Click
        Try
            If Directory.GetCurrentDirectory() <> UserFolder Then
                Directory.SetCurrentDirectory(UserFolder)
            End If
            Dim tableName As String
            If NewTableName.Text <> "" Or NewTableName.Text <> Nothing Then
                ' The new table's name is the typed text plus the FG04A.eak suffix. That full name
                ' is what the list and CurrentTable hold.
                tableName = NewTableName.Text & FG04A.eak
                NewTableName.Clear()
                ' The OleDb connection stays closed while a separate ADODB connection builds the
                ' table, and is reopened further down (or as soon as the table append fails).
                cnMain.Close() 'Database Connections
                Dim connection As ADODB.Connection
                connection = New ADODB.Connection
                ' The ADODB connection string is built from FG04A.eam, dataBasePath, FG04A.eao and
                ' dbPassword.
                connection.ConnectionString = FG04A.eam & dataBasePath & FG04A.eao & dbPassword & ";"
                connection.Open()
                Dim cat As ADOX.Catalog
                Dim tbl As ADOX.Table
                Dim k As ADOX.Key

                cat = New ADOX.Catalog
                tbl = New ADOX.Table
                k = New ADOX.Key

                'Sets the Catalog to this catalog
                Try
                ' ADOX needs an open connection on the catalog before tables can be appended to
                ' it.
                cat.ActiveConnection = connection

                'Creates a new table for the catalog
                tbl.Name = tableName
                tbl.ParentCatalog = cat
                ' The first of ten columns is an integer, and the property FG04A.eau of column
                ' FG04A.eas is set to True. The remaining nine columns are all adVarWChar.
                tbl.Columns.Append(FG04A.eaq, ADOX.DataTypeEnum.adInteger)
                tbl.Columns(FG04A.eas).Properties(FG04A.eau).Value = True
                tbl.Columns.Append(FG04A.eaw, ADOX.DataTypeEnum.adVarWChar)
                tbl.Columns.Append(FG04A.eay, ADOX.DataTypeEnum.adVarWChar)
                tbl.Columns.Append(FG04A.eba, ADOX.DataTypeEnum.adVarWChar)
                tbl.Columns.Append(FG04A.ebc, ADOX.DataTypeEnum.adVarWChar)
                tbl.Columns.Append(FG04A.BG4AA, ADOX.DataTypeEnum.adVarWChar)
                tbl.Columns.Append(FG04A.CG4AA, ADOX.DataTypeEnum.adVarWChar)
                tbl.Columns.Append(FG04A.ebe, ADOX.DataTypeEnum.adVarWChar)
                tbl.Columns.Append(FG04A.ebg, ADOX.DataTypeEnum.adVarWChar)
                tbl.Columns.Append(FG04A.ebi, ADOX.DataTypeEnum.adVarWChar)
                cat.Tables.Append(tbl)
                Catch
                    ' A failed append (a table of that name exists) closes the ADODB connection
                    ' and reopens cnMain before the message below.
                    connection.Close()
                    cnMain.Open()
                    ' Rethrowing passes the error to the outer Catch, which shows it in a message
                    ' box.
                    Throw
                End Try

                ' The name is added to the list directly, so the list shows the table without
                ' being reloaded.
                TableList.Items.Add(tableName)
                TableList.ClearSelected()
                CurrentTable = tableName
                cnMain.Open() 'Needs to be open when Data Adapters are formed or Table needs to 'Exist'
                CurrentAdapter = New OleDb.OleDbDataAdapter(FG04A.ebk & CurrentTable & "", cnMain) 'New Command
                TableLabel.Text = CurrentTable
                'Misc
                k = Nothing
                tbl = Nothing
                cat = Nothing
                ' The ADODB connection is closed only after cnMain has been reopened and the new
                ' adapter built.
                connection.Close()
                connection = Nothing
                FillRegister()
            Else
                ' Empty input opens no connection and shows FG04A.ebm as an error in the status
                ' line.
                frv.BackColor = Color.LightYellow
                frv.Text = FG04A.ebm
            End If
        Catch ex As Exception
            MessageBox.Show(FG04A.ebo & ex.Source & FG04A.ebq & ex.Message, FG04A.ebs, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub Restart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BD0AA.Click, fvq.Click
        ' Closes the application and starts a new instance of it.
        Application.Restart()
    End Sub

    Private Sub Status_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles frv.TextChanged
        ' Only text set together with a LightYellow background turns red; other status text keeps
        ' its current colour.
        If frv.BackColor = Color.LightYellow Then
            frv.ForeColor = Color.Red
        End If
        ' Every status change enables the timer, so each message is cleared on a later tick.
        StatusTimer.Enabled = True
        StatusTimer.Start()
    End Sub

    Private Sub StatusTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusTimer.Tick
        frv.ForeColor = Color.Black
        StatusTimer.Stop()
        StatusTimer.Enabled = False
        ' The background is reset before the text is cleared, so the TextChanged raised by
        ' clearing does not turn the text red.
        frv.BackColor = Color.White
        frv.Text = ""
    End Sub

    Private Sub ShowInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fvp.Click
        ' The info window opens with the startup folder as the current directory. Afterwards the
        ' directory is always set back to UserFolder.
        If Directory.GetCurrentDirectory() <> Application.StartupPath Then
            Directory.SetCurrentDirectory(Application.StartupPath)
        End If
        Dim infoForm As b = New b
        ' Because ShowDialog blocks, the directory is switched back only after the window closes.
        infoForm.ShowDialog()
        Directory.SetCurrentDirectory(UserFolder)
    End Sub


    Private Sub ShowExchangeRates_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fvl.Click
        ' Each click opens a new modeless USDExchData window.
        Dim exchangeForm As USDExchData = New USDExchData
        exchangeForm.Show()
    End Sub

End Class
