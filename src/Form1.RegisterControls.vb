' Declares the form's designer-style controls and timers, and on closing tidies up the data store.
' The close handler makes UserFolder the working directory, closes the shared cnMain connection,
' then marks both the database file and the user folder hidden. Every step sits in one Try, so the
' first failure skips the rest and is silently discarded, and the form still closes.
Imports System.Data.OleDb, System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class attach to these controls' events.
    ''' </summary>
    Friend WithEvents fwh As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents fwi As System.Windows.Forms.ListBox
    Friend WithEvents RegisterGroup As System.Windows.Forms.GroupBox
    Friend WithEvents EURBalance As System.Windows.Forms.TextBox
    Friend WithEvents TableMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteTableListMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegisterMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents fwn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fwo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SyncTimer As System.Windows.Forms.Timer
    Friend WithEvents fwq As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsslCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents DateStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents B71AA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BAAAA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fwt As System.Windows.Forms.ListBox
    Friend WithEvents lblAgiOffsets As System.Windows.Forms.Label
    Friend WithEvents C50AA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fwv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fww As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fwx As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sep6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents fwz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sep8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents sep4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tmrAutoBackup As System.Windows.Forms.Timer

#Region " Form Load "

    ''' <summary>
    ''' The empty Catch means no exception here can stop the form from closing.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Runs before the file calls because relative paths in dataBasePath resolve against the
            ' current directory.
            If Directory.GetCurrentDirectory() <> UserFolder Then
                Directory.SetCurrentDirectory(UserFolder)
            End If
            ' If closing the connection throws, neither attribute change below happens, since
            ' control jumps straight to the Catch.
            cnMain.Close()
            ' SetAttributes replaces the whole attribute set, so flags such as ReadOnly are
            ' dropped, not merely Hidden added.
            File.SetAttributes(dataBasePath, FileAttributes.Hidden)
            ' The folder is passed straight to File.SetAttributes, so it is hidden as well as the
            ' database inside it.
            File.SetAttributes(UserFolder, FileAttributes.Hidden)
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
