' TEMP: issue 7 writes this form.
Public Class Budget
    Inherits System.Windows.Forms.Form
    Friend WithEvents ListBox1 As New System.Windows.Forms.ListBox
End Class
