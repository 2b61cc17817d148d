<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BudgetBi
    Inherits BudgetWeekly

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Text = "Bi-Weekly Budgets"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Visible = False
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.Visible = False
        '
        'Label50 - Label54
        '
        Me.Label50.Visible = False
        Me.Label51.Visible = False
        Me.Label52.Visible = False
        Me.Label53.Visible = False
        Me.Label54.Visible = False
        '
        'txtIncome3, txtIncome4
        '
        Me.Label30.Visible = False
        Me.txtIncome3.Visible = False
        Me.Label31.Visible = False
        Me.txtIncome4.Visible = False
        '
        'BudgetBi
        '
        Me.Name = "BudgetBi"
        Me.Text = "Bi-Weekly Budget"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
