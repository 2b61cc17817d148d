''' <summary>
''' Displays one currency's stored exchange-rate table as eight side-by-side list boxes, a date
''' column and seven rate columns, limited to the rows between two date pickers. Choosing a currency
''' or changing either picker runs SELECTCURRENCY, which points gds, ads and tbl at the matching
''' data set, adapter and table held on Form1, refills that table and reloads every list from the
''' same rows. Because the lists hold the same rows in the same order, the selection handlers copy
''' one list's SelectedIndex to the rest. Timer2, started on load, copies the TopIndex of whichever
''' list has scrolled to the others. Printing raises the shared flag for the current currency only
''' while a PrintCheckbook dialog is open.
''' </summary>
Public Class USDExchData
#Region "Variable Set up"
    ''' <summary>
    ''' Row counter reused by both loops in SELECTCURRENCY.
    ''' </summary>
    Dim aux As Integer = 0
    Dim index As Integer = 0
    ''' <summary>
    ''' Date text of the table's first row, set by SELECTCURRENCY and used as both pickers' MinDate;
    ''' it stays empty until a currency has loaded, which the pickers' MouseDown handlers check.
    ''' </summary>
    Dim eDate As String = ""
    ''' <summary>
    ''' Date text of the table's last row, used as both pickers' MaxDate; also empty until a
    ''' currency has loaded.
    ''' </summary>
    Dim sDate As String = ""
    ''' <summary>
    ''' Row bounds computed by SELECTCURRENCY: startTop is the first table row listed and endTop the
    ''' last; endTop below startTop means nothing is listed.
    ''' </summary>
    Dim startTop As Integer = 0
    Dim endTop As Integer = 0
    ''' <summary>
    ''' eTop1 to eTop8 hold each list's TopIndex as read on the current Timer2 tick, in the order
    ''' date, GBP, EUR, CAD, AUD, JPY, MXN, USD.
    ''' </summary>
    Dim eTop1 As Integer = 0
    Dim eTop2 As Integer = 0
    Dim eTop3 As Integer = 0
    Dim eTop4 As Integer = 0
    Dim eTop5 As Integer = 0
    Dim eTop6 As Integer = 0
    Dim eTop7 As Integer = 0
    Dim eTop8 As Integer = 0
    ''' <summary>
    ''' Currency whose table is shown; starts as USD and is replaced when SELECTCURRENCY finds a
    ''' selection in CurrencySelect.
    ''' </summary>
    Dim CurrencyFirst As String = "USD"
    ''' <summary>
    ''' gds, ads and tbl move together as the data set, the adapter that fills it and the table name
    ''' inside it for CurrencyFirst; they start on the USD set and SELECTCURRENCY repoints all
    ''' three.
    ''' </summary>
    Dim gds As DataSet = Form1.dsUSD
    Dim ads As System.Data.OleDb.OleDbDataAdapter = Form1.adpUSD
    Dim tbl As String = "USDExchanges"
    ''' <summary>
    ''' One flag per currency, Shared so other forms can read them without a reference to this one;
    ''' the print handler sets one of them just around its dialog.
    ''' </summary>
    Public Shared PrintUSD As Boolean = False
    Public Shared PrintMXN As Boolean = False
    Public Shared PrintJPY As Boolean = False
    Public Shared PrintAUD As Boolean = False
    Public Shared PrintCAD As Boolean = False
    Public Shared PrintEUR As Boolean = False
    Public Shared PrintGBP As Boolean = False
