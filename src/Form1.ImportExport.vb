' Handles the register form's import, export and list events. Two importers read a text file, load
' the fields of each record into importDate, frt and CategoryBox, and post the record through
' AddEntry. Two exporters clear CurrentData, refill it from CurrentAdapter, and write every row of
' CurrentTable to a file. All four take their file name from the dialog fvr, opened in UserFolder,
' and run only when CurrentTable is non-empty. The remaining handlers open other windows, drop a
' table and rebuild TableList, keep the register lists on one shared index, colour the totals
' list, and show context menus on right-click.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Text.RegularExpressions
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Regular expression that ImportQif runs against each line to find the date. The group names
    ''' used to read the captures come from FG04A.
    ''' </summary>
    Dim datePattern As String
    ''' <summary>
    ''' Date text of the record being imported, shared by both importers. ImportOfx rewrites it as
    ''' month/day/year before AddEntry runs.
    ''' </summary>
    Dim importDate As String
    ''' <summary>
    ''' True only while an import handler is inside AddEntry. Nothing in this file reads it.
    ''' </summary>
    Dim importing As Boolean
    Dim amountPattern As String
    Dim memoPattern As String
    ''' <summary>
    ''' Matched against the whole text of the file in ImportOfx. Each match has to carry date,
    ''' amount and memo groups.
    ''' </summary>
    Dim transactionPattern As String

    ''' <summary>
    ''' These tallies appear in the message at the end of each import and are then zeroed. The
    ''' handlers here only read and reset them.
    ''' </summary>
    Dim skippedCount As Integer
    Dim addedCount As Integer

    ''' <summary>
    ''' Reads the file a line at a time. The date, amount and memo patterns in datePattern, amountPattern and memoPattern each
    ''' fill their field, and a line matching FG04A.B07AA posts the collected fields through AddEntry.
    ''' Nothing is reset after a post, so each field keeps its value until a later line matches its
    ''' pattern again.
    ''' </summary>
    Private Sub ImportQif(ByVal e As Object, ByVal o As System.EventArgs) Handles ImportQifMenuItem.Click

        ' An exception from reading, CDbl or AddEntry ends the whole import in the Catch below.
        ' Records already posted stay posted, and the count message is skipped.
        Try
            Dim result As Integer
            If ((CurrentTable <> "") Or (CurrentTable <> Nothing)) Then
                Dim fileName As String = ""
                Dim textLine As String = ""
                Dim memo As String = ""

                fvr.InitialDirectory = UserFolder
                fvr.Title = FG04A.fes
                fvr.Filter = FG04A.feu
                fvr.Multiselect = False
                fvr.CheckFileExists = True
                result = fvr.ShowDialog()

                ' On Cancel a message is shown and the handler returns before any file is opened.
                If result = Windows.Forms.DialogResult.Cancel Then MsgBox(FG04A.few) : Exit Sub
                fileName = fvr.FileName()
                fileName.Trim(CType(" ", Char))

                If fileName <> "" Then

                    ' Peek returns -1 only at end of stream, so every line is read, including a
                    ' last line with no newline.
                    Using reader As New System.IO.StreamReader(fileName)
                    While reader.Peek() <> -1
                        textLine = reader.ReadLine()
                        ' Under VB string comparison both tests mean "not empty", so blank lines
                        ' are passed over.
                        If ((textLine <> Nothing) Or (textLine <> "")) Then
                            Dim dateMatch As Match
                            Dim dateGroup As System.Text.RegularExpressions.Group
                            ' If the pattern matches more than once on a line, each pass
                            ' overwrites importDate, so the last match is the one kept.
                            For Each dateMatch In Regex.Matches(textLine, datePattern)
                                dateGroup = dateMatch.Groups(FG04A.fey)
                                importDate = dateGroup.Value.ToString()
                            Next

                            Dim amountMatch As Match
                            Dim amountGroup As System.Text.RegularExpressions.Group
                            For Each amountMatch In Regex.Matches(textLine, amountPattern)
                                amountGroup = amountMatch.Groups(FG04A.ffa)
                                ' CDbl converts by the current culture and throws on text it
                                ' cannot read, which ends the import. For example, "-12.50"
                                ' becomes -12.5.
                                frt.Value = CDbl(amountGroup.Value)
                            Next

                            Dim memoMatch As Match
                            Dim memoGroup As System.Text.RegularExpressions.Group
                            For Each memoMatch In Regex.Matches(textLine, memoPattern)
                                memoGroup = memoMatch.Groups(FG04A.ffc)
                                CategoryBox.Text = memoGroup.Value.ToString()
                                memo = memoGroup.Value.ToString()
                            Next

                            ' The record is posted once for each match of FG04A.B07AA on the line,
                            ' using whatever the fields hold at that moment.
                            For Each endMatch As Match In Regex.Matches(textLine, FG04A.B07AA)
                                ' If no memo was captured, the category falls back to FG04A.C07AA.
                                If memo = "" Or memo = Nothing Then CategoryBox.Text = FG04A.C07AA : memo = ""
                                ' Records with a zero amount are not posted. importing is raised only
                                ' for the length of the AddEntry call and lowered right after it.
                                If frt.Value <> 0 Then importing = True : AddEntry(e, o) : importing = False
                            Next
                        End If
                    End While
                    reader.Close()
                    End Using
                    ' addedCount and skippedCount are reported and then set back to zero, so the next import's
                    ' totals start from nothing.
                    MsgBox(FG04A.ffe & addedCount & FG04A.ffg & skippedCount & FG04A.ffi)
                    skippedCount = 0 : addedCount = 0
                Else

                End If
            Else
                ' Reached only when CurrentTable is empty, so no dialog is shown.
                MsgBox(FG04A.ffk)
                Exit Sub
            End If
        Catch err1 As Exception
            ' The warning joins the exception's Source and Message with FG04A texts.
            MessageBox.Show(FG04A.ffm & err1.Source & FG04A.ffo & err1.Message, FG04A.ffq, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Writes every row of CurrentTable in QIF record form: a header line, then for each row a D
    ''' line from column 1, a T line from the amount column and a P line from column 2, closed by ^.
    ''' </summary>
    Private Sub ExportQif(ByVal e As Object, ByVal o As System.EventArgs) Handles ExportQifMenuItem.Click
        Dim fileName As String = ""
        ' Starts at 9 so the amount column is defined before the Select runs.
        Dim column As Integer = 9
        Try
            If ((CurrentTable <> "") Or (CurrentTable <> Nothing)) Then
                fvr.InitialDirectory = UserFolder
                fvr.Title = FG04A.ffs
                fvr.Filter = FG04A.ffu
                fvr.Multiselect = False
                ' Existence is not checked here so a new name can be typed. StreamWriter creates
                ' the file, or overwrites it if it exists.
                fvr.CheckFileExists = False
                Dim result As Integer = fvr.ShowDialog()
                If result = Windows.Forms.DialogResult.Cancel Then MsgBox(FG04A.ffw) : Exit Sub
                fileName = fvr.FileName()
                fileName.Trim(CType(" ", Char))
                If fileName <> "" Then
                    Using writer As New System.IO.StreamWriter(fileName)
                    ' DefaultCurrency picks the amount column, from 3 to 9. For example, DefaultCurrency equal to FG04A.ffy
                    ' exports column 5. Any value not listed falls back to column 9.
                    Select Case DefaultCurrency
                        Case FG04A.B17AA
                            column = 3
                        Case FG04A.C17AA
                            column = 4
                        Case FG04A.ffy
                            column = 5
                        Case FG04A.fga
                            column = 6
                        Case FG04A.fgc
                            column = 7
                        Case FG04A.fge
                            column = 8
                        Case FG04A.fgg
                            column = 9
                        Case Else
                            column = 9
                    End Select
                    ' Clear before Fill means the export holds only what the database returns now.
                    ' Without it, Fill would add to rows already loaded.
                    CurrentData.Clear()
                    CurrentAdapter.Fill(CurrentData, CurrentTable)
                    writer.WriteLine(FG04A.fgi)
                    ' For an empty table, Count - 1 is -1 and the loop body never runs, so the
                    ' file holds only the header line.
                    For C61A0 = 0 To CurrentData.Tables(CurrentTable).Rows.Count - 1
                        writer.WriteLine("D" & CurrentData.Tables(CurrentTable).Rows(C61A0).Item(1))
                        ' With column = 5, each T line carries field 5 of its row.
                        writer.WriteLine("T" & CurrentData.Tables(CurrentTable).Rows(C61A0).Item(column))
                        writer.WriteLine("P" & CurrentData.Tables(CurrentTable).Rows(C61A0).Item(2))
                        writer.WriteLine("^")
                    Next
                    writer.Close()
                    End Using
                    ' Shown only after the Using block has closed the file.
                    MsgBox(FG04A.fgk)
                Else

                End If
            Else
                MsgBox(FG04A.fgm)
                Exit Sub
            End If
        Catch err1 As Exception
            MessageBox.Show(FG04A.fgo & err1.Source & FG04A.fgq & err1.Message, FG04A.B27AA, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ' A field holding a comma, a quote or a line break is put in quotes, its quotes doubled.
    Private Shared Function CsvField(ByVal value As Object) As String
        ' DBNull gives an empty string here, and a Nothing value would throw into the caller's
        ' Catch.
        Dim text As String = value.ToString
        ' Text with no special character is returned as is; for example, 12.50 comes back
        ' unchanged.
        If text.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then Return text
        ' For the text a,"b the result is "a,""b": the quote is doubled and the whole field is
        ' wrapped in quotes.
        Return """" & text.Replace("""", """""") & """"
    End Function

    ''' <summary>
    ''' Same steps as the export above, but each row is written as one comma-joined line: column 1,
    ''' column 2, then the amount column chosen by DefaultCurrency, each field as CsvField writes it.
    ''' </summary>
    Private Sub ExportCsv(ByVal e As Object, ByVal o As System.EventArgs) Handles ExportCsvMenuItem.Click
        Dim fileName As String = ""
        Dim column As Integer = 9
        Try
            If ((CurrentTable <> "") Or (CurrentTable <> Nothing)) Then
                fvr.InitialDirectory = UserFolder
                fvr.Title = FG04A.C27AA
                fvr.Filter = FG04A.fgs
                fvr.Multiselect = False
                fvr.CheckFileExists = False
                Dim result As Integer = fvr.ShowDialog()
                If result = Windows.Forms.DialogResult.Cancel Then MsgBox(FG04A.fgu) : Exit Sub
                fileName = fvr.FileName()
                fileName.Trim(CType(" ", Char))
                If fileName <> "" Then
                    Using writer As New System.IO.StreamWriter(fileName)
                    ' Same mapping as in ExportQif, from 3 to 9 with 9 as the fallback, but the
                    ' cases test FG04A.fgw through FG04A.fhi.
                    Select Case DefaultCurrency
                        Case FG04A.fgw
                            column = 3
                        Case FG04A.fgy
                            column = 4
                        Case FG04A.fha
                            column = 5
                        Case FG04A.fhc
                            column = 6
                        Case FG04A.fhe
                            column = 7
                        Case FG04A.fhg
                            column = 8
                        Case FG04A.fhi
                            column = 9
                        Case Else
                            column = 9
                    End Select
                    CurrentData.Clear()
                    CurrentAdapter.Fill(CurrentData, CurrentTable)
                    ' A single header line comes first. Rows follow in the order Fill returned
                    ' them.
                    writer.WriteLine(FG04A.fhk)
                    For C61A0 = 0 To CurrentData.Tables(CurrentTable).Rows.Count - 1
                        ' Each row becomes three fields: column 1, column 2, then the amount
                        ' column. For example, a column 2 value of Rent, Main gets quotes because
                        ' it holds a comma.
                        writer.WriteLine(CsvField(CurrentData.Tables(CurrentTable).Rows(C61A0).Item(1)) & "," & CsvField(CurrentData.Tables(CurrentTable).Rows(C61A0).Item(2)) & "," & CsvField(CurrentData.Tables(CurrentTable).Rows(C61A0).Item(column)))
                    Next
                    writer.Close()
                    End Using
                    ' The success message comes after the writer is closed.
                    MsgBox(FG04A.B37AA)
                Else

                End If
            Else
                MsgBox(FG04A.C37AA)
                Exit Sub
            End If
        Catch err1 As Exception
            MessageBox.Show(FG04A.fhm & err1.Source & FG04A.fho & err1.Message, FG04A.fhq, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the whole file at once, and each match of transactionPattern is one transaction.
    ''' </summary>
    Private Sub ImportOfx(ByVal e As Object, ByVal o As System.EventArgs) Handles ImportOfxMenuItem.Click
        Try
            If ((CurrentTable <> "") Or (CurrentTable <> Nothing)) Then
                Dim fileName, fileText, memo As String : fileName = "" : fileText = "" : memo = "" : Dim dayText, monthText, yearText As String : dayText = "" : monthText = "" : yearText = "" : Dim result As Integer
                fvr.InitialDirectory = UserFolder
                fvr.Title = FG04A.fhs
                fvr.Filter = FG04A.fhu
                fvr.Multiselect = False
                fvr.CheckFileExists = True
                result = fvr.ShowDialog()
                If result = Windows.Forms.DialogResult.Cancel Then MsgBox(FG04A.fhw) : Exit Sub
                fileName = fvr.FileName()
                fileName.Trim(CType(" ", Char))
                If fileName <> "" Then
                    ' The whole file is read into one string so that a transaction can span
                    ' several lines.
                    Dim reader As New System.IO.StreamReader(fileName)
                    fileText = reader.ReadToEnd
                    reader.Close()
                    Dim fieldGroup As System.Text.RegularExpressions.Group
                    ' If nothing matches, the loop never runs and the counts message still
                    ' appears.
                    For Each transactionMatch As Match In Regex.Matches(fileText, transactionPattern)
                        If Regex.IsMatch(fileText, transactionPattern) Then
                            fieldGroup = transactionMatch.Groups(FG04A.fhy)
                            importDate = fieldGroup.Value.ToString()
                            ' Characters 0-3 are taken as the year, 4-5 as the month and 6-7 as
                            ' the day, so a value shaped YYYYMMDD becomes MM/DD/YYYY. Text shorter
                            ' than 8 characters throws, which ends the import through the Catch.
                            dayText = importDate.Chars(6) & importDate.Chars(7)
                            monthText = importDate.Chars(4) & importDate.Chars(5)
                            yearText = importDate.Chars(0) & importDate.Chars(1) & importDate.Chars(2) & importDate.Chars(3)
                            importDate = monthText & "/" & dayText & "/" & yearText
                            fieldGroup = transactionMatch.Groups(FG04A.fia)
                            ' CDbl follows the current culture. An amount it cannot parse stops
                            ' the whole import.
                            frt.Value = CDbl(fieldGroup.Value)
                            fieldGroup = transactionMatch.Groups(FG04A.fic)
                            CategoryBox.Text = fieldGroup.Value.ToString() : memo = fieldGroup.Value.ToString()
                            ' An empty memo group gives the category FG04A.fie.
                            If memo = "" Or memo = Nothing Then CategoryBox.Text = FG04A.fie : memo = ""
                            ' Zero amounts are skipped. importing is True only while AddEntry runs for this
                            ' record.
                            If frt.Value <> 0 Then importing = True : AddEntry(e, o) : importing = False
                        End If
                    Next
                    ' The counts are shown, then zeroed so the next import starts from zero.
                    MsgBox(FG04A.B47AA & addedCount & FG04A.C47AA & skippedCount & FG04A.fig)
                    skippedCount = 0 : addedCount = 0
                Else

                End If
            Else
                MsgBox(FG04A.fii)
                Exit Sub
            End If
        Catch err1 As Exception
            MessageBox.Show(FG04A.fik & err1.Source & FG04A.fim & err1.Message, FG04A.fio, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Show is modeless, so each click opens another DebtReduce window, and earlier ones stay open.
    ''' </summary>
    Private Sub ShowDebtReduce_Click(ByVal e As Object, ByVal o As System.EventArgs) Handles DebtReduceMenuItem.Click
        Dim dec As New WindowsApplication1.DebtReduce
        dec.Show()
    End Sub

    Private Sub ShowSaveIt_Click(ByVal e As Object, ByVal o As System.EventArgs) Handles SaveItMenuItem.Click
        Dim sit As New WindowsApplication1.SaveIt
        sit.Show()
    End Sub

    ''' <summary>
    ''' Three menu items share this handler.
    ''' </summary>
    Private Sub DeleteTable_Click(ByVal e As Object, ByVal o As System.EventArgs) Handles DeleteTableMenuItem.Click, DeleteTableFormMenuItem.Click, DeleteTableListMenuItem.Click
        ' Any answer except Yes skips to the FG04A.fjg message at the end.
        Dim answer As Long = MsgBox(FG04A.fiq, MsgBoxStyle.YesNo, FG04A.fis)
        If answer = CInt(MsgBoxResult.Yes) Then
            Try
                If TableList.SelectedItem() <> "" Or TableList.SelectedItem() <> Nothing Then
                    Dim tableName As String = TableList.SelectedItem.ToString()
                    ' The command text is FG04A.fiu followed directly by the selected name, run on
                    ' cnMain.
                    Dim command As New System.Data.OleDb.OleDbCommand(FG04A.fiu & tableName, cnMain)
                    command.ExecuteNonQuery()
                    ' The four restrictions are catalog, schema, table name and table type. The
                    ' first three are left Nothing so they do not filter, and only the type in
                    ' FG04A.fiw is kept.
                    Dim restrictions(3) As String
                    restrictions(0) = Nothing
                    restrictions(1) = Nothing
                    restrictions(2) = Nothing
                    restrictions(3) = FG04A.fiw
                    dtTables = cnMain.GetSchema(FG04A.fiy, restrictions)
                    TableList.Items.Clear()
                    ' TableList is rebuilt from the fresh schema. It shows only names in column 2
                    ' that contain FG04A.B57AA.
                    For C61A0 = 0 To dtTables.Rows.Count - 1
                        If dtTables.Rows(C61A0).Item(2).ToString().Contains(FG04A.B57AA) Then
                            TableList.Items.Add(dtTables.Rows(C61A0).Item(2).ToString())
                        End If
                    Next
                    ' The register lists are emptied because the dropped table may be the one they
                    ' were showing.
                    fwc.Items.Clear() : fue.Items.Clear() : fwh.Items.Clear() : fwf.Items.Clear() : fwi.Items.Clear()
                    fsp.BackColor = Color.LightGray : fsp.Text = FG04A.C57AA : frv.Text = FG04A.fja
                Else
                    ' With no table selected, nothing is executed and a yellow notice is shown.
                    frv.BackColor = Color.LightYellow
                    frv.Text = FG04A.fjc
                End If
            Catch ex As Exception
                frv.BackColor = Color.LightYellow : frv.Text = FG04A.fje & ex.ToString()
            End Try
            ' Returning here means the FG04A.fjg message appears only when the answer was not Yes.
            Exit Sub
        End If
        frv.Text = FG04A.fjg
    End Sub

    Private Sub IdList_MouseUp(ByVal e As Object, ByVal o As System.Windows.Forms.MouseEventArgs) Handles fue.MouseUp
        If o.Button = Windows.Forms.MouseButtons.Right Then
            ' Right-click opens RegisterMenu at the pointer, in the list's own coordinates.
            RegisterMenu.Show(fue, o.Location())
        Else

        End If
    End Sub

    ''' <summary>
    ''' Selecting a row in fue moves fwc, fwh, fwf, fwi and fwt to the same index. If a list is too
    ''' short, the setter throws and the notice in FG04A.fji appears; lists set before the failing
    ''' one keep the new index.
    ''' </summary>
    Private Sub IdList_SelectedIndexChanged(ByVal e As Object, ByVal o As System.EventArgs) Handles fue.SelectedIndexChanged
        Try
            fwc.SelectedIndex() = fue.SelectedIndex()
            fwh.SelectedIndex() = fue.SelectedIndex()
            fwf.SelectedIndex() = fue.SelectedIndex()
            fwi.SelectedIndex() = fue.SelectedIndex()
            fwt.SelectedIndex() = fue.SelectedIndex()
        Catch stex As Exception
            frv.BackColor = Color.LightYellow : frv.Text = FG04A.fji
        End Try
    End Sub

    ''' <summary>
    ''' Draws each total in fwc with a colour by sign: Tomato for below zero, SpringGreen for above
    ''' zero, and Black for zero. For example, an item of -5 is drawn in Tomato.
    ''' </summary>
    Private Sub TotalList_DrawItem(ByVal e As Object, ByVal o As System.Windows.Forms.DrawItemEventArgs) Handles fwc.DrawItem
        frv.BackColor = Color.White
        Try
            Dim textBrush As System.Drawing.Brush
            fwc.DrawMode = Windows.Forms.DrawMode.OwnerDrawFixed
            o.DrawBackground()
            ' Index is -1 when there is no item to draw, so only the background is painted.
            If o.Index > -1 Then
                ' The item is compared to 0 with late binding, so non-numeric item text throws
                ' into the Catch.
                If (fwc.Items(o.Index)) < 0 Then
                    textBrush = System.Drawing.Brushes.Tomato
                ElseIf (fwc.Items(o.Index)) > 0 Then
                    textBrush = System.Drawing.Brushes.SpringGreen
                Else
                    textBrush = System.Drawing.Brushes.Black
                End If
                o.Graphics.DrawString(fwc.Items(o.Index), o.Font, textBrush, New System.Drawing.RectangleF(o.Bounds.X, o.Bounds.Y, o.Bounds.Width, o.Bounds.Height))
                o.DrawFocusRectangle()
            End If
        Catch ex As Exception
            frv.BackColor = Color.LightYellow : frv.Text = FG04A.fjk & ex.ToString()
        End Try
    End Sub

    Private Sub TotalList_MouseUp(ByVal e As Object, ByVal o As System.Windows.Forms.MouseEventArgs) Handles fwc.MouseUp
        If o.Button = Windows.Forms.MouseButtons.Right Then
            RegisterMenu.Show(fwc, o.Location())
        End If
    End Sub

    ''' <summary>
    ''' Same index sync as for fue, driven here by fwc.
    ''' </summary>
    Private Sub TotalList_SelectedIndexChanged(ByVal e As Object, ByVal o As System.EventArgs) Handles fwc.SelectedIndexChanged
        Try
            fue.SelectedIndex() = fwc.SelectedIndex()
            fwh.SelectedIndex() = fwc.SelectedIndex()
            fwf.SelectedIndex() = fwc.SelectedIndex()
            fwi.SelectedIndex() = fwc.SelectedIndex()
            fwt.SelectedIndex() = fwc.SelectedIndex()
        Catch stex As Exception
            frv.BackColor = Color.LightYellow : frv.Text = FG04A.fjm
        End Try
    End Sub

    Private Sub DueList_MouseUp(ByVal e As Object, ByVal o As System.Windows.Forms.MouseEventArgs) Handles fwi.MouseUp
        If o.Button = Windows.Forms.MouseButtons.Right Then
            RegisterMenu.Show(fwi, o.Location())
        End If
    End Sub

    ''' <summary>
    ''' Driven by fwi, it copies the selection to the other five lists.
    ''' </summary>
    Private Sub DueList_SelectedIndexChanged(ByVal e As Object, ByVal o As System.EventArgs) Handles fwi.SelectedIndexChanged
        Try
            fue.SelectedIndex() = fwi.SelectedIndex()
            fwh.SelectedIndex() = fwi.SelectedIndex()
            fwf.SelectedIndex() = fwi.SelectedIndex()
            fwc.SelectedIndex() = fwi.SelectedIndex()
            fwt.SelectedIndex() = fwi.SelectedIndex()
        Catch stex As Exception
            frv.BackColor = Color.LightYellow : frv.Text = FG04A.fjo
        End Try
    End Sub

    Private Sub DateList_MouseUp(ByVal e As Object, ByVal o As System.Windows.Forms.MouseEventArgs) Handles fwh.MouseUp
        If o.Button = Windows.Forms.MouseButtons.Right Then
            RegisterMenu.Show(fwh, o.Location())
        End If
    End Sub

    ''' <summary>
    ''' Driven by fwh, it applies the same sync to the other lists.
    ''' </summary>
    Private Sub DateList_SelectedIndexChanged(ByVal e As Object, ByVal o As System.EventArgs) Handles fwh.SelectedIndexChanged
        Try
            fue.SelectedIndex() = fwh.SelectedIndex()
            fwh.SelectedIndex() = fwh.SelectedIndex()
            fwf.SelectedIndex() = fwh.SelectedIndex()
            fwi.SelectedIndex() = fwh.SelectedIndex()
            fwc.SelectedIndex() = fwh.SelectedIndex()
            fwt.SelectedIndex() = fwh.SelectedIndex()
        Catch stex As Exception
            frv.BackColor = Color.LightYellow : frv.Text = FG04A.fjq
        End Try
    End Sub

    Private Sub DescriptionList_MouseUp(ByVal e As Object, ByVal o As System.Windows.Forms.MouseEventArgs) Handles fwf.MouseUp
        If o.Button = Windows.Forms.MouseButtons.Right Then
            RegisterMenu.Show(fwf, o.Location())
        End If
    End Sub

    ''' <summary>
    ''' Driven by fwf, it keeps all six lists on one row.
    ''' </summary>
    Private Sub DescriptionList_SelectedIndexChanged(ByVal e As Object, ByVal o As System.EventArgs) Handles fwf.SelectedIndexChanged
        Try
            fue.SelectedIndex() = fwf.SelectedIndex()
            fwh.SelectedIndex() = fwf.SelectedIndex()
            fwi.SelectedIndex() = fwf.SelectedIndex()
            fwc.SelectedIndex() = fwf.SelectedIndex()
            fwt.SelectedIndex() = fwf.SelectedIndex()
        Catch stex As Exception
            frv.BackColor = Color.LightYellow : frv.Text = FG04A.fjs
        End Try
    End Sub

    ''' <summary>
    ''' A double-click passes its own arguments straight to OpenTable_Click, so it does the same as
    ''' that handler.
    ''' </summary>
    Private Sub TableList_MouseDoubleClick(ByVal e As Object, ByVal o As System.Windows.Forms.MouseEventArgs) Handles TableList.MouseDoubleClick
        OpenTable_Click(e, o)
    End Sub

    Private Sub TableList_MouseUp(ByVal e As Object, ByVal o As System.Windows.Forms.MouseEventArgs) Handles TableList.MouseUp
        If o.Button = Windows.Forms.MouseButtons.Right Then
            ' The table list uses TableMenu, not the RegisterMenu used by the register lists.
            TableMenu.Show(TableList, o.Location())
        Else

        End If
    End Sub

    ''' <summary>
    ''' Like the other window openers, each click creates a new Stocks window.
    ''' </summary>
    Private Sub ShowStocks_Click(ByVal e As Object, ByVal o As System.EventArgs) Handles fwo.Click
        Dim stocks As New WindowsApplication1.Stocks
        stocks.Show()
    End Sub

    ''' <summary>
    ''' Right-clicking the group box opens the same RegisterMenu as the lists inside it.
    ''' </summary>
    Private Sub RegisterGroup_MouseUp(ByVal e As Object, ByVal o As System.Windows.Forms.MouseEventArgs) Handles RegisterGroup.MouseUp
        If o.Button = Windows.Forms.MouseButtons.Right Then
            RegisterMenu.Show(RegisterGroup, o.Location())
        End If
    End Sub

    ''' <summary>
    ''' The tables group shares TableMenu with TableList.
    ''' </summary>
    Private Sub TablesGroup_MouseUp(ByVal e As Object, ByVal o As System.Windows.Forms.MouseEventArgs) Handles TablesGroup.MouseUp
        If o.Button = Windows.Forms.MouseButtons.Right Then
            TableMenu.Show(TablesGroup, o.Location())
        End If
    End Sub

    Private Sub StatusGroup_MouseUp(ByVal e As Object, ByVal o As System.Windows.Forms.MouseEventArgs) Handles StatusGroup.MouseUp
        If o.Button = Windows.Forms.MouseButtons.Right Then
            ' StatusGroup and EntryGroup share FormMenu.
            FormMenu.Show(StatusGroup, o.Location())
        End If
    End Sub

    ''' <summary>
    ''' Both form groups open FormMenu at the pointer.
    ''' </summary>
    Private Sub EntryGroup_MouseUp(ByVal e As Object, ByVal o As System.Windows.Forms.MouseEventArgs) Handles EntryGroup.MouseUp
        If o.Button = Windows.Forms.MouseButtons.Right Then
            FormMenu.Show(EntryGroup, o.Location())
        End If
    End Sub

End Class
