' Declares a group of the budget form's controls and a print document, and closes the form when
' either of the two exit menu items is clicked.
Imports System.Runtime.Serialization.Formatters.Binary
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Security.Cryptography
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Imaging
Partial Public Class BudgetWeekly
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declaring the controls Friend WithEvents lets methods bind to their events with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents Billsixteenbtn As System.Windows.Forms.Button
    Friend WithEvents Billfifteenbtn As System.Windows.Forms.Button
    Friend WithEvents Billtwobtn As System.Windows.Forms.Button
    Friend WithEvents BillOnebtn As System.Windows.Forms.Button
    Friend WithEvents TotalPaid As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The print document is created when the form is constructed, not by designer code.
    ''' </summary>
    Private WithEvents printdocument1 As New System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Both menu items share this one handler, so either of them closes the form. Me.Close goes
    ''' through the normal WinForms closing sequence, which a FormClosing handler can cancel.
    ''' </summary>
    Private Sub ExitMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitMenuItem.Click, ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
End Class