#End Region
#Region "Print Variables"
    ''' <summary>
    ''' Both the menu and the context-menu Print items land here.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click, PrintToolStripMenuItem1.Click
        txtMessages.BackColor = Color.White
        Try
            ' An empty table makes Rows(0) throw, which lands in the Catch and shows the error in
            ' txtMessages rather than the message box.
            If gds.Tables(tbl).Rows(0).Item(0) = "" Or gds.Tables(tbl).Rows(0).Item(0) = Nothing Then
                MsgBox("No Data to Print")
                Exit Sub
            End If
            ' ShowDialog blocks until the print dialog closes, so each flag is True for the
            ' dialog's lifetime and reset once it returns. An unrecognised currency prints as USD,
            ' matching the fallback in SELECTCURRENCY.
            Select Case CurrencyFirst
                Case "EUR"
                    PrintEUR = True
                    Dim P1 As New PrintCheckbook
                    P1.ShowDialog()
                    PrintEUR = False
                Case "GBP"
                    PrintGBP = True
                    Dim P2 As New PrintCheckbook
                    P2.ShowDialog()
                    PrintGBP = False
                Case "CAD"
                    PrintCAD = True
                    Dim P3 As New PrintCheckbook
                    P3.ShowDialog()
                    PrintCAD = False
                Case "AUD"
                    PrintAUD = True
                    Dim P4 As New PrintCheckbook
                    P4.ShowDialog()
                    PrintAUD = False
                Case "JPY"
                    PrintJPY = True
                    Dim P5 As New PrintCheckbook
                    P5.ShowDialog()
                    PrintJPY = False
                Case "MXN"
                    PrintMXN = True
                    Dim P6 As New PrintCheckbook
                    P6.ShowDialog()
                    PrintMXN = False
                Case "USD"
                    PrintUSD = True
                    Dim P7 As New PrintCheckbook
                    P7.ShowDialog()
                    PrintUSD = False
                Case Else
                    PrintUSD = True
                    Dim P8 As New PrintCheckbook
                    P8.ShowDialog()
                    PrintUSD = False
            End Select

        Catch ex As Exception
            ' Yellow marks an error; the next Print click sets the background back to white.
            txtMessages.BackColor = Color.LightYellow
            txtMessages.Text = "Printer Error." & ex.ToString
        End Try
    End Sub
#End Region
#Region "Exit"
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click, ExitToolStripMenuItem1.Click
        ' Closes this form; both Exit menu items lead here.
        Me.Close()
    End Sub
#End Region
#Region "Date Select"
    ''' <summary>
    ''' Mirrors the date list's selection onto the seven rate lists so one row stays highlighted
    ''' across all columns. Each assignment can raise that list's own handler below, which copies
    ''' the same index back out; the index is valid in every list because SELECTCURRENCY fills all
    ''' eight from the same rows.
    ''' </summary>
    Private Sub lstDate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDate.SelectedIndexChanged
        With Me
            .lstEUR.SelectedIndex = .lstDate.SelectedIndex
            .lstGBP.SelectedIndex = .lstDate.SelectedIndex
            .lstCAD.SelectedIndex = .lstDate.SelectedIndex
            .lstAUD.SelectedIndex = .lstDate.SelectedIndex
            .lstJPY.SelectedIndex = .lstDate.SelectedIndex
            .lstMXN.SelectedIndex = .lstDate.SelectedIndex
            .lstUSD.SelectedIndex = .lstDate.SelectedIndex
        End With
    End Sub
#End Region
#Region "EUR Index "
    ''' <summary>
    ''' Same mirroring, driven by the EUR list.
    ''' </summary>
    Private Sub lstEUR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstEUR.SelectedIndexChanged
        With Me
            .lstDate.SelectedIndex = .lstEUR.SelectedIndex
            .lstGBP.SelectedIndex = .lstEUR.SelectedIndex
            .lstCAD.SelectedIndex = .lstEUR.SelectedIndex
            .lstAUD.SelectedIndex = .lstEUR.SelectedIndex
            .lstJPY.SelectedIndex = .lstEUR.SelectedIndex
            .lstMXN.SelectedIndex = .lstEUR.SelectedIndex
            .lstUSD.SelectedIndex = .lstEUR.SelectedIndex
        End With
    End Sub
#End Region
#Region "GBP Index"
    ''' <summary>
    ''' Same mirroring, driven by the GBP list.
    ''' </summary>
    Private Sub lstGBP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstGBP.SelectedIndexChanged
        With Me
            .lstEUR.SelectedIndex = .lstGBP.SelectedIndex
            .lstDate.SelectedIndex = .lstGBP.SelectedIndex
            .lstCAD.SelectedIndex = .lstGBP.SelectedIndex
            .lstAUD.SelectedIndex = .lstGBP.SelectedIndex
            .lstJPY.SelectedIndex = .lstGBP.SelectedIndex
            .lstMXN.SelectedIndex = .lstGBP.SelectedIndex
            .lstUSD.SelectedIndex = .lstGBP.SelectedIndex
        End With
    End Sub
