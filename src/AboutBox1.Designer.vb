<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutBox1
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
        Me.LabelProductName = New System.Windows.Forms.Label
        Me.LabelVersion = New System.Windows.Forms.Label
        Me.LabelCopyright = New System.Windows.Forms.Label
        Me.OKButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LabelProductName, LabelVersion, LabelCopyright
        '
        Me.LabelProductName.Location = New System.Drawing.Point(12, 12)
        Me.LabelProductName.Size = New System.Drawing.Size(300, 20)
        Me.LabelVersion.Location = New System.Drawing.Point(12, 40)
        Me.LabelVersion.Size = New System.Drawing.Size(300, 20)
        Me.LabelCopyright.Location = New System.Drawing.Point(12, 68)
        Me.LabelCopyright.Size = New System.Drawing.Size(300, 20)
        '
        'OKButton
        '
        Me.OKButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.OKButton.Location = New System.Drawing.Point(237, 100)
        Me.OKButton.Size = New System.Drawing.Size(75, 23)
        Me.OKButton.Text = "&OK"
        '
        'AboutBox1
        '
        Me.CancelButton = Me.OKButton
        Me.ClientSize = New System.Drawing.Size(324, 135)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelProductName, Me.LabelVersion, Me.LabelCopyright, Me.OKButton})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents LabelProductName As System.Windows.Forms.Label
    Friend WithEvents LabelVersion As System.Windows.Forms.Label
    Friend WithEvents LabelCopyright As System.Windows.Forms.Label
    Friend WithEvents OKButton As System.Windows.Forms.Button
End Class
