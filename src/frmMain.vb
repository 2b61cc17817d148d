Imports System.Data.OleDb, System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents lvwActiveCheckbook As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lvwLoanAccounts As System.Windows.Forms.ListBox
    Friend WithEvents gbxNotes As System.Windows.Forms.GroupBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents CMsNotes As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuSaveNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NNotes As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuBackupDBNow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChartSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrAuxDB As System.Windows.Forms.Timer
    Friend WithEvents mnuPrintAuxDB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsslCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslReconDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuPrintCheckbook As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintLoans As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lvwAgiOffsets As System.Windows.Forms.ListBox
    Friend WithEvents lblAgiOffsets As System.Windows.Forms.Label
    Friend WithEvents mnuReconciliation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTrackedReportsSummary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintLoans2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReconciliation2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sep6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuTrackedReportsSummary2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sep8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents sep4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tmrAutoBackup As System.Windows.Forms.Timer

    Dim sCurrentDBFile As String
    Public sAuxDBFile As String
    Public gdbCheckBook As OleDbConnection
#Region " Form Load "

    ''' <summary>
    ''' Runs on every close request. Errors are not reported and never cancel the close.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any failure skips the remaining steps, so the files may stay visible.
        Try
            ' Runs before the file calls because relative paths in sAuxDBFile resolve against the
            ' current directory.
            If Directory.GetCurrentDirectory() <> sCurrentDBFile Then
                Directory.SetCurrentDirectory(sCurrentDBFile)
            End If
            ' If the connection was never created, this throws and the files are not hidden.
            gdbCheckBook.Close()
            ' SetAttributes replaces the whole attribute set, so flags such as ReadOnly or Archive
            ' are cleared and only Hidden remains.
            File.SetAttributes(sAuxDBFile, FileAttributes.Hidden)
            File.SetAttributes(sCurrentDBFile, FileAttributes.Hidden)
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
