<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class b
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents fxd As System.Windows.Forms.Label
    Friend WithEvents fxe As System.Windows.Forms.TextBox
    Friend WithEvents C91AA As System.Windows.Forms.Label
    Friend WithEvents fxf As System.Windows.Forms.Label
    Friend WithEvents fxg As System.Windows.Forms.Label
    Friend WithEvents CB1AA As System.Windows.Forms.TextBox
    Friend WithEvents fxh As System.Windows.Forms.Button
    Friend WithEvents fxi As System.Windows.Forms.Label
    Friend WithEvents fxj As System.Windows.Forms.Label
    Friend WithEvents fxk As System.Windows.Forms.Button
    Friend WithEvents C81AA As System.Windows.Forms.Button
    Friend WithEvents fxl As System.Windows.Forms.Label
    Friend WithEvents fxm As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(b))
        Me.fxe = New System.Windows.Forms.TextBox()
        Me.C91AA = New System.Windows.Forms.Label()
        Me.fxd = New System.Windows.Forms.Label()
        Me.fxf = New System.Windows.Forms.Label()
        Me.fxg = New System.Windows.Forms.Label()
        Me.CB1AA = New System.Windows.Forms.TextBox()
        Me.fxk = New System.Windows.Forms.Button()
        Me.fxh = New System.Windows.Forms.Button()
        Me.fxi = New System.Windows.Forms.Label()
        Me.fxj = New System.Windows.Forms.Label()
        Me.fxm = New System.Windows.Forms.Button()
        Me.C81AA = New System.Windows.Forms.Button()
        Me.fxl = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'fxe
        '
        Me.fxe.Font = New System.Drawing.Font(FG04A.fme, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fxe.Location = New System.Drawing.Point(64, 56)
        Me.fxe.Name = FG04A.fmg
        Me.fxe.Size = New System.Drawing.Size(288, 22)
        Me.fxe.TabIndex = 0
        '
        'C91AA
        '
        Me.C91AA.Font = New System.Drawing.Font(FG04A.fmi, 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C91AA.Location = New System.Drawing.Point(72, 8)
        Me.C91AA.Name = FG04A.fmk
        Me.C91AA.Size = New System.Drawing.Size(248, 16)
        Me.C91AA.TabIndex = 1
        Me.C91AA.Text = FG04A.fmm
        Me.C91AA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fxd
        '
        Me.fxd.Font = New System.Drawing.Font(FG04A.fmo, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fxd.Location = New System.Drawing.Point(72, 29)
        Me.fxd.Name = FG04A.fmq
        Me.fxd.Size = New System.Drawing.Size(248, 16)
        Me.fxd.TabIndex = 2
        Me.fxd.Text = FG04A.fms
        Me.fxd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fxf
        '
        Me.fxf.Font = New System.Drawing.Font(FG04A.fmu, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fxf.ForeColor = System.Drawing.Color.Black
        Me.fxf.Location = New System.Drawing.Point(8, 56)
        Me.fxf.Name = FG04A.BB7AA
        Me.fxf.Size = New System.Drawing.Size(56, 24)
        Me.fxf.TabIndex = 3
        Me.fxf.Text = FG04A.CB7AA
        Me.fxf.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fxg
        '
        Me.fxg.Font = New System.Drawing.Font(FG04A.fmw, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fxg.ForeColor = System.Drawing.Color.Black
        Me.fxg.Location = New System.Drawing.Point(8, 104)
        Me.fxg.Name = FG04A.fmy
        Me.fxg.Size = New System.Drawing.Size(56, 24)
        Me.fxg.TabIndex = 4
        Me.fxg.Text = FG04A.fna
        Me.fxg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CB1AA
        '
        Me.CB1AA.Font = New System.Drawing.Font(FG04A.fnc, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB1AA.Location = New System.Drawing.Point(64, 104)
        Me.CB1AA.Name = FG04A.fne
        Me.CB1AA.Size = New System.Drawing.Size(288, 22)
        Me.CB1AA.TabIndex = 2
        '
        'fxk
        '
        Me.fxk.BackColor = System.Drawing.Color.Gainsboro
        Me.fxk.Font = New System.Drawing.Font(FG04A.fng, 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fxk.Location = New System.Drawing.Point(168, 152)
        Me.fxk.Name = FG04A.fni
        Me.fxk.Size = New System.Drawing.Size(75, 23)
        Me.fxk.TabIndex = 4
        Me.fxk.Text = FG04A.fnk
        Me.fxk.UseVisualStyleBackColor = False
        '
        'fxh
        '
        Me.fxh.BackColor = System.Drawing.Color.Gainsboro
        Me.fxh.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.fxh.Location = New System.Drawing.Point(272, 152)
        Me.fxh.Name = FG04A.fnm
        Me.fxh.Size = New System.Drawing.Size(75, 23)
        Me.fxh.TabIndex = 3
        Me.fxh.Text = FG04A.fno
        Me.fxh.UseVisualStyleBackColor = False
        '
        'fxi
        '
        Me.fxi.ForeColor = System.Drawing.Color.Red
        Me.fxi.Location = New System.Drawing.Point(64, 80)
        Me.fxi.Name = FG04A.BC7AA
        Me.fxi.Size = New System.Drawing.Size(296, 16)
        Me.fxi.TabIndex = 8
        Me.fxi.Text = FG04A.CC7AA
        '
        'fxj
        '
        Me.fxj.ForeColor = System.Drawing.Color.Red
        Me.fxj.Location = New System.Drawing.Point(64, 128)
        Me.fxj.Name = FG04A.fnq
        Me.fxj.Size = New System.Drawing.Size(296, 16)
        Me.fxj.TabIndex = 9
        Me.fxj.Text = FG04A.fns
        '
        'fxm
        '
        Me.fxm.BackColor = System.Drawing.Color.Gainsboro
        Me.fxm.Location = New System.Drawing.Point(64, 152)
        Me.fxm.Name = FG04A.fnu
        Me.fxm.Size = New System.Drawing.Size(75, 23)
        Me.fxm.TabIndex = 5
        Me.fxm.Text = FG04A.fnw
        Me.fxm.UseVisualStyleBackColor = False
        '
        'C81AA
        '
        Me.C81AA.BackColor = System.Drawing.Color.Gainsboro
        Me.C81AA.Font = New System.Drawing.Font(FG04A.fny, 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C81AA.Location = New System.Drawing.Point(168, 181)
        Me.C81AA.Name = FG04A.foa
        Me.C81AA.Size = New System.Drawing.Size(75, 23)
        Me.C81AA.TabIndex = 10
        Me.C81AA.Text = FG04A.foc
        Me.C81AA.UseVisualStyleBackColor = False
        '
        'fxl
        '
        Me.fxl.AutoSize = True
        Me.fxl.Font = New System.Drawing.Font(FG04A.foe, 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fxl.Location = New System.Drawing.Point(4, 207)
        Me.fxl.Name = FG04A.fog
        Me.fxl.Size = New System.Drawing.Size(363, 13)
        Me.fxl.TabIndex = 11
        Me.fxl.Text = FG04A.foi
        Me.fxl.Visible = False
        '
        'b
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.CancelButton = Me.fxh
        Me.ClientSize = New System.Drawing.Size(370, 227)
        Me.Controls.Add(Me.fxl)
        Me.Controls.Add(Me.C81AA)
        Me.Controls.Add(Me.fxm)
        Me.Controls.Add(Me.fxj)
        Me.Controls.Add(Me.fxi)
        Me.Controls.Add(Me.fxh)
        Me.Controls.Add(Me.fxk)
        Me.Controls.Add(Me.CB1AA)
        Me.Controls.Add(Me.fxg)
        Me.Controls.Add(Me.fxf)
        Me.Controls.Add(Me.fxd)
        Me.Controls.Add(Me.C91AA)
        Me.Controls.Add(Me.fxe)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject(FG04A.BD7AA), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = FG04A.CD7AA
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = FG04A.fok
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
