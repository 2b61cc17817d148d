<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Graph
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Graph))
        Me.btnGraph = New System.Windows.Forms.Button
        Me.PicGraph = New System.Windows.Forms.PictureBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtMessages = New System.Windows.Forms.TextBox
        Me.PicGraph2 = New System.Windows.Forms.PictureBox
        Me.PicGraph3 = New System.Windows.Forms.PictureBox
        Me.PicGraph4 = New System.Windows.Forms.PictureBox
        Me.lblCurrentFile = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblMoneySpent = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblMoneyEarned = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblPercentSpent = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.GraphToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.PicGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PicGraph2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGraph3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGraph4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnGraph
        '
        Me.btnGraph.Location = New System.Drawing.Point(426, 320)
        Me.btnGraph.Name = "btnGraph"
        Me.btnGraph.Size = New System.Drawing.Size(75, 23)
        Me.btnGraph.TabIndex = 0
        Me.btnGraph.Text = "Graph"
        Me.ToolTip1.SetToolTip(Me.btnGraph, "Push Me after you have loaded a file")
        Me.btnGraph.UseVisualStyleBackColor = True
        '
        'PicGraph
        '
        Me.PicGraph.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicGraph.Location = New System.Drawing.Point(45, 86)
        Me.PicGraph.Name = "PicGraph"
        Me.PicGraph.Size = New System.Drawing.Size(357, 195)
        Me.PicGraph.TabIndex = 1
        Me.PicGraph.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicGraph, "Shows Percentages of where you are spending your money")
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.MenuBar
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(811, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(12, 20)
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = "PrintMenuItem"
        Me.PrintMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.PrintMenuItem.Text = "&Print"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(401, 383)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Current File :"
        Me.ToolTip1.SetToolTip(Me.Label1, "Displays current Active File")
        '
        'txtMessages
        '
        Me.txtMessages.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMessages.Location = New System.Drawing.Point(71, 364)
        Me.txtMessages.Multiline = True
        Me.txtMessages.Name = "txtMessages"
        Me.txtMessages.Size = New System.Drawing.Size(261, 34)
        Me.txtMessages.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtMessages, "Error and Information Messages")
        '
        'PicGraph2
        '
        Me.PicGraph2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicGraph2.Location = New System.Drawing.Point(408, 86)
        Me.PicGraph2.Name = "PicGraph2"
        Me.PicGraph2.Size = New System.Drawing.Size(357, 195)
        Me.PicGraph2.TabIndex = 9
        Me.PicGraph2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicGraph2, "Shows Percentages of where you are earning your money")
        '
        'PicGraph3
        '
        Me.PicGraph3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicGraph3.Location = New System.Drawing.Point(45, 467)
        Me.PicGraph3.Name = "PicGraph3"
        Me.PicGraph3.Size = New System.Drawing.Size(357, 205)
        Me.PicGraph3.TabIndex = 18
        Me.PicGraph3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicGraph3, "Shows Percentages of where you are spending your money")
        '
        'PicGraph4
        '
        Me.PicGraph4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicGraph4.Location = New System.Drawing.Point(408, 467)
        Me.PicGraph4.Name = "PicGraph4"
        Me.PicGraph4.Size = New System.Drawing.Size(357, 205)
        Me.PicGraph4.TabIndex = 20
        Me.PicGraph4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicGraph4, "Shows Percentages of where you are earning your money")
        '
        'lblCurrentFile
        '
        Me.lblCurrentFile.AutoSize = True
        Me.lblCurrentFile.Location = New System.Drawing.Point(476, 383)
        Me.lblCurrentFile.Name = "lblCurrentFile"
        Me.lblCurrentFile.Size = New System.Drawing.Size(0, 13)
        Me.lblCurrentFile.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(296, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(220, 24)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Melvotro´s Graph Program"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(164, 348)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Messages"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(165, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Money Spent Chart"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(550, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Money Earned Chart"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(160, 284)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(103, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Total Money Spent :"
        '
        'lblMoneySpent
        '
        Me.lblMoneySpent.AutoSize = True
        Me.lblMoneySpent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoneySpent.Location = New System.Drawing.Point(260, 284)
        Me.lblMoneySpent.Name = "lblMoneySpent"
        Me.lblMoneySpent.Size = New System.Drawing.Size(2, 15)
        Me.lblMoneySpent.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(546, 284)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(108, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Total Money earned :"
        '
        'lblMoneyEarned
        '
        Me.lblMoneyEarned.AutoSize = True
        Me.lblMoneyEarned.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoneyEarned.Location = New System.Drawing.Point(650, 284)
        Me.lblMoneyEarned.Name = "lblMoneyEarned"
        Me.lblMoneyEarned.Size = New System.Drawing.Size(2, 15)
        Me.lblMoneyEarned.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(358, 348)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "You have Spent "
        '
        'lblPercentSpent
        '
        Me.lblPercentSpent.AutoSize = True
        Me.lblPercentSpent.Location = New System.Drawing.Point(451, 348)
        Me.lblPercentSpent.Name = "lblPercentSpent"
        Me.lblPercentSpent.Size = New System.Drawing.Size(19, 13)
        Me.lblPercentSpent.TabIndex = 16
        Me.lblPercentSpent.Text = "----"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(485, 348)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "% of your money"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(165, 451)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(98, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Money Spent Chart"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(528, 451)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(104, 13)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Money Earned Chart"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources._531
        Me.PictureBox1.Location = New System.Drawing.Point(338, 364)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(54, 50)
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'ContextMenuStrip
        '
        Me.ContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripMenuItem, Me.ExitToolStripMenuItem1, Me.ToolStripSeparator1, Me.GraphToolStripMenuItem})
        Me.ContextMenuStrip.Name = "ContextMenuStrip"
        Me.ContextMenuStrip.Size = New System.Drawing.Size(115, 76)
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(114, 22)
        Me.ExitToolStripMenuItem1.Text = "Exit"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(111, 6)
        '
        'GraphToolStripMenuItem
        '
        Me.GraphToolStripMenuItem.Name = "GraphToolStripMenuItem"
        Me.GraphToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.GraphToolStripMenuItem.Text = "Graph"
        '
        'Graph
        '
        Me.AcceptButton = Me.btnGraph
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.ClientSize = New System.Drawing.Size(811, 706)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.PicGraph4)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.PicGraph3)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblPercentSpent)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblMoneyEarned)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblMoneySpent)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.PicGraph2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtMessages)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblCurrentFile)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PicGraph)
        Me.Controls.Add(Me.btnGraph)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Graph"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Melvotro's Graph Program"
        CType(Me.PicGraph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PicGraph2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicGraph3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicGraph4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnGraph As System.Windows.Forms.Button
    Friend WithEvents PicGraph As System.Windows.Forms.PictureBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCurrentFile As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMessages As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PicGraph2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblMoneySpent As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblMoneyEarned As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblPercentSpent As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PicGraph3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PicGraph4 As System.Windows.Forms.PictureBox
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GraphToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
