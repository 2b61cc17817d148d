''' <summary>
''' The bi-weekly budget: the weekly sheet cut back to the fourteen bills and two incomes it grew
''' from, kept in its own tables (names ending in "_BB"). Bills 15 to 28 and incomes 3 and 4 stay in
''' the table, blank and out of sight.
''' </summary>
Public Class BudgetBi
    Inherits BudgetWeekly

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        TableEnd = "_BB"
        ' The form ends after the first fourteen bills.
        ClientSize = New Size(TableLayoutPanel1.Right + GroupBox1.Left, ClientSize.Height)
    End Sub

End Class
