' TEMP: stands in for BudgetWeekly until issue 7 brings its files into the build.
Public Class BudgetWeekly
    Inherits System.Windows.Forms.Form
End Class
