Imports System.IO
Imports System.Data.OleDb

Partial Public Class Form1
  Inherits System.Windows.Forms.Form


#Region "Anotace fieldů"
  ''' <summary>
  ''' Picks the fallback rates during an import when a rate row's date differs from the entry date.
  ''' True takes the seven rate boxes fuj to fuv. False takes the first row of the rate table.
  ''' </summary>
  Private fd As Boolean
#End Region

  Private Sub AddEntry(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddEntryButton.Click

      ' VB's And evaluates all three tests. When hn is False, a table that already holds 50 or
      ' more rows refuses the entry before any other work is done.
      If CurrentData.Tables(CurrentTable).Rows.Count <> 0 And hn = False And CurrentData.Tables(CurrentTable).Rows.Count >= 50 Then
          MsgBox(FG04A.cda)
          Exit Sub
      End If

      'Zrušení výstrah
      frv.BackColor = Color.White
      frt.ForeColor = Color.Black

      ' These start on the USD rate set. Only the import path below replaces them with the set,
      ' adapter and table that match the entry's currency.
      Dim rateSet As DataSet = dsUSD
      Dim rateAdapter As OleDb.OleDbDataAdapter = adpUSD
      Dim rateTable As String = FG04A.cdc
      Dim firstKey As String = ""
      ' Kept outside the Try, so that a failure can put the column selector back (see the Catches).
      Dim savedColumn As String

    Try
      'počáteční nastavení textboxů

      EntryErrors.SetError(TableLabel, "")


      'Deklarace proměnných

      Dim itemName As String
      Dim quantity As Double
      Dim quantityText As String
      Dim category As String
      Dim newRow As DataRow


      itemName = CategoryBox.Text
      category = ""

      ' Val reads only the leading numeric part, with a period as the decimal point, and returns 0
      ' for text that is not a number. For example, "12.5kg" gives 12.5.
      quantityText = frt.Value
      quantity = Val(quantityText)

      ' Despite its name, category holds the entry date as text. A non-empty importDate is used as
      ' it is; otherwise the picker's date is converted to a string in the current culture.
      If importDate = "" Or importDate = Nothing Then
          category = EntryDate.Value
      Else
          category = importDate
      End If


        ' Duplicate check for imports. The current table is reloaded, and an entry whose item,
        ' amount and date all equal a stored row is counted in skippedCount and not added.
        If importing = True Then
            Dim found As Boolean
            Dim rowCategory As String
            Dim rowItem As String
            Dim rowAmount As String
            Dim column As Integer
            With Me
                found = False
                rowCategory = FG04A.B41AA
                rowItem = FG04A.C41AA
                rowAmount = FG04A.cde

                ' Row columns are 0 id, 1 date, 2 item, and 3 to 9 one amount per currency. An
                ' unmatched default currency falls back to column 9.
                column = 9
                .CurrentData.Clear()
                .CurrentAdapter.Fill(.CurrentData, .CurrentTable)
                Select Case .DefaultCurrency
                    Case FG04A.cdg
                        column = 3
                    Case FG04A.cdi
                        column = 4
                    Case FG04A.cdk
                        column = 5
                    Case FG04A.cdm
                        column = 6
                    Case FG04A.cdo
                        column = 7
                    Case FG04A.cdq
                        column = 8
                    Case FG04A.cds
                        column = 9
                End Select
                For C61A0 = 0 To .CurrentData.Tables(.CurrentTable).Rows.Count - 1
                    rowCategory = .CurrentData.Tables(.CurrentTable).Rows(C61A0).Item(1)
                    If .CurrentData.Tables(.CurrentTable).Rows(C61A0).Item(2).ToString.Contains(FG04A.cdu) Then
                        ' The name is cut from its last underscore for 10 characters.
                        ' "Rent_123456789" becomes "Rent". A suffix shorter than 10 characters
                        ' makes Remove throw, and the general handler takes it.
                        rowItem = .CurrentData.Tables(.CurrentTable).Rows(C61A0).Item(2).ToString.Remove(.CurrentData.Tables(.CurrentTable).Rows(C61A0).Item(2).ToString.LastIndexOf("_"), 10)
                    Else
                        rowItem = .CurrentData.Tables(.CurrentTable).Rows(C61A0).Item(2)
                    End If
                    ' The typed quantity is compared with the amount stored under the default
                    ' currency, converted from text. Only an exact numeric match counts.
                    rowAmount = .CurrentData.Tables(.CurrentTable).Rows(C61A0).Item(column)

                    If itemName = rowItem And quantity = rowAmount And rowCategory = category Then
                        found = True
                    End If
                Next
                If found = True Then
                    Me.skippedCount += 1
                    Exit Sub
                End If
            End With


        End If


        ' Saved so the default currency can be put back at the end and in the handlers.
        savedColumn = DefaultCurrency

      ' Indexes 0 to 6 are used, in the order EUR, GBP, CAD, AUD, JPY, MXN, USD, matching the
      ' balance boxes below.
      Dim amounts(7) As Double

      ' The empty-name check comes after the duplicate check, so an empty imported line can still
      ' be counted as skipped.
      If itemName = Nothing Or itemName = "" Then
          frv.BackColor = Color.LightYellow
          frv.Text = FG04A.cdw
          Exit Sub
      End If

      ' Set only after savedColumn holds a value. The handlers restore the currency only while
      ' this is True, so they never restore an unset value.
      KeepCurrency = True


      ' ExchangeRate runs under the entry's own currency. The rate boxes read below follow that
      ' call.
      DefaultCurrency = fru.Text
        Call ExchangeRate()

        If Me.importing = True Then
            ' Counted before the row is written, so a later failure still leaves it counted.
            Me.addedCount += 1
            Select Case DefaultCurrency
                Case FG04A.B51AA
                    rateSet = dsEUR
                    rateAdapter = adpEUR
                    rateTable = FG04A.C51AA
                Case FG04A.cdy
                    rateSet = dsGBP
                    rateAdapter = adpGBP
                    rateTable = FG04A.cea
                Case FG04A.cec
                    rateSet = dsCAD
                    rateAdapter = adpCAD
                    rateTable = FG04A.cee
                Case FG04A.ceg
                    rateSet = dsAUD
                    rateAdapter = adpAUD
                    rateTable = FG04A.cei
                Case FG04A.cek
                    rateSet = dsJPY
                    rateAdapter = adpJPY
                    rateTable = FG04A.cem
                Case FG04A.ceo
                    rateSet = dsMXN
                    rateAdapter = adpMXN
                    rateTable = FG04A.ceq
                Case FG04A.B61AA
                    rateSet = dsUSD
                    rateAdapter = adpUSD
                    rateTable = FG04A.C61AA
                Case Else
                    rateSet = dsUSD
                    rateAdapter = adpUSD
                    rateTable = FG04A.ces
            End Select
            ' Read before Clear. It needs the set already filled with at least one row, or this
            ' throws.
            firstKey = rateSet.Tables(rateTable).Rows(0).Item(0)
            ' Fill appends, so the Clear keeps old rows from being doubled.
            rateSet.Clear()
            rateAdapter.Fill(rateSet, rateTable)
            ' Rate rows hold the date and then EUR to USD in columns 1 to 7, as ImportCurrency
            ' creates them. Every row that does not match writes the fallback, and a later
            ' matching row overwrites it and ends the loop. With dates D1 and D2 and an entry
            ' dated D2, D1 sets the fallback and D2 replaces it. With no match, the fallback
            ' stays.
            For C61A0 = 0 To rateSet.Tables(rateTable).Rows.Count - 1

                If rateSet.Tables(rateTable).Rows(C61A0).Item(0) = category Then
                    amounts(0) = quantity * rateSet.Tables(rateTable).Rows(C61A0).Item(1)
                    amounts(1) = quantity * rateSet.Tables(rateTable).Rows(C61A0).Item(2)
                    amounts(2) = quantity * rateSet.Tables(rateTable).Rows(C61A0).Item(3)
                    amounts(3) = quantity * rateSet.Tables(rateTable).Rows(C61A0).Item(4)
                    amounts(4) = quantity * rateSet.Tables(rateTable).Rows(C61A0).Item(5)
                    amounts(5) = quantity * rateSet.Tables(rateTable).Rows(C61A0).Item(6)
                    amounts(6) = quantity * rateSet.Tables(rateTable).Rows(C61A0).Item(7)
                    Exit For
                Else
                    If fd = True Then
                        ' Each box's text is converted to Double in the current culture before
                        ' multiplying.
                        amounts(0) = quantity * fuj.Text
                        amounts(1) = quantity * ful.Text
                        amounts(2) = quantity * fun.Text
                        amounts(3) = quantity * fup.Text
                        amounts(4) = quantity * fur.Text
                        amounts(5) = quantity * fut.Text
                        amounts(6) = quantity * fuv.Text
                    Else
                        amounts(0) = quantity * rateSet.Tables(rateTable).Rows(0).Item(1)
                        amounts(1) = quantity * rateSet.Tables(rateTable).Rows(0).Item(2)
                        amounts(2) = quantity * rateSet.Tables(rateTable).Rows(0).Item(3)
                        amounts(3) = quantity * rateSet.Tables(rateTable).Rows(0).Item(4)
                        amounts(4) = quantity * rateSet.Tables(rateTable).Rows(0).Item(5)
                        amounts(5) = quantity * rateSet.Tables(rateTable).Rows(0).Item(6)
                        amounts(6) = quantity * rateSet.Tables(rateTable).Rows(0).Item(7)
                    End If
                End If
            Next
        Else
            ' Outside an import, the amounts use the rates currently shown in the boxes.
            amounts(0) = quantity * fuj.Text
            amounts(1) = quantity * ful.Text
            amounts(2) = quantity * fun.Text
            amounts(3) = quantity * fup.Text
            amounts(4) = quantity * fur.Text
            amounts(5) = quantity * fut.Text
            amounts(6) = quantity * fuv.Text
        End If

        For C61A0 = 0 To 6
            ' Math.Round rounds to even by default, so 0.125 becomes 0.12 and 0.375 becomes 0.38.
            amounts(C61A0) = Math.Round(amounts(C61A0), 2)
        Next

        ' The currency is restored before KeepCurrency is cleared. If ExchangeRate throws here,
        ' the handler restores it once more.
        DefaultCurrency = savedColumn

        Call ExchangeRate()
      KeepCurrency = False
        Dim summary As String = category & " " & itemName & " " & amounts(0) & " " & amounts(1) & " " & amounts(2) & " " & amounts(3) & " " & amounts(4) & " " & amounts(5) & " " & amounts(6) & FG04A.ceu
    newRow = CurrentData.Tables(CurrentTable).NewRow()
    newRow(FG04A.cew) = category
    newRow(FG04A.cey) = itemName
    newRow(FG04A.cfa) = CStr(amounts(0))
    newRow(FG04A.cfc) = CStr(amounts(1))
    newRow(FG04A.cfe) = CStr(amounts(2))
    newRow(FG04A.cfg) = CStr(amounts(3))
    newRow(FG04A.cfi) = CStr(amounts(4))
    newRow(FG04A.cfk) = CStr(amounts(5))
    newRow(FG04A.B71AA) = CStr(amounts(6))
    CurrentData.Tables(CurrentTable).Rows.Add(newRow)

    Dim command As New OleDb.OleDbCommand

        ' True only when the row just added is the table's first. Its id is then the row count, 1.
        ' Otherwise the id is the previous last row's id plus 1, so 41 gives 42. Because + binds
        ' tighter than &, the increment happens before the text is joined.
        If CurrentData.Tables(CurrentTable).Rows.Count - 1 <= 0 Then


            command.CommandText = FG04A.C71AA & CurrentTable & FG04A.cfm & CurrentData.Tables(CurrentTable).Rows.Count _
                            & FG04A.cfo & category & FG04A.cfq & itemName _
                            & FG04A.cfs & amounts(0) & FG04A.cfu & amounts(1) & FG04A.cfw _
                            & amounts(2) & FG04A.cfy & amounts(3) & FG04A.cga & amounts(4) _
                            & FG04A.cgc & amounts(5) & FG04A.cge & amounts(6) & FG04A.B81AA
        Else
            command.CommandText = FG04A.C81AA & CurrentTable & FG04A.cgg _
                           & CurrentData.Tables(CurrentTable).Rows(CurrentData.Tables(CurrentTable).Rows.Count - 2).Item(0) + 1 _
                           & FG04A.cgi & category & FG04A.cgk & itemName _
                           & FG04A.cgm & amounts(0) & FG04A.cgo & amounts(1) & FG04A.cgq _
                           & amounts(2) & FG04A.cgs & amounts(3) & FG04A.cgu & amounts(4) _
                           & FG04A.cgw & amounts(5) & FG04A.cgy & amounts(6) & FG04A.B91AA
        End If


    command.Connection = cnMain
    CurrentAdapter.InsertCommand = command
    ' Update sends only rows in the Added state through InsertCommand, which here is just the row
    ' added above.
    CurrentAdapter.Update(CurrentData, CurrentData.Tables(CurrentTable).TableName)

    frv.Text = FG04A.C91AA + summary

        ' FillRegister clears and reloads the table, so the register shows the row as stored.
        Call FillRegister()

    ' These overwrite the totals FillRegister just wrote. After an add, the boxes show the new
    ' entry's seven amounts.
    EURBalance.Text = amounts(0)
    GBPBalance.Text = amounts(1)
    CADBalance.Text = amounts(2)
    AUDBalance.Text = amounts(3)
    JPYBalance.Text = amounts(4)
    MXNBalance.Text = amounts(5)
    USDBalance.Text = amounts(6)


    ' The inputs are cleared only after a successful save.
    CategoryBox.Text = ""
    frt.Value = 0

    Catch nullEx As ArgumentNullException
      ' Puts the default currency and rates back if the failure happened while the entry's
      ' currency was in force.
      If KeepCurrency = True Then DefaultCurrency = savedColumn : Call ExchangeRate() : KeepCurrency = False
      frv.BackColor = Color.LightYellow
      EntryErrors.SetError(TableLabel, FG04A.cha)
      frv.Text = FG04A.chc & nullEx.ToString
    Catch fileEx As FileNotFoundException
      If KeepCurrency = True Then DefaultCurrency = savedColumn : Call ExchangeRate() : KeepCurrency = False
      frv.BackColor = Color.LightYellow
      frv.Text = FG04A.che & fileEx.ToString
    Catch ex As Exception
      If KeepCurrency = True Then DefaultCurrency = savedColumn : Call ExchangeRate() : KeepCurrency = False
      frv.BackColor = Color.LightYellow
      frv.Text = FG04A.chg & ex.ToString
    End Try


  End Sub
  ''' <summary>
  ''' Reloads the current table and rebuilds six parallel lists, one item per row each, so equal
  ''' indexes describe the same entry. It also shows a running total, the overall total coloured by
  ''' sign, and that total in each currency.
  ''' </summary>
  Private Sub FillRegister()

    Dim total As Double = 0
    Dim textColor As Color = Color.Black


    fwc.Items.Clear()
    fue.Items.Clear()
    fwh.Items.Clear()
    fwf.Items.Clear()
    fwi.Items.Clear()
    fwt.Items.Clear()
    fsp.Text = ""

    frv.BackColor = Color.White
    Try

      Dim line As String = FG04A.chi
      Dim rowId As String = FG04A.chk
      Dim category As String = FG04A.chm
      Dim item As String = FG04A.cho
      Dim amount As String = FG04A.chq
      Dim column As Integer = 9

      With Me
        .CurrentData.Clear()
        .CurrentAdapter.Fill(.CurrentData, .CurrentTable)
        .fue.Items.Clear()
        Select Case .DefaultCurrency
          Case FG04A.chs
            column = 3
          Case FG04A.BB1AA
            column = 4
          Case FG04A.CB1AA
            column = 5
          Case FG04A.chu
            column = 6
          Case FG04A.chw
            column = 7
          Case FG04A.chy
            column = 8
          Case FG04A.cia
            column = 9
          Case Else
            total += 0
        End Select
            ' Each row adds exactly one item to every list, which keeps the lists index-aligned.
            For C61A0 = 0 To .CurrentData.Tables(.CurrentTable).Rows.Count - 1


            rowId = .CurrentData.Tables(.CurrentTable).Rows(C61A0).Item(0)
            category = .CurrentData.Tables(.CurrentTable).Rows(C61A0).Item(1)
            If .CurrentData.Tables(.CurrentTable).Rows(C61A0).Item(2).ToString.Contains(FG04A.cic) Then
                item = .CurrentData.Tables(.CurrentTable).Rows(C61A0).Item(2).ToString.Remove(.CurrentData.Tables(.CurrentTable).Rows(C61A0).Item(2).ToString.LastIndexOf("_"), 10)
                ' An X marks rows whose stored name carried the suffix cut off above.
                fwt.Items.Add("X")
            Else
                fwt.Items.Add(" ")
                item = .CurrentData.Tables(.CurrentTable).Rows(C61A0).Item(2)
            End If
            amount = .CurrentData.Tables(.CurrentTable).Rows(C61A0).Item(column)

            line = rowId + FG04A.cie + category + FG04A.cig + item + FG04A.cii + B5AAA + amount

            .fue.Items.Add(rowId)
            .fwh.Items.Add(category)
            .fwf.Items.Add(item)
            .fwi.Items.Add(B5AAA + amount)
            total += .CurrentData.Tables(.CurrentTable).Rows(C61A0).Item(column)
            ' This is the balance after each row. Amounts 100, -30 and 5 show 100, 70 and 75.
            .fwc.Items.Add(total)
            Next
      End With

      If total < 0 Then
        fsp.BackColor = Color.Tomato
      ElseIf total > 0 Then
        fsp.BackColor = Color.White
      ElseIf total = 0 Then
        fsp.BackColor = Color.LightGray
      Else
        fsp.BackColor = Color.Gray
      End If

      ' "N" adds group separators and two decimals in the current culture. For example, 1234.5
      ' becomes "1,234.50" under en-US.
      fsp.Text = total.ToString("N")

      ' Added once only: each refresh takes off the one the last refresh added.
      RemoveHandler fwi.DrawItem, AddressOf DueList_DrawItem
      AddHandler fwi.DrawItem, AddressOf DueList_DrawItem

      RemoveHandler fwc.DrawItem, AddressOf TotalList_DrawItem
      AddHandler fwc.DrawItem, AddressOf TotalList_DrawItem

      ' The total is read back from its formatted text, so it is already rounded: 10.456 is
      ' multiplied as 10.46.
      EURBalance.Text = fsp.Text * fuj.Text
      GBPBalance.Text = fsp.Text * ful.Text
      CADBalance.Text = fsp.Text * fun.Text
      AUDBalance.Text = fsp.Text * fup.Text
      JPYBalance.Text = fsp.Text * fur.Text
      MXNBalance.Text = fsp.Text * fut.Text
      USDBalance.Text = fsp.Text * fuv.Text

      ' Selecting the last item scrolls each list to the newest row. On an empty table this sets
      ' -1, which leaves nothing selected.
      fwc.SelectedIndex = fwc.Items.Count - 1
      fue.SelectedIndex = fue.Items.Count - 1
      fwh.SelectedIndex = fwh.Items.Count - 1
      fwf.SelectedIndex = fwf.Items.Count - 1
      fwi.SelectedIndex = fwi.Items.Count - 1

      frv.Text = FG04A.cik


    Catch ex As Exception
      frv.BackColor = Color.LightYellow
      frv.Text = FG04A.cim + ex.ToString
    End Try
  End Sub

End Class
