<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DebtReduce
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Printbtn = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.SuspendLayout()
        '
        'Label1, Label2, Label3
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 28)
        Me.Label1.Text = "Amount you owe"
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(194, 28)
        Me.Label2.Text = "Monthly Payment"
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(359, 28)
        Me.Label3.Text = "Interest Rate"
        '
        'NumericUpDown1, NumericUpDown2, NumericUpDown3
        '
        Me.NumericUpDown1.DecimalPlaces = 2
        Me.NumericUpDown1.Location = New System.Drawing.Point(23, 44)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.NumericUpDown1.Size = New System.Drawing.Size(159, 20)
        Me.NumericUpDown2.DecimalPlaces = 2
        Me.NumericUpDown2.Location = New System.Drawing.Point(194, 44)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown2.Size = New System.Drawing.Size(159, 20)
        Me.NumericUpDown3.DecimalPlaces = 2
        Me.NumericUpDown3.Location = New System.Drawing.Point(359, 44)
        Me.NumericUpDown3.Size = New System.Drawing.Size(159, 20)
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(23, 99)
        Me.ListBox1.Size = New System.Drawing.Size(655, 173)
        '
        'Button1, Printbtn, Button2
        '
        Me.Button1.Location = New System.Drawing.Point(699, 102)
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.Text = "Calculate"
        Me.Printbtn.Location = New System.Drawing.Point(699, 131)
        Me.Printbtn.Size = New System.Drawing.Size(75, 23)
        Me.Printbtn.Text = "Print"
        Me.Button2.Location = New System.Drawing.Point(699, 160)
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.Text = "Exit"
        '
        'DebtReduce
        '
        Me.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.ClientSize = New System.Drawing.Size(800, 299)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Label2, Me.Label3, Me.NumericUpDown1, Me.NumericUpDown2, Me.NumericUpDown3, Me.ListBox1, Me.Button1, Me.Printbtn, Me.Button2})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Debt Reduce"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Printbtn As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
End Class
