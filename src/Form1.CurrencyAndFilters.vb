' Stores the form's chosen currency in the dsCurrency table and filters the rows of the current
' data table into a set of parallel list boxes. ResetCurrency and ExchangeRate each remove row 0
' of dsCurrency, insert a row holding DefaultCurrency through adpCurrency, and then set the
' currency name box, the B5AAA symbol and the two labels. ExchangeRate also fills the seven rate
' boxes, and both call FillRegister at the end when CurrentTable holds text. The two button
' handlers scan every row of CurrentData.Tables(CurrentTable), take the amount column that
' DefaultCurrency selects, add each matching row to six lists at the same index, and multiply fsp
' by each rate box to fill the balance boxes. An error inside a Try block turns frv light yellow
' and shows the exception text.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Global Variables "
    ''' <summary>
    ''' Regular expression that UpdateInvoice2 applies to column 1 of each row. It must define the
    ''' group named by FG04A.dsy, and that group's value needs at least two characters, because the
    ''' code reads Chars(0) and Chars(1).
    ''' </summary>
    Private taxPattern As String
    ''' <summary>
    ''' Currency symbol that ResetCurrency and ExchangeRate set and show in SymbolLabel.
    ''' UpdateInvoice2 puts it in front of every amount it lists.
    ''' </summary>
    Public B5AAA As String

    ''' <summary>
    ''' When True, ExchangeRate keeps DefaultCurrency and does not ask the options form.
    ''' </summary>
    Private KeepCurrency As Boolean

    ''' <summary>
    ''' Writes DefaultCurrency back to the currency table and refreshes the name, symbol and labels.
    ''' The database steps sit outside the Try block, so an exception from them reaches the caller
    ''' and does not show in frv.
    ''' </summary>
    Private Sub ResetCurrency()

        Dim cmd As New Data.OleDb.OleDbCommand

        '1. To reset the currency settings - Deletion
        If dsCurrency.Tables(FG04A.dmc).Rows.Count > 0 Then
            ' The first column of row 0 is spliced into the delete command text, just before a
            ' closing quote.
            Dim rowdel = dsCurrency.Tables(FG04A.dme).Rows(0)(0).ToString
            ' Delete only marks the row. The Update below then runs DeleteCommand for it. Only row
            ' 0 is removed, so any further rows stay.
            dsCurrency.Tables(FG04A.dmg).Rows(0).Delete()
            cmd.CommandText = FG04A.dmi & rowdel & "'"
            cmd.Connection = cnMain
            adpCurrency.DeleteCommand = cmd
            adpCurrency.Update(dsCurrency, FG04A.dmk)
        End If
        '2. To reset the currency settings - Insertion
        Dim xrowAd = dsCurrency.Tables(FG04A.dmm).NewRow()
        xrowAd(FG04A.BF3AA) = DefaultCurrency
        dsCurrency.Tables(FG04A.CF3AA).Rows.Add(xrowAd)

        cmd.CommandText = FG04A.dmo & DefaultCurrency & FG04A.dmq
        cmd.Connection = cnMain
        adpCurrency.InsertCommand = cmd
        adpCurrency.Update(dsCurrency, FG04A.dms)

        ' Clears any error colour left by an earlier failure before the new attempt.
        frv.BackColor = Color.White

        Try
            'Set the currency name and symbol
            Select Case CurrencyStatus.Text
                Case FG04A.dmu
                    fru.Text = FG04A.dmw
                    B5AAA = FG04A.dmy
                Case FG04A.dna
                    fru.Text = FG04A.dnc
                    B5AAA = FG04A.dne
                Case FG04A.dng
                    fru.Text = FG04A.BG3AA
                    B5AAA = "$"
                Case FG04A.CG3AA
                    fru.Text = FG04A.dni
                    B5AAA = "$"
                Case FG04A.dnk
                    fru.Text = FG04A.dnm
                    B5AAA = FG04A.dno
                Case FG04A.dnq
                    fru.Text = FG04A.dns
                    B5AAA = "$"
                Case FG04A.dnu
                    fru.Text = FG04A.dnw
                    B5AAA = "$"
                ' Any currency text not listed falls back to the "$" symbol.
                Case Else
                    fru.Text = FG04A.dny
                    B5AAA = "$"
            End Select
            SymbolLabel.Text = B5AAA
            CurrencyLabel.Text = DefaultCurrency

            ' In VB a Nothing string compares equal to "", so FillRegister runs only when CurrentTable holds text.
            If Not CurrentTable = Nothing Or Not CurrentTable = "" Then
                FillRegister()
            End If
        Catch ex As Exception
            frv.BackColor = Color.LightYellow
            frv.Text = FG04A.doa & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Picks the currency, either kept or asked from the options form, stores it the same way
    ''' ResetCurrency does, and then loads the seven exchange rates for it. Here the database steps
    ''' are inside the Try block, so their errors show in frv.
    ''' </summary>
    Public Sub ExchangeRate()

        frv.BackColor = Color.White

        Try
            ' When KeepCurrency is True, the current DefaultCurrency is kept. Otherwise the currency comes from the
            ' options form, and DefaultCurrency is then copied back from the box.
            If KeepCurrency = True Then
                CurrencyStatus.Text = DefaultCurrency
            Else
                CurrencyStatus.Text = My.Forms.OptionsForm.GetCurrency()
            End If
            DefaultCurrency = CurrencyStatus.Text

            Dim cmd As New Data.OleDb.OleDbCommand

            'Empty Prev One
            If dsCurrency.Tables(FG04A.BH3AA).Rows.Count > 0 Then
                Dim rowdel = dsCurrency.Tables(FG04A.CH3AA).Rows(0)(0).ToString
                dsCurrency.Tables(FG04A.doc).Rows(0).Delete()
                cmd.CommandText = FG04A.doe & rowdel & "'"
                cmd.Connection = cnMain
                adpCurrency.DeleteCommand = cmd
                adpCurrency.Update(dsCurrency, FG04A.dog)
            End If

            'Update new
            Dim xrowAd = dsCurrency.Tables(FG04A.doi).NewRow()
            xrowAd(FG04A.dok) = DefaultCurrency
            dsCurrency.Tables(FG04A.dom).Rows.Add(xrowAd)

            cmd.CommandText = FG04A.doo & DefaultCurrency & FG04A.doq
            cmd.Connection = cnMain
            adpCurrency.InsertCommand = cmd
            adpCurrency.Update(dsCurrency, FG04A.dos)

            'Set the currency name and symbol
            Select Case CurrencyStatus.Text
                Case FG04A.dou
                    fru.Text = FG04A.BA4AA
                    B5AAA = FG04A.CA4AA
                Case FG04A.dow
                    fru.Text = FG04A.doy
                    B5AAA = FG04A.dpa
                Case FG04A.dpc
                    fru.Text = FG04A.dpe
                    B5AAA = "$"
                Case FG04A.dpg
                    fru.Text = FG04A.dpi
                    B5AAA = "$"
                Case FG04A.dpk
                    fru.Text = FG04A.dpm
                    B5AAA = FG04A.dpo
                Case FG04A.B04AA
                    fru.Text = FG04A.C04AA
                    B5AAA = "$"
                Case FG04A.dpq
                    fru.Text = FG04A.dps
                    B5AAA = "$"
                Case Else
                    fru.Text = FG04A.dpu
                    B5AAA = "$"
            End Select
            SymbolLabel.Text = B5AAA
            CurrencyLabel.Text = DefaultCurrency

            'Set the rates of the chosen currency
            Select Case DefaultCurrency
                Case FG04A.dpw
                    fuj.Text = gs(0)
                    ful.Text = gs(1)
                    fun.Text = gs(2)
                    fup.Text = gs(3)
                    fur.Text = gs(4)
                    fut.Text = gs(5)
                    fuv.Text = gs(6)
                Case FG04A.dpy
                    fuj.Text = gt(0)
                    ful.Text = gt(1)
                    fun.Text = gt(2)
                    fup.Text = gt(3)
                    fur.Text = gt(4)
                    fut.Text = gt(5)
                    fuv.Text = gt(6)
                Case FG04A.dqa
                    fuj.Text = B2AAA(0)
                    ful.Text = B2AAA(1)
                    fun.Text = B2AAA(2)
                    fup.Text = B2AAA(3)
                    fur.Text = B2AAA(4)
                    fut.Text = B2AAA(5)
                    fuv.Text = B2AAA(6)
                Case FG04A.dqc
                    fuj.Text = gu(0)
                    ful.Text = gu(1)
                    fun.Text = gu(2)
                    fup.Text = gu(3)
                    fur.Text = gu(4)
                    fut.Text = gu(5)
                    fuv.Text = gu(6)
                Case FG04A.dqe
                    fuj.Text = gv(0)
                    ful.Text = gv(1)
                    fun.Text = gv(2)
                    fup.Text = gv(3)
                    fur.Text = gv(4)
                    fut.Text = gv(5)
                    fuv.Text = gv(6)
                Case FG04A.dqg
                    fuj.Text = gw(0)
                    ful.Text = gw(1)
                    fun.Text = gw(2)
                    fup.Text = gw(3)
                    fur.Text = gw(4)
                    fut.Text = gw(5)
                    fuv.Text = gw(6)
                Case FG04A.dqi
                    fuj.Text = gr(0)
                    ful.Text = gr(1)
                    fun.Text = gr(2)
                    fup.Text = gr(3)
                    fur.Text = gr(4)
                    fut.Text = gr(5)
                    fuv.Text = gr(6)
                Case Else
                    ' An unknown currency sets every rate to 1, so each balance equals the fsp
                    ' amount. For example, 250 in fsp gives 250 in all seven balance boxes.
                    fuj.Text = 1
                    ful.Text = 1
                    fun.Text = 1
                    fup.Text = 1
                    fur.Text = 1
                    fut.Text = 1
                    fuv.Text = 1
            End Select

            ' FillRegister runs only after the labels, the symbol and the rate boxes have been
            ' updated.
            If Not CurrentTable = Nothing Or Not CurrentTable = "" Then
                FillRegister()
            End If
        Catch ex As Exception
            frv.BackColor = Color.LightYellow
            frv.Text = FG04A.B14AA & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Returns UserFolder typed as Object, so callers must convert it.
    ''' </summary>
    Public Function GetUserFolder() As Object
        Return UserFolder
    End Function

#End Region

#Region " UpdateInvoice "

    ''' <summary>
    ''' Lists every row of the current table whose joined text contains the item chosen in
    ''' InvoiceList, and then recomputes the balances. The six lists are cleared together and each
    ''' gets one item per matching row, so a given index refers to the same row in all of them.
    ''' </summary>
    Private Sub UpdateInvoice(ByVal sender As Object, ByVal e As EventArgs) Handles InvoiceButton.Click

        Dim col As Integer = 9
        Dim tempColBreak As String = ""
        Dim columnText As String
        Dim columnText2 As String = ""

        frv.BackColor = Color.White

        Try

            ' An empty CurrentTable compares equal to Nothing, so in that case nothing is cleared
            ' or listed and the balances are not recomputed.
            If CurrentTable <> Nothing Then

                Dim cho As String = InvoiceList.SelectedItem
                ' With nothing chosen there is nothing to search for, and the lists stay as they are.
                If cho Is Nothing Then Return

                fwc.Items.Clear()
                fue.Items.Clear()
                fwh.Items.Clear()
                fwf.Items.Clear()
                fwi.Items.Clear()
                fwt.Items.Clear()

                For C61A0 = 0 To CurrentData.Tables(CurrentTable).Rows.Count - 1

                    ' DefaultCurrency picks which row column, 3 to 9, supplies the amount and its prefix. Every
                    ' row must have at least col + 1 columns.
                    Select Case DefaultCurrency
                        Case FG04A.C14AA
                            col = 3
                            columnText = FG04A.dqk
                        Case FG04A.dqm
                            col = 4
                            columnText = FG04A.dqo
                        Case FG04A.dqq
                            col = 5
                            columnText = "$"
                        Case FG04A.dqs
                            col = 6
                            columnText = "$"
                        Case FG04A.dqu
                            col = 7
                            columnText = FG04A.dqw
                        Case FG04A.dqy
                            col = 8
                            columnText = "$"
                        Case FG04A.dra
                            col = 9
                            columnText = "$"
                        Case Else
                            col = 9
                            columnText = "$"
                    End Select

                    ' Builds the searchable text from columns 0, 1 and 2, with FG04A separators
                    ' between them, followed by the prefix and the amount from column col. A
                    ' search can therefore match on the amount as well.
                    columnText2 = CurrentData.Tables(CurrentTable).Rows(C61A0)(0) & FG04A.drc & CurrentData.Tables(CurrentTable).Rows(C61A0)(1) & FG04A.B24AA & CurrentData.Tables(CurrentTable).Rows(C61A0)(2) & FG04A.C24AA & columnText & CurrentData.Tables(CurrentTable).Rows(C61A0)(col)

                    ' The match is a case-insensitive substring test.
                    If columnText2.ToLower.Contains(cho.ToLower) Then
                        fue.Items.Add(CurrentData.Tables(CurrentTable).Rows(C61A0)(0))
                        fwh.Items.Add(CurrentData.Tables(CurrentTable).Rows(C61A0)(1))

                        With Me
                            If .CurrentData.Tables(CurrentTable).Rows(C61A0)(2).ToString.Contains(FG04A.dre) Then

                                ' Removes the 10 characters that start at the last underscore in
                                ' column 2. For example, "Report_abcdefghi" becomes "Report". If
                                ' there is no underscore, or fewer than 10 characters from it to
                                ' the end, Remove throws, and the catch below reports the error.
                                tempColBreak = .CurrentData.Tables(CurrentTable).Rows(C61A0)(2).ToString.Remove(.CurrentData.Tables(CurrentTable).Rows(C61A0)(2).ToString.LastIndexOf("_"), 10)

                                ' fwt flags with "X" the rows whose column 2 held the FG04A.dre
                                ' marker and was shortened.
                                fwt.Items.Add("X")
                            Else
                                fwt.Items.Add(" ")
                                tempColBreak = .CurrentData.Tables(CurrentTable).Rows(C61A0)(2)
                            End If

                            .fwf.Items.Add(tempColBreak)
                        End With

                        fwi.Items.Add(columnText & CurrentData.Tables(CurrentTable).Rows(C61A0)(col))

                        ' fwc gets a 0 for each listed row so it keeps the same count as the other
                        ' lists.
                        fwc.Items.Add(0)

                    End If
                Next

                ' With these String operands, VB converts both texts to Double before multiplying.
                ' For example, "200" times "0.5" gives "100". Text that is not numeric throws, and
                ' the catch shows the error in frv.
                EURBalance.Text = CStr(fsp.Text * fuj.Text)
                GBPBalance.Text = CStr(fsp.Text * ful.Text)
                CADBalance.Text = CStr(fsp.Text * fun.Text)
                AUDBalance.Text = CStr(fsp.Text * fup.Text)
                JPYBalance.Text = CStr(fsp.Text * fur.Text)
                MXNBalance.Text = CStr(fsp.Text * fut.Text)
                USDBalance.Text = CStr(fsp.Text * fuv.Text)

                ' Reached only when the loop and all seven products finish without an exception.
                frv.Text = FG04A.drg
            End If

        Catch ex As Exception
            frv.BackColor = Color.LightYellow
            frv.Text = FG04A.dri & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Lists the rows whose tax code, taken from column 1 through taxPattern, equals the code
    ''' chosen in TaxCodeList. It then recomputes the balances.
    ''' </summary>
    Private Sub UpdateInvoice2(ByVal sender As Object, ByVal e As EventArgs) Handles TaxCodeButton.Click

        Dim col As Integer
        Dim str2 As String
        Dim taxGroup As Group
        Dim m4 As Match
        Dim tempColBreak As String = ""
        Dim str5, str3 As String
        Dim beforetext As String = ""

        ' DefaultCurrency picks the amount column, 3 to 9, as in UpdateInvoice, so that the amount is in the
        ' currency whose symbol (B5AAA) it is shown with.
        col = 9
        ' There is no Case Else here, so any other currency keeps the column 9 set just above.
        Select Case DefaultCurrency
            Case FG04A.C14AA : col = 3
            Case FG04A.dqm : col = 4
            Case FG04A.dqq : col = 5
            Case FG04A.dqs : col = 6
            Case FG04A.dqu : col = 7
            Case FG04A.dqy : col = 8
        End Select

        frv.BackColor = Color.White


        Try
            If CurrentTable <> Nothing Then

                Dim cho2 As String = TaxCodeList.SelectedItem

                ' Maps the chosen list text to the code that str2 is compared with. An item that
                ' matches no case passes through unchanged. With nothing chosen, cho2 is Nothing,
                ' which equals only an empty string, so no row matches and the lists stay empty.
                Select Case cho2
                    Case FG04A.drk
                        cho2 = FG04A.drm
                    Case FG04A.dro
                        cho2 = FG04A.drq
                    Case FG04A.drs
                        cho2 = FG04A.dru
                    Case FG04A.drw
                        cho2 = FG04A.B34AA
                    Case FG04A.C34AA
                        cho2 = FG04A.dry
                    Case FG04A.dsa
                        cho2 = FG04A.dsc
                    Case FG04A.dse
                        cho2 = FG04A.dsg
                    Case FG04A.dsi
                        cho2 = FG04A.dsk
                    Case FG04A.dsm
                        cho2 = FG04A.dso
                    Case FG04A.dsq
                        cho2 = FG04A.B44AA
                    Case FG04A.C44AA
                        cho2 = FG04A.dss
                    Case FG04A.dsu
                        cho2 = FG04A.dsw
                End Select

                fwc.Items.Clear()
                fue.Items.Clear()
                fwh.Items.Clear()
                fwf.Items.Clear()
                fwi.Items.Clear()
                fwt.Items.Clear()

                For C61A0 = 0 To CurrentData.Tables(CurrentTable).Rows.Count - 1

                    ' After this loop, m4 holds the last match of taxPattern in column 1, and that match
                    ' supplies the tax group below.
                    For Each m4 In Regex.Matches(CurrentData.Tables(CurrentTable).Rows(C61A0)(1), taxPattern)

                    Next

                    ' The pattern runs a second time only as a test. The group comes from m4,
                    ' which the loop above set.
                    If Regex.IsMatch(CurrentData.Tables(CurrentTable).Rows(C61A0)(1), taxPattern) Then

                        ' If the group's value is shorter than two characters, the Chars calls
                        ' throw and the catch reports the error.
                        taxGroup = m4.Groups(FG04A.dsy)
                        str2 = taxGroup.Value.ToString.Chars(0)
                        str3 = taxGroup.Value.ToString.Chars(1)

                        'This is the Concatenated information pertaining a particular Docket in the different lines.
                        beforetext = CurrentData.Tables(CurrentTable).Rows(C61A0)(0) & FG04A.dta & CurrentData.Tables(CurrentTable).Rows(C61A0)(1) & FG04A.dtc & CurrentData.Tables(CurrentTable).Rows(C61A0)(2) & FG04A.dte & str5 & CurrentData.Tables(CurrentTable).Rows(C61A0)(col)

                        ' A slash in the second place marks a one-character code. For example,
                        ' "A/" gives "A" and "12" gives "12". Only the first two characters are
                        ' ever used.
                        If str3 <> "/" Then
                            str2 &= str3
                        End If

                        If str2 = cho2 Then
                            fue.Items.Add(CurrentData.Tables(CurrentTable).Rows(C61A0)(0))
                            fwh.Items.Add(CurrentData.Tables(CurrentTable).Rows(C61A0)(1))

                            With Me
                                If .CurrentData.Tables(CurrentTable).Rows(C61A0)(2).ToString.Contains(FG04A.dtg) Then

                                    ' Same trimming as in UpdateInvoice: the 10 characters from
                                    ' the last underscore are removed, which throws if there is no
                                    ' underscore or fewer than 10 characters from it to the end.
                                    tempColBreak = .CurrentData.Tables(CurrentTable).Rows(C61A0)(2).ToString.Remove(.CurrentData.Tables(CurrentTable).Rows(C61A0)(2).ToString.LastIndexOf("_"), 10)

                                    fwt.Items.Add("X")

                                Else

                                    fwt.Items.Add(" ")
                                    tempColBreak = .CurrentData.Tables(CurrentTable).Rows(C61A0)(2)

                                End If


                                .fwf.Items.Add(tempColBreak)
                            End With

                            ' The prefix here is the currency symbol set by ExchangeRate or ResetCurrency,
                            ' not a per-column symbol.
                            fwi.Items.Add(B5AAA & CurrentData.Tables(CurrentTable).Rows(C61A0)(col))

                            fwc.Items.Add(0)

                        End If

                    End If

                Next
            End If

            ' These products run even when CurrentTable is empty, so the rate boxes update without a table.
            EURBalance.Text = CStr(fsp.Text * fuj.Text)
            GBPBalance.Text = CStr(fsp.Text * ful.Text)
            CADBalance.Text = CStr(fsp.Text * fun.Text)
            AUDBalance.Text = CStr(fsp.Text * fup.Text)
            JPYBalance.Text = CStr(fsp.Text * fur.Text)
            MXNBalance.Text = CStr(fsp.Text * fut.Text)
            USDBalance.Text = CStr(fsp.Text * fuv.Text)

            ' frv shows this message only when every step above finished without an exception.
            frv.Text = FG04A.dti

        Catch ex As Exception
            frv.BackColor = Color.LightYellow
            frv.Text = FG04A.dtk & ex.ToString
        End Try

    End Sub

#End Region

End Class
