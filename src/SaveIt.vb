Public Class SaveIt

    Private Sub BtnCalculate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim IntRate, IntMonthly, TotalSaved, IntTotalInterest, IntPaymentVal, IntVal As Double
        Dim IntCount As Integer
        Dim StrPayPeriod As String

        Try
            'clear anything from before in the list box
            ListBox1.Items.Clear()

            IntPaymentVal = CDbl(NumericUpDown1.Value) 'Amount you want to save
            TotalSaved = CDbl(NumericUpDown4.Value)
            IntMonthly = CDbl(NumericUpDown2.Value) 'monthly payment
            ' The rate is entered as a percent and is divided across the periods below, e.g. 18
            ' monthly gives 0.18 / 12 = 0.015 per period.
            IntRate = CDbl(NumericUpDown3.Value / 100) 'Interest Rate
            IntVal = 12 'how often compounded per year (1, 4 or 12)
            IntTotalInterest = 0
            IntCount = 0
            StrPayPeriod = "Month"

            Select Case ComboBox1.SelectedItem

                Case "Monthly"
                    IntVal = 12
                    StrPayPeriod = "Month"

                Case "Quarterly"
                    IntVal = 4
                    StrPayPeriod = "Quarter"
                    ' The deposit is entered per month, so it is scaled to the period, e.g. 100 a
                    ' month is 400 a quarter.
                    IntMonthly = IntMonthly * 4

                Case "Annually"
                    IntVal = 1
                    StrPayPeriod = "Year"
                    IntMonthly = IntMonthly * 12


                ' Any other selection is treated as annual compounding.
                Case Else
                    IntVal = 1
                    StrPayPeriod = "Year"
                    IntMonthly = IntMonthly * 12


            End Select

            ListBox1.Items.Add(StrPayPeriod & " --- Total Savings --- Interest Added --- Amount Added")
            ListBox1.Items.Add("-------------------------------------------------------------------------------")

            ' The loop ends because the deposit control's minimum is 1 and interest is never
            ' negative, so the balance rises each period. A starting amount equal to the goal
            ' still gives one row; one above the goal gives none and a count of 0.
            Do While TotalSaved <= IntPaymentVal

                'temp total of interest and total minus interest
                Dim interestAdded, holdtemp, percent As Double

                ' interest earned on the current savings for this period
                interestAdded = (TotalSaved * (IntRate / IntVal))

                'total interest added
                IntTotalInterest = IntTotalInterest + interestAdded

                ' add interest to total savings
                TotalSaved = TotalSaved + interestAdded
                ' hold the total savings
                holdtemp = TotalSaved

                ' add the money you plan to save
                TotalSaved = TotalSaved + IntMonthly
                'get percent for increase of savings this changes due to the interest rate and how often period you can change that
                percent = Math.Abs(((holdtemp - TotalSaved) / holdtemp) * 100)
                'add to our month/quarterly/yearly counter
                IntCount += 1

                ' The percent is the deposit relative to the balance after interest, e.g. 100 on
                ' 1000 is 10.00%.
                ListBox1.Items.Add(IntCount & "      ---      " & TotalSaved.ToString("N2") & "       ---      " & interestAdded.ToString("N2") & "      ---      " & IntMonthly & "      ---      " & percent.ToString("N2") & "% increase in savings")
            Loop
            ListBox1.Items.Add("-------------------------------------------------------------------------------")

            ' Periods divided by periods per year gives years, e.g. 18 quarters is 4.50. The total
            ' paid counts deposits only, not the starting amount.
            ListBox1.Items.Add("Saved All on " & StrPayPeriod & " " & _
                               IntCount & " or Year " & (IntCount / IntVal).ToString("N2") & " - Total interest added: " & IntTotalInterest.ToString("N2") & " Total Payed: " & (IntMonthly * IntCount))

        Catch exception As Exception
            MsgBox("Error Detected." & exception.ToString)
        End Try

    End Sub

    Private Sub Print_Click(ByVal e As Object, ByVal o As System.EventArgs) Handles Printbtn.Click
        Try

            Dim font As Object = New Font("Arial", 10)

            PrintDialog1.AllowPrintToFile = False
            PrintDialog1.AllowSomePages = False
            PrintDialog1.AllowSelection = False
            PrintDialog1.AllowCurrentPage = False
            PrintDialog1.PrinterSettings = PrintDocument1.PrinterSettings
            ' PrintPage carries this index from page to page, so it must restart at the top of the
            ' list for each print.
            LineNumberLast = 0
            ' Removing before adding keeps repeated clicks from attaching the handler twice.
            RemoveHandler PrintDocument1.PrintPage, AddressOf Me.PrintPage
            AddHandler PrintDocument1.PrintPage, AddressOf Me.PrintPage
            PrintDocument1.DocumentName = "SaveIt Data"
            If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then PrintDocument1.Print()
            font.Dispose()


        Catch exception As Exception
            MsgBox("Printer Error." & exception.ToString)
        End Try
    End Sub

    Private Sub Exit_Click(ByVal e As Object, ByVal o As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ' This routine prints the next lines of the list depending on how much room you have on the page.
    Dim LineNumberLast As Integer = 0

    ''' <summary>
    ''' Runs once per page and continues from LineNumberLast.
    ''' </summary>
    Private Sub PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        Dim font As Object = New Font("Arial", 10)

        Dim TextMaxLinesWePrintOnThisPage, TOP As Single
        Dim yPos, LEFT As Single
        Dim xPos As Integer
        Dim line As String

        TextMaxLinesWePrintOnThisPage = 0.0
        yPos = 0.0
        xPos = 0


        LEFT = ev.MarginBounds.Left
        TOP = ev.MarginBounds.Top
        line = Nothing

        ' Calculate the number of lines we are going to print on each page
        TextMaxLinesWePrintOnThisPage = ev.MarginBounds.Height / font.GetHeight(ev.Graphics)

        While xPos < TextMaxLinesWePrintOnThisPage  ' While we have not printed enough lines to print a full page
            If (LineNumberLast > ListBox1.Items.Count - 1) Then
                line = Nothing
                Exit While
            End If
            line = ListBox1.Items.Item(LineNumberLast)

            If line Is Nothing Then ' No More Lines needed to print so leave.
                Exit While
            End If
            yPos = TOP + (xPos * font.GetHeight(ev.Graphics))
            ' Draw String to the printer
            ev.Graphics.DrawString(line, font, Brushes.Black, LEFT, yPos, New StringFormat())

            xPos += 1 ' Up the Lines printed on this page count.

            LineNumberLast += 1 ' Update the number of lines printed for future pages.

        End While

        ' More pages follow only while lines are left, so a list that fills this page exactly ends here.
        If LineNumberLast < ListBox1.Items.Count Then ' Test to see if we hit the end of the list on our pages.
            ev.HasMorePages = True
        Else
            ev.HasMorePages = False
        End If
        font.Dispose()
    End Sub

    ''' <summary>
    ''' Without a selection the calculation falls to the annual case.
    ''' </summary>
    Private Sub SaveIt_Load(ByVal e As System.Object, ByVal o As System.EventArgs) Handles MyBase.Load
        'set it to monthly as default
        ComboBox1.SelectedItem = "Monthly"

    End Sub
End Class