#End Region
#Region "CAD Index"
    ''' <summary>
    ''' Same mirroring, driven by the CAD list.
    ''' </summary>
    Private Sub lstCAD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCAD.SelectedIndexChanged
        With Me
            .lstEUR.SelectedIndex = .lstCAD.SelectedIndex
            .lstGBP.SelectedIndex = .lstCAD.SelectedIndex
            .lstDate.SelectedIndex = .lstCAD.SelectedIndex
            .lstAUD.SelectedIndex = .lstCAD.SelectedIndex
            .lstJPY.SelectedIndex = .lstCAD.SelectedIndex
            .lstMXN.SelectedIndex = .lstCAD.SelectedIndex
            .lstUSD.SelectedIndex = .lstCAD.SelectedIndex
        End With
    End Sub
#End Region
#Region "AUD Index"
    ''' <summary>
    ''' Same mirroring, driven by the AUD list.
    ''' </summary>
    Private Sub lstAUD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAUD.SelectedIndexChanged
        With Me
            .lstEUR.SelectedIndex = .lstAUD.SelectedIndex
            .lstGBP.SelectedIndex = .lstAUD.SelectedIndex
            .lstCAD.SelectedIndex = .lstAUD.SelectedIndex
            .lstDate.SelectedIndex = .lstAUD.SelectedIndex
            .lstJPY.SelectedIndex = .lstAUD.SelectedIndex
            .lstMXN.SelectedIndex = .lstAUD.SelectedIndex
            .lstUSD.SelectedIndex = .lstAUD.SelectedIndex
        End With
    End Sub
#End Region
#Region "JPY Index"
    ''' <summary>
    ''' Same mirroring, driven by the JPY list.
    ''' </summary>
    Private Sub lstJPY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstJPY.SelectedIndexChanged
        With Me
            .lstEUR.SelectedIndex = .lstJPY.SelectedIndex
            .lstGBP.SelectedIndex = .lstJPY.SelectedIndex
            .lstCAD.SelectedIndex = .lstJPY.SelectedIndex
            .lstAUD.SelectedIndex = .lstJPY.SelectedIndex
            .lstDate.SelectedIndex = .lstJPY.SelectedIndex
            .lstMXN.SelectedIndex = .lstJPY.SelectedIndex
            .lstUSD.SelectedIndex = .lstJPY.SelectedIndex
        End With
    End Sub
#End Region
#Region "MXN Index"
    ''' <summary>
    ''' Same mirroring, driven by the MXN list.
    ''' </summary>
    Private Sub lstMXN_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMXN.SelectedIndexChanged
        With Me
            .lstEUR.SelectedIndex = .lstMXN.SelectedIndex
            .lstGBP.SelectedIndex = .lstMXN.SelectedIndex
            .lstCAD.SelectedIndex = .lstMXN.SelectedIndex
            .lstAUD.SelectedIndex = .lstMXN.SelectedIndex
            .lstJPY.SelectedIndex = .lstMXN.SelectedIndex
            .lstDate.SelectedIndex = .lstMXN.SelectedIndex
            .lstUSD.SelectedIndex = .lstMXN.SelectedIndex
        End With
    End Sub
