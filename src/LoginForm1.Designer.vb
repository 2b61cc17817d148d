<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoginForm1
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
        Me.UsernameLabel = New System.Windows.Forms.Label
        Me.PasswordLabel = New System.Windows.Forms.Label
        Me.UsernameTextBox = New System.Windows.Forms.TextBox
        Me.PasswordTextBox = New System.Windows.Forms.TextBox
        Me.OK = New System.Windows.Forms.Button
        Me.Cancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'UsernameLabel, UsernameTextBox
        '
        Me.UsernameLabel.Location = New System.Drawing.Point(12, 15)
        Me.UsernameLabel.Size = New System.Drawing.Size(220, 20)
        Me.UsernameLabel.Text = "&User name"
        Me.UsernameTextBox.Location = New System.Drawing.Point(12, 37)
        Me.UsernameTextBox.Size = New System.Drawing.Size(220, 20)
        '
        'PasswordLabel, PasswordTextBox
        '
        Me.PasswordLabel.Location = New System.Drawing.Point(12, 70)
        Me.PasswordLabel.Size = New System.Drawing.Size(220, 20)
        Me.PasswordLabel.Text = "&Password"
        Me.PasswordTextBox.Location = New System.Drawing.Point(12, 92)
        Me.PasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordTextBox.Size = New System.Drawing.Size(220, 20)
        '
        'OK, Cancel
        '
        Me.OK.Location = New System.Drawing.Point(35, 130)
        Me.OK.Size = New System.Drawing.Size(94, 23)
        Me.OK.Text = "&OK"
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Location = New System.Drawing.Point(138, 130)
        Me.Cancel.Size = New System.Drawing.Size(94, 23)
        Me.Cancel.Text = "&Cancel"
        '
        'LoginForm1
        '
        Me.AcceptButton = Me.OK
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(246, 168)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.UsernameLabel, Me.UsernameTextBox, Me.PasswordLabel, Me.PasswordTextBox, Me.OK, Me.Cancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Login"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents UsernameLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents UsernameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button
End Class
