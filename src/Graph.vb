' Draws four charts from one account table, splitting its amounts into expense and income
' categories, and prints a picture of the form. ReDrawGraph drives the work. FindExpenses reloads
' the table through Form1's adapter and sums the negative amounts per category into shared Double
' fields, and the expense bar and pie charts are drawn from those fields. FindIncome then reloads
' the table and overwrites the same fields with positive amounts for the income charts. Printing
' copies the form's screen area into a bitmap, and the PrintPage handler draws that bitmap onto
' the page.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
''' <summary>
''' The form reads its data from Form1's shared members (CurrentData, CurrentAdapter, CurrentTable,
''' DefaultCurrency), so Form1 must already hold an open table before a redraw gives anything
''' useful.
''' </summary>
Public Class Graph
    Dim CurrentMarkDesc As String = Nothing
    ''' <summary>
    ''' This is read once when the form is constructed. Later changes to Form1.CurrentTable are not
    ''' seen.
    ''' </summary>
    Dim FormatAndPrintFile As String = Form1.CurrentTable

    Dim PatternRegex As String = "\u0024?\u20AC?\u00A3?\u00A5?\s?(?<value>[+-]?\d+(\.\d+)?)\s:.*?"
    Dim PatternRegex2 As String = "(?<date>\d+?\/\d+?\/\d+?)\s(?<desc>.*?)\s\u0024?\u20AC?\u00A3?\u00A5?\s?(?<value>-\d+(\.\d+)?)\s:.*?"
    Dim PatternRegex3 As String = "(?<date>\d+?\/\d+?\/\d+?)\s(?<desc>.*?)\s\u0024?\u20AC?\u00A3?\u00A5?\s?(?<value>\d+(\.\d+)?)\s:.*?"
    Dim PatternRegexCombinedMoneyOut As String = "(?<Other>\d+\)\s\d+?\/\d+?\/\d+?)\s(?<desc>.*?)\s?(?<EUR>-\d+(\.\d+)?)\s(?<GBP>[+-]?\d+(\.\d+)?)\s(?<CAD>[+-]?\d+(\.\d+)?)\s(?<AUD>[+-]?\d+(\.\d+)?)\s(?<JPY>[+-]?\d+(\.\d+)?)\s(?<MXN>[+-]?\d+(\.\d+)?)\s(?<USD>[+-]?\d+(\.\d+)?)\s\@"
    Dim PatternRegexCombinedMoneyIn As String = "(?<Other>\d+\)\s\d+?\/\d+?\/\d+?)\s(?<desc>.*?)\s?(?<EUR>\d+(\.\d+)?)\s(?<GBP>\d+(\.\d+)?)\s(?<CAD>[+-]?\d+(\.\d+)?)\s(?<AUD>[+-]?\d+(\.\d+)?)\s(?<JPY>[+-]?\d+(\.\d+)?)\s(?<MXN>[+-]?\d+(\.\d+)?)\s(?<USD>[+-]?\d+(\.\d+)?)\s\@"
    Dim findmrk As Double
    Dim myPictureGraph As Graphics
    ''' <summary>
    ''' Catch-all counter: any description that matches no named case in the running pass is added
    ''' here, in the expense pass and in the income pass.
    ''' </summary>
    Dim EURMrk As Double = 0
    ''' <summary>
    ''' Each per-category counter below is reset at the start of both FindExpenses and FindIncome,
    ''' so its value belongs only to the pass that ran last.
    ''' </summary>
    Dim CreditCardMrk As Double = 0
    Dim FoodMrk As Double = 0
    Dim GasMrk As Double = 0
    Dim InsuranceMrk As Double = 0
    Dim InternetMrk As Double = 0
    Dim LoanMrk As Double = 0
    Dim MoviesMrk As Double = 0
    Dim OtherMrk As Double = 0
    Dim PaydayMrk As Double = 0
    Dim PhoneMrk As Double = 0
    Dim RefundMrk As Double = 0
    Dim RentMrk As Double = 0
    Dim StartMrK As Double = 0
    Dim TransferMrk As Double = 0
    Dim WithdrawnMrk As Double = 0
    Dim TotalMoneySpent As Double = 0
    ''' <summary>
    ''' Running sum of all negative amounts in the expense pass, so it is zero or negative; its sign
    ''' cancels with the negative category sums when shares are computed.
    ''' </summary>
    Dim Marksum As Double = 0
    ''' <summary>
    ''' Sum of all positive amounts in the income pass, reset at the start of FindIncome;
    ''' ReDrawGraph may replace 0 with 1 before dividing.
    ''' </summary>
    Dim TotalMoneyEarned As Double = 0

    ''' <summary>
    ''' Declared WithEvents so that PrintFile can handle its PrintPage event.
    ''' </summary>
    Private WithEvents printdocument1 As New Printing.PrintDocument
    ''' <summary>
    ''' Screen capture made by GetPrintScreen and drawn by PrintFile; this form owns it and disposes
    ''' the old one before each new capture.
    ''' </summary>
    Dim MyBitMap As Bitmap
    ''' <summary>
    ''' Brushes for the bar charts, kept for the form's lifetime and shared by every redraw.
    ''' </summary>
    Dim BlueBrush As New SolidBrush(Color.Blue())
    Dim BlackBrush As New SolidBrush(Color.Black())
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#Region "Button"
    ''' <summary>
    ''' The button and the menu item both run the same full redraw.
    ''' </summary>
    Private Sub btnGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGraph.Click, GraphToolStripMenuItem.Click
        ReDrawGraph()
    End Sub
#End Region
#Region "Exit"
    ''' <summary>
    ''' Both exit menu items close this form.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click, ExitToolStripMenuItem1.Click
        Me.Close()
    End Sub
