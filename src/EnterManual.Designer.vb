<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EnterManual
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
        Me.OKButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.EURAmount = New System.Windows.Forms.NumericUpDown
        Me.GBPAmount = New System.Windows.Forms.NumericUpDown
        Me.CADAmount = New System.Windows.Forms.NumericUpDown
        Me.AUDAmount = New System.Windows.Forms.NumericUpDown
        Me.JPYAmount = New System.Windows.Forms.NumericUpDown
        Me.USDAmount = New System.Windows.Forms.NumericUpDown
        Me.MXNAmount = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.EURAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GBPAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CADAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AUDAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.JPYAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.USDAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MXNAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OKButton
        '
        Me.OKButton.Location = New System.Drawing.Point(381, 139)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(75, 23)
        Me.OKButton.TabIndex = 0
        Me.OKButton.Text = "Enter"
        Me.OKButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(477, 139)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(155, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(243, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Please Enter the Exchange Rate from one Euro to"
        '
        'EURAmount
        '
        Me.EURAmount.DecimalPlaces = 4
        Me.EURAmount.Location = New System.Drawing.Point(12, 98)
        Me.EURAmount.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.EURAmount.Minimum = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.EURAmount.Name = "EURAmount"
        Me.EURAmount.Size = New System.Drawing.Size(120, 20)
        Me.EURAmount.TabIndex = 5
        Me.EURAmount.Value = New Decimal(New Integer() {1, 0, 0, 262144})
        '
        'GBPAmount
        '
        Me.GBPAmount.DecimalPlaces = 4
        Me.GBPAmount.Location = New System.Drawing.Point(138, 98)
        Me.GBPAmount.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.GBPAmount.Minimum = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.GBPAmount.Name = "GBPAmount"
        Me.GBPAmount.Size = New System.Drawing.Size(120, 20)
        Me.GBPAmount.TabIndex = 6
        Me.GBPAmount.Value = New Decimal(New Integer() {1, 0, 0, 262144})
        '
        'CADAmount
        '
        Me.CADAmount.DecimalPlaces = 4
        Me.CADAmount.Location = New System.Drawing.Point(264, 98)
        Me.CADAmount.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.CADAmount.Minimum = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.CADAmount.Name = "CADAmount"
        Me.CADAmount.Size = New System.Drawing.Size(120, 20)
        Me.CADAmount.TabIndex = 7
        Me.CADAmount.Value = New Decimal(New Integer() {1, 0, 0, 262144})
        '
        'AUDAmount
        '
        Me.AUDAmount.DecimalPlaces = 4
        Me.AUDAmount.Location = New System.Drawing.Point(399, 98)
        Me.AUDAmount.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.AUDAmount.Minimum = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.AUDAmount.Name = "AUDAmount"
        Me.AUDAmount.Size = New System.Drawing.Size(120, 20)
        Me.AUDAmount.TabIndex = 8
        Me.AUDAmount.Value = New Decimal(New Integer() {1, 0, 0, 262144})
        '
        'JPYAmount
        '
        Me.JPYAmount.DecimalPlaces = 4
        Me.JPYAmount.Location = New System.Drawing.Point(525, 98)
        Me.JPYAmount.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.JPYAmount.Minimum = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.JPYAmount.Name = "JPYAmount"
        Me.JPYAmount.Size = New System.Drawing.Size(120, 20)
        Me.JPYAmount.TabIndex = 9
        Me.JPYAmount.Value = New Decimal(New Integer() {1, 0, 0, 262144})
        '
        'USDAmount
        '
        Me.USDAmount.DecimalPlaces = 4
        Me.USDAmount.Location = New System.Drawing.Point(777, 98)
        Me.USDAmount.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.USDAmount.Minimum = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.USDAmount.Name = "USDAmount"
        Me.USDAmount.Size = New System.Drawing.Size(120, 20)
        Me.USDAmount.TabIndex = 10
        Me.USDAmount.Value = New Decimal(New Integer() {1, 0, 0, 262144})
        '
        'MXNAmount
        '
        Me.MXNAmount.DecimalPlaces = 4
        Me.MXNAmount.Location = New System.Drawing.Point(651, 98)
        Me.MXNAmount.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.MXNAmount.Minimum = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.MXNAmount.Name = "MXNAmount"
        Me.MXNAmount.Size = New System.Drawing.Size(120, 20)
        Me.MXNAmount.TabIndex = 11
        Me.MXNAmount.Value = New Decimal(New Integer() {1, 0, 0, 262144})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(415, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Australian Dollar"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(284, 82)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Canadian Dollar"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(155, 82)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "British Pound"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(50, 82)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Euro"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(547, 82)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(75, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Japanese Yen"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(682, 82)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Mexican Peso"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(806, 82)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "US Dollar"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(155, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(218, 13)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Ex. 1 Euro =1.4168 US Dollars - 10/14/2007"
        '
        'EnterManual
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.ClientSize = New System.Drawing.Size(909, 196)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.MXNAmount)
        Me.Controls.Add(Me.USDAmount)
        Me.Controls.Add(Me.JPYAmount)
        Me.Controls.Add(Me.AUDAmount)
        Me.Controls.Add(Me.CADAmount)
        Me.Controls.Add(Me.GBPAmount)
        Me.Controls.Add(Me.EURAmount)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OKButton)
        Me.Name = "EnterManual"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enter Exchange Rates Manually"
        CType(Me.EURAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GBPAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CADAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AUDAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.JPYAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.USDAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MXNAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OKButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents EURAmount As System.Windows.Forms.NumericUpDown
    Friend WithEvents GBPAmount As System.Windows.Forms.NumericUpDown
    Friend WithEvents CADAmount As System.Windows.Forms.NumericUpDown
    Friend WithEvents AUDAmount As System.Windows.Forms.NumericUpDown
    Friend WithEvents JPYAmount As System.Windows.Forms.NumericUpDown
    Friend WithEvents USDAmount As System.Windows.Forms.NumericUpDown
    Friend WithEvents MXNAmount As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
