' TEMP: issue 7 writes this form.
Public Class BudgetBi
    Inherits System.Windows.Forms.Form
End Class
