' A settings dialog that reads and writes values kept on Form1. Load copies Form1's default
' currency, plus the first column of the first row of the AutoUpdate, ExchDownload and
' StockDownload tables, into the combo boxes. Changing the currency box calls Form1.ExchangeRate
' and shows any failure in txtMessages. A pick in any of the other three boxes replaces its
' table's single stored row: the old row is deleted through Form1's adapter, then the new choice
' is inserted through the same adapter over Form1.cnMain. The exit button keeps the dialog open
' while the currency box is empty.
Imports System.Data.OleDb
Public Class OptionsForm

    Public Function GetCurrency()
        ' Returns whatever the box shows, unchecked; only the exit button requires that a currency
        ' was chosen.
        Return cboExchange.Text
    End Function

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Visual Basic's = treats a Nothing string as equal to "", so both tests catch the same
        ' empty text.
        If cboExchange.Text = "" Or cboExchange.Text = Nothing Then
            MsgBox("You must select a Default Currency to Continue.")
            Exit Sub
        Else
            Me.Close()
        End If
    End Sub

    Private Sub OptionsForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub


    ''' <summary>
    ''' Load sets this text too, so exchange rates are also refreshed when the dialog opens. Any
    ''' exception is reported as a connection failure, with the full exception text. Mono raises
    ''' no TextChanged when a DropDownList's pick changes its text, so a pick calls it too.
    ''' </summary>
    Private Sub cboExchange_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboExchange.TextChanged, cboExchange.SelectedIndexChanged
        ' Resetting the colour first clears a yellow warning from an earlier failed refresh once a
        ' refresh succeeds.
        txtMessages.BackColor = Color.White
        Try
            Form1.ExchangeRate()
        Catch ex As Exception
            txtMessages.BackColor = Color.LightYellow
            txtMessages.Text = "Internet Connection Down " & vbNewLine & ex.ToString
        End Try
    End Sub

    Private Sub OptionsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cboExchange.Text = Form1.DefaultCurrency

        ' Each table is read as holding one setting, so only the first row's first column is
        ' shown. An empty table leaves the box as designed.
        If Form1.AutoUpdateDB.Tables("AutoUpdate").Rows.Count > 0 Then
            ComboBox1.Text = Form1.AutoUpdateDB.Tables("AutoUpdate").Rows(0)(0).ToString
        End If

        If Form1.ExchangeDB.Tables("ExchDownload").Rows.Count > 0 Then
            ComboBox2.Text = Form1.ExchangeDB.Tables("ExchDownload").Rows(0)(0).ToString
        End If

        If Form1.StockDB.Tables("StockDownload").Rows.Count > 0 Then
            ComboBox3.Text = Form1.StockDB.Tables("StockDownload").Rows(0)(0).ToString
        End If

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim AutoUpdate As String
        ' The new pick is captured before any table change, so the delete below cannot disturb it.
        AutoUpdate = ComboBox1.SelectedItem.ToString

        'Delete AutoUpdate Table
        Dim DeleteCommand As OleDbCommand = New OleDbCommand
        If Form1.AutoUpdateDB.Tables("AutoUpdate").Rows.Count > 0 Then
            Dim strAutoUpdate As String
            strAutoUpdate = Form1.AutoUpdateDB.Tables("AutoUpdate").Rows(0)(0).ToString
            ' Delete only marks the row Deleted. The Update below sends it as a DELETE through the
            ' command assigned just before, so that assignment must come first.
            Form1.AutoUpdateDB.Tables("AutoUpdate").Rows(0).Delete()

            ' OleDb binds ? placeholders by position, so the parameter name is only a label.
            DeleteCommand.CommandText = "DELETE FROM AutoUpdate WHERE AutoUpdateRow = ?"
            DeleteCommand.Parameters.AddWithValue("AutoUpdateRow", strAutoUpdate)
            DeleteCommand.Connection = Form1.cnMain
            Form1.AutoUpdateAdapter.DeleteCommand = DeleteCommand
            Form1.AutoUpdateAdapter.Update(Form1.AutoUpdateDB, "AutoUpdate")
        End If

        ' The first Update has already accepted and removed the deleted row, so the next Update
        ' sends only this Added row. For example, stored A and new pick B give DELETE ... WHERE
        ' AutoUpdateRow = A, then INSERT VALUES (B).
        Dim AutoUpdateRow As DataRow = Form1.AutoUpdateDB.Tables("AutoUpdate").NewRow
        AutoUpdateRow("AutoUpdateRow") = AutoUpdate
        Form1.AutoUpdateDB.Tables("AutoUpdate").Rows.Add(AutoUpdateRow)


        'INSERT INTO AutoUpdate
        DeleteCommand.CommandText = "INSERT INTO AutoUpdate VALUES (?)"
        ' The command object from the delete is reused, so its old parameter must be cleared or
        ' the insert would carry two values for one placeholder.
        DeleteCommand.Parameters.Clear()
        DeleteCommand.Parameters.AddWithValue("AutoUpdateRow", AutoUpdate)
        DeleteCommand.Connection = Form1.cnMain
        Form1.AutoUpdateAdapter.InsertCommand = DeleteCommand
        Form1.AutoUpdateAdapter.Update(Form1.AutoUpdateDB, "AutoUpdate")

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Dim ExchDownload As String
        ExchDownload = ComboBox2.SelectedItem.ToString

        'Delete ExchDownload Table
        Dim DeleteCommand As OleDbCommand = New OleDbCommand
        ' This is the same delete-then-insert replacement as the AutoUpdate handler, on ExchangeDB
        ' through ExchAdapter.
        If Form1.ExchangeDB.Tables("ExchDownload").Rows.Count > 0 Then
            Dim strExchDownload As String
            strExchDownload = Form1.ExchangeDB.Tables("ExchDownload").Rows(0)(0).ToString
            Form1.ExchangeDB.Tables("ExchDownload").Rows(0).Delete()

            DeleteCommand.CommandText = "DELETE FROM ExchDownload WHERE ExchDownloadRow = ?"
            DeleteCommand.Parameters.AddWithValue("ExchDownloadRow", strExchDownload)
            DeleteCommand.Connection = Form1.cnMain
            Form1.ExchAdapter.DeleteCommand = DeleteCommand
            Form1.ExchAdapter.Update(Form1.ExchangeDB, "ExchDownload")
        End If

        Dim ExchRow As DataRow = Form1.ExchangeDB.Tables("ExchDownload").NewRow
        ExchRow("ExchDownloadRow") = ExchDownload
        Form1.ExchangeDB.Tables("ExchDownload").Rows.Add(ExchRow)


        'INSERT INTO ExchDownload
        DeleteCommand.CommandText = "INSERT INTO ExchDownload VALUES (?)"
        DeleteCommand.Parameters.Clear()
        DeleteCommand.Parameters.AddWithValue("ExchDownloadRow", ExchDownload)
        DeleteCommand.Connection = Form1.cnMain
        Form1.ExchAdapter.InsertCommand = DeleteCommand
        Form1.ExchAdapter.Update(Form1.ExchangeDB, "ExchDownload")

    End Sub


    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        Dim StockDownload As String
        StockDownload = ComboBox3.SelectedItem.ToString

        'Delete StockDownload Table
        Dim DeleteCommand As OleDbCommand = New OleDbCommand
        ' This is the same pattern for StockDB through StockAdapter. When the table starts empty,
        ' only the insert runs.
        If Form1.StockDB.Tables("StockDownload").Rows.Count > 0 Then
            Dim strStockDownloadRow As String
            strStockDownloadRow = Form1.StockDB.Tables("StockDownload").Rows(0)(0).ToString
            Form1.StockDB.Tables("StockDownload").Rows(0).Delete()

            DeleteCommand.CommandText = "DELETE FROM StockDownload WHERE StockDownloadRow = ?"
            DeleteCommand.Parameters.AddWithValue("StockDownloadRow", strStockDownloadRow)
            DeleteCommand.Connection = Form1.cnMain
            Form1.StockAdapter.DeleteCommand = DeleteCommand
            Form1.StockAdapter.Update(Form1.StockDB, "StockDownload")
        End If

        Dim StockRow As DataRow = Form1.StockDB.Tables("StockDownload").NewRow
        StockRow("StockDownloadRow") = StockDownload
        Form1.StockDB.Tables("StockDownload").Rows.Add(StockRow)


        'INSERT INTO StockDownload
        DeleteCommand.CommandText = "INSERT INTO StockDownload VALUES (?)"
        DeleteCommand.Parameters.Clear()
        DeleteCommand.Parameters.AddWithValue("StockDownloadRow", StockDownload)
        DeleteCommand.Connection = Form1.cnMain
        ' Only the inserted row is pending here, so this Update issues the INSERT alone.
        Form1.StockAdapter.InsertCommand = DeleteCommand
        Form1.StockAdapter.Update(Form1.StockDB, "StockDownload")

    End Sub
End Class
