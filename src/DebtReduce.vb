Public Class DebtReduce

    Private Sub BtnCalculate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Debt, IntRate, Payment, Interest, Paid, TotalInterest, TotalPaid As Double
        Dim IntCount As Integer

        'clear anything from before in the list box
        ListBox1.Items.Clear()

        Debt = CDbl(NumericUpDown1.Value) 'Amount you owe
        Payment = CDbl(NumericUpDown2.Value) 'monthly payment
        IntRate = CDbl(NumericUpDown3.Value / 100) / 12 'APR spread over the months

        ' A payment that does not cover the first month's interest never pays the debt off.
        If Payment <= Debt * IntRate Then
            ListBox1.Items.Add("The payment does not cover the monthly interest of " & (Debt * IntRate).ToString("N2") & ", so the debt is never paid off.")
            Exit Sub
        End If

        ListBox1.Items.Add("Month --- Debt Left --- Interest Added --- Amount Paid")
        ListBox1.Items.Add("-------------------------------------------------------------------------------")

        Do While Debt > 0
            Interest = Debt * IntRate
            TotalInterest = TotalInterest + Interest
            Debt = Debt + Interest
            ' the last payment pays only what is left
            Paid = Math.Min(Payment, Debt)
            Debt = Debt - Paid
            TotalPaid = TotalPaid + Paid
            IntCount += 1
            ListBox1.Items.Add(IntCount & "      ---      " & Debt.ToString("N2") & "      ---      " & Interest.ToString("N2") & "      ---      " & Paid.ToString("N2"))
        Loop
        ListBox1.Items.Add("-------------------------------------------------------------------------------")
        ListBox1.Items.Add("Debt paid on Month " & IntCount & " or Year " & (IntCount / 12).ToString("N2") & " - Total interest paid: " & TotalInterest.ToString("N2") & " Total Payed: " & TotalPaid.ToString("N2"))
    End Sub

    Private Sub Print_Click(ByVal e As Object, ByVal o As System.EventArgs) Handles Printbtn.Click
        Try
            LineNumberLast = 0
            RemoveHandler PrintDocument1.PrintPage, AddressOf Me.PrintPage
            AddHandler PrintDocument1.PrintPage, AddressOf Me.PrintPage
            PrintDocument1.DocumentName = "DebtReduce Data"
            PrintDocument1.Print()
        Catch exception As Exception
            MsgBox("Printer Error." & exception.ToString)
        End Try
    End Sub

    Private Sub Exit_Click(ByVal e As Object, ByVal o As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Dim LineNumberLast As Integer = 0

    ' Prints as many lines of the list as fit on the page and goes on from LineNumberLast on the next.
    Private Sub PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Dim font As New Font("Arial", 10)
        Dim yPos As Single = ev.MarginBounds.Top

        Do While LineNumberLast < ListBox1.Items.Count AndAlso yPos + font.GetHeight(ev.Graphics) <= ev.MarginBounds.Bottom
            ev.Graphics.DrawString(ListBox1.Items(LineNumberLast).ToString, font, Brushes.Black, ev.MarginBounds.Left, yPos)
            yPos += font.GetHeight(ev.Graphics)
            LineNumberLast += 1
        Loop
        ev.HasMorePages = LineNumberLast < ListBox1.Items.Count
        font.Dispose()
    End Sub
End Class