#End Region
    ''' <summary>
    ''' Expense pass: it reloads the table, then adds every negative amount in the selected currency
    ''' column into Marksum and into one category counter picked by the row's description. Errors
    ''' are caught here and shown in txtMessages, so ReDrawGraph goes on drawing with whatever sums
    ''' were reached.
    ''' </summary>
    Private Sub FindExpenses()
        Dim counter As Integer = 0
        ' Marksum is reset only here, not in FindIncome, which is why ReDrawGraph can read it back
        ' after the income pass.
        Marksum = 0
        EURMrk = 0
        CreditCardMrk = 0
        FoodMrk = 0
        GasMrk = 0
        InsuranceMrk = 0
        InternetMrk = 0
        LoanMrk = 0
        MoviesMrk = 0
        OtherMrk = 0
        PaydayMrk = 0
        PhoneMrk = 0
        RefundMrk = 0
        RentMrk = 0
        StartMrK = 0
        TransferMrk = 0
        WithdrawnMrk = 0

        txtMessages.BackColor = Color.White

        Dim ColorUsed1 As Color
        ' This local hides the field of the same name for the rest of the method.
        Dim findmrk As Double = 0
        ColorUsed1 = Color.Black
        txtMessages.BackColor = Color.White
        Try
            Dim MarkDesc As String = "MarkDesc"
            Dim MarkAmount As String = "MarkAmount"
            ' Column index of the amount. If DefaultCurrency matches none of the names below, the
            ' 9 stays in use.
            Dim MoneyUnit As Integer = 9

            With Me
                ' DataAdapter.Fill adds rows to whatever the table already holds, so the data set
                ' is cleared first to keep each pass from counting rows twice.
                Form1.CurrentData.Clear()
                Form1.CurrentAdapter.Fill(Form1.CurrentData, Form1.CurrentTable)
                'Clear listbox
                Form1.fue.Items.Clear()

                ' Each currency name selects its own amount column, from 3 for Euro up to 9 for US
                ' Dollar. For example, "Japanese Yen" reads column 7 of every row.
                Select Case Form1.DefaultCurrency
                    Case "Euro"
                        MoneyUnit = 3
                    Case "British Pound"
                        MoneyUnit = 4
                    Case "Canadian Dollar"
                        MoneyUnit = 5
                    Case "Australian Dollar"
                        MoneyUnit = 6
                    Case "Japanese Yen"
                        MoneyUnit = 7
                    Case "Mexican Peso"
                        MoneyUnit = 8
                    Case "US Dollar"
                        MoneyUnit = 9

                End Select

                ' When the table has no rows the loop does not run, and every counter stays at 0,
                ' which leads to empty charts.
                For counter = 0 To (Form1.CurrentData.Tables(Form1.CurrentTable).Rows.Count - 1) Step 1
                    ' MarkAmount is a String, so the cell is converted to text here and back to a
                    ' number in the comparison and the sums that follow.
                    MarkAmount = Form1.CurrentData.Tables(Form1.CurrentTable).Rows(counter).Item(MoneyUnit)

                    ' Only amounts below zero count as expenses. An amount of exactly 0 is skipped
                    ' by both passes.
                    If MarkAmount < 0 Then
                        Marksum = Marksum + MarkAmount

                        ' Column 2 holds the category description. A cleared row carries a
                        ' 10-character suffix that begins at its last underscore.
                        If Form1.CurrentData.Tables(Form1.CurrentTable).Rows(counter).Item(2).ToString().Contains("_?!Cleared") = True Then
                            ' The suffix is removed from the last underscore on, so names that
                            ' contain an underscore themselves still work. For example,
                            ' "Credit_Card" followed by the suffix has its last underscore at
                            ' index 11, and removing 10 characters there leaves "Credit_Card".
                            MarkDesc = Form1.CurrentData.Tables(Form1.CurrentTable).Rows(counter).Item(2).ToString().Remove(Form1.CurrentData.Tables(Form1.CurrentTable).Rows(counter).Item(2).ToString().LastIndexOf("_"), 10)
                        Else
                            MarkDesc = Form1.CurrentData.Tables(Form1.CurrentTable).Rows(counter).Item(2)
                        End If

                        ' Matching needs the exact text. Any other description, including a
                        ' misspelled one, falls into the catch-all counter.
                        Select Case MarkDesc
                            Case "Credit_Card"
                                CreditCardMrk = CreditCardMrk + MarkAmount
                            Case "Food"
                                FoodMrk = FoodMrk + MarkAmount
                            Case "Gas"
                                GasMrk = GasMrk + MarkAmount
                            Case "Insurance"
                                InsuranceMrk = InsuranceMrk + MarkAmount
                            Case "Internet"
                                InternetMrk = InternetMrk + MarkAmount
                            Case "Loan"
                                LoanMrk = LoanMrk + MarkAmount
                            Case "Movies"
                                MoviesMrk = MoviesMrk + MarkAmount
                            Case "Other"
                                OtherMrk = OtherMrk + MarkAmount
                            Case "Phone"
                                PhoneMrk = PhoneMrk + MarkAmount
                            Case "Rent"
                                RentMrk = RentMrk + MarkAmount
                            Case "Withdraw"
                                WithdrawnMrk = WithdrawnMrk + MarkAmount
                            Case "Transfer"
                                TransferMrk = TransferMrk + MarkAmount
                            Case Else
                                EURMrk = EURMrk + MarkAmount

                        End Select

                    End If

                Next
            End With
            ' This success text is written before FindIncome runs, and FindIncome decides the
            ' final message.
            txtMessages.Text = "Chart Drawn Successfully"
        Catch x As ArgumentNullException
            txtMessages.BackColor = Color.LightYellow
            txtMessages.Text = "Make sure you have a file opened." + vbCrLf + x.ToString()
        Catch ex As Exception
            txtMessages.BackColor = Color.LightYellow
            txtMessages.Text = "Error" + vbCrLf + ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Income pass: the same reload and column choice as FindExpenses, but it sums the positive
    ''' amounts into TotalMoneyEarned and the income categories. Because it resets every category
    ''' counter, ReDrawGraph must draw the expense charts before calling it.
    ''' </summary>
    Private Sub FindIncome()

        ' Only the earned total is used after this pass. Marksum is left untouched, so the expense
        ' total survives for the percentage label.
        TotalMoneySpent = 0
        TotalMoneyEarned = 0
        Dim counter As Integer = 0
        EURMrk = 0
        CreditCardMrk = 0
        FoodMrk = 0
        GasMrk = 0
        InsuranceMrk = 0
        InternetMrk = 0
        LoanMrk = 0
        MoviesMrk = 0
        OtherMrk = 0
        PaydayMrk = 0
        PhoneMrk = 0
        RefundMrk = 0
        RentMrk = 0
        StartMrK = 0
        TransferMrk = 0
        WithdrawnMrk = 0

        ' An error FindExpenses left (yellow) is shown again at the end of this pass.
        Dim expenseError As Boolean = txtMessages.BackColor = Color.LightYellow
        txtMessages.BackColor = Color.White
        Try
            Dim MarkDesc As String = "MarkDesc"
            Dim MarkAmount As String = "MarkAmount"
            Dim MoneyUnit As Integer = 9

            With Me
                Form1.CurrentData.Clear()
                Form1.CurrentAdapter.Fill(Form1.CurrentData, Form1.CurrentTable)
                'Clear listbox
                Form1.fue.Items.Clear()

                Select Case Form1.DefaultCurrency
                    Case "Euro"
                        MoneyUnit = 3
                    Case "British Pound"
                        MoneyUnit = 4
                    Case "Canadian Dollar"
                        MoneyUnit = 5
                    Case "Australian Dollar"
                        MoneyUnit = 6
                    Case "Japanese Yen"
                        MoneyUnit = 7
                    Case "Mexican Peso"
                        MoneyUnit = 8
                    Case "US Dollar"
                        MoneyUnit = 9

                End Select

                ' The row loop works as in FindExpenses. With no rows, TotalMoneyEarned stays 0.
                For counter = 0 To (Form1.CurrentData.Tables(Form1.CurrentTable).Rows.Count - 1) Step 1
                    MarkAmount = Form1.CurrentData.Tables(Form1.CurrentTable).Rows(counter).Item(MoneyUnit)

                    ' Only amounts above zero count as income.
                    If MarkAmount > 0 Then
                        TotalMoneyEarned = TotalMoneyEarned + MarkAmount

                        If Form1.CurrentData.Tables(Form1.CurrentTable).Rows(counter).Item(2).ToString().Contains("_?!Cleared") = True Then
                            MarkDesc = Form1.CurrentData.Tables(Form1.CurrentTable).Rows(counter).Item(2).ToString().Remove(Form1.CurrentData.Tables(Form1.CurrentTable).Rows(counter).Item(2).ToString().LastIndexOf("_"), 10)
                        Else
                            MarkDesc = Form1.CurrentData.Tables(Form1.CurrentTable).Rows(counter).Item(2)
                        End If

                        ' "Transfer" and "Other" also appear in the expense pass, but after this
                        ' pass their counters hold only the income amounts.
                        Select Case MarkDesc
                            Case "Payday"
                                PaydayMrk = PaydayMrk + MarkAmount
                            Case "Refund"
                                RefundMrk = RefundMrk + MarkAmount
                            Case "Start"
                                StartMrK = StartMrK + MarkAmount
                            Case "Transfer"
                                TransferMrk = TransferMrk + MarkAmount
                            Case "Other"
                                OtherMrk = OtherMrk + MarkAmount
                            Case Else
                                EURMrk = EURMrk + MarkAmount
                        End Select

                    End If

                Next
            End With
            ' This runs after FindExpenses in the same redraw, so it keeps any error text
            ' FindExpenses left in txtMessages.
            If expenseError Then txtMessages.BackColor = Color.LightYellow Else txtMessages.Text = "Chart Drawn Successfully"

        Catch x As ArgumentNullException
            ' Errors here overwrite whatever message FindExpenses left behind.
            txtMessages.BackColor = Color.LightYellow
            txtMessages.Text = "Make sure you have a file opened." + vbCrLf + x.ToString()
        Catch ex As Exception
            txtMessages.BackColor = Color.LightYellow
            txtMessages.Text = "Error" + vbCrLf + ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Runs both passes and draws four picture boxes in a fixed order: expense bars (PicGraph),
    ''' expense pie (PicGraph3), income bars (PicGraph2) and income pie (PicGraph4). One Graphics
    ''' field is reused, and it is disposed before it is pointed at the next box. A drawing made
    ''' through CreateGraphics is not kept by the control, so a repaint of a box wipes it until the
    ''' next redraw.
    ''' </summary>
    Private Sub ReDrawGraph()
        txtMessages.BackColor = Color.White
        Try
            ' The expense bar chart goes in this box.
            myPictureGraph = PicGraph.CreateGraphics
            myPictureGraph.Clear(Color.White)
            FindExpenses()
            ' The label takes the sum before the guard below writes 1 into it.
            lblMoneySpent.Text = Marksum
            'Chart remove 0 divide
            If Marksum = 0 Then
                ' Dividing by 1 keeps every expense share at 0 when there were no expenses,
                ' instead of dividing zero by zero.
                Marksum = 1
            End If
            ' Bar width in pixels is the category's percentage of all expenses, and the rows sit
            ' 15 px apart with bars 10 px high. For example, Credit_Card -50 out of Marksum -200
            ' gives 0.25 × 100 = 25, a 25 px bar. Both values are negative, so the ratio comes out
            ' positive.
            myPictureGraph.FillRectangle(BlueBrush, 0, 0, CInt((CreditCardMrk / Marksum) * 100), 10)
            ' The label starts where its bar ends, at the same x value as the bar's width.
            myPictureGraph.DrawString("Credit_Card" & CInt((CreditCardMrk / Marksum) * 100) & "%", Font, BlackBrush, CInt((CreditCardMrk / Marksum) * 100), 0)
            myPictureGraph.FillRectangle(BlueBrush, 0, 15, CInt((FoodMrk / Marksum) * 100), 10)
            myPictureGraph.DrawString("Food" & CInt((FoodMrk / Marksum) * 100) & "%", Font, BlackBrush, CInt((FoodMrk / Marksum) * 100), 15)
            myPictureGraph.FillRectangle(BlueBrush, 0, 30, CInt((GasMrk / Marksum) * 100), 10)
            myPictureGraph.DrawString("Gas" & CInt((GasMrk / Marksum) * 100) & "%", Font, BlackBrush, CInt((GasMrk / Marksum) * 100), 30)
            myPictureGraph.FillRectangle(BlueBrush, 0, 45, CInt((InsuranceMrk / Marksum) * 100), 10)
            myPictureGraph.DrawString("Insurance" & CInt((InsuranceMrk / Marksum) * 100) & "%", Font, BlackBrush, CInt((InsuranceMrk / Marksum) * 100), 45)
            myPictureGraph.FillRectangle(BlueBrush, 0, 60, CInt((InternetMrk / Marksum) * 100), 10)
            myPictureGraph.DrawString("Internet" & CInt((InternetMrk / Marksum) * 100) & "%", Font, BlackBrush, CInt((InternetMrk / Marksum) * 100), 60)
            myPictureGraph.FillRectangle(BlueBrush, 0, 75, CInt((LoanMrk / Marksum) * 100), 10)
            myPictureGraph.DrawString("Loan" & CInt((LoanMrk / Marksum) * 100) & "%", Font, BlackBrush, CInt((LoanMrk / Marksum) * 100), 75)
            myPictureGraph.FillRectangle(BlueBrush, 0, 90, CInt((MoviesMrk / Marksum) * 100), 10)
            myPictureGraph.DrawString("Movies" & CInt((MoviesMrk / Marksum) * 100) & "%", Font, BlackBrush, CInt((MoviesMrk / Marksum) * 100), 90)
            myPictureGraph.FillRectangle(BlueBrush, 0, 105, CInt((OtherMrk / Marksum) * 100), 10)
            myPictureGraph.DrawString("Other" & CInt((OtherMrk / Marksum) * 100) & "%", Font, BlackBrush, CInt((OtherMrk / Marksum) * 100), 105)
            myPictureGraph.FillRectangle(BlueBrush, 0, 120, CInt((PhoneMrk / Marksum) * 100), 10)
            myPictureGraph.DrawString("Phone" & CInt((PhoneMrk / Marksum) * 100) & "%", Font, BlackBrush, CInt((PhoneMrk / Marksum) * 100), 120)
            myPictureGraph.FillRectangle(BlueBrush, 0, 135, CInt((RentMrk / Marksum) * 100), 10)
            myPictureGraph.DrawString("Rent" & CInt((RentMrk / Marksum) * 100) & "%", Font, BlackBrush, CInt((RentMrk / Marksum) * 100), 135)
            myPictureGraph.FillRectangle(BlueBrush, 0, 150, CInt((WithdrawnMrk / Marksum) * 100), 10)
            myPictureGraph.DrawString("Withdraw" & CInt((WithdrawnMrk / Marksum) * 100) & "%", Font, BlackBrush, CInt((WithdrawnMrk / Marksum) * 100), 150)
            myPictureGraph.FillRectangle(BlueBrush, 0, 165, CInt((TransferMrk / Marksum) * 100), 10)
            myPictureGraph.DrawString("Transfer" & CInt((TransferMrk / Marksum) * 100) & "%", Font, BlackBrush, CInt((TransferMrk / Marksum) * 100), 165)

            ' The catch-all category gets the last row, at y 180.
            myPictureGraph.FillRectangle(BlueBrush, 0, 180, CInt((EURMrk / Marksum) * 100), 10)
            myPictureGraph.DrawString("Other - User Defined" & CInt((EURMrk / Marksum) * 100) & "%", Font, BlackBrush, CInt((EURMrk / Marksum) * 100), 180)

            'Expense chart////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
            myPictureGraph.Dispose()
            ' The expense pie is drawn in a 180 × 180 square at (150, 5), with its colour legend
            ' in a column at x 40.
            myPictureGraph = PicGraph3.CreateGraphics
            myPictureGraph.Clear(Color.White)
            'creditcard
            myPictureGraph.FillPie(Brushes.Aqua, 150, 5, 180, 180, 0, CInt(((CreditCardMrk) / Marksum) * 360))
            myPictureGraph.DrawPie(Pens.Black, 150, 5, 180, 180, 0, CInt(((CreditCardMrk) / Marksum) * 360))
            myPictureGraph.FillRectangle(Brushes.Aqua, 40, 5, 10, 10)
            myPictureGraph.DrawString("Credit_Card " & CInt(((CreditCardMrk / Marksum) * 100)) & "%", Font, Brushes.Black, 50, 5)

            'Food
            myPictureGraph.FillPie(Brushes.DarkOliveGreen, CInt(150), CInt(5), CInt(180), CInt(180), CInt(CreditCardMrk / Marksum * 360), CInt((FoodMrk) / Marksum * 360))
            myPictureGraph.DrawPie(Pens.Black, CInt(150), CInt(5), CInt(180), CInt(180), CInt(CreditCardMrk / Marksum * 360), CInt((FoodMrk) / Marksum * 360))
            myPictureGraph.FillRectangle(Brushes.DarkOliveGreen, 40, 20, 10, 10)
            myPictureGraph.DrawString("Food " & CInt(((FoodMrk) / Marksum) * 100) & "%", Font, Brushes.Black, 50, 20)

            'GAS
            myPictureGraph.FillPie(Brushes.Black, CInt(150), CInt(5), CInt(180), CInt(180), CInt((FoodMrk) / Marksum * 360) + CInt(CreditCardMrk / Marksum * 360), CInt((GasMrk) / Marksum * 360))
            myPictureGraph.DrawPie(Pens.Black, CInt(150), CInt(5), CInt(180), CInt(180), CInt((FoodMrk) / Marksum * 360) + CInt(CreditCardMrk / Marksum * 360), CInt((GasMrk) / Marksum * 360))
            myPictureGraph.FillRectangle(Brushes.Black, 40, 35, 10, 10)
            myPictureGraph.DrawString("Gas " & CInt(((GasMrk) / Marksum) * 100) & "%", Font, Brushes.Black, 50, 35)
            'insurance
            myPictureGraph.FillPie(Brushes.BurlyWood, CInt(150), CInt(5), CInt(180), CInt(180), CInt((GasMrk) / Marksum * 360) + CInt((FoodMrk) / Marksum * 360) + CInt(CreditCardMrk / Marksum * 360), CInt((InsuranceMrk) / Marksum * 360))
            myPictureGraph.DrawPie(Pens.Black, CInt(150), CInt(5), CInt(180), CInt(180), CInt((GasMrk) / Marksum * 360) + CInt((FoodMrk) / Marksum * 360) + CInt(CreditCardMrk / Marksum * 360), CInt((InsuranceMrk) / Marksum * 360))
            myPictureGraph.FillRectangle(Brushes.BurlyWood, 40, 50, 10, 10)
            myPictureGraph.DrawString("Insurance " & CInt(((InsuranceMrk) / Marksum) * 100) & "%", Font, Brushes.Black, 50, 50)

            'internet
            myPictureGraph.FillPie(Brushes.Yellow, CInt(150), CInt(5), CInt(180), CInt(180), CInt((GasMrk) / Marksum * 360) + CInt((FoodMrk) / Marksum * 360) + CInt(CreditCardMrk / Marksum * 360) + CInt((InsuranceMrk) / Marksum * 360), CInt((InternetMrk) / Marksum * 360))
            myPictureGraph.DrawPie(Pens.Black, CInt(150), CInt(5), CInt(180), CInt(180), CInt((GasMrk) / Marksum * 360) + CInt((FoodMrk) / Marksum * 360) + CInt(CreditCardMrk / Marksum * 360) + CInt((InsuranceMrk) / Marksum * 360), CInt((InternetMrk) / Marksum * 360))
            myPictureGraph.FillRectangle(Brushes.Yellow, 40, 65, 10, 10)
            myPictureGraph.DrawString("Internet " & CInt(((InternetMrk) / Marksum) * 100) & "%", Font, Brushes.Black, 50, 65)

            'loan
            myPictureGraph.FillPie(Brushes.Maroon, CInt(150), CInt(5), CInt(180), CInt(180), CInt((GasMrk) / Marksum * 360) + CInt((FoodMrk) / Marksum * 360) + CInt(CreditCardMrk / Marksum * 360) + CInt((InsuranceMrk) / Marksum * 360) + CInt((InternetMrk) / Marksum * 360), CInt((LoanMrk) / Marksum * 360))
            myPictureGraph.DrawPie(Pens.Black, CInt(150), CInt(5), CInt(180), CInt(180), CInt((GasMrk) / Marksum * 360) + CInt((FoodMrk) / Marksum * 360) + CInt(CreditCardMrk / Marksum * 360) + CInt((InsuranceMrk) / Marksum * 360) + CInt((InternetMrk) / Marksum * 360), CInt((LoanMrk) / Marksum * 360))
            myPictureGraph.FillRectangle(Brushes.Maroon, 40, 80, 10, 10)
            myPictureGraph.DrawString("Loan " & CInt(((LoanMrk) / Marksum) * 100) & "%", Font, Brushes.Black, 50, 80)

            'movies
            myPictureGraph.FillPie(Brushes.DeepPink, CInt(150), CInt(5), CInt(180), CInt(180), CInt((GasMrk) / Marksum * 360) + CInt((FoodMrk) / Marksum * 360) + CInt(CreditCardMrk / Marksum * 360) + CInt((InsuranceMrk) / Marksum * 360) + CInt((InternetMrk) / Marksum * 360) + CInt(LoanMrk / Marksum * 360), CInt((MoviesMrk) / Marksum * 360))
            myPictureGraph.DrawPie(Pens.Black, CInt(150), CInt(5), CInt(180), CInt(180), CInt((GasMrk) / Marksum * 360) + CInt((FoodMrk) / Marksum * 360) + CInt(CreditCardMrk / Marksum * 360) + CInt((InsuranceMrk) / Marksum * 360) + CInt((InternetMrk) / Marksum * 360) + CInt(LoanMrk / Marksum * 360), CInt((MoviesMrk) / Marksum * 360))
            myPictureGraph.FillRectangle(Brushes.DeepPink, 40, 95, 10, 10)
            myPictureGraph.DrawString("Movies " & CInt(((MoviesMrk) / Marksum) * 100) & "%", Font, Brushes.Black, 50, 95)

            'other
            myPictureGraph.FillPie(Brushes.SandyBrown, CInt(150), CInt(5), CInt(180), CInt(180), CInt((GasMrk) / Marksum * 360) + CInt((FoodMrk) / Marksum * 360) + CInt(CreditCardMrk / Marksum * 360) + CInt((InsuranceMrk) / Marksum * 360) + CInt((InternetMrk) / Marksum * 360) + CInt(LoanMrk / Marksum * 360) + CInt(MoviesMrk / Marksum * 360), CInt((OtherMrk) / Marksum * 360))
            myPictureGraph.DrawPie(Pens.Black, CInt(150), CInt(5), CInt(180), CInt(180), CInt((GasMrk) / Marksum * 360) + CInt((FoodMrk) / Marksum * 360) + CInt(CreditCardMrk / Marksum * 360) + CInt((InsuranceMrk) / Marksum * 360) + CInt((InternetMrk) / Marksum * 360) + CInt(LoanMrk / Marksum * 360) + CInt(MoviesMrk / Marksum * 360), CInt((OtherMrk) / Marksum * 360))
            myPictureGraph.FillRectangle(Brushes.SandyBrown, 40, 110, 10, 10)
            myPictureGraph.DrawString("Other " & CInt(((OtherMrk) / Marksum) * 100) & "%", Font, Brushes.Black, 50, 110)

            'phone
            myPictureGraph.FillPie(Brushes.Orchid, CInt(150), CInt(5), CInt(180), CInt(180), CInt((GasMrk) / Marksum * 360) + CInt((FoodMrk) / Marksum * 360) + CInt(CreditCardMrk / Marksum * 360) + CInt((InsuranceMrk) / Marksum * 360) + CInt((InternetMrk) / Marksum * 360) + CInt(LoanMrk / Marksum * 360) + CInt(MoviesMrk / Marksum * 360) + CInt(OtherMrk / Marksum * 360), CInt((PhoneMrk) / Marksum * 360))
            myPictureGraph.DrawPie(Pens.Black, CInt(150), CInt(5), CInt(180), CInt(180), CInt((GasMrk) / Marksum * 360) + CInt((FoodMrk) / Marksum * 360) + CInt(CreditCardMrk / Marksum * 360) + CInt((InsuranceMrk) / Marksum * 360) + CInt((InternetMrk) / Marksum * 360) + CInt(LoanMrk / Marksum * 360) + CInt(MoviesMrk / Marksum * 360) + CInt(OtherMrk / Marksum * 360), CInt((PhoneMrk) / Marksum * 360))
            myPictureGraph.FillRectangle(Brushes.Orchid, 40, 125, 10, 10)
            myPictureGraph.DrawString("Phone " & CInt(((PhoneMrk) / Marksum) * 100) & "%", Font, Brushes.Black, 50, 125)

            'rent
            myPictureGraph.FillPie(Brushes.PaleGoldenrod, CInt(150), CInt(5), CInt(180), CInt(180), CInt((GasMrk) / Marksum * 360) + CInt((FoodMrk) / Marksum * 360) + CInt(CreditCardMrk / Marksum * 360) + CInt((InsuranceMrk) / Marksum * 360) + CInt((InternetMrk) / Marksum * 360) + CInt(LoanMrk / Marksum * 360) + CInt(MoviesMrk / Marksum * 360) + CInt(OtherMrk / Marksum * 360) + CInt(PhoneMrk / Marksum * 360), CInt((RentMrk) / Marksum * 360))
            myPictureGraph.DrawPie(Pens.Black, CInt(150), CInt(5), CInt(180), CInt(180), CInt((GasMrk) / Marksum * 360) + CInt((FoodMrk) / Marksum * 360) + CInt(CreditCardMrk / Marksum * 360) + CInt((InsuranceMrk) / Marksum * 360) + CInt((InternetMrk) / Marksum * 360) + CInt(LoanMrk / Marksum * 360) + CInt(MoviesMrk / Marksum * 360) + CInt(OtherMrk / Marksum * 360) + CInt(PhoneMrk / Marksum * 360), CInt((RentMrk) / Marksum * 360))
            myPictureGraph.FillRectangle(Brushes.PaleGoldenrod, 40, 140, 10, 10)
            myPictureGraph.DrawString("Rent " & CInt(((RentMrk) / Marksum) * 100) & "%", Font, Brushes.Black, 50, 140)

            'withdraw
            myPictureGraph.FillPie(Brushes.LimeGreen, CInt(150), CInt(5), CInt(180), CInt(180), CInt((GasMrk) / Marksum * 360) + CInt((FoodMrk) / Marksum * 360) + CInt(CreditCardMrk / Marksum * 360) + CInt((InsuranceMrk) / Marksum * 360) + CInt((InternetMrk) / Marksum * 360) + CInt(LoanMrk / Marksum * 360) + CInt(MoviesMrk / Marksum * 360) + CInt(OtherMrk / Marksum * 360) + CInt(PhoneMrk / Marksum * 360) + CInt(RentMrk / Marksum * 360), CInt((WithdrawnMrk) / Marksum * 360))
            myPictureGraph.DrawPie(Pens.Black, CInt(150), CInt(5), CInt(180), CInt(180), CInt((GasMrk) / Marksum * 360) + CInt((FoodMrk) / Marksum * 360) + CInt(CreditCardMrk / Marksum * 360) + CInt((InsuranceMrk) / Marksum * 360) + CInt((InternetMrk) / Marksum * 360) + CInt(LoanMrk / Marksum * 360) + CInt(MoviesMrk / Marksum * 360) + CInt(OtherMrk / Marksum * 360) + CInt(PhoneMrk / Marksum * 360) + CInt(RentMrk / Marksum * 360), CInt((WithdrawnMrk) / Marksum * 360))
            myPictureGraph.FillRectangle(Brushes.LimeGreen, 40, 155, 10, 10)
            myPictureGraph.DrawString("Withdraw " & CInt(((WithdrawnMrk) / Marksum) * 100) & "%", Font, Brushes.Black, 50, 155)

            'transfer
            myPictureGraph.FillPie(Brushes.DarkGray, CInt(150), CInt(5), CInt(180), CInt(180), CInt((GasMrk) / Marksum * 360) + CInt((FoodMrk) / Marksum * 360) + CInt(CreditCardMrk / Marksum * 360) + CInt((InsuranceMrk) / Marksum * 360) + CInt((InternetMrk) / Marksum * 360) + CInt(LoanMrk / Marksum * 360) + CInt(MoviesMrk / Marksum * 360) + CInt(OtherMrk / Marksum * 360) + CInt(PhoneMrk / Marksum * 360) + CInt(RentMrk / Marksum * 360) + CInt(WithdrawnMrk / Marksum * 360), CInt((TransferMrk) / Marksum * 360))
            myPictureGraph.DrawPie(Pens.Black, CInt(150), CInt(5), CInt(180), CInt(180), CInt((GasMrk) / Marksum * 360) + CInt((FoodMrk) / Marksum * 360) + CInt(CreditCardMrk / Marksum * 360) + CInt((InsuranceMrk) / Marksum * 360) + CInt((InternetMrk) / Marksum * 360) + CInt(LoanMrk / Marksum * 360) + CInt(MoviesMrk / Marksum * 360) + CInt(OtherMrk / Marksum * 360) + CInt(PhoneMrk / Marksum * 360) + CInt(RentMrk / Marksum * 360) + CInt(WithdrawnMrk / Marksum * 360), CInt((TransferMrk) / Marksum * 360))
            myPictureGraph.FillRectangle(Brushes.DarkGray, 40, 170, 10, 10)
            myPictureGraph.DrawString("Transfer " & CInt(((TransferMrk) / Marksum) * 100) & "%", Font, Brushes.Black, 50, 170)

            'other user defined
            myPictureGraph.FillPie(Brushes.Orange, CInt(150), CInt(5), CInt(180), CInt(180), CInt((GasMrk) / Marksum * 360) + CInt((FoodMrk) / Marksum * 360) + CInt(CreditCardMrk / Marksum * 360) + CInt((InsuranceMrk) / Marksum * 360) + CInt((InternetMrk) / Marksum * 360) + CInt(LoanMrk / Marksum * 360) + CInt(MoviesMrk / Marksum * 360) + CInt(OtherMrk / Marksum * 360) + CInt(PhoneMrk / Marksum * 360) + CInt(RentMrk / Marksum * 360) + CInt(WithdrawnMrk / Marksum * 360) + CInt(TransferMrk / Marksum * 360), CInt((EURMrk) / Marksum * 360))
            myPictureGraph.DrawPie(Pens.Black, CInt(150), CInt(5), CInt(180), CInt(180), CInt((GasMrk) / Marksum * 360) + CInt((FoodMrk) / Marksum * 360) + CInt(CreditCardMrk / Marksum * 360) + CInt((InsuranceMrk) / Marksum * 360) + CInt((InternetMrk) / Marksum * 360) + CInt(LoanMrk / Marksum * 360) + CInt(MoviesMrk / Marksum * 360) + CInt(OtherMrk / Marksum * 360) + CInt(PhoneMrk / Marksum * 360) + CInt(RentMrk / Marksum * 360) + CInt(WithdrawnMrk / Marksum * 360) + CInt(TransferMrk / Marksum * 360), CInt((EURMrk) / Marksum * 360))
            myPictureGraph.FillRectangle(Brushes.Orange, 40, 185, 10, 10)
            myPictureGraph.DrawString("Other - User Defined " & CInt(((EURMrk) / Marksum) * 100) & "%", Font, Brushes.Black, 50, 185)
            ' The expense counters are replaced from here on, so no expense drawing may move below
            ' this call.
            Call FindIncome()
            ' As with the spent label, the earned label takes the real total before the zero guard
            ' replaces it with 1.
            lblMoneyEarned.Text = TotalMoneyEarned
            If TotalMoneyEarned = 0 Then
                ' With no income, every income share becomes 0/1 = 0, so the income charts draw
                ' nothing.
                TotalMoneyEarned = 1
            End If

            myPictureGraph.Dispose()
            ' The income bar chart goes in this box, using the same 15 px row layout as the
            ' expense bars.
            myPictureGraph = PicGraph2.CreateGraphics
            myPictureGraph.Clear(Color.White)
            ' For example, Payday 900 out of 1200 earned gives a 75 px bar labelled 75%.
            myPictureGraph.FillRectangle(BlueBrush, 0, 0, CInt((PaydayMrk / TotalMoneyEarned) * 100), 10)
            myPictureGraph.DrawString("PayDay" & CInt((PaydayMrk / TotalMoneyEarned) * 100) & "%", Font, BlackBrush, CInt((PaydayMrk / TotalMoneyEarned) * 100), 0)
            myPictureGraph.FillRectangle(BlueBrush, 0, 15, CInt((RefundMrk / TotalMoneyEarned) * 100), 10)
            myPictureGraph.DrawString("Refund" & CInt((RefundMrk / TotalMoneyEarned) * 100) & "%", Font, BlackBrush, CInt((RefundMrk / TotalMoneyEarned) * 100), 15)
            myPictureGraph.FillRectangle(BlueBrush, 0, 30, CInt((StartMrK / TotalMoneyEarned) * 100), 10)
            myPictureGraph.DrawString("Start" & CInt((StartMrK / TotalMoneyEarned) * 100) & "%", Font, BlackBrush, CInt((StartMrK / TotalMoneyEarned) * 100), 30)
            myPictureGraph.FillRectangle(BlueBrush, 0, 45, CInt((TransferMrk / TotalMoneyEarned) * 100), 10)
            myPictureGraph.DrawString("Transfer" & CInt((TransferMrk / TotalMoneyEarned) * 100) & "%", Font, BlackBrush, CInt((TransferMrk / TotalMoneyEarned) * 100), 45)
            myPictureGraph.FillRectangle(BlueBrush, 0, 60, CInt((OtherMrk / TotalMoneyEarned) * 100), 10)
            myPictureGraph.DrawString("Other" & CInt((OtherMrk / TotalMoneyEarned) * 100) & "%", Font, BlackBrush, CInt((OtherMrk / TotalMoneyEarned) * 100), 60)
            myPictureGraph.FillRectangle(BlueBrush, 0, 75, CInt((EURMrk / TotalMoneyEarned) * 100), 10)
            myPictureGraph.DrawString("Other - User Defined" & CInt((EURMrk / TotalMoneyEarned) * 100) & "%", Font, BlackBrush, CInt((EURMrk / TotalMoneyEarned) * 100), 75)
            'Re-Fill textbox////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
            ' Marksum is read back from the label text written above, before its zero guard, so
            ' with no expenses it holds 0 here. The same culture that wrote the label parses it.
            Marksum = lblMoneySpent.Text
            If lblMoneyEarned.Text = "0" Then
                ' Nothing was earned (the guard above wrote 1 for the charts), so there is no share to show.
                lblPercentSpent.Text = "----"
            Else
                ' Marksum is negative and TotalMoneyEarned positive, so the absolute value gives
                ' the share spent. For example, -300 spent out of 1200 earned is CInt(-25) = -25,
                ' shown as 25.
                lblPercentSpent.Text = Math.Abs(CInt((Marksum / TotalMoneyEarned) * 100))
            End If
            'Income chart////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

            myPictureGraph.Dispose()
            ' The income pie uses the same square at (150, 5) as the expense pie, with its legend
            ' at x 15.
            myPictureGraph = PicGraph4.CreateGraphics
            myPictureGraph.Clear(Color.White)

            'payday
            myPictureGraph.FillPie(Brushes.Aqua, 150, 5, 180, 180, 0, CInt(((PaydayMrk) / TotalMoneyEarned) * 360))
            myPictureGraph.DrawPie(Pens.Black, 150, 5, 180, 180, 0, CInt(((PaydayMrk) / TotalMoneyEarned) * 360))
            myPictureGraph.FillRectangle(Brushes.Aqua, 15, 5, 10, 10)
            myPictureGraph.DrawString("Payday " & CInt(((PaydayMrk / TotalMoneyEarned) * 100)) & "%", Font, Brushes.Black, 25, 5)

            'refund
            myPictureGraph.FillPie(Brushes.DarkOliveGreen, CInt(150), CInt(5), CInt(180), CInt(180), CInt(PaydayMrk / TotalMoneyEarned * 360), CInt((RefundMrk) / TotalMoneyEarned * 360))
            myPictureGraph.DrawPie(Pens.Black, CInt(150), CInt(5), CInt(180), CInt(180), CInt(PaydayMrk / TotalMoneyEarned * 360), CInt((RefundMrk) / TotalMoneyEarned * 360))
            myPictureGraph.FillRectangle(Brushes.DarkOliveGreen, 15, 20, 10, 10)
            myPictureGraph.DrawString("Refund " & CInt(((RefundMrk) / TotalMoneyEarned) * 100) & "%", Font, Brushes.Black, 25, 20)

            'start
            myPictureGraph.FillPie(Brushes.Black, CInt(150), CInt(5), CInt(180), CInt(180), CInt((RefundMrk) / TotalMoneyEarned * 360) + CInt(PaydayMrk / TotalMoneyEarned * 360), CInt((StartMrK) / TotalMoneyEarned * 360))
            myPictureGraph.DrawPie(Pens.Black, CInt(150), CInt(5), CInt(180), CInt(180), CInt((RefundMrk) / TotalMoneyEarned * 360) + CInt(PaydayMrk / TotalMoneyEarned * 360), CInt((StartMrK) / TotalMoneyEarned * 360))
            myPictureGraph.FillRectangle(Brushes.Black, 15, 35, 10, 10)
            myPictureGraph.DrawString("Start " & CInt(((StartMrK) / TotalMoneyEarned) * 100) & "%", Font, Brushes.Black, 25, 35)
            'transfer
            myPictureGraph.FillPie(Brushes.BurlyWood, CInt(150), CInt(5), CInt(180), CInt(180), CInt((StartMrK) / TotalMoneyEarned * 360) + CInt((RefundMrk) / TotalMoneyEarned * 360) + CInt(PaydayMrk / TotalMoneyEarned * 360), CInt((TransferMrk) / TotalMoneyEarned * 360))
            myPictureGraph.DrawPie(Pens.Black, CInt(150), CInt(5), CInt(180), CInt(180), CInt((StartMrK) / TotalMoneyEarned * 360) + CInt((RefundMrk) / TotalMoneyEarned * 360) + CInt(PaydayMrk / TotalMoneyEarned * 360), CInt((TransferMrk) / TotalMoneyEarned * 360))
            myPictureGraph.FillRectangle(Brushes.BurlyWood, 15, 50, 10, 10)
            myPictureGraph.DrawString("Transfer " & CInt(((TransferMrk) / TotalMoneyEarned) * 100) & "%", Font, Brushes.Black, 25, 50)

            'other
            myPictureGraph.FillPie(Brushes.Yellow, CInt(150), CInt(5), CInt(180), CInt(180), CInt((StartMrK) / TotalMoneyEarned * 360) + CInt((RefundMrk) / TotalMoneyEarned * 360) + CInt(PaydayMrk / TotalMoneyEarned * 360) + CInt((TransferMrk) / TotalMoneyEarned * 360), CInt((OtherMrk) / TotalMoneyEarned * 360))
            myPictureGraph.DrawPie(Pens.Black, CInt(150), CInt(5), CInt(180), CInt(180), CInt((StartMrK) / TotalMoneyEarned * 360) + CInt((RefundMrk) / TotalMoneyEarned * 360) + CInt(PaydayMrk / TotalMoneyEarned * 360) + CInt((TransferMrk) / TotalMoneyEarned * 360), CInt((OtherMrk) / TotalMoneyEarned * 360))
            myPictureGraph.FillRectangle(Brushes.Yellow, 15, 65, 10, 10)
            myPictureGraph.DrawString("Other " & CInt(((OtherMrk) / TotalMoneyEarned) * 100) & "%", Font, Brushes.Black, 25, 65)

            'other user defined
            myPictureGraph.FillPie(Brushes.Maroon, CInt(150), CInt(5), CInt(180), CInt(180), CInt((StartMrK) / TotalMoneyEarned * 360) + CInt((RefundMrk) / TotalMoneyEarned * 360) + CInt(PaydayMrk / TotalMoneyEarned * 360) + CInt((TransferMrk) / TotalMoneyEarned * 360) + CInt((OtherMrk) / TotalMoneyEarned * 360), CInt((EURMrk) / TotalMoneyEarned * 360))
            myPictureGraph.DrawPie(Pens.Black, CInt(150), CInt(5), CInt(180), CInt(180), CInt((StartMrK) / TotalMoneyEarned * 360) + CInt((RefundMrk) / TotalMoneyEarned * 360) + CInt(PaydayMrk / TotalMoneyEarned * 360) + CInt((TransferMrk) / TotalMoneyEarned * 360) + CInt((OtherMrk) / TotalMoneyEarned * 360), CInt((EURMrk) / TotalMoneyEarned * 360))
            myPictureGraph.FillRectangle(Brushes.Maroon, 15, 80, 10, 10)
            myPictureGraph.DrawString("Other - User Defind " & CInt(((EURMrk) / TotalMoneyEarned) * 100) & "%", Font, Brushes.Black, 25, 80)

        Catch ex As Exception
            txtMessages.BackColor = Color.LightYellow
            txtMessages.Text = ex.ToString()
        Finally
            ' Only the last Graphics can still be open here, because each earlier one was disposed
            ' before the field was reassigned. This releases it whether drawing finished or
            ' failed.
            If myPictureGraph IsNot Nothing Then myPictureGraph.Dispose()
        End Try
    End Sub
