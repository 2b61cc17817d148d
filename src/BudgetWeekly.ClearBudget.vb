' Resets the weekly budget form to a blank state and handles two mouse actions on it. ClearBudget
' puts the four income fields, the three totals and 28 numbered bill rows back to starting values,
' and sets each bill's date to today. A right mouse button release on GroupBox2 opens
' ContextMenuStrip1 where the pointer is. A double-click in ListBox1 runs the same handler as
' Button1. The reset and the handlers share no state beyond the form's controls.
Imports System.Data.OleDb

Partial Public Class BudgetWeekly
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works by direct assignment to each control in turn, with no loop and no reading of current
    ''' values. The totals are set to empty text rather than to zero, so they show blank until
    ''' something writes them again.
    ''' </summary>
    Private Sub ClearBudget()

        Me.txtIncome1.Value = 0
        Me.txtIncome2.Value = 0
        Me.txtIncome3.Value = 0
        Me.txtIncome4.Value = 0

        Me.Total.Text = ""
        Me.TotalLeft.Text = ""
        Me.TotalPaid.Text = ""

        ' Sets the captions of bill buttons one to fourteen back to UnPaid. Buttons fifteen to
        ' twenty-eight get the same reset further down, after the dates of the first fourteen
        ' bills.
        Me.BillOnebtn.Text = "UnPaid"
        Me.Billtwobtn.Text = "UnPaid"
        Me.Billthreebtn.Text = "UnPaid"
        Me.Billfourbtn.Text = "UnPaid"
        Me.Billfivebtn.Text = "UnPaid"
        Me.Billsixbtn.Text = "UnPaid"
        Me.Billsevenbtn.Text = "UnPaid"
        Me.Billeightbtn.Text = "UnPaid"
        Me.Billninebtn.Text = "UnPaid"
        Me.Billtenbtn.Text = "UnPaid"
        Me.Billelevenbtn.Text = "UnPaid"
        Me.Billtwelvebtn.Text = "UnPaid"
        Me.Billthirteenbtn.Text = "UnPaid"
        Me.Billfourteenbtn.Text = "UnPaid"

        ' Each date field gets today's date, handed over as its short date text in the current
        ' culture. Date.Today carries no time of day, so every bill date starts at midnight of the
        ' current day.
        Me.oneB.Value = Date.Today.ToShortDateString
        Me.twoB.Value = Date.Today.ToShortDateString
        Me.threeB.Value = Date.Today.ToShortDateString
        Me.fourB.Value = Date.Today.ToShortDateString
        Me.fiveB.Value = Date.Today.ToShortDateString
        Me.sixB.Value = Date.Today.ToShortDateString
        Me.sevenB.Value = Date.Today.ToShortDateString
        Me.eightB.Value = Date.Today.ToShortDateString
        Me.nineB.Value = Date.Today.ToShortDateString
        Me.tenB.Value = Date.Today.ToShortDateString
        Me.elevenB.Value = Date.Today.ToShortDateString
        Me.twelveB.Value = Date.Today.ToShortDateString
        Me.thirteenB.Value = Date.Today.ToShortDateString
        Me.fourteenB.Value = Date.Today.ToShortDateString


        ' Second half of the caption reset, for bills fifteen to twenty-eight, so that all 28 bill
        ' buttons end with the same UnPaid text.
        Me.Billfifteenbtn.Text = "UnPaid"
        Me.Billsixteenbtn.Text = "UnPaid"
        Me.Billseventeenbtn.Text = "UnPaid"
        Me.Billeightteenbtn.Text = "UnPaid"
        Me.Billnineteenbtn.Text = "UnPaid"
        Me.Billtwentybtn.Text = "UnPaid"
        Me.BilltwentyOnebtn.Text = "UnPaid"
        Me.Billtwentytwobtn.Text = "UnPaid"
        Me.Billtwentythreebtn.Text = "UnPaid"
        Me.Billtwentyfourbtn.Text = "UnPaid"
        Me.Billtwentyfivebtn.Text = "UnPaid"
        Me.Billtwentysixbtn.Text = "UnPaid"
        Me.Billtwentysevenbtn.Text = "UnPaid"
        Me.Billtwentyeightbtn.Text = "UnPaid"

        ' Same today's-date reset as for the first fourteen bills, here for bills fifteen to
        ' twenty-eight.
        Me.fifteenB.Value = Date.Today.ToShortDateString
        Me.sixteenB.Value = Date.Today.ToShortDateString
        Me.seventeenB.Value = Date.Today.ToShortDateString
        Me.eightteenB.Value = Date.Today.ToShortDateString
        Me.nineteenB.Value = Date.Today.ToShortDateString
        Me.twentyB.Value = Date.Today.ToShortDateString
        Me.twentyoneB.Value = Date.Today.ToShortDateString
        Me.twentytwoB.Value = Date.Today.ToShortDateString
        Me.twentythreeB.Value = Date.Today.ToShortDateString
        Me.twentyfourB.Value = Date.Today.ToShortDateString
        Me.twentyfiveB.Value = Date.Today.ToShortDateString
        Me.twentysixB.Value = Date.Today.ToShortDateString
        Me.twentysevenB.Value = Date.Today.ToShortDateString
        Me.twentyeightB.Value = Date.Today.ToShortDateString


        ' Each of the 28 rows clears three controls in the same order: the plain-named field's
        ' text, the A field's value set to 0, and the C field's text. A new row added to the form
        ' needs its own three lines here, or it keeps its old contents after a reset.
        Me.one.Text = ""
        Me.oneA.Value = 0
        Me.oneC.Text = ""

        Me.two.Text = ""
        Me.twoA.Value = 0
        Me.twoC.Text = ""

        Me.three.Text = ""
        Me.threeA.Value = 0
        Me.threeC.Text = ""

        Me.four.Text = ""
        Me.fourA.Value = 0
        Me.fourC.Text = ""

        Me.five.Text = ""
        Me.fiveA.Value = 0
        Me.fiveC.Text = ""

        Me.six.Text = ""
        Me.sixA.Value = 0
        Me.sixC.Text = ""

        Me.seven.Text = ""
        Me.sevenA.Value = 0
        Me.sevenC.Text = ""

        Me.eight.Text = ""
        Me.eightA.Value = 0
        Me.eightC.Text = ""

        Me.nine.Text = ""
        Me.nineA.Value = 0
        Me.nineC.Text = ""

        Me.ten.Text = ""
        Me.tenA.Value = 0
        Me.tenC.Text = ""

        Me.eleven.Text = ""
        Me.elevenA.Value = 0
        Me.elevenC.Text = ""

        Me.twelve.Text = ""
        Me.twelveA.Value = 0
        Me.twelveC.Text = ""

        Me.thirteen.Text = ""
        Me.thirteenA.Value = 0
        Me.thirteenC.Text = ""

        Me.fourteen.Text = ""
        Me.fourteenA.Value = 0
        Me.fourteenC.Text = ""

        Me.fifteen.Text = ""
        Me.fifteenA.Value = 0
        Me.fifteenC.Text = ""

        Me.sixteen.Text = ""
        Me.sixteenA.Value = 0
        Me.sixteenC.Text = ""

        Me.seventeen.Text = ""
        Me.seventeenA.Value = 0
        Me.seventeenC.Text = ""

        Me.eightteen.Text = ""
        Me.eightteenA.Value = 0
        Me.eightteenC.Text = ""

        Me.nineteen.Text = ""
        Me.nineteenA.Value = 0
        Me.nineteenC.Text = ""

        Me.twenty.Text = ""
        Me.twentyA.Value = 0
        Me.twentyC.Text = ""

        Me.twentyone.Text = ""
        Me.twentyoneA.Value = 0
        Me.twentyoneC.Text = ""


        Me.twentytwo.Text = ""
        Me.twentytwoA.Value = 0
        Me.twentytwoC.Text = ""

        Me.twentythree.Text = ""
        Me.twentythreeA.Value = 0
        Me.twentythreeC.Text = ""

        Me.twentyfour.Text = ""
        Me.twentyfourA.Value = 0
        Me.twentyfourC.Text = ""

        Me.twentyfive.Text = ""
        Me.twentyfiveA.Value = 0
        Me.twentyfiveC.Text = ""

        Me.twentysix.Text = ""
        Me.twentysixA.Value = 0
        Me.twentysixC.Text = ""

        Me.twentyseven.Text = ""
        Me.twentysevenA.Value = 0
        Me.twentysevenC.Text = ""

        Me.twentyeight.Text = ""
        Me.twentyeightA.Value = 0
        Me.twentyeightC.Text = ""


    End Sub

    ''' <summary>
    ''' Only the right button opens the menu; other buttons do nothing. e.Location is in GroupBox2's
    ''' client coordinates, and this Show overload places the menu relative to the control it is
    ''' given. So the menu appears at the pointer wherever the group box sits on the form.
    ''' </summary>
    Private Sub GroupBox2_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles GroupBox2.MouseUp

        If e.Button = MouseButtons.Right Then

            Me.ContextMenuStrip1.Show(Me.GroupBox2, e.Location)

        End If

    End Sub

    ''' <summary>
    ''' sender here is ListBox1, not the button, and the MouseEventArgs is passed where an EventArgs
    ''' is expected. The call acts on whichever item is selected when the double-click fires.
    ''' </summary>
    Private Sub ListBox1_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ListBox1.MouseDoubleClick

        ' Opens the budget chosen in ListBox1, as the Open button does.
        Button1_Click(sender, e)

    End Sub

End Class