#End Region
#Region "USD Index"
    ''' <summary>
    ''' Same mirroring, driven by the USD list.
    ''' </summary>
    Private Sub lstUSD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstUSD.SelectedIndexChanged
        With Me
            .lstEUR.SelectedIndex = .lstUSD.SelectedIndex
            .lstGBP.SelectedIndex = .lstUSD.SelectedIndex
            .lstCAD.SelectedIndex = .lstUSD.SelectedIndex
            .lstAUD.SelectedIndex = .lstUSD.SelectedIndex
            .lstJPY.SelectedIndex = .lstUSD.SelectedIndex
            .lstMXN.SelectedIndex = .lstUSD.SelectedIndex
            .lstDate.SelectedIndex = .lstUSD.SelectedIndex
        End With
    End Sub
#End Region
#Region "Form Load"
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Timer2 keeps the lists' scroll positions aligned; an interval of 1 ms makes it tick as
        ' often as the timer allows.
        Timer2.Interval = 1
        Timer2.Enabled = True
        Timer2.Start()
    End Sub
#End Region
#Region "Opens Context Menu"
    ''' <summary>
    ''' Right-clicking the form's background opens ContextMenuStrip1 at the cursor, e.Location being
    ''' in form coordinates.
    ''' </summary>
    Private Sub USDExchData_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(Me, e.Location)
        End If
    End Sub
#End Region
#Region "Select Currency"
    ''' <summary>
    ''' Each new currency choice reloads every list through SELECTCURRENCY.
    ''' </summary>
    Private Sub CurrencySelect_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CurrencySelect.SelectedIndexChanged
        SELECTCURRENCY()
    End Sub
#End Region
#Region "DateEventArgs"
    ''' <summary>
    ''' eDate and sDate stay empty until SELECTCURRENCY has read a table's dates, so clicking a
    ''' picker before then shows a prompt; the picker itself is not blocked.
    ''' </summary>
    Private Sub DateTimePicker1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DateTimePicker1.MouseDown
        If eDate = "" Then
            MsgBox("Please Select a Currency First")
        ElseIf sDate = "" Then
            MsgBox("Please Select a Currency First")
        End If
    End Sub

    ''' <summary>
    ''' Any picker change reruns the whole load, including the refill from the adapter.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        SELECTCURRENCY()
    End Sub

    Private Sub DateTimePicker2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DateTimePicker2.MouseDown
        If eDate = "" Then
            MsgBox("Please Select a Currency First")
        ElseIf sDate = "" Then
            MsgBox("Please Select a Currency First")
        End If
    End Sub

    Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        SELECTCURRENCY()
    End Sub
