Partial Class BudgetWeekly
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CalculateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CurrentDateLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtIncome1 = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtIncome2 = New System.Windows.Forms.NumericUpDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtIncome3 = New System.Windows.Forms.NumericUpDown()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtIncome4 = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.one = New System.Windows.Forms.ComboBox()
        Me.oneA = New System.Windows.Forms.NumericUpDown()
        Me.oneB = New System.Windows.Forms.DateTimePicker()
        Me.oneC = New System.Windows.Forms.TextBox()
        Me.BillOnebtn = New System.Windows.Forms.Button()
        Me.two = New System.Windows.Forms.ComboBox()
        Me.twoA = New System.Windows.Forms.NumericUpDown()
        Me.twoB = New System.Windows.Forms.DateTimePicker()
        Me.twoC = New System.Windows.Forms.TextBox()
        Me.Billtwobtn = New System.Windows.Forms.Button()
        Me.three = New System.Windows.Forms.ComboBox()
        Me.threeA = New System.Windows.Forms.NumericUpDown()
        Me.threeB = New System.Windows.Forms.DateTimePicker()
        Me.threeC = New System.Windows.Forms.TextBox()
        Me.Billthreebtn = New System.Windows.Forms.Button()
        Me.four = New System.Windows.Forms.ComboBox()
        Me.fourA = New System.Windows.Forms.NumericUpDown()
        Me.fourB = New System.Windows.Forms.DateTimePicker()
        Me.fourC = New System.Windows.Forms.TextBox()
        Me.Billfourbtn = New System.Windows.Forms.Button()
        Me.five = New System.Windows.Forms.ComboBox()
        Me.fiveA = New System.Windows.Forms.NumericUpDown()
        Me.fiveB = New System.Windows.Forms.DateTimePicker()
        Me.fiveC = New System.Windows.Forms.TextBox()
        Me.Billfivebtn = New System.Windows.Forms.Button()
        Me.six = New System.Windows.Forms.ComboBox()
        Me.sixA = New System.Windows.Forms.NumericUpDown()
        Me.sixB = New System.Windows.Forms.DateTimePicker()
        Me.sixC = New System.Windows.Forms.TextBox()
        Me.Billsixbtn = New System.Windows.Forms.Button()
        Me.seven = New System.Windows.Forms.ComboBox()
        Me.sevenA = New System.Windows.Forms.NumericUpDown()
        Me.sevenB = New System.Windows.Forms.DateTimePicker()
        Me.sevenC = New System.Windows.Forms.TextBox()
        Me.Billsevenbtn = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.eight = New System.Windows.Forms.ComboBox()
        Me.eightA = New System.Windows.Forms.NumericUpDown()
        Me.eightB = New System.Windows.Forms.DateTimePicker()
        Me.eightC = New System.Windows.Forms.TextBox()
        Me.Billeightbtn = New System.Windows.Forms.Button()
        Me.nine = New System.Windows.Forms.ComboBox()
        Me.nineA = New System.Windows.Forms.NumericUpDown()
        Me.nineB = New System.Windows.Forms.DateTimePicker()
        Me.nineC = New System.Windows.Forms.TextBox()
        Me.Billninebtn = New System.Windows.Forms.Button()
        Me.ten = New System.Windows.Forms.ComboBox()
        Me.tenA = New System.Windows.Forms.NumericUpDown()
        Me.tenB = New System.Windows.Forms.DateTimePicker()
        Me.tenC = New System.Windows.Forms.TextBox()
        Me.Billtenbtn = New System.Windows.Forms.Button()
        Me.eleven = New System.Windows.Forms.ComboBox()
        Me.elevenA = New System.Windows.Forms.NumericUpDown()
        Me.elevenB = New System.Windows.Forms.DateTimePicker()
        Me.elevenC = New System.Windows.Forms.TextBox()
        Me.Billelevenbtn = New System.Windows.Forms.Button()
        Me.twelve = New System.Windows.Forms.ComboBox()
        Me.twelveA = New System.Windows.Forms.NumericUpDown()
        Me.twelveB = New System.Windows.Forms.DateTimePicker()
        Me.twelveC = New System.Windows.Forms.TextBox()
        Me.Billtwelvebtn = New System.Windows.Forms.Button()
        Me.thirteen = New System.Windows.Forms.ComboBox()
        Me.thirteenA = New System.Windows.Forms.NumericUpDown()
        Me.thirteenB = New System.Windows.Forms.DateTimePicker()
        Me.thirteenC = New System.Windows.Forms.TextBox()
        Me.Billthirteenbtn = New System.Windows.Forms.Button()
        Me.fourteen = New System.Windows.Forms.ComboBox()
        Me.fourteenA = New System.Windows.Forms.NumericUpDown()
        Me.fourteenB = New System.Windows.Forms.DateTimePicker()
        Me.fourteenC = New System.Windows.Forms.TextBox()
        Me.Billfourteenbtn = New System.Windows.Forms.Button()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.fifteen = New System.Windows.Forms.ComboBox()
        Me.fifteenA = New System.Windows.Forms.NumericUpDown()
        Me.fifteenB = New System.Windows.Forms.DateTimePicker()
        Me.fifteenC = New System.Windows.Forms.TextBox()
        Me.Billfifteenbtn = New System.Windows.Forms.Button()
        Me.sixteen = New System.Windows.Forms.ComboBox()
        Me.sixteenA = New System.Windows.Forms.NumericUpDown()
        Me.sixteenB = New System.Windows.Forms.DateTimePicker()
        Me.sixteenC = New System.Windows.Forms.TextBox()
        Me.Billsixteenbtn = New System.Windows.Forms.Button()
        Me.seventeen = New System.Windows.Forms.ComboBox()
        Me.seventeenA = New System.Windows.Forms.NumericUpDown()
        Me.seventeenB = New System.Windows.Forms.DateTimePicker()
        Me.seventeenC = New System.Windows.Forms.TextBox()
        Me.Billseventeenbtn = New System.Windows.Forms.Button()
        Me.eightteen = New System.Windows.Forms.ComboBox()
        Me.eightteenA = New System.Windows.Forms.NumericUpDown()
        Me.eightteenB = New System.Windows.Forms.DateTimePicker()
        Me.eightteenC = New System.Windows.Forms.TextBox()
        Me.Billeightteenbtn = New System.Windows.Forms.Button()
        Me.nineteen = New System.Windows.Forms.ComboBox()
        Me.nineteenA = New System.Windows.Forms.NumericUpDown()
        Me.nineteenB = New System.Windows.Forms.DateTimePicker()
        Me.nineteenC = New System.Windows.Forms.TextBox()
        Me.Billnineteenbtn = New System.Windows.Forms.Button()
        Me.twenty = New System.Windows.Forms.ComboBox()
        Me.twentyA = New System.Windows.Forms.NumericUpDown()
        Me.twentyB = New System.Windows.Forms.DateTimePicker()
        Me.twentyC = New System.Windows.Forms.TextBox()
        Me.Billtwentybtn = New System.Windows.Forms.Button()
        Me.twentyone = New System.Windows.Forms.ComboBox()
        Me.twentyoneA = New System.Windows.Forms.NumericUpDown()
        Me.twentyoneB = New System.Windows.Forms.DateTimePicker()
        Me.twentyoneC = New System.Windows.Forms.TextBox()
        Me.BilltwentyOnebtn = New System.Windows.Forms.Button()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.twentytwo = New System.Windows.Forms.ComboBox()
        Me.twentytwoA = New System.Windows.Forms.NumericUpDown()
        Me.twentytwoB = New System.Windows.Forms.DateTimePicker()
        Me.twentytwoC = New System.Windows.Forms.TextBox()
        Me.Billtwentytwobtn = New System.Windows.Forms.Button()
        Me.twentythree = New System.Windows.Forms.ComboBox()
        Me.twentythreeA = New System.Windows.Forms.NumericUpDown()
        Me.twentythreeB = New System.Windows.Forms.DateTimePicker()
        Me.twentythreeC = New System.Windows.Forms.TextBox()
        Me.Billtwentythreebtn = New System.Windows.Forms.Button()
        Me.twentyfour = New System.Windows.Forms.ComboBox()
        Me.twentyfourA = New System.Windows.Forms.NumericUpDown()
        Me.twentyfourB = New System.Windows.Forms.DateTimePicker()
        Me.twentyfourC = New System.Windows.Forms.TextBox()
        Me.Billtwentyfourbtn = New System.Windows.Forms.Button()
        Me.twentyfive = New System.Windows.Forms.ComboBox()
        Me.twentyfiveA = New System.Windows.Forms.NumericUpDown()
        Me.twentyfiveB = New System.Windows.Forms.DateTimePicker()
        Me.twentyfiveC = New System.Windows.Forms.TextBox()
        Me.Billtwentyfivebtn = New System.Windows.Forms.Button()
        Me.twentysix = New System.Windows.Forms.ComboBox()
        Me.twentysixA = New System.Windows.Forms.NumericUpDown()
        Me.twentysixB = New System.Windows.Forms.DateTimePicker()
        Me.twentysixC = New System.Windows.Forms.TextBox()
        Me.Billtwentysixbtn = New System.Windows.Forms.Button()
        Me.twentyseven = New System.Windows.Forms.ComboBox()
        Me.twentysevenA = New System.Windows.Forms.NumericUpDown()
        Me.twentysevenB = New System.Windows.Forms.DateTimePicker()
        Me.twentysevenC = New System.Windows.Forms.TextBox()
        Me.Billtwentysevenbtn = New System.Windows.Forms.Button()
        Me.twentyeight = New System.Windows.Forms.ComboBox()
        Me.twentyeightA = New System.Windows.Forms.NumericUpDown()
        Me.twentyeightB = New System.Windows.Forms.DateTimePicker()
        Me.twentyeightC = New System.Windows.Forms.TextBox()
        Me.Billtwentyeightbtn = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Total = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TotalPaid = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TotalLeft = New System.Windows.Forms.TextBox()
        Me.btnCalculate = New System.Windows.Forms.Button()
        Me.lblCurrentFile = New System.Windows.Forms.Label()
        Me.txtMessages = New System.Windows.Forms.TextBox()
        Me.txtIncome1 = New System.Windows.Forms.NumericUpDown()
        Me.txtIncome2 = New System.Windows.Forms.NumericUpDown()
        Me.txtIncome3 = New System.Windows.Forms.NumericUpDown()
        Me.txtIncome4 = New System.Windows.Forms.NumericUpDown()
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIncome1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIncome2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIncome3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIncome4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.oneA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.twoA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.threeA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fourA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fiveA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sixA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sevenA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eightA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nineA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tenA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.elevenA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.twelveA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.thirteenA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fourteenA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fifteenA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sixteenA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seventeenA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eightteenA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nineteenA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.twentyA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.twentyoneA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.twentytwoA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.twentythreeA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.twentyfourA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.twentyfiveA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.twentysixA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.twentysevenA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.twentyeightA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1060, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintMenu, Me.ToolStripSeparator1, Me.ExitMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'PrintMenu
        '
        Me.PrintMenu.Name = "PrintMenu"
        Me.PrintMenu.Text = "&Print"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = "ExitMenuItem"
        Me.ExitMenuItem.Text = "E&xit"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem4})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "&Edit"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "&Delete File"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "&Copy File"
        '
        'ContextMenuStrip
        '
        Me.ContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CalculateToolStripMenuItem, Me.PrintToolStripMenuItem, Me.ToolStripMenuItem3, Me.ExitToolStripMenuItem})
        Me.ContextMenuStrip.Name = "ContextMenuStrip"
        '
        'CalculateToolStripMenuItem
        '
        Me.CalculateToolStripMenuItem.Name = "CalculateToolStripMenuItem"
        Me.CalculateToolStripMenuItem.Text = "Calculate"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "Delete File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteFileToolStripMenuItem, Me.CopyFileToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        'DeleteFileToolStripMenuItem
        '
        Me.DeleteFileToolStripMenuItem.Name = "DeleteFileToolStripMenuItem"
        Me.DeleteFileToolStripMenuItem.Text = "Delete File"
        '
        'CopyFileToolStripMenuItem
        '
        Me.CopyFileToolStripMenuItem.Name = "CopyFileToolStripMenuItem"
        Me.CopyFileToolStripMenuItem.Text = "Copy File"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 30)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(180, 262)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.Text = "Weekly Budgets"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(8, 20)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(164, 160)
        Me.ListBox1.TabIndex = 2
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(8, 196)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(164, 20)
        Me.TextBox1.TabIndex = 3
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(8, 226)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(78, 26)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Open"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(94, 226)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(78, 26)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "New"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label59)
        Me.GroupBox2.Controls.Add(Me.ListBox2)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 300)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(180, 262)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.Text = "Copy From"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(8, 20)
        Me.Label59.Name = "Label59"
        Me.Label59.TabIndex = 7
        Me.Label59.Text = "Fill the open budget from:"
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(8, 40)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(164, 173)
        Me.ListBox2.TabIndex = 8
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(8, 226)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(78, 26)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "Copy"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(94, 226)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(78, 26)
        Me.Button4.TabIndex = 10
        Me.Button4.Text = "Clear"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(196, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Income 1"
        '
        'txtIncome1
        '
        Me.txtIncome1.DecimalPlaces = 2
        Me.txtIncome1.Location = New System.Drawing.Point(196, 44)
        Me.txtIncome1.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.txtIncome1.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.txtIncome1.Name = "txtIncome1"
        Me.txtIncome1.Size = New System.Drawing.Size(100, 20)
        Me.txtIncome1.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(302, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Income 2"
        '
        'txtIncome2
        '
        Me.txtIncome2.DecimalPlaces = 2
        Me.txtIncome2.Location = New System.Drawing.Point(302, 44)
        Me.txtIncome2.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.txtIncome2.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.txtIncome2.Name = "txtIncome2"
        Me.txtIncome2.Size = New System.Drawing.Size(100, 20)
        Me.txtIncome2.TabIndex = 14
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(408, 28)
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 15
        Me.Label30.Text = "Income 3"
        '
        'txtIncome3
        '
        Me.txtIncome3.DecimalPlaces = 2
        Me.txtIncome3.Location = New System.Drawing.Point(408, 44)
        Me.txtIncome3.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.txtIncome3.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.txtIncome3.Name = "txtIncome3"
        Me.txtIncome3.Size = New System.Drawing.Size(100, 20)
        Me.txtIncome3.TabIndex = 16
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(514, 28)
        Me.Label31.Name = "Label31"
        Me.Label31.TabIndex = 17
        Me.Label31.Text = "Income 4"
        '
        'txtIncome4
        '
        Me.txtIncome4.DecimalPlaces = 2
        Me.txtIncome4.Location = New System.Drawing.Point(514, 44)
        Me.txtIncome4.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.txtIncome4.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.txtIncome4.Name = "txtIncome4"
        Me.txtIncome4.Size = New System.Drawing.Size(100, 20)
        Me.txtIncome4.TabIndex = 18
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(198, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Bill"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(308, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Amount"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(388, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Due"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(483, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Note"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(568, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Status"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(629, 72)
        Me.Label50.Name = "Label50"
        Me.Label50.TabIndex = 24
        Me.Label50.Text = "Bill"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(739, 72)
        Me.Label51.Name = "Label51"
        Me.Label51.TabIndex = 25
        Me.Label51.Text = "Amount"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(819, 72)
        Me.Label52.Name = "Label52"
        Me.Label52.TabIndex = 26
        Me.Label52.Text = "Due"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(914, 72)
        Me.Label53.Name = "Label53"
        Me.Label53.TabIndex = 27
        Me.Label53.Text = "Note"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(999, 72)
        Me.Label54.Name = "Label54"
        Me.Label54.TabIndex = 28
        Me.Label54.Text = "Status"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 95.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.one, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.oneA, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.oneB, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.oneC, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BillOnebtn, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.two, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.twoA, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.twoB, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.twoC, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Billtwobtn, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.three, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.threeA, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.threeB, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.threeC, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Billthreebtn, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.four, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.fourA, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.fourB, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.fourC, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Billfourbtn, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.five, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.fiveA, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.fiveB, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.fiveC, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Billfivebtn, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.six, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.sixA, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.sixB, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.sixC, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Billsixbtn, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.seven, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.sevenA, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.sevenB, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.sevenC, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Billsevenbtn, 4, 6)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(196, 90)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(425, 196)
        Me.TableLayoutPanel1.TabIndex = 29
        '
        'one
        '
        Me.one.Dock = System.Windows.Forms.DockStyle.Fill
        Me.one.FormattingEnabled = True
        Me.one.Name = "one"
        Me.one.TabIndex = 30
        '
        'oneA
        '
        Me.oneA.DecimalPlaces = 2
        Me.oneA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.oneA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.oneA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.oneA.Name = "oneA"
        Me.oneA.TabIndex = 31
        '
        'oneB
        '
        Me.oneB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.oneB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.oneB.Name = "oneB"
        Me.oneB.TabIndex = 32
        '
        'oneC
        '
        Me.oneC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.oneC.Name = "oneC"
        Me.oneC.TabIndex = 33
        '
        'BillOnebtn
        '
        Me.BillOnebtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BillOnebtn.Name = "BillOnebtn"
        Me.BillOnebtn.TabIndex = 34
        Me.BillOnebtn.Text = "UnPaid"
        '
        'two
        '
        Me.two.Dock = System.Windows.Forms.DockStyle.Fill
        Me.two.FormattingEnabled = True
        Me.two.Name = "two"
        Me.two.TabIndex = 35
        '
        'twoA
        '
        Me.twoA.DecimalPlaces = 2
        Me.twoA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twoA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.twoA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.twoA.Name = "twoA"
        Me.twoA.TabIndex = 36
        '
        'twoB
        '
        Me.twoB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twoB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.twoB.Name = "twoB"
        Me.twoB.TabIndex = 37
        '
        'twoC
        '
        Me.twoC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twoC.Name = "twoC"
        Me.twoC.TabIndex = 38
        '
        'Billtwobtn
        '
        Me.Billtwobtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billtwobtn.Name = "Billtwobtn"
        Me.Billtwobtn.TabIndex = 39
        Me.Billtwobtn.Text = "UnPaid"
        '
        'three
        '
        Me.three.Dock = System.Windows.Forms.DockStyle.Fill
        Me.three.FormattingEnabled = True
        Me.three.Name = "three"
        Me.three.TabIndex = 40
        '
        'threeA
        '
        Me.threeA.DecimalPlaces = 2
        Me.threeA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.threeA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.threeA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.threeA.Name = "threeA"
        Me.threeA.TabIndex = 41
        '
        'threeB
        '
        Me.threeB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.threeB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.threeB.Name = "threeB"
        Me.threeB.TabIndex = 42
        '
        'threeC
        '
        Me.threeC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.threeC.Name = "threeC"
        Me.threeC.TabIndex = 43
        '
        'Billthreebtn
        '
        Me.Billthreebtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billthreebtn.Name = "Billthreebtn"
        Me.Billthreebtn.TabIndex = 44
        Me.Billthreebtn.Text = "UnPaid"
        '
        'four
        '
        Me.four.Dock = System.Windows.Forms.DockStyle.Fill
        Me.four.FormattingEnabled = True
        Me.four.Name = "four"
        Me.four.TabIndex = 45
        '
        'fourA
        '
        Me.fourA.DecimalPlaces = 2
        Me.fourA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fourA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.fourA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.fourA.Name = "fourA"
        Me.fourA.TabIndex = 46
        '
        'fourB
        '
        Me.fourB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fourB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.fourB.Name = "fourB"
        Me.fourB.TabIndex = 47
        '
        'fourC
        '
        Me.fourC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fourC.Name = "fourC"
        Me.fourC.TabIndex = 48
        '
        'Billfourbtn
        '
        Me.Billfourbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billfourbtn.Name = "Billfourbtn"
        Me.Billfourbtn.TabIndex = 49
        Me.Billfourbtn.Text = "UnPaid"
        '
        'five
        '
        Me.five.Dock = System.Windows.Forms.DockStyle.Fill
        Me.five.FormattingEnabled = True
        Me.five.Name = "five"
        Me.five.TabIndex = 50
        '
        'fiveA
        '
        Me.fiveA.DecimalPlaces = 2
        Me.fiveA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fiveA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.fiveA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.fiveA.Name = "fiveA"
        Me.fiveA.TabIndex = 51
        '
        'fiveB
        '
        Me.fiveB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fiveB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.fiveB.Name = "fiveB"
        Me.fiveB.TabIndex = 52
        '
        'fiveC
        '
        Me.fiveC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fiveC.Name = "fiveC"
        Me.fiveC.TabIndex = 53
        '
        'Billfivebtn
        '
        Me.Billfivebtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billfivebtn.Name = "Billfivebtn"
        Me.Billfivebtn.TabIndex = 54
        Me.Billfivebtn.Text = "UnPaid"
        '
        'six
        '
        Me.six.Dock = System.Windows.Forms.DockStyle.Fill
        Me.six.FormattingEnabled = True
        Me.six.Name = "six"
        Me.six.TabIndex = 55
        '
        'sixA
        '
        Me.sixA.DecimalPlaces = 2
        Me.sixA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sixA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.sixA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.sixA.Name = "sixA"
        Me.sixA.TabIndex = 56
        '
        'sixB
        '
        Me.sixB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sixB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.sixB.Name = "sixB"
        Me.sixB.TabIndex = 57
        '
        'sixC
        '
        Me.sixC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sixC.Name = "sixC"
        Me.sixC.TabIndex = 58
        '
        'Billsixbtn
        '
        Me.Billsixbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billsixbtn.Name = "Billsixbtn"
        Me.Billsixbtn.TabIndex = 59
        Me.Billsixbtn.Text = "UnPaid"
        '
        'seven
        '
        Me.seven.Dock = System.Windows.Forms.DockStyle.Fill
        Me.seven.FormattingEnabled = True
        Me.seven.Name = "seven"
        Me.seven.TabIndex = 60
        '
        'sevenA
        '
        Me.sevenA.DecimalPlaces = 2
        Me.sevenA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sevenA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.sevenA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.sevenA.Name = "sevenA"
        Me.sevenA.TabIndex = 61
        '
        'sevenB
        '
        Me.sevenB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sevenB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.sevenB.Name = "sevenB"
        Me.sevenB.TabIndex = 62
        '
        'sevenC
        '
        Me.sevenC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sevenC.Name = "sevenC"
        Me.sevenC.TabIndex = 63
        '
        'Billsevenbtn
        '
        Me.Billsevenbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billsevenbtn.Name = "Billsevenbtn"
        Me.Billsevenbtn.TabIndex = 64
        Me.Billsevenbtn.Text = "UnPaid"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 5
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 95.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.eight, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.eightA, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.eightB, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.eightC, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Billeightbtn, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.nine, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.nineA, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.nineB, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.nineC, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Billninebtn, 4, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.ten, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.tenA, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.tenB, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.tenC, 3, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Billtenbtn, 4, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.eleven, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.elevenA, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.elevenB, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.elevenC, 3, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Billelevenbtn, 4, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.twelve, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.twelveA, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.twelveB, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.twelveC, 3, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Billtwelvebtn, 4, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.thirteen, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.thirteenA, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.thirteenB, 2, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.thirteenC, 3, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Billthirteenbtn, 4, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.fourteen, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.fourteenA, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.fourteenB, 2, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.fourteenC, 3, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Billfourteenbtn, 4, 6)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(196, 294)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 7
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(425, 196)
        Me.TableLayoutPanel2.TabIndex = 65
        '
        'eight
        '
        Me.eight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.eight.FormattingEnabled = True
        Me.eight.Name = "eight"
        Me.eight.TabIndex = 66
        '
        'eightA
        '
        Me.eightA.DecimalPlaces = 2
        Me.eightA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.eightA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.eightA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.eightA.Name = "eightA"
        Me.eightA.TabIndex = 67
        '
        'eightB
        '
        Me.eightB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.eightB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.eightB.Name = "eightB"
        Me.eightB.TabIndex = 68
        '
        'eightC
        '
        Me.eightC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.eightC.Name = "eightC"
        Me.eightC.TabIndex = 69
        '
        'Billeightbtn
        '
        Me.Billeightbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billeightbtn.Name = "Billeightbtn"
        Me.Billeightbtn.TabIndex = 70
        Me.Billeightbtn.Text = "UnPaid"
        '
        'nine
        '
        Me.nine.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nine.FormattingEnabled = True
        Me.nine.Name = "nine"
        Me.nine.TabIndex = 71
        '
        'nineA
        '
        Me.nineA.DecimalPlaces = 2
        Me.nineA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nineA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.nineA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.nineA.Name = "nineA"
        Me.nineA.TabIndex = 72
        '
        'nineB
        '
        Me.nineB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nineB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.nineB.Name = "nineB"
        Me.nineB.TabIndex = 73
        '
        'nineC
        '
        Me.nineC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nineC.Name = "nineC"
        Me.nineC.TabIndex = 74
        '
        'Billninebtn
        '
        Me.Billninebtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billninebtn.Name = "Billninebtn"
        Me.Billninebtn.TabIndex = 75
        Me.Billninebtn.Text = "UnPaid"
        '
        'ten
        '
        Me.ten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ten.FormattingEnabled = True
        Me.ten.Name = "ten"
        Me.ten.TabIndex = 76
        '
        'tenA
        '
        Me.tenA.DecimalPlaces = 2
        Me.tenA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tenA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.tenA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.tenA.Name = "tenA"
        Me.tenA.TabIndex = 77
        '
        'tenB
        '
        Me.tenB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tenB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.tenB.Name = "tenB"
        Me.tenB.TabIndex = 78
        '
        'tenC
        '
        Me.tenC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tenC.Name = "tenC"
        Me.tenC.TabIndex = 79
        '
        'Billtenbtn
        '
        Me.Billtenbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billtenbtn.Name = "Billtenbtn"
        Me.Billtenbtn.TabIndex = 80
        Me.Billtenbtn.Text = "UnPaid"
        '
        'eleven
        '
        Me.eleven.Dock = System.Windows.Forms.DockStyle.Fill
        Me.eleven.FormattingEnabled = True
        Me.eleven.Name = "eleven"
        Me.eleven.TabIndex = 81
        '
        'elevenA
        '
        Me.elevenA.DecimalPlaces = 2
        Me.elevenA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.elevenA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.elevenA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.elevenA.Name = "elevenA"
        Me.elevenA.TabIndex = 82
        '
        'elevenB
        '
        Me.elevenB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.elevenB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.elevenB.Name = "elevenB"
        Me.elevenB.TabIndex = 83
        '
        'elevenC
        '
        Me.elevenC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.elevenC.Name = "elevenC"
        Me.elevenC.TabIndex = 84
        '
        'Billelevenbtn
        '
        Me.Billelevenbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billelevenbtn.Name = "Billelevenbtn"
        Me.Billelevenbtn.TabIndex = 85
        Me.Billelevenbtn.Text = "UnPaid"
        '
        'twelve
        '
        Me.twelve.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twelve.FormattingEnabled = True
        Me.twelve.Name = "twelve"
        Me.twelve.TabIndex = 86
        '
        'twelveA
        '
        Me.twelveA.DecimalPlaces = 2
        Me.twelveA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twelveA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.twelveA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.twelveA.Name = "twelveA"
        Me.twelveA.TabIndex = 87
        '
        'twelveB
        '
        Me.twelveB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twelveB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.twelveB.Name = "twelveB"
        Me.twelveB.TabIndex = 88
        '
        'twelveC
        '
        Me.twelveC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twelveC.Name = "twelveC"
        Me.twelveC.TabIndex = 89
        '
        'Billtwelvebtn
        '
        Me.Billtwelvebtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billtwelvebtn.Name = "Billtwelvebtn"
        Me.Billtwelvebtn.TabIndex = 90
        Me.Billtwelvebtn.Text = "UnPaid"
        '
        'thirteen
        '
        Me.thirteen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.thirteen.FormattingEnabled = True
        Me.thirteen.Name = "thirteen"
        Me.thirteen.TabIndex = 91
        '
        'thirteenA
        '
        Me.thirteenA.DecimalPlaces = 2
        Me.thirteenA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.thirteenA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.thirteenA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.thirteenA.Name = "thirteenA"
        Me.thirteenA.TabIndex = 92
        '
        'thirteenB
        '
        Me.thirteenB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.thirteenB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.thirteenB.Name = "thirteenB"
        Me.thirteenB.TabIndex = 93
        '
        'thirteenC
        '
        Me.thirteenC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.thirteenC.Name = "thirteenC"
        Me.thirteenC.TabIndex = 94
        '
        'Billthirteenbtn
        '
        Me.Billthirteenbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billthirteenbtn.Name = "Billthirteenbtn"
        Me.Billthirteenbtn.TabIndex = 95
        Me.Billthirteenbtn.Text = "UnPaid"
        '
        'fourteen
        '
        Me.fourteen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fourteen.FormattingEnabled = True
        Me.fourteen.Name = "fourteen"
        Me.fourteen.TabIndex = 96
        '
        'fourteenA
        '
        Me.fourteenA.DecimalPlaces = 2
        Me.fourteenA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fourteenA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.fourteenA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.fourteenA.Name = "fourteenA"
        Me.fourteenA.TabIndex = 97
        '
        'fourteenB
        '
        Me.fourteenB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fourteenB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.fourteenB.Name = "fourteenB"
        Me.fourteenB.TabIndex = 98
        '
        'fourteenC
        '
        Me.fourteenC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fourteenC.Name = "fourteenC"
        Me.fourteenC.TabIndex = 99
        '
        'Billfourteenbtn
        '
        Me.Billfourteenbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billfourteenbtn.Name = "Billfourteenbtn"
        Me.Billfourteenbtn.TabIndex = 100
        Me.Billfourteenbtn.Text = "UnPaid"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 5
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 95.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.fifteen, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.fifteenA, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.fifteenB, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.fifteenC, 3, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Billfifteenbtn, 4, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.sixteen, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.sixteenA, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.sixteenB, 2, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.sixteenC, 3, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Billsixteenbtn, 4, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.seventeen, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.seventeenA, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.seventeenB, 2, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.seventeenC, 3, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Billseventeenbtn, 4, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.eightteen, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.eightteenA, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.eightteenB, 2, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.eightteenC, 3, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.Billeightteenbtn, 4, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.nineteen, 0, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.nineteenA, 1, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.nineteenB, 2, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.nineteenC, 3, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.Billnineteenbtn, 4, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.twenty, 0, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.twentyA, 1, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.twentyB, 2, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.twentyC, 3, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.Billtwentybtn, 4, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.twentyone, 0, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.twentyoneA, 1, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.twentyoneB, 2, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.twentyoneC, 3, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.BilltwentyOnebtn, 4, 6)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(627, 90)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 7
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(425, 196)
        Me.TableLayoutPanel4.TabIndex = 101
        '
        'fifteen
        '
        Me.fifteen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fifteen.FormattingEnabled = True
        Me.fifteen.Name = "fifteen"
        Me.fifteen.TabIndex = 102
        '
        'fifteenA
        '
        Me.fifteenA.DecimalPlaces = 2
        Me.fifteenA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fifteenA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.fifteenA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.fifteenA.Name = "fifteenA"
        Me.fifteenA.TabIndex = 103
        '
        'fifteenB
        '
        Me.fifteenB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fifteenB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.fifteenB.Name = "fifteenB"
        Me.fifteenB.TabIndex = 104
        '
        'fifteenC
        '
        Me.fifteenC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fifteenC.Name = "fifteenC"
        Me.fifteenC.TabIndex = 105
        '
        'Billfifteenbtn
        '
        Me.Billfifteenbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billfifteenbtn.Name = "Billfifteenbtn"
        Me.Billfifteenbtn.TabIndex = 106
        Me.Billfifteenbtn.Text = "UnPaid"
        '
        'sixteen
        '
        Me.sixteen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sixteen.FormattingEnabled = True
        Me.sixteen.Name = "sixteen"
        Me.sixteen.TabIndex = 107
        '
        'sixteenA
        '
        Me.sixteenA.DecimalPlaces = 2
        Me.sixteenA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sixteenA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.sixteenA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.sixteenA.Name = "sixteenA"
        Me.sixteenA.TabIndex = 108
        '
        'sixteenB
        '
        Me.sixteenB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sixteenB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.sixteenB.Name = "sixteenB"
        Me.sixteenB.TabIndex = 109
        '
        'sixteenC
        '
        Me.sixteenC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sixteenC.Name = "sixteenC"
        Me.sixteenC.TabIndex = 110
        '
        'Billsixteenbtn
        '
        Me.Billsixteenbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billsixteenbtn.Name = "Billsixteenbtn"
        Me.Billsixteenbtn.TabIndex = 111
        Me.Billsixteenbtn.Text = "UnPaid"
        '
        'seventeen
        '
        Me.seventeen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.seventeen.FormattingEnabled = True
        Me.seventeen.Name = "seventeen"
        Me.seventeen.TabIndex = 112
        '
        'seventeenA
        '
        Me.seventeenA.DecimalPlaces = 2
        Me.seventeenA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.seventeenA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.seventeenA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.seventeenA.Name = "seventeenA"
        Me.seventeenA.TabIndex = 113
        '
        'seventeenB
        '
        Me.seventeenB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.seventeenB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.seventeenB.Name = "seventeenB"
        Me.seventeenB.TabIndex = 114
        '
        'seventeenC
        '
        Me.seventeenC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.seventeenC.Name = "seventeenC"
        Me.seventeenC.TabIndex = 115
        '
        'Billseventeenbtn
        '
        Me.Billseventeenbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billseventeenbtn.Name = "Billseventeenbtn"
        Me.Billseventeenbtn.TabIndex = 116
        Me.Billseventeenbtn.Text = "UnPaid"
        '
        'eightteen
        '
        Me.eightteen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.eightteen.FormattingEnabled = True
        Me.eightteen.Name = "eightteen"
        Me.eightteen.TabIndex = 117
        '
        'eightteenA
        '
        Me.eightteenA.DecimalPlaces = 2
        Me.eightteenA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.eightteenA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.eightteenA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.eightteenA.Name = "eightteenA"
        Me.eightteenA.TabIndex = 118
        '
        'eightteenB
        '
        Me.eightteenB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.eightteenB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.eightteenB.Name = "eightteenB"
        Me.eightteenB.TabIndex = 119
        '
        'eightteenC
        '
        Me.eightteenC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.eightteenC.Name = "eightteenC"
        Me.eightteenC.TabIndex = 120
        '
        'Billeightteenbtn
        '
        Me.Billeightteenbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billeightteenbtn.Name = "Billeightteenbtn"
        Me.Billeightteenbtn.TabIndex = 121
        Me.Billeightteenbtn.Text = "UnPaid"
        '
        'nineteen
        '
        Me.nineteen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nineteen.FormattingEnabled = True
        Me.nineteen.Name = "nineteen"
        Me.nineteen.TabIndex = 122
        '
        'nineteenA
        '
        Me.nineteenA.DecimalPlaces = 2
        Me.nineteenA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nineteenA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.nineteenA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.nineteenA.Name = "nineteenA"
        Me.nineteenA.TabIndex = 123
        '
        'nineteenB
        '
        Me.nineteenB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nineteenB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.nineteenB.Name = "nineteenB"
        Me.nineteenB.TabIndex = 124
        '
        'nineteenC
        '
        Me.nineteenC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nineteenC.Name = "nineteenC"
        Me.nineteenC.TabIndex = 125
        '
        'Billnineteenbtn
        '
        Me.Billnineteenbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billnineteenbtn.Name = "Billnineteenbtn"
        Me.Billnineteenbtn.TabIndex = 126
        Me.Billnineteenbtn.Text = "UnPaid"
        '
        'twenty
        '
        Me.twenty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twenty.FormattingEnabled = True
        Me.twenty.Name = "twenty"
        Me.twenty.TabIndex = 127
        '
        'twentyA
        '
        Me.twentyA.DecimalPlaces = 2
        Me.twentyA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentyA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.twentyA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.twentyA.Name = "twentyA"
        Me.twentyA.TabIndex = 128
        '
        'twentyB
        '
        Me.twentyB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentyB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.twentyB.Name = "twentyB"
        Me.twentyB.TabIndex = 129
        '
        'twentyC
        '
        Me.twentyC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentyC.Name = "twentyC"
        Me.twentyC.TabIndex = 130
        '
        'Billtwentybtn
        '
        Me.Billtwentybtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billtwentybtn.Name = "Billtwentybtn"
        Me.Billtwentybtn.TabIndex = 131
        Me.Billtwentybtn.Text = "UnPaid"
        '
        'twentyone
        '
        Me.twentyone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentyone.FormattingEnabled = True
        Me.twentyone.Name = "twentyone"
        Me.twentyone.TabIndex = 132
        '
        'twentyoneA
        '
        Me.twentyoneA.DecimalPlaces = 2
        Me.twentyoneA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentyoneA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.twentyoneA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.twentyoneA.Name = "twentyoneA"
        Me.twentyoneA.TabIndex = 133
        '
        'twentyoneB
        '
        Me.twentyoneB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentyoneB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.twentyoneB.Name = "twentyoneB"
        Me.twentyoneB.TabIndex = 134
        '
        'twentyoneC
        '
        Me.twentyoneC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentyoneC.Name = "twentyoneC"
        Me.twentyoneC.TabIndex = 135
        '
        'BilltwentyOnebtn
        '
        Me.BilltwentyOnebtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BilltwentyOnebtn.Name = "BilltwentyOnebtn"
        Me.BilltwentyOnebtn.TabIndex = 136
        Me.BilltwentyOnebtn.Text = "UnPaid"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 5
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 95.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.twentytwo, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.twentytwoA, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.twentytwoB, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.twentytwoC, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Billtwentytwobtn, 4, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.twentythree, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.twentythreeA, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.twentythreeB, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.twentythreeC, 3, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Billtwentythreebtn, 4, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.twentyfour, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.twentyfourA, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.twentyfourB, 2, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.twentyfourC, 3, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Billtwentyfourbtn, 4, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.twentyfive, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.twentyfiveA, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.twentyfiveB, 2, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.twentyfiveC, 3, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Billtwentyfivebtn, 4, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.twentysix, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.twentysixA, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.twentysixB, 2, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.twentysixC, 3, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Billtwentysixbtn, 4, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.twentyseven, 0, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.twentysevenA, 1, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.twentysevenB, 2, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.twentysevenC, 3, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Billtwentysevenbtn, 4, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.twentyeight, 0, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.twentyeightA, 1, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.twentyeightB, 2, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.twentyeightC, 3, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.Billtwentyeightbtn, 4, 6)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(627, 294)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 7
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(425, 196)
        Me.TableLayoutPanel3.TabIndex = 137
        '
        'twentytwo
        '
        Me.twentytwo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentytwo.FormattingEnabled = True
        Me.twentytwo.Name = "twentytwo"
        Me.twentytwo.TabIndex = 138
        '
        'twentytwoA
        '
        Me.twentytwoA.DecimalPlaces = 2
        Me.twentytwoA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentytwoA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.twentytwoA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.twentytwoA.Name = "twentytwoA"
        Me.twentytwoA.TabIndex = 139
        '
        'twentytwoB
        '
        Me.twentytwoB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentytwoB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.twentytwoB.Name = "twentytwoB"
        Me.twentytwoB.TabIndex = 140
        '
        'twentytwoC
        '
        Me.twentytwoC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentytwoC.Name = "twentytwoC"
        Me.twentytwoC.TabIndex = 141
        '
        'Billtwentytwobtn
        '
        Me.Billtwentytwobtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billtwentytwobtn.Name = "Billtwentytwobtn"
        Me.Billtwentytwobtn.TabIndex = 142
        Me.Billtwentytwobtn.Text = "UnPaid"
        '
        'twentythree
        '
        Me.twentythree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentythree.FormattingEnabled = True
        Me.twentythree.Name = "twentythree"
        Me.twentythree.TabIndex = 143
        '
        'twentythreeA
        '
        Me.twentythreeA.DecimalPlaces = 2
        Me.twentythreeA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentythreeA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.twentythreeA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.twentythreeA.Name = "twentythreeA"
        Me.twentythreeA.TabIndex = 144
        '
        'twentythreeB
        '
        Me.twentythreeB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentythreeB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.twentythreeB.Name = "twentythreeB"
        Me.twentythreeB.TabIndex = 145
        '
        'twentythreeC
        '
        Me.twentythreeC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentythreeC.Name = "twentythreeC"
        Me.twentythreeC.TabIndex = 146
        '
        'Billtwentythreebtn
        '
        Me.Billtwentythreebtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billtwentythreebtn.Name = "Billtwentythreebtn"
        Me.Billtwentythreebtn.TabIndex = 147
        Me.Billtwentythreebtn.Text = "UnPaid"
        '
        'twentyfour
        '
        Me.twentyfour.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentyfour.FormattingEnabled = True
        Me.twentyfour.Name = "twentyfour"
        Me.twentyfour.TabIndex = 148
        '
        'twentyfourA
        '
        Me.twentyfourA.DecimalPlaces = 2
        Me.twentyfourA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentyfourA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.twentyfourA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.twentyfourA.Name = "twentyfourA"
        Me.twentyfourA.TabIndex = 149
        '
        'twentyfourB
        '
        Me.twentyfourB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentyfourB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.twentyfourB.Name = "twentyfourB"
        Me.twentyfourB.TabIndex = 150
        '
        'twentyfourC
        '
        Me.twentyfourC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentyfourC.Name = "twentyfourC"
        Me.twentyfourC.TabIndex = 151
        '
        'Billtwentyfourbtn
        '
        Me.Billtwentyfourbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billtwentyfourbtn.Name = "Billtwentyfourbtn"
        Me.Billtwentyfourbtn.TabIndex = 152
        Me.Billtwentyfourbtn.Text = "UnPaid"
        '
        'twentyfive
        '
        Me.twentyfive.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentyfive.FormattingEnabled = True
        Me.twentyfive.Name = "twentyfive"
        Me.twentyfive.TabIndex = 153
        '
        'twentyfiveA
        '
        Me.twentyfiveA.DecimalPlaces = 2
        Me.twentyfiveA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentyfiveA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.twentyfiveA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.twentyfiveA.Name = "twentyfiveA"
        Me.twentyfiveA.TabIndex = 154
        '
        'twentyfiveB
        '
        Me.twentyfiveB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentyfiveB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.twentyfiveB.Name = "twentyfiveB"
        Me.twentyfiveB.TabIndex = 155
        '
        'twentyfiveC
        '
        Me.twentyfiveC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentyfiveC.Name = "twentyfiveC"
        Me.twentyfiveC.TabIndex = 156
        '
        'Billtwentyfivebtn
        '
        Me.Billtwentyfivebtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billtwentyfivebtn.Name = "Billtwentyfivebtn"
        Me.Billtwentyfivebtn.TabIndex = 157
        Me.Billtwentyfivebtn.Text = "UnPaid"
        '
        'twentysix
        '
        Me.twentysix.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentysix.FormattingEnabled = True
        Me.twentysix.Name = "twentysix"
        Me.twentysix.TabIndex = 158
        '
        'twentysixA
        '
        Me.twentysixA.DecimalPlaces = 2
        Me.twentysixA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentysixA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.twentysixA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.twentysixA.Name = "twentysixA"
        Me.twentysixA.TabIndex = 159
        '
        'twentysixB
        '
        Me.twentysixB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentysixB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.twentysixB.Name = "twentysixB"
        Me.twentysixB.TabIndex = 160
        '
        'twentysixC
        '
        Me.twentysixC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentysixC.Name = "twentysixC"
        Me.twentysixC.TabIndex = 161
        '
        'Billtwentysixbtn
        '
        Me.Billtwentysixbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billtwentysixbtn.Name = "Billtwentysixbtn"
        Me.Billtwentysixbtn.TabIndex = 162
        Me.Billtwentysixbtn.Text = "UnPaid"
        '
        'twentyseven
        '
        Me.twentyseven.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentyseven.FormattingEnabled = True
        Me.twentyseven.Name = "twentyseven"
        Me.twentyseven.TabIndex = 163
        '
        'twentysevenA
        '
        Me.twentysevenA.DecimalPlaces = 2
        Me.twentysevenA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentysevenA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.twentysevenA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.twentysevenA.Name = "twentysevenA"
        Me.twentysevenA.TabIndex = 164
        '
        'twentysevenB
        '
        Me.twentysevenB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentysevenB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.twentysevenB.Name = "twentysevenB"
        Me.twentysevenB.TabIndex = 165
        '
        'twentysevenC
        '
        Me.twentysevenC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentysevenC.Name = "twentysevenC"
        Me.twentysevenC.TabIndex = 166
        '
        'Billtwentysevenbtn
        '
        Me.Billtwentysevenbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billtwentysevenbtn.Name = "Billtwentysevenbtn"
        Me.Billtwentysevenbtn.TabIndex = 167
        Me.Billtwentysevenbtn.Text = "UnPaid"
        '
        'twentyeight
        '
        Me.twentyeight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentyeight.FormattingEnabled = True
        Me.twentyeight.Name = "twentyeight"
        Me.twentyeight.TabIndex = 168
        '
        'twentyeightA
        '
        Me.twentyeightA.DecimalPlaces = 2
        Me.twentyeightA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentyeightA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.twentyeightA.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.twentyeightA.Name = "twentyeightA"
        Me.twentyeightA.TabIndex = 169
        '
        'twentyeightB
        '
        Me.twentyeightB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentyeightB.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.twentyeightB.Name = "twentyeightB"
        Me.twentyeightB.TabIndex = 170
        '
        'twentyeightC
        '
        Me.twentyeightC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twentyeightC.Name = "twentyeightC"
        Me.twentyeightC.TabIndex = 171
        '
        'Billtwentyeightbtn
        '
        Me.Billtwentyeightbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Billtwentyeightbtn.Name = "Billtwentyeightbtn"
        Me.Billtwentyeightbtn.TabIndex = 172
        Me.Billtwentyeightbtn.Text = "UnPaid"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(196, 498)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 173
        Me.Label3.Text = "Total"
        '
        'Total
        '
        Me.Total.Location = New System.Drawing.Point(226, 494)
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        Me.Total.Size = New System.Drawing.Size(95, 20)
        Me.Total.TabIndex = 174
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(331, 498)
        Me.Label58.Name = "Label58"
        Me.Label58.TabIndex = 175
        Me.Label58.Text = "Paid"
        '
        'TotalPaid
        '
        Me.TotalPaid.Location = New System.Drawing.Point(361, 494)
        Me.TotalPaid.Name = "TotalPaid"
        Me.TotalPaid.ReadOnly = True
        Me.TotalPaid.Size = New System.Drawing.Size(95, 20)
        Me.TotalPaid.TabIndex = 176
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(466, 498)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 177
        Me.Label4.Text = "Left"
        '
        'TotalLeft
        '
        Me.TotalLeft.Location = New System.Drawing.Point(496, 494)
        Me.TotalLeft.Name = "TotalLeft"
        Me.TotalLeft.ReadOnly = True
        Me.TotalLeft.Size = New System.Drawing.Size(95, 20)
        Me.TotalLeft.TabIndex = 178
        '
        'btnCalculate
        '
        Me.btnCalculate.Location = New System.Drawing.Point(196, 522)
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.Size = New System.Drawing.Size(100, 26)
        Me.btnCalculate.TabIndex = 179
        Me.btnCalculate.Text = "Calculate"
        '
        'lblCurrentFile
        '
        Me.lblCurrentFile.AutoSize = True
        Me.lblCurrentFile.Location = New System.Drawing.Point(306, 528)
        Me.lblCurrentFile.Name = "lblCurrentFile"
        Me.lblCurrentFile.TabIndex = 180
        '
        'txtMessages
        '
        Me.txtMessages.Location = New System.Drawing.Point(196, 554)
        Me.txtMessages.Multiline = True
        Me.txtMessages.Name = "txtMessages"
        Me.txtMessages.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessages.Size = New System.Drawing.Size(425, 38)
        Me.txtMessages.TabIndex = 181
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.CurrentDateLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 598)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1060, 22)
        Me.StatusStrip1.TabIndex = 182
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Text = "Today:"
        '
        'CurrentDateLabel1
        '
        Me.CurrentDateLabel1.Name = "CurrentDateLabel1"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'BudgetWeekly
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1060, 620)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtMessages)
        Me.Controls.Add(Me.lblCurrentFile)
        Me.Controls.Add(Me.btnCalculate)
        Me.Controls.Add(Me.TotalLeft)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TotalPaid)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.Total)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TableLayoutPanel3)
        Me.Controls.Add(Me.TableLayoutPanel4)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtIncome4)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.txtIncome3)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtIncome2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtIncome1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "BudgetWeekly"
        Me.Text = "Weekly Budget"
        Me.MenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIncome1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIncome2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIncome3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIncome4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.oneA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.twoA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.threeA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fourA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fiveA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sixA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sevenA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eightA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nineA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tenA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.elevenA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.twelveA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.thirteenA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fourteenA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fifteenA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sixteenA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seventeenA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eightteenA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nineteenA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.twentyA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.twentyoneA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.twentytwoA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.twentythreeA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.twentyfourA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.twentyfiveA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.twentysixA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.twentysevenA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.twentyeightA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
