' Event handlers for the register form: three searches, entry deletion, printing, help, options
' and amount conversion. The three searches share one pattern. They clear the six parallel lists,
' pick an amount column and symbol from DefaultCurrency, and join each row's fields of
' CurrentTable in CurrentData into one text. Each matching row then adds one item to every list at
' the same index, and the seven balance boxes are recomputed from fsp and the rate boxes.
' DeleteEntry removes the row whose id is selected in fue through CurrentAdapter on cnMain, then
' reloads with FillRegister. Most handlers report their outcome in frv: white for success, light
' yellow with the exception text for failure.
Imports System.Data.OleDb

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True only while PrintRegister's print dialog is open; other code can read it to tell a print
    ''' run apart.
    ''' </summary>
    Public PrintReport As Boolean

    ''' <summary>
    ''' Filters the register to rows whose joined text contains the item chosen in
    ''' SearchSelectionList, ignoring case.
    ''' </summary>
    Private Sub SearchBySelection(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchSelectionButton.Click
        Me.frv.BackColor = Color.White
        Dim amountColumn As Integer
        Dim descriptionText As String = ""

        amountColumn = 9
        Dim currencySymbol As String
        Dim rowText As String = ""
        Me.frv.BackColor = Color.White

        Try

            ' In Visual Basic, a String compared with = Nothing is also true for "", so an empty
            ' table name stops the search too.
            If CurrentTable = Nothing Then Return

            Dim searchText As String = CStr(Me.SearchSelectionList.SelectedItem)
            ' With nothing chosen there is nothing to search for, and the lists stay as they are.
            If searchText Is Nothing Then Return

            ' These lists are parallel: item i of each one describes the same matching row, so all
            ' six must be cleared together.
            Me.fwc.Items.Clear()
            Me.fue.Items.Clear()
            Me.fwh.Items.Clear()
            Me.fwf.Items.Clear()
            Me.fwi.Items.Clear()
            Me.fwt.Items.Clear()

            For C61A0 = 0 To (Me.CurrentData.Tables(Me.CurrentTable).Rows.Count - 1)
                ' DefaultCurrency is the same for every row, so each row gets the same choice. For
                ' example, a DefaultCurrency equal to FG04A.dtq reads column 5 with "$". Any value
                ' matching no case falls back to column 9.
                Select Case DefaultCurrency
                    Case FG04A.B54AA : amountColumn = 3 : currencySymbol = FG04A.C54AA
                    Case FG04A.dtm : amountColumn = 4 : currencySymbol = FG04A.dto
                    Case FG04A.dtq : amountColumn = 5 : currencySymbol = "$"
                    Case FG04A.dts : amountColumn = 6 : currencySymbol = "$"
                    Case FG04A.dtu : amountColumn = 7 : currencySymbol = FG04A.dtw
                    Case FG04A.dty : amountColumn = 8 : currencySymbol = "$"
                    Case FG04A.dua : amountColumn = 9 : currencySymbol = "$"
                    Case Else : amountColumn = 9 : currencySymbol = "$"
                End Select

                ' Columns 0, 1 and 2 and the symbol-prefixed amount are joined into one string, so
                ' a search can hit the id, column 1, the description or the shown amount. For
                ' instance "$" followed by an amount of 12.5 gives "$12.5".
                rowText = Me.CurrentData.Tables(CurrentTable).Rows(C61A0).Item(0) & FG04A.duc & Me.CurrentData.Tables(CurrentTable).Rows(C61A0).Item(1) & FG04A.due _
                & Me.CurrentData.Tables(CurrentTable).Rows(C61A0).Item(2) & FG04A.B64AA & currencySymbol & Me.CurrentData.Tables(CurrentTable).Rows(C61A0).Item(amountColumn)

                ' Lowering both sides makes the match case-insensitive.
                If rowText.ToLower.Contains(searchText.ToLower) Then

                    ' Only matching rows reach here, and each one adds exactly one item to every
                    ' list, which keeps the lists index-aligned.
                    Me.fue.Items.Add(Me.CurrentData.Tables(CurrentTable).Rows(C61A0).Item(0))
                    Me.fwh.Items.Add(Me.CurrentData.Tables(CurrentTable).Rows(C61A0).Item(1))
                    With Me
                        ' A description containing the marker FG04A.C64AA loses the 10 characters
                        ' starting at its last underscore. For example, "Rent_abcdefghi" has its
                        ' last underscore at 4 and becomes "Rent". At least 10 characters must
                        ' follow from that underscore, or Remove throws and the catch reports it.
                        If .CurrentData.Tables(Me.CurrentTable).Rows(C61A0).Item(2).ToString.Contains(FG04A.C64AA) Then
                            descriptionText = .CurrentData.Tables(Me.CurrentTable).Rows(C61A0).Item(2).ToString.Remove( _
                                           .CurrentData.Tables(Me.CurrentTable).Rows(C61A0).Item(2).ToString.LastIndexOf("_"), 10)
                            ' fwt shows "X" for a marked description and a blank otherwise, at the
                            ' same index as the trimmed text in fwf.
                            .fwt.Items.Add("X")
                        Else
                            .fwt.Items.Add(" ")
                            descriptionText = .CurrentData.Tables(Me.CurrentTable).Rows(C61A0).Item(2)
                        End If
                        .fwf.Items.Add(descriptionText)

                    End With
                    Me.fwi.Items.Add(currencySymbol & Me.CurrentData.Tables(Me.CurrentTable).Rows(C61A0).Item(amountColumn))
                    ' fwc gets a 0 per match so its count stays equal to the other lists.
                    Me.fwc.Items.Add(0)

                End If
            Next

            ' Each balance is fsp times one rate box, for example 100 * 0.9 = 90. An empty or
            ' non-numeric box makes CDbl throw, so the catch shows the error even though the lists
            ' are already filled.
            Me.EURBalance.Text = CDbl(Me.fsp.Text) * CDbl(Me.fuj.Text)
            Me.GBPBalance.Text = CDbl(Me.fsp.Text) * CDbl(Me.ful.Text)

            Me.CADBalance.Text = CDbl(Me.fsp.Text) * CDbl(Me.fun.Text)
            Me.AUDBalance.Text = CDbl(Me.fsp.Text) * CDbl(Me.fup.Text)
            Me.JPYBalance.Text = CDbl(Me.fsp.Text) * CDbl(Me.fur.Text)

            Me.MXNBalance.Text = CDbl(Me.fsp.Text) * CDbl(Me.fut.Text)
            Me.USDBalance.Text = CDbl(Me.fsp.Text) * CDbl(Me.fuv.Text)

            ' Set only after the loop and all seven balances finish without an exception.
            Me.frv.Text = FG04A.dug

        Catch ex As Exception
            ' The lists keep whatever rows were added before the failure.
            Me.frv.BackColor = Color.LightYellow
            Me.frv.Text = FG04A.dui & ex.ToString

        End Try
    End Sub

    ''' <summary>
    ''' Same filtering as SearchBySelection, using SearchTextBox instead. An empty box matches every
    ''' row, since any string contains "".
    ''' </summary>
    Private Sub SearchByText(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchTextButton.Click
        Dim amountColumn As Integer = 9
        Dim descriptionText As String = ""

        Dim currencySymbol As String
        Dim rowText As String = ""
        Me.frv.BackColor = Color.White

        Try

            If CurrentTable = Nothing Then Return

            Dim searchText As String = Me.SearchTextBox.Text

            Me.fwc.Items.Clear()
            Me.fue.Items.Clear()
            Me.fwh.Items.Clear()
            Me.fwf.Items.Clear()
            Me.fwi.Items.Clear()
            Me.fwt.Items.Clear()

            For C61A0 = 0 To (Me.CurrentData.Tables(Me.CurrentTable).Rows.Count - 1)
                Select Case DefaultCurrency
                    Case FG04A.duk : amountColumn = 3 : currencySymbol = FG04A.dum
                    Case FG04A.duo : amountColumn = 4 : currencySymbol = FG04A.duq
                    Case FG04A.dus : amountColumn = 5 : currencySymbol = "$"
                    Case FG04A.duu : amountColumn = 6 : currencySymbol = "$"
                    Case FG04A.duw : amountColumn = 7 : currencySymbol = FG04A.duy
                    Case FG04A.B74AA : amountColumn = 8 : currencySymbol = "$"
                    Case FG04A.C74AA : amountColumn = 9 : currencySymbol = "$"
                    Case Else : amountColumn = 9 : currencySymbol = "$"
                End Select

                rowText = Me.CurrentData.Tables(CurrentTable).Rows(C61A0).Item(0) & FG04A.dva & Me.CurrentData.Tables(CurrentTable).Rows(C61A0).Item(1) & FG04A.dvc _
                & Me.CurrentData.Tables(CurrentTable).Rows(C61A0).Item(2) & FG04A.dve & currencySymbol & Me.CurrentData.Tables(CurrentTable).Rows(C61A0).Item(amountColumn)

                ' Lowering both sides makes the match case-insensitive.
                If rowText.ToLower.Contains(searchText.ToLower) Then

                    Me.fue.Items.Add(Me.CurrentData.Tables(CurrentTable).Rows(C61A0).Item(0))
                    Me.fwh.Items.Add(Me.CurrentData.Tables(CurrentTable).Rows(C61A0).Item(1))
                    With Me
                        If .CurrentData.Tables(Me.CurrentTable).Rows(C61A0).Item(2).ToString.Contains(FG04A.dvg) Then
                            descriptionText = .CurrentData.Tables(Me.CurrentTable).Rows(C61A0).Item(2).ToString.Remove( _
                                           .CurrentData.Tables(Me.CurrentTable).Rows(C61A0).Item(2).ToString.LastIndexOf("_"), 10)
                            .fwt.Items.Add("X")
                        Else
                            .fwt.Items.Add(" ")
                            descriptionText = .CurrentData.Tables(Me.CurrentTable).Rows(C61A0).Item(2)
                        End If
                        .fwf.Items.Add(descriptionText)

                    End With
                    Me.fwi.Items.Add(currencySymbol & Me.CurrentData.Tables(Me.CurrentTable).Rows(C61A0).Item(amountColumn))
                    Me.fwc.Items.Add(0)

                End If
            Next

            Me.EURBalance.Text = CDbl(Me.fsp.Text) * CDbl(Me.fuj.Text)
            Me.GBPBalance.Text = CDbl(Me.fsp.Text) * CDbl(Me.ful.Text)

            Me.CADBalance.Text = CDbl(Me.fsp.Text) * CDbl(Me.fun.Text)
            Me.AUDBalance.Text = CDbl(Me.fsp.Text) * CDbl(Me.fup.Text)
            Me.JPYBalance.Text = CDbl(Me.fsp.Text) * CDbl(Me.fur.Text)

            Me.MXNBalance.Text = CDbl(Me.fsp.Text) * CDbl(Me.fut.Text)
            Me.USDBalance.Text = CDbl(Me.fsp.Text) * CDbl(Me.fuv.Text)

            Me.frv.Text = FG04A.dvi

        Catch ex As Exception
            Me.frv.BackColor = Color.LightYellow
            Me.frv.Text = FG04A.dvk & ex.ToString

        End Try
    End Sub

    ''' <summary>
    ''' Runs on every change of EntryDate. Unlike the other searches, success sets no status text.
    ''' </summary>
    Private Sub SearchByValue(ByVal sender As Object, ByVal e As System.EventArgs) Handles EntryDate.ValueChanged

        ' Same filtering as the other searches, keyed on the date chosen in EntryDate.
        Me.frv.BackColor = Color.White

        Try

            If CurrentTable = Nothing Then Return

            Dim descriptionText As String = ""
            Dim amountColumn As Integer = 9
            Dim currencySymbol As String

            Dim rowText As String = ""
            ' The Date is turned into text by Visual Basic's usual Date-to-String rules for the
            ' current culture. A row matches only when its joined text contains that exact text.
            Dim searchValue As String = Me.EntryDate.Value

            Me.fwc.Items.Clear()
            Me.fue.Items.Clear()
            Me.fwh.Items.Clear()
            Me.fwf.Items.Clear()
            Me.fwi.Items.Clear()
            Me.fwt.Items.Clear()

            For C61A0 = 0 To (Me.CurrentData.Tables(Me.CurrentTable).Rows.Count - 1)
                Select Case DefaultCurrency
                    Case FG04A.dvm : amountColumn = 3 : currencySymbol = FG04A.dvo
                    Case FG04A.dvq : amountColumn = 4 : currencySymbol = FG04A.dvs
                    Case FG04A.B84AA : amountColumn = 5 : currencySymbol = "$"
                    Case FG04A.C84AA : amountColumn = 6 : currencySymbol = "$"
                    Case FG04A.dvu : amountColumn = 7 : currencySymbol = FG04A.dvw
                    Case FG04A.dvy : amountColumn = 8 : currencySymbol = "$"
                    Case FG04A.dwa : amountColumn = 9 : currencySymbol = "$"
                    Case Else : amountColumn = 9 : currencySymbol = "$"
                End Select

                rowText = Me.CurrentData.Tables(CurrentTable).Rows(C61A0).Item(0) & FG04A.dwc & Me.CurrentData.Tables(CurrentTable).Rows(C61A0).Item(1) & FG04A.dwe _
                & Me.CurrentData.Tables(CurrentTable).Rows(C61A0).Item(2) & FG04A.dwg & currencySymbol & Me.CurrentData.Tables(CurrentTable).Rows(C61A0).Item(amountColumn)

                ' Only rowText is lowered here. The date text is used as produced.
                If rowText.ToLower.Contains(searchValue) Then

                    Me.fue.Items.Add(Me.CurrentData.Tables(CurrentTable).Rows(C61A0).Item(0))
                    Me.fwh.Items.Add(Me.CurrentData.Tables(CurrentTable).Rows(C61A0).Item(1))
                    With Me
                        If .CurrentData.Tables(Me.CurrentTable).Rows(C61A0).Item(2).ToString.Contains(FG04A.dwi) Then
                            descriptionText = .CurrentData.Tables(Me.CurrentTable).Rows(C61A0).Item(2).ToString.Remove( _
                                           .CurrentData.Tables(Me.CurrentTable).Rows(C61A0).Item(2).ToString.LastIndexOf("_"), 10)
                            .fwt.Items.Add("X")
                        Else
                            .fwt.Items.Add(" ")
                            descriptionText = .CurrentData.Tables(Me.CurrentTable).Rows(C61A0).Item(2)
                        End If
                        .fwf.Items.Add(descriptionText)

                    End With
                    Me.fwi.Items.Add(currencySymbol & Me.CurrentData.Tables(Me.CurrentTable).Rows(C61A0).Item(amountColumn))
                    Me.fwc.Items.Add(0)

                End If
            Next

            Me.EURBalance.Text = CDbl(Me.fsp.Text) * CDbl(Me.fuj.Text)
            Me.GBPBalance.Text = CDbl(Me.fsp.Text) * CDbl(Me.ful.Text)

            Me.CADBalance.Text = CDbl(Me.fsp.Text) * CDbl(Me.fun.Text)
            Me.AUDBalance.Text = CDbl(Me.fsp.Text) * CDbl(Me.fup.Text)
            Me.JPYBalance.Text = CDbl(Me.fsp.Text) * CDbl(Me.fur.Text)

            Me.MXNBalance.Text = CDbl(Me.fsp.Text) * CDbl(Me.fut.Text)
            Me.USDBalance.Text = CDbl(Me.fsp.Text) * CDbl(Me.fuv.Text)

        Catch ex As Exception
            Me.frv.BackColor = Color.LightYellow
            Me.frv.Text = FG04A.dwk & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' ShowDialog is modal, so this handler returns only after OptionsForm closes.
    ''' </summary>
    Private Sub ShowOptions(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftk.Click, ftv.Click
        OptionsForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' After a Yes answer, deletes the one row whose column 0 equals the id selected in fue, both
    ''' from CurrentData and from the database. It then rebuilds the register.
    ''' </summary>
    Private Sub DeleteEntry(ByVal sender As Object, ByVal e As System.EventArgs) Handles fta.Click, ftu.Click, fwn.Click
        Me.frv.BackColor = Color.White
        Dim deleted As Boolean = False
        Dim entryId As Integer

        Me.frv.BackColor = Color.White

        Try

            If CurrentTable = Nothing Then Return

            Dim message As String = FG04A.dwm
            Dim title As String = FG04A.B94AA
            Dim style As MsgBoxStyle = MsgBoxStyle.YesNo
            ' The answer is compared with MsgBoxResult.Yes. Any other answer skips the deletion.
            Dim response As Long = MsgBox(message, style, title)

            If response = MsgBoxResult.Yes Then

                ' The selection is read before the lists are cleared, because clearing fue drops
                ' its selected item.
                Dim selectedId As String = CStr(Me.fue.SelectedItem)

                Me.fwc.Items.Clear()
                Me.fue.Items.Clear()
                Me.fwh.Items.Clear()
                Me.fwf.Items.Clear()
                Me.fwi.Items.Clear()

                ' The comparison is on text: column 0 as a string against the selected item's
                ' string.
                For C61A0 = 0 To (Me.CurrentData.Tables(Me.CurrentTable).Rows.Count - 1)

                    If Me.CurrentData.Tables(CurrentTable).Rows(C61A0).Item(0).ToString = selectedId Then

                        deleted = True
                        'deletes the row from the table within the dataset and the database if the row is selected only

                        entryId = CInt(Me.CurrentData.Tables(CurrentTable).Rows(C61A0).Item(0))
                        ' Delete only marks the row. The adapter's Update below is what sends it
                        ' to the database.
                        Me.CurrentData.Tables(CurrentTable).Rows(C61A0).Delete()

                        Dim deleteCommand As New OleDbCommand
                        ' The table name is joined into the text, and the id goes in through the
                        ' single "?" placeholder.
                        deleteCommand.CommandText = FG04A.dxi & CurrentTable & FG04A.dxk & "?)"
                        ' OleDb binds parameters by position, so this value fills the one "?"
                        ' whatever name it is given.
                        deleteCommand.Parameters.AddWithValue("@id", entryId)
                        deleteCommand.Connection = Me.cnMain
                        Me.CurrentAdapter.DeleteCommand = deleteCommand
                        ' Update sends every pending change in this table, not only this row.
                        ' It also removes the row from the table, so the loop ends here: the
                        ' ids are unique, and the fixed bound would now pass the last row.
                        Me.CurrentAdapter.Update(Me.CurrentData, Me.CurrentData.Tables(CurrentTable).TableName)
                        Exit For

                    End If

                Next

                ' deleted is still False here when no row's id matched the selection.
                If deleted = True Then
                    Me.frv.BackColor = Color.White
                    Me.frv.Text = FG04A.dxm
                Else
                    Me.frv.BackColor = Color.LightYellow
                    Me.frv.Text = FG04A.dxo

                End If

            Else
                ' Reached on a No answer. The Finally block below then sets the status again.
                Me.frv.Text = FG04A.dxq
            End If

        Catch ex As Exception
            ' A delete that failed, even after its row was found, is reported as not done.
            deleted = False
            Me.frv.BackColor = Color.LightYellow
            Me.frv.Text = FG04A.dxs & ex.ToString
        Finally
            ' Finally also runs after the early Return and after a No answer, so the register is
            ' always refilled. The status set by Try or Catch is replaced by dxu or dxw, depending
            ' on deleted.
            Me.FillRegister()
            If deleted = True Then
                Me.frv.BackColor = Color.White
                Me.frv.Text = FG04A.dxu
            Else
                Me.frv.BackColor = Color.LightYellow
                Me.frv.Text = FG04A.dxw

            End If
        End Try
    End Sub

    Private Sub ShowHelpFile(ByVal sender As Object, ByVal e As System.EventArgs) Handles fsw.Click, fuc.Click
        ' The help path is the application's startup folder joined with FG04A.dxy.
        System.Windows.Forms.Help.ShowHelp(Me, Application.StartupPath & FG04A.dxy)
    End Sub

    ''' <summary>
    ''' Opens PrintCheckbook modally, but only when a table is loaded.
    ''' </summary>
    Private Sub PrintRegister(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftg.Click, ftx.Click
        Me.frv.BackColor = Color.White
        If Me.CurrentTable = "" Or Me.CurrentTable = Nothing Then
            Me.frv.BackColor = Color.LightYellow
            Me.frv.Text = FG04A.dya
        Else

            Try
                ' ShowDialog blocks until the print form closes, so PrintReport stays True for exactly
                ' that time.
                PrintReport = True
                ' Using disposes the print form once the dialog closes.
                Using printForm As New PrintCheckbook
                printForm.ShowDialog()
                End Using
                PrintReport = False

            Catch ex As Exception
                Me.frv.BackColor = Color.LightYellow
                Me.frv.Text = FG04A.BC4AA & ex.ToString
            End Try
        End If
    End Sub

    Private Sub ConvertAmount(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConvertCurrencyBox.SelectedIndexChanged
        Me.frv.BackColor = Color.White

        Try

            ' Val turns the spin box value into a Double for the multiplication.
            Dim amount As Double = Val(Me.AmountToConvert.Value)
            ' Each case multiplies by the same rate box the searches use, e.g. 50 * 1.2 = 60,
            ' formatted with that currency's format string. A selection matching no case
            ' leaves ConvertedAmount unchanged.
            Select Case Me.ConvertCurrencyBox.Text
                Case FG04A.CC4AA
                    Me.ConvertedAmount.Text = (amount * CDbl(Me.fuj.Text)).ToString(FG04A.dyc)
                Case FG04A.dye
                    Me.ConvertedAmount.Text = (amount * CDbl(Me.ful.Text)).ToString(FG04A.dyg)
                Case FG04A.dyi
                    Me.ConvertedAmount.Text = (amount * CDbl(Me.fun.Text)).ToString(FG04A.dyk)
                Case FG04A.dym
                    Me.ConvertedAmount.Text = (amount * CDbl(Me.fup.Text)).ToString(FG04A.dyo)
                Case FG04A.dyq
                    Me.ConvertedAmount.Text = (amount * CDbl(Me.fur.Text)).ToString(FG04A.dys)
                Case FG04A.dyu
                    Me.ConvertedAmount.Text = (amount * CDbl(Me.fut.Text)).ToString(FG04A.BD4AA)
                Case FG04A.CD4AA
                    Me.ConvertedAmount.Text = (amount * CDbl(Me.fuv.Text)).ToString(FG04A.dyw)
                Case Else
                    Me.frv.BackColor = Color.LightYellow
                    ' Reached when the chosen entry matches none of the seven cases.
                    Me.frv.Text = FG04A.dyy
            End Select

        Catch ex As Exception
            ' A rate box that CDbl cannot convert lands here, and ConvertedAmount keeps its
            ' previous text.
            Me.frv.BackColor = Color.LightYellow
            Me.frv.Text = FG04A.dza & ex.ToString
        End Try
    End Sub

End Class