#End Region
#Region "Main Subroutine"
    ''' <summary>
    ''' Order matters here: the currency picks the data set, its first and last dates bound the
    ''' pickers, and only then are the rows inside the pickers' range listed.
    ''' </summary>
    Private Sub SELECTCURRENCY()
        Try
            ' With no selection, setting SelectedItem raises SelectedIndexChanged when USD is in
            ' the list, which reruns this routine with a selection; this outer run carries on with
            ' the CurrencyFirst it already had.
            If Me.CurrencySelect.SelectedItem = Nothing Then
                Me.CurrencySelect.SelectedItem = "USD"
            Else
                CurrencyFirst = Me.CurrencySelect.SelectedItem.ToString
            End If
            Me.Label14.Text = CurrencyFirst
            ' Each currency maps to one data set, adapter and table on Form1; anything else falls
            ' back to USD.
            Select Case CurrencyFirst
                Case "EUR"
                    gds = Form1.dsEUR
                    ads = Form1.adpEUR
                    tbl = "ExchangeRates"
                Case "GBP"
                    gds = Form1.dsGBP
                    ads = Form1.adpGBP
                    tbl = "GBPExchanges"
                Case "CAD"
                    gds = Form1.dsCAD
                    ads = Form1.adpCAD
                    tbl = "CADExchanges"
                Case "AUD"
                    gds = Form1.dsAUD
                    ads = Form1.adpAUD
                    tbl = "AUDExchanges"
                Case "JPY"
                    gds = Form1.dsJPY
                    ads = Form1.adpJPY
                    tbl = "JPYExchanges"
                Case "MXN"
                    gds = Form1.dsMXN
                    ads = Form1.adpMXN
                    tbl = "MXNExchanges"
                Case "USD"
                    gds = Form1.dsUSD
                    ads = Form1.adpUSD
                    tbl = "USDExchanges"
                Case Else
                    gds = Form1.dsUSD
                    ads = Form1.adpUSD
                    tbl = "USDExchanges"
            End Select
            ' The bounds are read before the Fill below, so they come from the rows already held
            ' in gds. Rows(0) on an empty table throws and ends in the Catch.
            eDate = gds.Tables(tbl).Rows(0).Item(0)
            sDate = gds.Tables(tbl).Rows(gds.Tables(tbl).Rows.Count - 1).Item(0)
            ' Narrowing the range can move a picker's Value into it, which raises ValueChanged and
            ' runs this routine again. The old range is opened first, so that a new MinDate later
            ' than the old MaxDate can be set.
            DateTimePicker1.MaxDate = DateTimePicker.MaximumDateTime
            DateTimePicker2.MaxDate = DateTimePicker.MaximumDateTime
            ' A MaxDate earlier than MinDate raises an exception, so the first row must hold the
            ' earliest date and the last row the latest.
            DateTimePicker1.MinDate = eDate
            DateTimePicker1.MaxDate = sDate
            DateTimePicker2.MinDate = eDate
            DateTimePicker2.MaxDate = sDate
            With Me
                ' Lists are cleared before loading so they never mix rows from two currencies or
                ' two ranges.
                .lstDate.Items.Clear()
                .lstEUR.Items.Clear()
                .lstGBP.Items.Clear()
                .lstCAD.Items.Clear()
                .lstAUD.Items.Clear()
                .lstJPY.Items.Clear()
                .lstMXN.Items.Clear()
                .lstUSD.Items.Clear()
                ' Fill adds to the rows already held, so the set is emptied first to keep each
                ' refresh from stacking on the previous one.
                gds.Clear()
                ads.Fill(gds, tbl)


                ' The rows listed run from the first one dated on or after the first picker's day
                ' (startTop) to the last one dated on or before the second picker's day (endTop);
                ' the rows are in date order, and a picker's time of day does not count.
                startTop = 0
                ' endTop starts at -1 so that when every row is later than the second picker's
                ' day, the range is empty and nothing is listed.
                endTop = -1
                ' Example: rows dated the 1st to the 5th, pickers on the 2nd and 4th. Row 0 is
                ' earlier than the 2nd, so startTop becomes 1; rows 0 to 3 are on or before the
                ' 4th, so endTop ends at 3, and rows 1 to 3 are listed.
                For aux = 0 To gds.Tables(tbl).Rows.Count - 1
                    If CDate(gds.Tables(tbl).Rows(aux).Item(0)) < .DateTimePicker1.Value.Date Then
                        startTop = aux + 1
                    End If
                    If CDate(gds.Tables(tbl).Rows(aux).Item(0)) <= .DateTimePicker2.Value.Date Then
                        endTop = aux
                    End If
                Next
                ' Exactly one row falls in range, row startTop, and it is listed alone.
                If startTop = endTop Then
                    .lstDate.Items.Add(gds.Tables(tbl).Rows(startTop).Item(0))
                    .lstEUR.Items.Add(gds.Tables(tbl).Rows(startTop).Item(1))
                    .lstGBP.Items.Add(gds.Tables(tbl).Rows(startTop).Item(2))
                    .lstCAD.Items.Add(gds.Tables(tbl).Rows(startTop).Item(3))
                    .lstAUD.Items.Add(gds.Tables(tbl).Rows(startTop).Item(4))
                    .lstJPY.Items.Add(gds.Tables(tbl).Rows(startTop).Item(5))
                    .lstMXN.Items.Add(gds.Tables(tbl).Rows(startTop).Item(6))
                    .lstUSD.Items.Add(gds.Tables(tbl).Rows(startTop).Item(7))
                Else

                    ' If the first picker is after the second, startTop exceeds endTop and the
                    ' loop adds nothing, leaving every list empty.
                    For aux = startTop To endTop
                        ' Column 0 is the date and columns 1 to 7 feed EUR, GBP, CAD, AUD, JPY,
                        ' MXN and USD in that order, so every currency's table must use this
                        ' column layout.
                        .lstDate.Items.Add(gds.Tables(tbl).Rows(aux).Item(0))
                        .lstEUR.Items.Add(gds.Tables(tbl).Rows(aux).Item(1))
                        .lstGBP.Items.Add(gds.Tables(tbl).Rows(aux).Item(2))
                        .lstCAD.Items.Add(gds.Tables(tbl).Rows(aux).Item(3))
                        .lstAUD.Items.Add(gds.Tables(tbl).Rows(aux).Item(4))
                        .lstJPY.Items.Add(gds.Tables(tbl).Rows(aux).Item(5))
                        .lstMXN.Items.Add(gds.Tables(tbl).Rows(aux).Item(6))
                        .lstUSD.Items.Add(gds.Tables(tbl).Rows(aux).Item(7))
                    Next
                End If
            End With

        Catch e As Exception
            ' Any failure above, such as an empty table, an unconvertible date or a failed Fill,
            ' shows the full exception and then a general message; the lists may be left empty or
            ' partly filled.
            MsgBox(e.ToString)
            MsgBox("There is no  Exchange Rates on File for the selected Currency")
        End Try
    End Sub