#Region "PrintForm"
    ''' <summary>
    ''' Copies the screen area the form covers, including anything lying over it, into MyBitMap for
    ''' printing.
    ''' </summary>
    Private Sub GetPrintScreen()
        ' Creates PrintImage 
        Dim g1 As Graphics = Me.CreateGraphics
        ' Releases the bitmap from the previous print before a new one replaces it.
        If MyBitMap IsNot Nothing Then MyBitMap.Dispose() ' the previous print's
        ' The bitmap has the size of the whole form, window frame included, and takes its
        ' resolution from the form's Graphics.
        MyBitMap = New Bitmap(Me.Size.Width, Me.Size.Height, g1) 'bitmap(x,y,graphic)
        Dim g2 As Graphics = Graphics.FromImage(MyBitMap) ' g2 = bitmap
        ' Me.Location is in screen coordinates for this top-level form, so the copy starts at the
        ' form's top-left corner on screen and lands at (0, 0) in the bitmap.
        g2.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, Me.Size) 'copy screens to bitmap [I.e: Graph]
        'DeskTop Location = graph location [Equal to printscreen]
        g2.Dispose()
        ' The form Graphics was needed only to build the bitmap.
        g1.Dispose()
    End Sub
    'Prints To windows print manager
    Private Sub PrintFile(ByVal sender As System.Object, ByVal e As Printing.PrintPageEventArgs) Handles printdocument1.PrintPage
        ' Draws the capture at the page's top-left. HasMorePages is left unset, so the job has one
        ' page. GetPrintScreen must run first so that MyBitMap exists.
        e.Graphics.DrawImage(MyBitMap, 0, 0)
    End Sub
    ''' <summary>
    ''' Captures the form first and then prints, so the page shows the charts as they stand on
    ''' screen at that moment.
    ''' </summary>
    Private Sub PrintMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintMenuItem.Click, PrintToolStripMenuItem.Click
        txtMessages.BackColor = Color.White
        Try
            GetPrintScreen()
            'Lanscape Mode//// reason 2 pies are above each other
            printdocument1.DefaultPageSettings.Landscape = True
            ' Print raises PrintPage, which PrintFile handles.
            printdocument1.Print() 'Prints page
        Catch x As Exception
            txtMessages.BackColor = Color.LightYellow
            txtMessages.Text = "Printer Error" + x.ToString()
            Exit Sub
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' A right click anywhere on the form opens the form's context menu at the pointer.
    ''' </summary>
    Private Sub MouseRightClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip.Show(Me, e.Location)
        End If
    End Sub
    ''' <summary>
    ''' When the form is first shown it draws the charts right away, but only if Form1 has a table
    ''' selected.
    ''' </summary>
    Private Sub FormShown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' With no table selected there is nothing to load, so the form opens blank.
        If Form1.CurrentTable = Nothing Or Form1.CurrentTable = "" Then
            Exit Sub
        Else
            ' The label takes the table name that will be drawn.
            Me.lblCurrentFile.Text = Form1.CurrentTable
            ' Each box is repainted before drawing so that none of its earlier content remains
            ' under the new charts.
            PicGraph.Refresh()
            PicGraph2.Refresh()
            PicGraph3.Refresh()
            PicGraph4.Refresh()
            ' Runs the same full redraw as the Graph button.
            ReDrawGraph()
            ' Processes any paint still pending for each box once the charts are drawn.
            PicGraph.Update()
            PicGraph2.Update()
            PicGraph3.Update()
            PicGraph4.Update()
        End If
    End Sub
End Class