#End Region
#Region "Index Set"
    ''' <summary>
    ''' Polls all eight lists each tick and spreads any scroll change to the rest, keeping the
    ''' columns level.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Static locals keep the last aligned TopIndex between ticks and start at 0. Every branch
        ' writes the same value to all eight, so they always agree, and which one a list is
        ' compared with makes no difference.
        Static LastTop, LastTop1, LastTop2, LastTop3, LastTop4, LastTop5, LastTop6, LastTop7 As Integer
        eTop1 = lstDate.TopIndex
        eTop2 = lstGBP.TopIndex
        eTop3 = lstEUR.TopIndex
        eTop4 = lstCAD.TopIndex
        eTop5 = lstAUD.TopIndex
        eTop6 = lstJPY.TopIndex
        eTop7 = lstMXN.TopIndex
        eTop8 = lstUSD.TopIndex
        ' Lists are checked in a fixed order, and the first whose TopIndex differs from the
        ' remembered value is copied to the other seven. Example: all at 0, the user scrolls
        ' lstCAD to 5; the date, GBP and EUR checks match, the CAD check sees 5 against 0, sets
        ' the others to 5 and remembers 5, so the next tick finds nothing to do.
        If eTop1 <> LastTop Then
            lstGBP.TopIndex = eTop1
            lstEUR.TopIndex = eTop1
            lstCAD.TopIndex = eTop1
            lstAUD.TopIndex = eTop1
            lstJPY.TopIndex = eTop1
            lstMXN.TopIndex = eTop1
            lstUSD.TopIndex = eTop1
            LastTop = eTop1
            LastTop2 = eTop1
            LastTop4 = eTop1
            LastTop1 = eTop1
            LastTop3 = eTop1
            LastTop5 = eTop1
            LastTop6 = eTop1
            LastTop7 = eTop1

        ElseIf eTop2 <> LastTop2 Then
            lstDate.TopIndex = eTop2
            lstEUR.TopIndex = eTop2
            lstCAD.TopIndex = eTop2
            lstAUD.TopIndex = eTop2
            lstJPY.TopIndex = eTop2
            lstMXN.TopIndex = eTop2
            lstUSD.TopIndex = eTop2
            LastTop = eTop2
            LastTop2 = eTop2
            LastTop4 = eTop2
            LastTop1 = eTop2
            LastTop3 = eTop2
            LastTop5 = eTop2
            LastTop6 = eTop2
            LastTop7 = eTop2
        ElseIf eTop3 <> LastTop4 Then
            lstDate.TopIndex = eTop3
            lstGBP.TopIndex = eTop3
            lstCAD.TopIndex = eTop3
            lstAUD.TopIndex = eTop3
            lstJPY.TopIndex = eTop3
            lstMXN.TopIndex = eTop3
            lstUSD.TopIndex = eTop3
            LastTop = eTop3
            LastTop2 = eTop3
            LastTop4 = eTop3
            LastTop1 = eTop3
            LastTop3 = eTop3
            LastTop5 = eTop3
            LastTop6 = eTop3
            LastTop7 = eTop3
        ElseIf eTop4 <> LastTop1 Then
            lstDate.TopIndex = eTop4
            lstGBP.TopIndex = eTop4
            lstEUR.TopIndex = eTop4
            lstAUD.TopIndex = eTop4
            lstJPY.TopIndex = eTop4
            lstMXN.TopIndex = eTop4
            lstUSD.TopIndex = eTop4
            LastTop = eTop4
            LastTop2 = eTop4
            LastTop4 = eTop4
            LastTop1 = eTop4
            LastTop3 = eTop4
            LastTop5 = eTop4
            LastTop6 = eTop4
            LastTop7 = eTop4
        ElseIf eTop5 <> LastTop3 Then
            lstDate.TopIndex = eTop5
            lstGBP.TopIndex = eTop5
            lstEUR.TopIndex = eTop5
            lstCAD.TopIndex = eTop5
            lstJPY.TopIndex = eTop5
            lstMXN.TopIndex = eTop5
            lstUSD.TopIndex = eTop5
            LastTop = eTop5
            LastTop2 = eTop5
            LastTop4 = eTop5
            LastTop1 = eTop5
            LastTop3 = eTop5
            LastTop5 = eTop5
            LastTop6 = eTop5
            LastTop7 = eTop5
        ElseIf eTop6 <> LastTop5 Then
            lstDate.TopIndex = eTop6
            lstGBP.TopIndex = eTop6
            lstEUR.TopIndex = eTop6
            lstCAD.TopIndex = eTop6
            lstAUD.TopIndex = eTop6
            lstMXN.TopIndex = eTop6
            lstUSD.TopIndex = eTop6
            LastTop = eTop6
            LastTop2 = eTop6
            LastTop4 = eTop6
            LastTop1 = eTop6
            LastTop3 = eTop6
            LastTop5 = eTop6
            LastTop6 = eTop6
            LastTop7 = eTop6
        ElseIf eTop7 <> LastTop6 Then
            lstDate.TopIndex = eTop7
            lstGBP.TopIndex = eTop7
            lstEUR.TopIndex = eTop7
            lstCAD.TopIndex = eTop7
            lstAUD.TopIndex = eTop7
            lstJPY.TopIndex = eTop7
            lstUSD.TopIndex = eTop7
            LastTop = eTop7
            LastTop2 = eTop7
            LastTop4 = eTop7
            LastTop1 = eTop7
            LastTop3 = eTop7
            LastTop5 = eTop7
            LastTop6 = eTop7
            LastTop7 = eTop7
        ElseIf eTop8 <> LastTop7 Then
            lstDate.TopIndex = eTop8
            lstGBP.TopIndex = eTop8

            lstEUR.TopIndex = eTop8
            lstCAD.TopIndex = eTop8
            lstAUD.TopIndex = eTop8
            lstJPY.TopIndex = eTop8
            lstMXN.TopIndex = eTop8

            LastTop = eTop8
            LastTop2 = eTop8
            LastTop4 = eTop8
            LastTop1 = eTop8
            LastTop3 = eTop8
            LastTop5 = eTop8
            LastTop6 = eTop8
            LastTop7 = eTop8
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Right-clicks inside GroupBox1 open the same menu; e.Location is relative to the group box,
    ''' so the menu is placed against it rather than the form.
    ''' </summary>
    Private Sub GroupBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox1.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(Me.GroupBox1, e.Location)
        End If
    End Sub
End Class
