Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FG04A))
        Me.FG04A_Category = New System.Windows.Forms.ComboBox
        Me.FG04A_Amount = New System.Windows.Forms.NumericUpDown
        Me.FG04A_AddCat = New System.Windows.Forms.Button
        Me.FG04A_Category2 = New System.Windows.Forms.ComboBox
        Me.FG04A_Notes = New System.Windows.Forms.TextBox
        Me.FG04A_AddNtoL = New System.Windows.Forms.Button
        Me.FG04A_TransByCat = New System.Windows.Forms.ListBox
        Me.FG04B_MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FG04A_Bt_File = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Bt_Print = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Bt_ClearTrans = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Bt_Info = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Bt_Logout = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Bt_Exit = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_bt_Quit = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Bt_qt_nosave = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Bt_File_S = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Bt_File_X = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Bt_Edit = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Bt_Edit_CtrlDel = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Bt_Edit_Del = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Edit_Sep1 = New System.Windows.Forms.ToolStripSeparator
        Me.FG04A_Bt_Edit_O = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Bt_Edit_E = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Bt_Edit_T = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Edit_Sep2 = New System.Windows.Forms.ToolStripSeparator
        Me.FG04A_Bt_ClearCat = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Bt_AddCat = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Bt_NewAcount = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Format_Cat = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_W_Format_5 = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_B_Format_3 = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_R_Format_3 = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_bt_Columns = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Bt_LockCol = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Bt_CPI = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Bt_CPO = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04B_Help = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_History_Help = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Basic_Help = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Trans_Help = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Edit_Help = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Overview_Help = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Label11 = New System.Windows.Forms.Label
        Me.FG04A_Label8 = New System.Windows.Forms.Label
        Me.FG04A_Label7 = New System.Windows.Forms.Label
        Me.FG04A_AddCat2 = New System.Windows.Forms.Button
        Me.FG04A_TBox_AddCat = New System.Windows.Forms.TextBox
        Me.FG04A_Label12 = New System.Windows.Forms.Label
        Me.FG04A_Label2 = New System.Windows.Forms.Label
        Me.FG04A_Label13 = New System.Windows.Forms.Label
        Me.FG04A_Label1 = New System.Windows.Forms.Label
        Me.FG04A_Label3 = New System.Windows.Forms.Label
        Me.FG04A_Label4 = New System.Windows.Forms.Label
        Me.FG04A_Label5 = New System.Windows.Forms.TextBox
        Me.FG04A_Label6 = New System.Windows.Forms.TextBox
        Me.FG04A_TAcountNum = New System.Windows.Forms.TextBox
        Me.FG04A_TCheckNum = New System.Windows.Forms.TextBox
        Me.FG04A_TDeposit = New System.Windows.Forms.TextBox
        Me.FG04A_Label_TDate = New System.Windows.Forms.Label
        Me.FG04A_Label_TD = New System.Windows.Forms.Label
        Me.FG04A_Date = New System.Windows.Forms.DateTimePicker
        Me.FG04A_Label10 = New System.Windows.Forms.Label
        Me.FG04A_Balance = New System.Windows.Forms.TextBox
        Me.FG04A_AddTrans = New System.Windows.Forms.Button
        Me.FG04A_Account = New System.Windows.Forms.ListBox
        Me.FG04A_ClearAcounts = New System.Windows.Forms.Button
        Me.FG04A_Cat = New System.Windows.Forms.ListBox
        Me.FG04A_ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.FG04A_Format_Frequency = New System.Windows.Forms.ComboBox
        Me.FG04A_ErrorProv1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.FG04A_TFormat_Frequency = New System.Windows.Forms.TextBox
        Me.FG04A_Label14 = New System.Windows.Forms.Label
        Me.FG04A_Account_Trans = New System.Windows.Forms.Label
        Me.FG04A_Cat_Trans = New System.Windows.Forms.Label
        Me.FG04A_Label_Month = New System.Windows.Forms.Label
        Me.FG04A_Label_Year = New System.Windows.Forms.Label
        Me.FG04A_Label_Day = New System.Windows.Forms.Label
        Me.FG04A_Label_Week = New System.Windows.Forms.Label
        Me.FG04A_Label_OneTime = New System.Windows.Forms.Label
        Me.FG04A_PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.FG04A_PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.FG04A_Label_Interest = New System.Windows.Forms.Label
        Me.FG04A_NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.FG04B_Label_Move_A_C = New System.Windows.Forms.Label
        Me.FG04B_Label_Total_Cat_Ac = New System.Windows.Forms.Label
        Me.FG04B_TNotes = New System.Windows.Forms.TextBox
        Me.FG04B_Label_Notes = New System.Windows.Forms.Label
        Me.FG04B_PictureBox = New System.Windows.Forms.PictureBox
        Me.FG04B_Edit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FG04B_Edit_Cat = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04B_Edit_Acc = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04B_Edit_Loc = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04B_Edit_Sep1 = New System.Windows.Forms.ToolStripSeparator
        Me.FG04B_Edit_Loc_All = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04B_Edit_Cat_All = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04B_Edit_Acc_All = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04B_Edit_Def = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04B_Out_Def = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04B_Out_Acc = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04B_Edit_Sep2 = New System.Windows.Forms.ToolStripSeparator
        Me.FG04B_Out_Cat = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04B_Edit_Sep3 = New System.Windows.Forms.ToolStripSeparator
        Me.FG04B_Out_Loc = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04B_Out_Extra = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04B_Edit_Sep4 = New System.Windows.Forms.ToolStripSeparator
        Me.FG04B_Out_Acc_L_Name = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04B_Label_Total_Acc = New System.Windows.Forms.Label
        Me.FG04B_Label_Cat = New System.Windows.Forms.Label
        Me.FG04B_Cat_List_Trans_Edit = New System.Windows.Forms.ListBox
        Me.FG04A_StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.FG04B_Status_TransByCat = New System.Windows.Forms.ToolStripStatusLabel
        Me.FG04B_Status_TC_Categories = New System.Windows.Forms.ToolStripStatusLabel
        Me.FG04B_Status_TC_Credit = New System.Windows.Forms.ToolStripStatusLabel
        Me.FG04B_Status_TC_Label = New System.Windows.Forms.ToolStripStatusLabel
        Me.FG04B_Status_TC_Debit = New System.Windows.Forms.ToolStripStatusLabel
        Me.FG04A_Status_AccB = New System.Windows.Forms.ToolStripStatusLabel
        Me.FG04A_Status_AccT_Balance = New System.Windows.Forms.ToolStripStatusLabel
        Me.FG04A_Status_TransByAcc = New System.Windows.Forms.ToolStripStatusLabel
        Me.FG04B_Status_Acc = New System.Windows.Forms.ToolStripStatusLabel
        Me.FG04A_Status_Acc_Label = New System.Windows.Forms.ToolStripStatusLabel
        Me.FG04A_Status_Acc_Value = New System.Windows.Forms.ToolStripStatusLabel
        Me.FG04A_Status_C = New System.Windows.Forms.ToolStripStatusLabel
        Me.FG04A_Status_Cur_Total_Ac = New System.Windows.Forms.ToolStripStatusLabel
        Me.FG04B_Status_Total = New System.Windows.Forms.ToolStripStatusLabel
        Me.FG04A_Status_CB = New System.Windows.Forms.ToolStripStatusLabel
        Me.FG04A_Status_CB_Total = New System.Windows.Forms.ToolStripStatusLabel
        Me.FG04B_Status_Cat = New System.Windows.Forms.ToolStripStatusLabel
        Me.FG04A_Status_C_T = New System.Windows.Forms.ToolStripStatusLabel
        Me.FG04A_Status_C_Total = New System.Windows.Forms.ToolStripStatusLabel
        Me.FG04A_Status_CB_Total_Ac = New System.Windows.Forms.ToolStripStatusLabel
        Me.FG04A_Status_C_CB_Total = New System.Windows.Forms.ToolStripStatusLabel
        Me.FG04B_Cat_List_Total = New System.Windows.Forms.ListBox
        Me.FG04B_Cat_Listbox_Name = New System.Windows.Forms.TextBox
        Me.FG04B_Label_Enter_Cat = New System.Windows.Forms.Button
        Me.FG04A_Buttom_Cat_Add = New System.Windows.Forms.Button
        Me.FG04A_GroupBox_Cat_Trans = New System.Windows.Forms.GroupBox
        Me.FG04A_GroupBox_Acc_Trans_Edit = New System.Windows.Forms.GroupBox
        Me.FG04A_TWithdrawl = New System.Windows.Forms.TextBox
        Me.FG04A_Account_CT = New System.Windows.Forms.GroupBox
        Me.FG04A_GroupBox_Acc_Trans_Edit_Balance = New System.Windows.Forms.GroupBox
        Me.FG04A_GroupBox_Notes = New System.Windows.Forms.GroupBox
        Me.FG04A_GroupBox_Lists = New System.Windows.Forms.GroupBox
        Me.FG04A_Timer_Sort = New System.Windows.Forms.Timer(Me.components)
        Me.FG04A_OpenFileD1 = New System.Windows.Forms.OpenFileDialog
        Me.FG04A_Account_Trans_Edit = New System.Windows.Forms.ListBox
        Me.FG04B_Label_By_Acc = New System.Windows.Forms.Label
        Me.FG04B_Label_By_Total = New System.Windows.Forms.Label
        Me.FG04B_Label_By_Month = New System.Windows.Forms.Label
        Me.FG04A_Listbox_ByMonth_Edit = New System.Windows.Forms.ListBox
        Me.FG04A_Label9 = New System.Windows.Forms.Label
        Me.FG04B_Listbox_Trans_Month = New System.Windows.Forms.ListBox
        Me.FG04B_Label_By_Cat = New System.Windows.Forms.Label
        Me.FG04B_Cat_List_Trans_Acc = New System.Windows.Forms.ListBox
        Me.FG04A_GroupBox_ByMonth = New System.Windows.Forms.GroupBox
        Me.FG04B_Listbox_Total_Sort = New System.Windows.Forms.ListBox
        Me.FG04B_LSSort = New System.Windows.Forms.Label
        Me.FG04A_Boc_Check_Out_Cat = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FG04B_Out_Cat_Name = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04B_Check_Out_Account = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FG04B_Out_Acc_Name = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04B_Menu_Out_F_Cat_Name = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04B_Menu_Out_L_Acc_Name = New System.Windows.Forms.ToolStripMenuItem
        Me.FG04A_Timer_CB = New System.Windows.Forms.Timer(Me.components)
        Me.FG04A_Timer_Status = New System.Windows.Forms.Timer(Me.components)
        CType(Me.FG04A_Amount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FG04B_MenuStrip1.SuspendLayout()
        CType(Me.FG04A_ErrorProv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FG04A_NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FG04B_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FG04B_Edit.SuspendLayout()
        Me.FG04A_StatusStrip1.SuspendLayout()
        Me.FG04A_GroupBox_Cat_Trans.SuspendLayout()
        Me.FG04A_GroupBox_Acc_Trans_Edit.SuspendLayout()
        Me.FG04A_Account_CT.SuspendLayout()
        Me.FG04A_GroupBox_Acc_Trans_Edit_Balance.SuspendLayout()
        Me.FG04A_GroupBox_Notes.SuspendLayout()
        Me.FG04A_GroupBox_Lists.SuspendLayout()
        Me.FG04A_GroupBox_ByMonth.SuspendLayout()
        Me.FG04A_Boc_Check_Out_Cat.SuspendLayout()
        Me.FG04B_Check_Out_Account.SuspendLayout()
        Me.SuspendLayout()
        '
        'FG04A_Category
        '
        Me.FG04A_Category.FormattingEnabled = True
        Me.FG04A_Category.Items.AddRange(New Object() {FG04A.TC_1, FG04A.TC_2, FG04A.TC_3, FG04A.TC_4, FG04A.TC_5, FG04A.TC_6, FG04A.TC_7, FG04A.TC_8, FG04A.TC_9, FG04A.TC_10, FG04A.TC_90, FG04A.TC_91, FG04A.TC_11, FG04A.TC_12, FG04A.TC_13})
        Me.FG04A_Category.Location = New System.Drawing.Point(309, 31)
        Me.FG04A_Category.MaxLength = 30
        Me.FG04A_Category.Name = "FG04A_Category"
        Me.FG04A_Category.Size = New System.Drawing.Size(121, 21)
        Me.FG04A_Category.Sorted = True
        Me.FG04A_Category.TabIndex = 1
        Me.FG04A_ToolTip.SetToolTip(Me.FG04A_Category, "This is where you put in what Category to store the amount or non appropriate mus" & _
                "t be set up in the catories box on the right")
        '
        'FG04A_Amount
        '
        Me.FG04A_Amount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FG04A_Amount.DecimalPlaces = 2
        Me.FG04A_Amount.Location = New System.Drawing.Point(438, 31)
        Me.FG04A_Amount.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.FG04A_Amount.Minimum = New Decimal(New Integer() {-727379968, 232, 0, -2147483648})
        Me.FG04A_Amount.Name = "FG04A_Amount"
        Me.FG04A_Amount.Size = New System.Drawing.Size(120, 20)
        Me.FG04A_Amount.TabIndex = 2
        Me.FG04A_ToolTip.SetToolTip(Me.FG04A_Amount, "This is where you put in amount from a purchase from a store.")
        '
        'FG04A_AddCat
        '
        Me.FG04A_AddCat.Location = New System.Drawing.Point(676, 30)
        Me.FG04A_AddCat.Name = "FG04A_AddCat"
        Me.FG04A_AddCat.Size = New System.Drawing.Size(75, 23)
        Me.FG04A_AddCat.TabIndex = 4
        Me.FG04A_AddCat.Text = "Add Balance"
        Me.FG04A_ToolTip.SetToolTip(Me.FG04A_AddCat, FG04A.TC_72)
        Me.FG04A_AddCat.UseVisualStyleBackColor = True
        '
        'FG04A_Category2
        '
        Me.FG04A_Category2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FG04A_Category2.FormattingEnabled = True
        Me.FG04A_Category2.Items.AddRange(New Object() {FG04A.TC_92, FG04A.TC_93, FG04A.TC_14, FG04A.TC_15, FG04A.TC_16, FG04A.TC_17, FG04A.TC_18})
        Me.FG04A_Category2.Location = New System.Drawing.Point(566, 31)
        Me.FG04A_Category2.Name = "FG04A_Category2"
        Me.FG04A_Category2.Size = New System.Drawing.Size(102, 21)
        Me.FG04A_Category2.TabIndex = 3
        Me.FG04A_ToolTip.SetToolTip(Me.FG04A_Category2, "This categories are default programmed to available")
        '
        'FG04A_Notes
        '
        Me.FG04A_Notes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FG04A_Notes.Location = New System.Drawing.Point(6, 13)
        Me.FG04A_Notes.Multiline = True
        Me.FG04A_Notes.Name = "FG04A_Notes"
        Me.FG04A_Notes.Size = New System.Drawing.Size(319, 45)
        Me.FG04A_Notes.TabIndex = 18
        Me.FG04A_ToolTip.SetToolTip(Me.FG04A_Notes, "Notes refration what for the charges, like restraunt or grocerys")
        '
        'FG04A_AddNtoL
        '
        Me.FG04A_AddNtoL.Location = New System.Drawing.Point(97, 11)
        Me.FG04A_AddNtoL.Name = "FG04A_AddNtoL"
        Me.FG04A_AddNtoL.Size = New System.Drawing.Size(75, 23)
        Me.FG04A_AddNtoL.TabIndex = 6
        Me.FG04A_AddNtoL.Text = "Add new List"
        Me.FG04A_AddNtoL.UseVisualStyleBackColor = True
        '
        'FG04A_TransByCat
        '
        Me.FG04A_TransByCat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FG04A_TransByCat.FormattingEnabled = True
        Me.FG04A_TransByCat.Items.AddRange(New Object() {FG04A.TC_19, FG04A.TC_20, FG04A.TC_21, FG04A.TC_22, FG04A.TC_23, FG04A.TC_24, FG04A.TC_25, FG04A.TC_26, FG04A.TC_27, FG04A.TC_28, FG04A.TC_29, FG04A.TC_30, FG04A.TC_31, FG04A.TC_32, FG04A.TC_33, FG04A.TC_34})
        Me.FG04A_TransByCat.Location = New System.Drawing.Point(244, 38)
        Me.FG04A_TransByCat.Name = "FG04A_TransByCat"
        Me.FG04A_TransByCat.Size = New System.Drawing.Size(120, 93)
        Me.FG04A_TransByCat.Sorted = True
        Me.FG04A_TransByCat.TabIndex = 12
        Me.FG04A_ToolTip.SetToolTip(Me.FG04A_TransByCat, "This is where you watch what categories was search for by the Transactions Table" & _
                "")
        '
        'FG04B_MenuStrip1
        '
        Me.FG04B_MenuStrip1.BackColor = System.Drawing.SystemColors.MenuBar
        Me.FG04B_MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FG04A_Bt_File, Me.FG04A_Bt_Edit, Me.FG04A_Format_Cat, Me.FG04A_bt_Columns, Me.FG04B_Help, Me.FG04A_History_Help})
        Me.FG04B_MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.FG04B_MenuStrip1.Name = "FG04B_MenuStrip1"
        Me.FG04B_MenuStrip1.Size = New System.Drawing.Size(1108, 24)
        Me.FG04B_MenuStrip1.TabIndex = 42
        Me.FG04B_MenuStrip1.Text = "MenuStrip1"
        '
        'FG04A_Bt_File
        '
        Me.FG04A_Bt_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FG04A_Bt_Print, Me.FG04A_Bt_ClearTrans, Me.FG04A_Bt_Exit, Me.FG04A_Bt_File_S, Me.FG04A_Bt_File_X})
        Me.FG04A_Bt_File.Name = "FG04A_Bt_File"
        Me.FG04A_Bt_File.Size = New System.Drawing.Size(35, 20)
        Me.FG04A_Bt_File.Text = "File"
        '
        'FG04A_Bt_Print
        '
        Me.FG04A_Bt_Print.Name = "FG04A_Bt_Print"
        Me.FG04A_Bt_Print.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.FG04A_Bt_Print.Size = New System.Drawing.Size(179, 22)
        Me.FG04A_Bt_Print.Text = "Print List and Tables"
        '
        'FG04A_Bt_ClearTrans
        '
        Me.FG04A_Bt_ClearTrans.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FG04A_Bt_Info, Me.FG04A_Bt_Logout})
        Me.FG04A_Bt_ClearTrans.Name = "FG04A_Bt_ClearTrans"
        Me.FG04A_Bt_ClearTrans.Size = New System.Drawing.Size(179, 22)
        Me.FG04A_Bt_ClearTrans.Text = "Initalize"
        '
        'FG04A_Bt_Info
        '
        Me.FG04A_Bt_Info.Name = "FG04A_Bt_Info"
        Me.FG04A_Bt_Info.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.FG04A_Bt_Info.Size = New System.Drawing.Size(201, 22)
        Me.FG04A_Bt_Info.Text = "Information"
        '
        'FG04A_Bt_Logout
        '
        Me.FG04A_Bt_Logout.Name = "FG04A_Bt_Logout"
        Me.FG04A_Bt_Logout.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.FG04A_Bt_Logout.Size = New System.Drawing.Size(201, 22)
        Me.FG04A_Bt_Logout.Text = "Logout"
        '
        'FG04A_Bt_Exit
        '
        Me.FG04A_Bt_Exit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FG04A_bt_Quit, Me.FG04A_Bt_qt_nosave})
        Me.FG04A_Bt_Exit.Name = "FG04A_Bt_Exit"
        Me.FG04A_Bt_Exit.Size = New System.Drawing.Size(179, 22)
        Me.FG04A_Bt_Exit.Text = "Exit the Program"
        '
        'FG04A_bt_Quit
        '
        Me.FG04A_bt_Quit.Name = "FG04A_bt_Quit"
        Me.FG04A_bt_Quit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.FG04A_bt_Quit.Size = New System.Drawing.Size(178, 22)
        Me.FG04A_bt_Quit.Text = "Save and Quit"
        '
        'FG04A_Bt_qt_nosave
        '
        Me.FG04A_Bt_qt_nosave.Name = "FG04A_Bt_qt_nosave"
        ' Ctrl+Shift, so that Ctrl+V stays the text boxes' own paste key.
        Me.FG04A_Bt_qt_nosave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.FG04A_Bt_qt_nosave.Size = New System.Drawing.Size(178, 22)
        Me.FG04A_Bt_qt_nosave.Text = "Don't Save and Quit"
        '
        'FG04A_Bt_File_S
        '
        Me.FG04A_Bt_File_S.Name = "FG04A_Bt_File_S"
        Me.FG04A_Bt_File_S.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.FG04A_Bt_File_S.Size = New System.Drawing.Size(179, 22)
        Me.FG04A_Bt_File_S.Text = FG04A.TC_73
        '
        'FG04A_Bt_File_X
        '
        Me.FG04A_Bt_File_X.Name = "FG04A_Bt_File_X"
        ' Ctrl+Shift, so that Ctrl+X stays the text boxes' own cut key.
        Me.FG04A_Bt_File_X.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.FG04A_Bt_File_X.Size = New System.Drawing.Size(179, 22)
        Me.FG04A_Bt_File_X.Text = FG04A.TC_74
        '
        'FG04A_Bt_Edit
        '
        Me.FG04A_Bt_Edit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FG04A_Bt_Edit_CtrlDel, Me.FG04A_Bt_Edit_Del, Me.FG04A_Edit_Sep1, Me.FG04A_Bt_Edit_O, Me.FG04A_Bt_Edit_E, Me.FG04A_Bt_Edit_T, Me.FG04A_Edit_Sep2, Me.FG04A_Bt_ClearCat, Me.FG04A_Bt_AddCat, Me.FG04A_Bt_NewAcount})
        Me.FG04A_Bt_Edit.Name = "FG04A_Bt_Edit"
        Me.FG04A_Bt_Edit.Size = New System.Drawing.Size(37, 20)
        Me.FG04A_Bt_Edit.Text = "Edit"
        '
        'FG04A_Bt_Edit_CtrlDel
        '
        Me.FG04A_Bt_Edit_CtrlDel.Name = "FG04A_Bt_Edit_CtrlDel"
        Me.FG04A_Bt_Edit_CtrlDel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys)
        Me.FG04A_Bt_Edit_CtrlDel.Size = New System.Drawing.Size(255, 22)
        Me.FG04A_Bt_Edit_CtrlDel.Text = FG04A.TC_75
        '
        'FG04A_Bt_Edit_Del
        '
        Me.FG04A_Bt_Edit_Del.Name = "FG04A_Bt_Edit_Del"
        Me.FG04A_Bt_Edit_Del.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.FG04A_Bt_Edit_Del.Size = New System.Drawing.Size(255, 22)
        Me.FG04A_Bt_Edit_Del.Text = FG04A.TC_76
        '
        'FG04A_Edit_Sep1
        '
        Me.FG04A_Edit_Sep1.Name = "FG04A_Edit_Sep1"
        Me.FG04A_Edit_Sep1.Size = New System.Drawing.Size(252, 6)
        '
        'FG04A_Bt_Edit_O
        '
        Me.FG04A_Bt_Edit_O.Name = "FG04A_Bt_Edit_O"
        Me.FG04A_Bt_Edit_O.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.FG04A_Bt_Edit_O.Size = New System.Drawing.Size(255, 22)
        Me.FG04A_Bt_Edit_O.Text = FG04A.TC_77
        '
        'FG04A_Bt_Edit_E
        '
        Me.FG04A_Bt_Edit_E.Name = "FG04A_Bt_Edit_E"
        Me.FG04A_Bt_Edit_E.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.FG04A_Bt_Edit_E.Size = New System.Drawing.Size(255, 22)
        Me.FG04A_Bt_Edit_E.Text = FG04A.TC_78
        '
        'FG04A_Bt_Edit_T
        '
        Me.FG04A_Bt_Edit_T.Name = "FG04A_Bt_Edit_T"
        Me.FG04A_Bt_Edit_T.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.FG04A_Bt_Edit_T.Size = New System.Drawing.Size(255, 22)
        Me.FG04A_Bt_Edit_T.Text = FG04A.TC_79
        '
        'FG04A_Edit_Sep2
        '
        Me.FG04A_Edit_Sep2.Name = "FG04A_Edit_Sep2"
        Me.FG04A_Edit_Sep2.Size = New System.Drawing.Size(252, 6)
        '
        'FG04A_Bt_ClearCat
        '
        Me.FG04A_Bt_ClearCat.Name = "FG04A_Bt_ClearCat"
        Me.FG04A_Bt_ClearCat.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.FG04A_Bt_ClearCat.Size = New System.Drawing.Size(255, 22)
        Me.FG04A_Bt_ClearCat.Text = "Clear All Categories"
        '
        'FG04A_Bt_AddCat
        '
        Me.FG04A_Bt_AddCat.Name = "FG04A_Bt_AddCat"
        Me.FG04A_Bt_AddCat.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.FG04A_Bt_AddCat.Size = New System.Drawing.Size(255, 22)
        Me.FG04A_Bt_AddCat.Text = "Multiple Add to Categories"
        '
        'FG04A_Bt_NewAcount
        '
        Me.FG04A_Bt_NewAcount.Name = "FG04A_Bt_NewAcount"
        Me.FG04A_Bt_NewAcount.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.FG04A_Bt_NewAcount.Size = New System.Drawing.Size(255, 22)
        Me.FG04A_Bt_NewAcount.Text = "Reset Acounts"
        '
        'FG04A_Format_Cat
        '
        Me.FG04A_Format_Cat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FG04A_W_Format_5, Me.FG04A_B_Format_3, Me.FG04A_R_Format_3})
        Me.FG04A_Format_Cat.Name = "FG04A_Format_Cat"
        Me.FG04A_Format_Cat.Size = New System.Drawing.Size(53, 20)
        Me.FG04A_Format_Cat.Text = "Format"
        '
        'FG04A_W_Format_5
        '
        Me.FG04A_W_Format_5.Name = "FG04A_W_Format_5"
        Me.FG04A_W_Format_5.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.FG04A_W_Format_5.Size = New System.Drawing.Size(169, 22)
        Me.FG04A_W_Format_5.Text = "Wide Format"
        '
        'FG04A_B_Format_3
        '
        Me.FG04A_B_Format_3.Name = "FG04A_B_Format_3"
        Me.FG04A_B_Format_3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.FG04A_B_Format_3.Size = New System.Drawing.Size(169, 22)
        Me.FG04A_B_Format_3.Text = "Basic Format"
        '
        'FG04A_R_Format_3
        '
        Me.FG04A_R_Format_3.Name = "FG04A_R_Format_3"
        Me.FG04A_R_Format_3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.FG04A_R_Format_3.Size = New System.Drawing.Size(169, 22)
        Me.FG04A_R_Format_3.Text = "Specific Format"
        '
        'FG04A_bt_Columns
        '
        Me.FG04A_bt_Columns.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FG04A_Bt_LockCol, Me.FG04A_Bt_CPI, Me.FG04A_Bt_CPO})
        Me.FG04A_bt_Columns.Name = "FG04A_bt_Columns"
        Me.FG04A_bt_Columns.Size = New System.Drawing.Size(72, 20)
        Me.FG04A_bt_Columns.Text = "Columns"
        '
        'FG04A_Bt_LockCol
        '
        Me.FG04A_Bt_LockCol.Name = "FG04A_Bt_LockCol"
        Me.FG04A_Bt_LockCol.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.FG04A_Bt_LockCol.Size = New System.Drawing.Size(239, 22)
        Me.FG04A_Bt_LockCol.Text = "Lock/Unlock All Columns"
        '
        'FG04A_Bt_CPI
        '
        Me.FG04A_Bt_CPI.Name = "FG04A_Bt_CPI"
        Me.FG04A_Bt_CPI.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.FG04A_Bt_CPI.Size = New System.Drawing.Size(239, 22)
        Me.FG04A_Bt_CPI.Text = "Check Pressed Inputs"
        '
        'FG04A_Bt_CPO
        '
        Me.FG04A_Bt_CPO.Name = "FG04A_Bt_CPO"
        Me.FG04A_Bt_CPO.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.FG04A_Bt_CPO.Size = New System.Drawing.Size(239, 22)
        Me.FG04A_Bt_CPO.Text = "Check Pressed Outputs"
        '
        'FG04B_Help
        '
        Me.FG04B_Help.Name = "FG04B_Help"
        Me.FG04B_Help.Size = New System.Drawing.Size(48, 20)
        Me.FG04B_Help.Text = "Help"
        '
        'FG04A_History_Help
        '
        Me.FG04A_History_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FG04A_Basic_Help, Me.FG04A_Trans_Help, Me.FG04A_Edit_Help, Me.FG04A_Overview_Help})
        Me.FG04A_History_Help.Name = "FG04A_History_Help"
        Me.FG04A_History_Help.Size = New System.Drawing.Size(40, 20)
        Me.FG04A_History_Help.Text = "List"
        '
        'FG04A_Basic_Help
        '
        Me.FG04A_Basic_Help.Name = "FG04A_Basic_Help"
        Me.FG04A_Basic_Help.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.FG04A_Basic_Help.Size = New System.Drawing.Size(213, 22)
        Me.FG04A_Basic_Help.Text = "Basic Help"
        '
        'FG04A_Trans_Help
        '
        Me.FG04A_Trans_Help.Name = "FG04A_Trans_Help"
        Me.FG04A_Trans_Help.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.FG04A_Trans_Help.Size = New System.Drawing.Size(213, 22)
        Me.FG04A_Trans_Help.Text = "History"
        '
        'FG04A_Edit_Help
        '
        Me.FG04A_Edit_Help.Name = "FG04A_Edit_Help"
        Me.FG04A_Edit_Help.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.FG04A_Edit_Help.Size = New System.Drawing.Size(213, 22)
        Me.FG04A_Edit_Help.Text = "Edit"
        '
        'FG04A_Overview_Help
        '
        Me.FG04A_Overview_Help.Name = "FG04A_Overview_Help"
        Me.FG04A_Overview_Help.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.FG04A_Overview_Help.Size = New System.Drawing.Size(213, 22)
        Me.FG04A_Overview_Help.Text = "Overview"
        '
        'FG04A_Label11
        '
        Me.FG04A_Label11.AutoSize = True
        Me.FG04A_Label11.Location = New System.Drawing.Point(329, 15)
        Me.FG04A_Label11.Name = "FG04A_Label11"
        Me.FG04A_Label11.Size = New System.Drawing.Size(60, 13)
        Me.FG04A_Label11.TabIndex = 37
        Me.FG04A_Label11.Text = "Category 1"
        '
        'FG04A_Label8
        '
        Me.FG04A_Label8.AutoSize = True
        Me.FG04A_Label8.Location = New System.Drawing.Point(466, 15)
        Me.FG04A_Label8.Name = "FG04A_Label8"
        Me.FG04A_Label8.Size = New System.Drawing.Size(43, 13)
        Me.FG04A_Label8.TabIndex = 36
        Me.FG04A_Label8.Text = "Amount"
        '
        'FG04A_Label7
        '
        Me.FG04A_Label7.AutoSize = True
        Me.FG04A_Label7.Location = New System.Drawing.Point(591, 15)
        Me.FG04A_Label7.Name = "FG04A_Label7"
        Me.FG04A_Label7.Size = New System.Drawing.Size(49, 13)
        Me.FG04A_Label7.TabIndex = 35
        Me.FG04A_Label7.Text = "Category"
        '
        'FG04A_AddCat2
        '
        Me.FG04A_AddCat2.Location = New System.Drawing.Point(262, 11)
        Me.FG04A_AddCat2.Name = "FG04A_AddCat2"
        Me.FG04A_AddCat2.Size = New System.Drawing.Size(75, 23)
        Me.FG04A_AddCat2.TabIndex = 8
        Me.FG04A_AddCat2.Text = "Add New"
        Me.FG04A_AddCat2.UseVisualStyleBackColor = True
        '
        'FG04A_TBox_AddCat
        '
        Me.FG04A_TBox_AddCat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FG04A_TBox_AddCat.Location = New System.Drawing.Point(47, 38)
        Me.FG04A_TBox_AddCat.Name = "FG04A_TBox_AddCat"
        Me.FG04A_TBox_AddCat.Size = New System.Drawing.Size(174, 20)
        Me.FG04A_TBox_AddCat.TabIndex = 7
        Me.FG04A_ToolTip.SetToolTip(Me.FG04A_TBox_AddCat, "This is where you enter in the list name to be searched for in the box on the cen" & _
                "ter of the screen")
        '
        'FG04A_Label12
        '
        Me.FG04A_Label12.AutoSize = True
        Me.FG04A_Label12.Location = New System.Drawing.Point(13, 22)
        Me.FG04A_Label12.Name = "FG04A_Label12"
        Me.FG04A_Label12.Size = New System.Drawing.Size(33, 13)
        Me.FG04A_Label12.TabIndex = 32
        Me.FG04A_Label12.Text = "Cash"
        '
        'FG04A_Label2
        '
        Me.FG04A_Label2.AutoSize = True
        Me.FG04A_Label2.Location = New System.Drawing.Point(13, 53)
        Me.FG04A_Label2.Name = "FG04A_Label2"
        Me.FG04A_Label2.Size = New System.Drawing.Size(29, 13)
        Me.FG04A_Label2.TabIndex = 30
        Me.FG04A_Label2.Text = "Total"
        '
        'FG04A_Label13
        '
        Me.FG04A_Label13.AutoSize = True
        Me.FG04A_Label13.Location = New System.Drawing.Point(13, 84)
        Me.FG04A_Label13.Name = "FG04A_Label13"
        Me.FG04A_Label13.Size = New System.Drawing.Size(29, 13)
        Me.FG04A_Label13.TabIndex = 28
        Me.FG04A_Label13.Text = "Debit"
        '
        'FG04A_Label1
        '
        Me.FG04A_Label1.AutoSize = True
        Me.FG04A_Label1.Location = New System.Drawing.Point(13, 115)
        Me.FG04A_Label1.Name = "FG04A_Label1"
        Me.FG04A_Label1.Size = New System.Drawing.Size(30, 13)
        Me.FG04A_Label1.TabIndex = 26
        Me.FG04A_Label1.Text = "Total"
        '
        'FG04A_Label3
        '
        Me.FG04A_Label3.AutoSize = True
        Me.FG04A_Label3.Location = New System.Drawing.Point(13, 146)
        Me.FG04A_Label3.Name = "FG04A_Label3"
        Me.FG04A_Label3.Size = New System.Drawing.Size(26, 13)
        Me.FG04A_Label3.TabIndex = 24
        Me.FG04A_Label3.Text = "Fees"
        '
        'FG04A_Label4
        '
        Me.FG04A_Label4.AutoSize = True
        Me.FG04A_Label4.Location = New System.Drawing.Point(13, 177)
        Me.FG04A_Label4.Name = "FG04A_Label4"
        Me.FG04A_Label4.Size = New System.Drawing.Size(31, 13)
        Me.FG04A_Label4.TabIndex = 22
        Me.FG04A_Label4.Text = "Credit"
        '
        'FG04A_Label5
        '
        Me.FG04A_Label5.BackColor = System.Drawing.SystemColors.Window
        Me.FG04A_Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FG04A_Label5.Location = New System.Drawing.Point(52, 51)
        Me.FG04A_Label5.Name = "FG04A_Label5"
        Me.FG04A_Label5.ReadOnly = True
        Me.FG04A_Label5.Size = New System.Drawing.Size(100, 20)
        Me.FG04A_Label5.TabIndex = 31
        '
        'FG04A_Label6
        '
        Me.FG04A_Label6.BackColor = System.Drawing.SystemColors.Window
        Me.FG04A_Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FG04A_Label6.Location = New System.Drawing.Point(52, 82)
        Me.FG04A_Label6.Name = "FG04A_Label6"
        Me.FG04A_Label6.ReadOnly = True
        Me.FG04A_Label6.Size = New System.Drawing.Size(100, 20)
        Me.FG04A_Label6.TabIndex = 29
        '
        'FG04A_TAcountNum
        '
        Me.FG04A_TAcountNum.BackColor = System.Drawing.SystemColors.Window
        Me.FG04A_TAcountNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FG04A_TAcountNum.Location = New System.Drawing.Point(52, 113)
        Me.FG04A_TAcountNum.Name = "FG04A_TAcountNum"
        Me.FG04A_TAcountNum.ReadOnly = True
        Me.FG04A_TAcountNum.Size = New System.Drawing.Size(100, 20)
        Me.FG04A_TAcountNum.TabIndex = 27
        '
        'FG04A_TCheckNum
        '
        Me.FG04A_TCheckNum.BackColor = System.Drawing.SystemColors.Window
        Me.FG04A_TCheckNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FG04A_TCheckNum.Location = New System.Drawing.Point(52, 144)
        Me.FG04A_TCheckNum.Name = "FG04A_TCheckNum"
        Me.FG04A_TCheckNum.ReadOnly = True
        Me.FG04A_TCheckNum.Size = New System.Drawing.Size(100, 20)
        Me.FG04A_TCheckNum.TabIndex = 25
        '
        'FG04A_TDeposit
        '
        Me.FG04A_TDeposit.BackColor = System.Drawing.SystemColors.Window
        Me.FG04A_TDeposit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FG04A_TDeposit.Location = New System.Drawing.Point(52, 175)
        Me.FG04A_TDeposit.Name = "FG04A_TDeposit"
        Me.FG04A_TDeposit.ReadOnly = True
        Me.FG04A_TDeposit.Size = New System.Drawing.Size(100, 20)
        Me.FG04A_TDeposit.TabIndex = 23
        '
        'FG04A_Label_TDate
        '
        Me.FG04A_Label_TDate.AutoSize = True
        Me.FG04A_Label_TDate.Location = New System.Drawing.Point(83, 72)
        Me.FG04A_Label_TDate.Name = "FG04A_Label_TDate"
        Me.FG04A_Label_TDate.Size = New System.Drawing.Size(69, 13)
        Me.FG04A_Label_TDate.TabIndex = 39
        Me.FG04A_Label_TDate.Text = "Transactions"
        Me.FG04A_ToolTip.SetToolTip(Me.FG04A_Label_TDate, "This is the day for every Date")
        '
        'FG04A_Label_TD
        '
        Me.FG04A_Label_TD.AutoSize = True
        Me.FG04A_Label_TD.Location = New System.Drawing.Point(155, 72)
        Me.FG04A_Label_TD.Name = "FG04A_Label_TD"
        Me.FG04A_Label_TD.Size = New System.Drawing.Size(0, 13)
        Me.FG04A_Label_TD.TabIndex = 40
        Me.FG04A_ToolTip.SetToolTip(Me.FG04A_Label_TD, "This is the day for every Date")
        '
        'FG04A_Date
        '
        Me.FG04A_Date.Location = New System.Drawing.Point(101, 31)
        Me.FG04A_Date.Name = "FG04A_Date"
        Me.FG04A_Date.Size = New System.Drawing.Size(200, 20)
        Me.FG04A_Date.TabIndex = 0
        Me.FG04A_ToolTip.SetToolTip(Me.FG04A_Date, "Clike on the drop down arrow to chose a diffrent date for the transaction")
        Me.FG04A_Date.Value = New Date(2007, 9, 9, 0, 0, 0, 0)
        '
        'FG04A_Label10
        '
        Me.FG04A_Label10.AutoSize = True
        Me.FG04A_Label10.Location = New System.Drawing.Point(169, 15)
        Me.FG04A_Label10.Name = "FG04A_Label10"
        Me.FG04A_Label10.Size = New System.Drawing.Size(30, 13)
        Me.FG04A_Label10.TabIndex = 38
        Me.FG04A_Label10.Text = "Date"
        '
        'FG04A_Balance
        '
        Me.FG04A_Balance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FG04A_Balance.Location = New System.Drawing.Point(24, 21)
        Me.FG04A_Balance.Name = "FG04A_Balance"
        Me.FG04A_Balance.ReadOnly = True
        Me.FG04A_Balance.Size = New System.Drawing.Size(157, 20)
        Me.FG04A_Balance.TabIndex = 20
        Me.FG04A_Balance.Text = "0"
        Me.FG04A_ToolTip.SetToolTip(Me.FG04A_Balance, "This is the beginning Balance from the amount added for the account")
        '
        'FG04A_AddTrans
        '
        Me.FG04A_AddTrans.Location = New System.Drawing.Point(411, 11)
        Me.FG04A_AddTrans.Name = "FG04A_AddTrans"
        Me.FG04A_AddTrans.Size = New System.Drawing.Size(75, 23)
        Me.FG04A_AddTrans.TabIndex = 9
        Me.FG04A_AddTrans.Text = "Add Trans"
        Me.FG04A_AddTrans.UseVisualStyleBackColor = True
        '
        'FG04A_Account
        '
        Me.FG04A_Account.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FG04A_Account.FormattingEnabled = True
        Me.FG04A_Account.Items.AddRange(New Object() {"", FG04A.TC_35, FG04A.TC_36, FG04A.TC_37, FG04A.TC_38, FG04A.TC_39, FG04A.TC_40, FG04A.TC_41, FG04A.TC_42, FG04A.TC_43, FG04A.TC_44, FG04A.TC_45, FG04A.TC_46, FG04A.TC_47, FG04A.TC_48, FG04A.TC_49, FG04A.TC_50, FG04A.TC_51})
        Me.FG04A_Account.Location = New System.Drawing.Point(387, 38)
        Me.FG04A_Account.Name = "FG04A_Account"
        Me.FG04A_Account.Size = New System.Drawing.Size(120, 93)
        Me.FG04A_Account.Sorted = True
        Me.FG04A_Account.TabIndex = 13
        Me.FG04A_ToolTip.SetToolTip(Me.FG04A_Account, "This is where the account is adjusted inside the Account listbox")
        '
        'FG04A_ClearAcounts
        '
        Me.FG04A_ClearAcounts.Location = New System.Drawing.Point(560, 11)
        Me.FG04A_ClearAcounts.Name = "FG04A_ClearAcounts"
        Me.FG04A_ClearAcounts.Size = New System.Drawing.Size(75, 23)
        Me.FG04A_ClearAcounts.TabIndex = 10
        Me.FG04A_ClearAcounts.Text = "Add Acc"
        Me.FG04A_ClearAcounts.UseVisualStyleBackColor = True
        '
        'FG04A_Cat
        '
        Me.FG04A_Cat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FG04A_Cat.FormattingEnabled = True
        Me.FG04A_Cat.Items.AddRange(New Object() {"", FG04A.TC_52, FG04A.TC_53, FG04A.TC_54, FG04A.TC_55, FG04A.TC_56, FG04A.TC_57, FG04A.TC_58, FG04A.TC_59, FG04A.TC_60, FG04A.TC_61, FG04A.TC_62, FG04A.TC_63})
        Me.FG04A_Cat.Location = New System.Drawing.Point(530, 38)
        Me.FG04A_Cat.Name = "FG04A_Cat"
        Me.FG04A_Cat.Size = New System.Drawing.Size(120, 93)
        Me.FG04A_Cat.TabIndex = 14
        Me.FG04A_ToolTip.SetToolTip(Me.FG04A_Cat, "This is the where the category for the amount and notes is selected to be looked " & _
                "for and displayed on the Transactions Table on the Right")
        '
        'FG04A_ToolTip
        '
        Me.FG04A_ToolTip.AutoPopDelay = 10000
        Me.FG04A_ToolTip.InitialDelay = 500
        Me.FG04A_ToolTip.ReshowDelay = 50
        '
        'FG04A_Format_Frequency
        '
        Me.FG04A_Format_Frequency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FG04A_Format_Frequency.FormattingEnabled = True
        Me.FG04A_Format_Frequency.Items.AddRange(New Object() {FG04A.TC_65, FG04A.TC_66, FG04A.TC_67, FG04A.TC_68, FG04A.TC_69, FG04A.TC_70, FG04A.TC_71})
        Me.FG04A_Format_Frequency.Location = New System.Drawing.Point(679, 0)
        Me.FG04A_Format_Frequency.Name = "FG04A_Format_Frequency"
        Me.FG04A_Format_Frequency.Size = New System.Drawing.Size(120, 21)
        Me.FG04A_Format_Frequency.TabIndex = 57
        Me.FG04A_ToolTip.SetToolTip(Me.FG04A_Format_Frequency, "Allows to set up Table and List (Except for the Listboxs) to display different tra" & _
                "nsactions in different formats.")
        '
        'FG04A_ErrorProv1
        '
        Me.FG04A_ErrorProv1.ContainerControl = Me
        '
        'FG04A_TFormat_Frequency
        '
        Me.FG04A_TFormat_Frequency.BackColor = System.Drawing.SystemColors.Window
        Me.FG04A_TFormat_Frequency.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FG04A_TFormat_Frequency.Location = New System.Drawing.Point(52, 206)
        Me.FG04A_TFormat_Frequency.Name = "FG04A_TFormat_Frequency"
        Me.FG04A_TFormat_Frequency.ReadOnly = True
        Me.FG04A_TFormat_Frequency.Size = New System.Drawing.Size(100, 20)
        Me.FG04A_TFormat_Frequency.TabIndex = 47
        '
        'FG04A_Label14
        '
        Me.FG04A_Label14.AutoSize = True
        Me.FG04A_Label14.Location = New System.Drawing.Point(13, 208)
        Me.FG04A_Label14.Name = "FG04A_Label14"
        Me.FG04A_Label14.Size = New System.Drawing.Size(30, 13)
        Me.FG04A_Label14.TabIndex = 46
        Me.FG04A_Label14.Text = "Freq"
        '
        'FG04A_Account_Trans
        '
        Me.FG04A_Account_Trans.AutoSize = True
        Me.FG04A_Account_Trans.Location = New System.Drawing.Point(167, 28)
        Me.FG04A_Account_Trans.Name = "FG04A_Account_Trans"
        Me.FG04A_Account_Trans.Size = New System.Drawing.Size(0, 13)
        Me.FG04A_Account_Trans.TabIndex = 48
        '
        'FG04A_Cat_Trans
        '
        Me.FG04A_Cat_Trans.AutoSize = True
        Me.FG04A_Cat_Trans.Location = New System.Drawing.Point(167, 214)
        Me.FG04A_Cat_Trans.Name = "FG04A_Cat_Trans"
        Me.FG04A_Cat_Trans.Size = New System.Drawing.Size(0, 13)
        Me.FG04A_Cat_Trans.TabIndex = 49
        '
        'FG04A_Label_Month
        '
        Me.FG04A_Label_Month.AutoSize = True
        Me.FG04A_Label_Month.Location = New System.Drawing.Point(167, 183)
        Me.FG04A_Label_Month.Name = "FG04A_Label_Month"
        Me.FG04A_Label_Month.Size = New System.Drawing.Size(0, 13)
        Me.FG04A_Label_Month.TabIndex = 50
        '
        'FG04A_Label_Year
        '
        Me.FG04A_Label_Year.AutoSize = True
        Me.FG04A_Label_Year.Location = New System.Drawing.Point(167, 152)
        Me.FG04A_Label_Year.Name = "FG04A_Label_Year"
        Me.FG04A_Label_Year.Size = New System.Drawing.Size(0, 13)
        Me.FG04A_Label_Year.TabIndex = 51
        '
        'FG04A_Label_Day
        '
        Me.FG04A_Label_Day.AutoSize = True
        Me.FG04A_Label_Day.Location = New System.Drawing.Point(167, 121)
        Me.FG04A_Label_Day.Name = "FG04A_Label_Day"
        Me.FG04A_Label_Day.Size = New System.Drawing.Size(0, 13)
        Me.FG04A_Label_Day.TabIndex = 52
        '
        'FG04A_Label_Week
        '
        Me.FG04A_Label_Week.AutoSize = True
        Me.FG04A_Label_Week.Location = New System.Drawing.Point(167, 90)
        Me.FG04A_Label_Week.Name = "FG04A_Label_Week"
        Me.FG04A_Label_Week.Size = New System.Drawing.Size(0, 13)
        Me.FG04A_Label_Week.TabIndex = 53
        '
        'FG04A_Label_OneTime
        '
        Me.FG04A_Label_OneTime.AutoSize = True
        Me.FG04A_Label_OneTime.Location = New System.Drawing.Point(167, 59)
        Me.FG04A_Label_OneTime.Name = "FG04A_Label_OneTime"
        Me.FG04A_Label_OneTime.Size = New System.Drawing.Size(0, 13)
        Me.FG04A_Label_OneTime.TabIndex = 54
        '
        'FG04A_PrintDialog1
        '
        Me.FG04A_PrintDialog1.UseEXDialog = True
        '
        'FG04A_PrintDocument1
        '
        '
        'FG04A_Label_Interest
        '
        Me.FG04A_Label_Interest.AutoSize = True
        Me.FG04A_Label_Interest.Location = New System.Drawing.Point(10, 23)
        Me.FG04A_Label_Interest.Name = "FG04A_Label_Interest"
        Me.FG04A_Label_Interest.Size = New System.Drawing.Size(13, 13)
        Me.FG04A_Label_Interest.TabIndex = 55
        Me.FG04A_Label_Interest.Text = "$"
        '
        'FG04A_NumericUpDown1
        '
        Me.FG04A_NumericUpDown1.BackColor = System.Drawing.SystemColors.MenuBar
        Me.FG04A_NumericUpDown1.DecimalPlaces = 2
        Me.FG04A_NumericUpDown1.Location = New System.Drawing.Point(441, 1)
        Me.FG04A_NumericUpDown1.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.FG04A_NumericUpDown1.Minimum = New Decimal(New Integer() {-727379968, 232, 0, -2147483648})
        Me.FG04A_NumericUpDown1.Name = "FG04A_NumericUpDown1"
        Me.FG04A_NumericUpDown1.Size = New System.Drawing.Size(120, 20)
        Me.FG04A_NumericUpDown1.TabIndex = 56
        '
        'FG04B_Label_Move_A_C
        '
        Me.FG04B_Label_Move_A_C.AutoSize = True
        Me.FG04B_Label_Move_A_C.BackColor = System.Drawing.SystemColors.MenuBar
        Me.FG04B_Label_Move_A_C.Location = New System.Drawing.Point(566, 8)
        Me.FG04B_Label_Move_A_C.Name = "FG04B_Label_Move_A_C"
        Me.FG04B_Label_Move_A_C.Size = New System.Drawing.Size(52, 13)
        Me.FG04B_Label_Move_A_C.TabIndex = 60
        Me.FG04B_Label_Move_A_C.Text = "Move to:"
        '
        'FG04B_Label_Total_Cat_Ac
        '
        Me.FG04B_Label_Total_Cat_Ac.AutoSize = True
        Me.FG04B_Label_Total_Cat_Ac.BackColor = System.Drawing.SystemColors.MenuBar
        Me.FG04B_Label_Total_Cat_Ac.Location = New System.Drawing.Point(658, 8)
        Me.FG04B_Label_Total_Cat_Ac.Name = "FG04B_Label_Total_Cat_Ac"
        Me.FG04B_Label_Total_Cat_Ac.Size = New System.Drawing.Size(16, 13)
        Me.FG04B_Label_Total_Cat_Ac.TabIndex = 61
        Me.FG04B_Label_Total_Cat_Ac.Text = "By"
        '
        'FG04B_TNotes
        '
        Me.FG04B_TNotes.Location = New System.Drawing.Point(805, 1)
        Me.FG04B_TNotes.Name = "FG04B_TNotes"
        Me.FG04B_TNotes.ReadOnly = True
        Me.FG04B_TNotes.Size = New System.Drawing.Size(100, 20)
        Me.FG04B_TNotes.TabIndex = 63
        Me.FG04B_TNotes.WordWrap = False
        '
        'FG04B_Label_Notes
        '
        Me.FG04B_Label_Notes.AutoSize = True
        Me.FG04B_Label_Notes.BackColor = System.Drawing.SystemColors.MenuBar
        Me.FG04B_Label_Notes.Location = New System.Drawing.Point(360, 8)
        Me.FG04B_Label_Notes.Name = "FG04B_Label_Notes"
        Me.FG04B_Label_Notes.Size = New System.Drawing.Size(81, 13)
        Me.FG04B_Label_Notes.TabIndex = 64
        Me.FG04B_Label_Notes.Text = "Notes of Action"
        '
        'FG04B_PictureBox
        '
        Me.FG04B_PictureBox.Image = My.Resources.Resources._531
        Me.FG04B_PictureBox.Location = New System.Drawing.Point(12, 35)
        Me.FG04B_PictureBox.Name = "FG04B_PictureBox"
        Me.FG04B_PictureBox.Size = New System.Drawing.Size(54, 50)
        Me.FG04B_PictureBox.TabIndex = 65
        Me.FG04B_PictureBox.TabStop = False
        '
        'FG04B_Edit
        '
        Me.FG04B_Edit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FG04B_Edit_Cat, Me.FG04B_Edit_Acc, Me.FG04B_Edit_Loc, Me.FG04B_Edit_Sep1, Me.FG04B_Edit_Loc_All, Me.FG04B_Edit_Cat_All, Me.FG04B_Edit_Acc_All, Me.FG04B_Edit_Def, Me.FG04B_Out_Def, Me.FG04B_Out_Acc, Me.FG04B_Edit_Sep2, Me.FG04B_Out_Cat, Me.FG04B_Edit_Sep3, Me.FG04B_Out_Loc, Me.FG04B_Out_Extra, Me.FG04B_Edit_Sep4, Me.FG04B_Out_Acc_L_Name})
        Me.FG04B_Edit.Name = "FG04B_Edit"
        Me.FG04B_Edit.Size = New System.Drawing.Size(174, 314)
        '
        'FG04B_Edit_Cat
        '
        Me.FG04B_Edit_Cat.Name = "FG04B_Edit_Cat"
        Me.FG04B_Edit_Cat.Size = New System.Drawing.Size(173, 22)
        Me.FG04B_Edit_Cat.Text = "Edit Category"
        '
        'FG04B_Edit_Acc
        '
        Me.FG04B_Edit_Acc.Name = "FG04B_Edit_Acc"
        Me.FG04B_Edit_Acc.Size = New System.Drawing.Size(173, 22)
        Me.FG04B_Edit_Acc.Text = "Edit Account"
        '
        'FG04B_Edit_Loc
        '
        Me.FG04B_Edit_Loc.Name = "FG04B_Edit_Loc"
        Me.FG04B_Edit_Loc.Size = New System.Drawing.Size(173, 22)
        Me.FG04B_Edit_Loc.Text = "Edit Location"
        '
        'FG04B_Edit_Sep1
        '
        Me.FG04B_Edit_Sep1.Name = "FG04B_Edit_Sep1"
        Me.FG04B_Edit_Sep1.Size = New System.Drawing.Size(170, 6)
        '
        'FG04B_Edit_Loc_All
        '
        Me.FG04B_Edit_Loc_All.Name = "FG04B_Edit_Loc_All"
        Me.FG04B_Edit_Loc_All.Size = New System.Drawing.Size(173, 22)
        Me.FG04B_Edit_Loc_All.Text = "Edit Location All"
        '
        'FG04B_Edit_Cat_All
        '
        Me.FG04B_Edit_Cat_All.Name = "FG04B_Edit_Cat_All"
        Me.FG04B_Edit_Cat_All.Size = New System.Drawing.Size(173, 22)
        Me.FG04B_Edit_Cat_All.Text = "Edit Category All"
        '
        'FG04B_Edit_Acc_All
        '
        Me.FG04B_Edit_Acc_All.Name = "FG04B_Edit_Acc_All"
        Me.FG04B_Edit_Acc_All.Size = New System.Drawing.Size(173, 22)
        Me.FG04B_Edit_Acc_All.Text = "Edit Account All"
        '
        'FG04B_Edit_Def
        '
        Me.FG04B_Edit_Def.Name = "FG04B_Edit_Def"
        Me.FG04B_Edit_Def.Size = New System.Drawing.Size(173, 22)
        Me.FG04B_Edit_Def.Text = "Edit All Default"
        '
        'FG04B_Out_Def
        '
        Me.FG04B_Out_Def.Name = "FG04B_Out_Def"
        Me.FG04B_Out_Def.Size = New System.Drawing.Size(173, 22)
        Me.FG04B_Out_Def.Text = "Show All Default"
        '
        'FG04B_Out_Acc
        '
        Me.FG04B_Out_Acc.Name = "FG04B_Out_Acc"
        Me.FG04B_Out_Acc.Size = New System.Drawing.Size(173, 22)
        Me.FG04B_Out_Acc.Text = "Show Account Value"
        '
        'FG04B_Edit_Sep2
        '
        Me.FG04B_Edit_Sep2.Name = "FG04B_Edit_Sep2"
        Me.FG04B_Edit_Sep2.Size = New System.Drawing.Size(170, 6)
        '
        'FG04B_Out_Cat
        '
        Me.FG04B_Out_Cat.Name = "FG04B_Out_Cat"
        Me.FG04B_Out_Cat.Size = New System.Drawing.Size(173, 22)
        Me.FG04B_Out_Cat.Text = "Show Category Value"
        '
        'FG04B_Edit_Sep3
        '
        Me.FG04B_Edit_Sep3.Name = "FG04B_Edit_Sep3"
        Me.FG04B_Edit_Sep3.Size = New System.Drawing.Size(170, 6)
        '
        'FG04B_Out_Loc
        '
        Me.FG04B_Out_Loc.Name = "FG04B_Out_Loc"
        Me.FG04B_Out_Loc.Size = New System.Drawing.Size(173, 22)
        Me.FG04B_Out_Loc.Text = "Show Location Value"
        '
        'FG04B_Out_Extra
        '
        Me.FG04B_Out_Extra.Name = "FG04B_Out_Extra"
        Me.FG04B_Out_Extra.Size = New System.Drawing.Size(173, 22)
        Me.FG04B_Out_Extra.Text = FG04A.TC_80
        '
        'FG04B_Edit_Sep4
        '
        Me.FG04B_Edit_Sep4.Name = "FG04B_Edit_Sep4"
        Me.FG04B_Edit_Sep4.Size = New System.Drawing.Size(170, 6)
        '
        'FG04B_Out_Acc_L_Name
        '
        Me.FG04B_Out_Acc_L_Name.Name = "FG04B_Out_Acc_L_Name"
        Me.FG04B_Out_Acc_L_Name.Size = New System.Drawing.Size(173, 22)
        Me.FG04B_Out_Acc_L_Name.Text = FG04A.TC_81
        '
        'FG04B_Label_Total_Acc
        '
        Me.FG04B_Label_Total_Acc.AutoSize = True
        Me.FG04B_Label_Total_Acc.Location = New System.Drawing.Point(83, 51)
        Me.FG04B_Label_Total_Acc.Name = "FG04B_Label_Total_Acc"
        Me.FG04B_Label_Total_Acc.Size = New System.Drawing.Size(75, 13)
        Me.FG04B_Label_Total_Acc.TabIndex = 66
        Me.FG04B_Label_Total_Acc.Text = "Total Account"
        '
        'FG04B_Label_Cat
        '
        Me.FG04B_Label_Cat.AutoSize = True
        Me.FG04B_Label_Cat.Location = New System.Drawing.Point(155, 51)
        Me.FG04B_Label_Cat.Name = "FG04B_Label_Cat"
        Me.FG04B_Label_Cat.Size = New System.Drawing.Size(0, 13)
        Me.FG04B_Label_Cat.TabIndex = 67
        '
        'FG04B_Cat_List_Trans_Edit
        '
        Me.FG04B_Cat_List_Trans_Edit.FormattingEnabled = True
        Me.FG04B_Cat_List_Trans_Edit.HorizontalExtent = 50
        Me.FG04B_Cat_List_Trans_Edit.Location = New System.Drawing.Point(85, 42)
        Me.FG04B_Cat_List_Trans_Edit.Name = "FG04B_Cat_List_Trans_Edit"
        Me.FG04B_Cat_List_Trans_Edit.ScrollAlwaysVisible = True
        Me.FG04B_Cat_List_Trans_Edit.Size = New System.Drawing.Size(71, 225)
        Me.FG04B_Cat_List_Trans_Edit.TabIndex = 70
        '
        'FG04A_StatusStrip1
        '
        Me.FG04A_StatusStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.FG04A_StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FG04B_Status_TransByCat, Me.FG04B_Status_TC_Categories, Me.FG04B_Status_TC_Credit, Me.FG04B_Status_TC_Label, Me.FG04B_Status_TC_Debit, Me.FG04A_Status_AccB, Me.FG04A_Status_AccT_Balance, Me.FG04A_Status_TransByAcc, Me.FG04B_Status_Acc, Me.FG04A_Status_Acc_Label, Me.FG04A_Status_Acc_Value, Me.FG04A_Status_C, Me.FG04A_Status_Cur_Total_Ac, Me.FG04B_Status_Total, Me.FG04A_Status_CB, Me.FG04A_Status_CB_Total, Me.FG04B_Status_Cat, Me.FG04A_Status_C_T, Me.FG04A_Status_C_Total, Me.FG04A_Status_CB_Total_Ac, Me.FG04A_Status_C_CB_Total})
        Me.FG04A_StatusStrip1.Location = New System.Drawing.Point(0, 650)
        Me.FG04A_StatusStrip1.Name = "FG04A_StatusStrip1"
        Me.FG04A_StatusStrip1.Size = New System.Drawing.Size(1108, 22)
        Me.FG04A_StatusStrip1.TabIndex = 71
        Me.FG04A_StatusStrip1.Text = "StatusStrip1"
        '
        'FG04B_Status_TransByCat
        '
        Me.FG04B_Status_TransByCat.Name = "FG04B_Status_TransByCat"
        Me.FG04B_Status_TransByCat.Size = New System.Drawing.Size(136, 17)
        Me.FG04B_Status_TransByCat.Text = "Trans by Categories"
        '
        'FG04B_Status_TC_Categories
        '
        Me.FG04B_Status_TC_Categories.Name = "FG04B_Status_TC_Categories"
        Me.FG04B_Status_TC_Categories.Size = New System.Drawing.Size(50, 17)
        Me.FG04B_Status_TC_Categories.Text = "________"
        '
        'FG04B_Status_TC_Credit
        '
        Me.FG04B_Status_TC_Credit.Name = "FG04B_Status_TC_Credit"
        Me.FG04B_Status_TC_Credit.Size = New System.Drawing.Size(19, 17)
        Me.FG04B_Status_TC_Credit.Text = "__"
        '
        'FG04B_Status_TC_Label
        '
        Me.FG04B_Status_TC_Label.Name = "FG04B_Status_TC_Label"
        Me.FG04B_Status_TC_Label.Size = New System.Drawing.Size(27, 17)
        Me.FG04B_Status_TC_Label.Text = FG04A.TC_82
        '
        'FG04B_Status_TC_Debit
        '
        Me.FG04B_Status_TC_Debit.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.FG04B_Status_TC_Debit.Name = "FG04B_Status_TC_Debit"
        Me.FG04B_Status_TC_Debit.Size = New System.Drawing.Size(45, 17)
        Me.FG04B_Status_TC_Debit.Text = "_______"
        '
        'FG04A_Status_AccB
        '
        Me.FG04A_Status_AccB.Name = "FG04A_Status_AccB"
        Me.FG04A_Status_AccB.Size = New System.Drawing.Size(26, 17)
        Me.FG04A_Status_AccB.Text = "___"
        '
        'FG04A_Status_AccT_Balance
        '
        Me.FG04A_Status_AccT_Balance.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.FG04A_Status_AccT_Balance.Name = "FG04A_Status_AccT_Balance"
        Me.FG04A_Status_AccT_Balance.Size = New System.Drawing.Size(45, 17)
        Me.FG04A_Status_AccT_Balance.Text = "_______"
        '
        'FG04A_Status_TransByAcc
        '
        Me.FG04A_Status_TransByAcc.Name = "FG04A_Status_TransByAcc"
        Me.FG04A_Status_TransByAcc.Size = New System.Drawing.Size(28, 17)
        Me.FG04A_Status_TransByAcc.Text = "___"
        '
        'FG04B_Status_Acc
        '
        Me.FG04B_Status_Acc.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.FG04B_Status_Acc.Name = "FG04B_Status_Acc"
        Me.FG04B_Status_Acc.Size = New System.Drawing.Size(45, 17)
        Me.FG04B_Status_Acc.Text = "_______"
        '
        'FG04A_Status_Acc_Label
        '
        Me.FG04A_Status_Acc_Label.Name = "FG04A_Status_Acc_Label"
        Me.FG04A_Status_Acc_Label.Size = New System.Drawing.Size(28, 17)
        Me.FG04A_Status_Acc_Label.Text = FG04A.TC_83
        '
        'FG04A_Status_Acc_Value
        '
        Me.FG04A_Status_Acc_Value.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.FG04A_Status_Acc_Value.Name = "FG04A_Status_Acc_Value"
        Me.FG04A_Status_Acc_Value.Size = New System.Drawing.Size(45, 17)
        Me.FG04A_Status_Acc_Value.Text = FG04A.TC_84
        '
        'FG04A_Status_C
        '
        Me.FG04A_Status_C.Name = "FG04A_Status_C"
        Me.FG04A_Status_C.Size = New System.Drawing.Size(24, 17)
        Me.FG04A_Status_C.Text = "____"
        '
        'FG04A_Status_Cur_Total_Ac
        '
        Me.FG04A_Status_Cur_Total_Ac.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.FG04A_Status_Cur_Total_Ac.Name = "FG04A_Status_Cur_Total_Ac"
        Me.FG04A_Status_Cur_Total_Ac.Size = New System.Drawing.Size(57, 17)
        Me.FG04A_Status_Cur_Total_Ac.Text = "__________"
        '
        'FG04B_Status_Total
        '
        Me.FG04B_Status_Total.Name = "FG04B_Status_Total"
        Me.FG04B_Status_Total.Size = New System.Drawing.Size(28, 17)
        Me.FG04B_Status_Total.Text = "____"
        '
        'FG04A_Status_CB
        '
        Me.FG04A_Status_CB.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.FG04A_Status_CB.Name = "FG04A_Status_CB"
        Me.FG04A_Status_CB.Size = New System.Drawing.Size(51, 17)
        Me.FG04A_Status_CB.Text = "_________"
        '
        'FG04A_Status_CB_Total
        '
        Me.FG04A_Status_CB_Total.Name = "FG04A_Status_CB_Total"
        Me.FG04A_Status_CB_Total.Size = New System.Drawing.Size(27, 17)
        Me.FG04A_Status_CB_Total.Text = "_____"
        '
        'FG04B_Status_Cat
        '
        Me.FG04B_Status_Cat.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.FG04B_Status_Cat.Name = "FG04B_Status_Cat"
        Me.FG04B_Status_Cat.Size = New System.Drawing.Size(45, 17)
        Me.FG04B_Status_Cat.Text = "_______"
        '
        'FG04A_Status_C_T
        '
        Me.FG04A_Status_C_T.Name = "FG04A_Status_C_T"
        Me.FG04A_Status_C_T.Size = New System.Drawing.Size(155, 17)
        Me.FG04A_Status_C_T.Text = "_____"
        '
        'FG04A_Status_C_Total
        '
        Me.FG04A_Status_C_Total.Name = "FG04A_Status_C_Total"
        Me.FG04A_Status_C_Total.Size = New System.Drawing.Size(63, 17)
        Me.FG04A_Status_C_Total.Text = "____________"
        '
        'FG04A_Status_CB_Total_Ac
        '
        Me.FG04A_Status_CB_Total_Ac.Name = "FG04A_Status_CB_Total_Ac"
        Me.FG04A_Status_CB_Total_Ac.Size = New System.Drawing.Size(83, 17)
        Me.FG04A_Status_CB_Total_Ac.Text = "_______________"
        '
        'FG04A_Status_C_CB_Total
        '
        Me.FG04A_Status_C_CB_Total.Name = "FG04A_Status_C_CB_Total"
        Me.FG04A_Status_C_CB_Total.Size = New System.Drawing.Size(63, 17)
        Me.FG04A_Status_C_CB_Total.Text = "___________"
        '
        'FG04B_Cat_List_Total
        '
        Me.FG04B_Cat_List_Total.FormattingEnabled = True
        Me.FG04B_Cat_List_Total.HorizontalExtent = 400
        Me.FG04B_Cat_List_Total.HorizontalScrollbar = True
        Me.FG04B_Cat_List_Total.Location = New System.Drawing.Point(15, 52)
        Me.FG04B_Cat_List_Total.Name = "FG04B_Cat_List_Total"
        Me.FG04B_Cat_List_Total.ScrollAlwaysVisible = True
        Me.FG04B_Cat_List_Total.Size = New System.Drawing.Size(120, 160)
        Me.FG04B_Cat_List_Total.TabIndex = 72
        '
        'FG04B_Cat_Listbox_Name
        '
        Me.FG04B_Cat_Listbox_Name.Location = New System.Drawing.Point(15, 238)
        Me.FG04B_Cat_Listbox_Name.MaxLength = 50
        Me.FG04B_Cat_Listbox_Name.Name = "FG04B_Cat_Listbox_Name"
        Me.FG04B_Cat_Listbox_Name.Size = New System.Drawing.Size(120, 20)
        Me.FG04B_Cat_Listbox_Name.TabIndex = 73
        '
        'FG04B_Label_Enter_Cat
        '
        Me.FG04B_Label_Enter_Cat.Location = New System.Drawing.Point(37, 23)
        Me.FG04B_Label_Enter_Cat.Name = "FG04B_Label_Enter_Cat"
        Me.FG04B_Label_Enter_Cat.Size = New System.Drawing.Size(75, 23)
        Me.FG04B_Label_Enter_Cat.TabIndex = 74
        Me.FG04B_Label_Enter_Cat.Text = "Add"
        Me.FG04B_Label_Enter_Cat.UseVisualStyleBackColor = True
        '
        'FG04A_Buttom_Cat_Add
        '
        Me.FG04A_Buttom_Cat_Add.Location = New System.Drawing.Point(37, 264)
        Me.FG04A_Buttom_Cat_Add.Name = "FG04A_Buttom_Cat_Add"
        Me.FG04A_Buttom_Cat_Add.Size = New System.Drawing.Size(75, 34)
        Me.FG04A_Buttom_Cat_Add.TabIndex = 75
        Me.FG04A_Buttom_Cat_Add.Text = "Add Trans"
        Me.FG04A_Buttom_Cat_Add.UseVisualStyleBackColor = True
        '
        'FG04A_GroupBox_Cat_Trans
        '
        Me.FG04A_GroupBox_Cat_Trans.Controls.Add(Me.FG04B_Cat_List_Total)
        Me.FG04A_GroupBox_Cat_Trans.Controls.Add(Me.FG04A_Buttom_Cat_Add)
        Me.FG04A_GroupBox_Cat_Trans.Controls.Add(Me.FG04B_Cat_Listbox_Name)
        Me.FG04A_GroupBox_Cat_Trans.Controls.Add(Me.FG04B_Label_Enter_Cat)
        Me.FG04A_GroupBox_Cat_Trans.Location = New System.Drawing.Point(12, 300)
        Me.FG04A_GroupBox_Cat_Trans.Name = "FG04A_GroupBox_Cat_Trans"
        Me.FG04A_GroupBox_Cat_Trans.Size = New System.Drawing.Size(150, 343)
        Me.FG04A_GroupBox_Cat_Trans.TabIndex = 76
        Me.FG04A_GroupBox_Cat_Trans.TabStop = False
        Me.FG04A_GroupBox_Cat_Trans.Text = "Add Transactions to CAtegories"
        '
        'FG04A_GroupBox_Acc_Trans_Edit
        '
        Me.FG04A_GroupBox_Acc_Trans_Edit.Controls.Add(Me.FG04A_TWithdrawl)
        Me.FG04A_GroupBox_Acc_Trans_Edit.Controls.Add(Me.FG04A_TDeposit)
        Me.FG04A_GroupBox_Acc_Trans_Edit.Controls.Add(Me.FG04A_Label12)
        Me.FG04A_GroupBox_Acc_Trans_Edit.Controls.Add(Me.FG04A_Label2)
        Me.FG04A_GroupBox_Acc_Trans_Edit.Controls.Add(Me.FG04A_Label13)
        Me.FG04A_GroupBox_Acc_Trans_Edit.Controls.Add(Me.FG04A_Label1)
        Me.FG04A_GroupBox_Acc_Trans_Edit.Controls.Add(Me.FG04A_Label3)
        Me.FG04A_GroupBox_Acc_Trans_Edit.Controls.Add(Me.FG04A_Label4)
        Me.FG04A_GroupBox_Acc_Trans_Edit.Controls.Add(Me.FG04A_Label5)
        Me.FG04A_GroupBox_Acc_Trans_Edit.Controls.Add(Me.FG04A_Label6)
        Me.FG04A_GroupBox_Acc_Trans_Edit.Controls.Add(Me.FG04A_TAcountNum)
        Me.FG04A_GroupBox_Acc_Trans_Edit.Controls.Add(Me.FG04A_TCheckNum)
        Me.FG04A_GroupBox_Acc_Trans_Edit.Controls.Add(Me.FG04A_Label14)
        Me.FG04A_GroupBox_Acc_Trans_Edit.Controls.Add(Me.FG04A_TFormat_Frequency)
        Me.FG04A_GroupBox_Acc_Trans_Edit.Controls.Add(Me.FG04A_Account_Trans)
        Me.FG04A_GroupBox_Acc_Trans_Edit.Controls.Add(Me.FG04A_Label_OneTime)
        Me.FG04A_GroupBox_Acc_Trans_Edit.Controls.Add(Me.FG04A_Cat_Trans)
        Me.FG04A_GroupBox_Acc_Trans_Edit.Controls.Add(Me.FG04A_Label_Week)
        Me.FG04A_GroupBox_Acc_Trans_Edit.Controls.Add(Me.FG04A_Label_Month)
        Me.FG04A_GroupBox_Acc_Trans_Edit.Controls.Add(Me.FG04A_Label_Day)
        Me.FG04A_GroupBox_Acc_Trans_Edit.Controls.Add(Me.FG04A_Label_Year)
        Me.FG04A_GroupBox_Acc_Trans_Edit.Location = New System.Drawing.Point(932, 105)
        Me.FG04A_GroupBox_Acc_Trans_Edit.Name = "FG04A_GroupBox_Acc_Trans_Edit"
        Me.FG04A_GroupBox_Acc_Trans_Edit.Size = New System.Drawing.Size(164, 247)
        Me.FG04A_GroupBox_Acc_Trans_Edit.TabIndex = 77
        Me.FG04A_GroupBox_Acc_Trans_Edit.TabStop = False
        Me.FG04A_GroupBox_Acc_Trans_Edit.Text = "Information About Trans"
        '
        'FG04A_TWithdrawl
        '
        Me.FG04A_TWithdrawl.BackColor = System.Drawing.SystemColors.Window
        Me.FG04A_TWithdrawl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FG04A_TWithdrawl.Location = New System.Drawing.Point(52, 20)
        Me.FG04A_TWithdrawl.Name = "FG04A_TWithdrawl"
        Me.FG04A_TWithdrawl.ReadOnly = True
        Me.FG04A_TWithdrawl.Size = New System.Drawing.Size(100, 20)
        Me.FG04A_TWithdrawl.TabIndex = 55
        '
        'FG04A_Account_CT
        '
        Me.FG04A_Account_CT.Controls.Add(Me.FG04A_Label10)
        Me.FG04A_Account_CT.Controls.Add(Me.FG04A_Category)
        Me.FG04A_Account_CT.Controls.Add(Me.FG04A_Amount)
        Me.FG04A_Account_CT.Controls.Add(Me.FG04A_AddCat)
        Me.FG04A_Account_CT.Controls.Add(Me.FG04A_Category2)
        Me.FG04A_Account_CT.Controls.Add(Me.FG04A_Label11)
        Me.FG04A_Account_CT.Controls.Add(Me.FG04A_Label8)
        Me.FG04A_Account_CT.Controls.Add(Me.FG04A_Label7)
        Me.FG04A_Account_CT.Controls.Add(Me.FG04A_Date)
        Me.FG04A_Account_CT.Location = New System.Drawing.Point(12, 125)
        Me.FG04A_Account_CT.Name = "FG04A_Account_CT"
        Me.FG04A_Account_CT.Size = New System.Drawing.Size(852, 69)
        Me.FG04A_Account_CT.TabIndex = 78
        Me.FG04A_Account_CT.TabStop = False
        Me.FG04A_Account_CT.Text = "Acount to Categories Trans"
        '
        'FG04A_GroupBox_Acc_Trans_Edit_Balance
        '
        Me.FG04A_GroupBox_Acc_Trans_Edit_Balance.Controls.Add(Me.FG04A_Balance)
        Me.FG04A_GroupBox_Acc_Trans_Edit_Balance.Controls.Add(Me.FG04A_Label_Interest)
        Me.FG04A_GroupBox_Acc_Trans_Edit_Balance.Location = New System.Drawing.Point(491, 35)
        Me.FG04A_GroupBox_Acc_Trans_Edit_Balance.Name = "FG04A_GroupBox_Acc_Trans_Edit_Balance"
        Me.FG04A_GroupBox_Acc_Trans_Edit_Balance.Size = New System.Drawing.Size(191, 62)
        Me.FG04A_GroupBox_Acc_Trans_Edit_Balance.TabIndex = 76
        Me.FG04A_GroupBox_Acc_Trans_Edit_Balance.TabStop = False
        Me.FG04A_GroupBox_Acc_Trans_Edit_Balance.Text = FG04A.TC_85
        '
        'FG04A_GroupBox_Notes
        '
        Me.FG04A_GroupBox_Notes.Controls.Add(Me.FG04A_Notes)
        Me.FG04A_GroupBox_Notes.Location = New System.Drawing.Point(758, 27)
        Me.FG04A_GroupBox_Notes.Name = "FG04A_GroupBox_Notes"
        Me.FG04A_GroupBox_Notes.Size = New System.Drawing.Size(338, 72)
        Me.FG04A_GroupBox_Notes.TabIndex = 79
        Me.FG04A_GroupBox_Notes.TabStop = False
        Me.FG04A_GroupBox_Notes.Text = FG04A.TC_86
        '
        'FG04A_GroupBox_Lists
        '
        Me.FG04A_GroupBox_Lists.Controls.Add(Me.FG04A_AddNtoL)
        Me.FG04A_GroupBox_Lists.Controls.Add(Me.FG04A_TransByCat)
        Me.FG04A_GroupBox_Lists.Controls.Add(Me.FG04A_AddCat2)
        Me.FG04A_GroupBox_Lists.Controls.Add(Me.FG04A_TBox_AddCat)
        Me.FG04A_GroupBox_Lists.Controls.Add(Me.FG04A_Account)
        Me.FG04A_GroupBox_Lists.Controls.Add(Me.FG04A_AddTrans)
        Me.FG04A_GroupBox_Lists.Controls.Add(Me.FG04A_Cat)
        Me.FG04A_GroupBox_Lists.Controls.Add(Me.FG04A_ClearAcounts)
        Me.FG04A_GroupBox_Lists.Location = New System.Drawing.Point(168, 209)
        Me.FG04A_GroupBox_Lists.Name = "FG04A_GroupBox_Lists"
        Me.FG04A_GroupBox_Lists.Size = New System.Drawing.Size(696, 143)
        Me.FG04A_GroupBox_Lists.TabIndex = 80
        Me.FG04A_GroupBox_Lists.TabStop = False
        Me.FG04A_GroupBox_Lists.Text = FG04A.TC_87
        '
        'FG04A_Timer_Sort
        '
        Me.FG04A_Timer_Sort.Interval = 10000
        '
        'FG04A_OpenFileD1
        '
        Me.FG04A_OpenFileD1.FileName = "OpenFileDialog1"
        '
        'FG04A_Account_Trans_Edit
        '
        Me.FG04A_Account_Trans_Edit.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.FG04A_Account_Trans_Edit.FormatString = "c"
        Me.FG04A_Account_Trans_Edit.FormattingEnabled = True
        Me.FG04A_Account_Trans_Edit.HorizontalExtent = 200
        Me.FG04A_Account_Trans_Edit.Location = New System.Drawing.Point(626, 42)
        Me.FG04A_Account_Trans_Edit.Name = "FG04A_Account_Trans_Edit"
        Me.FG04A_Account_Trans_Edit.ScrollAlwaysVisible = True
        Me.FG04A_Account_Trans_Edit.Size = New System.Drawing.Size(148, 225)
        Me.FG04A_Account_Trans_Edit.TabIndex = 81
        '
        'FG04B_Label_By_Acc
        '
        Me.FG04B_Label_By_Acc.AutoSize = True
        Me.FG04B_Label_By_Acc.Location = New System.Drawing.Point(675, 26)
        Me.FG04B_Label_By_Acc.Name = "FG04B_Label_By_Acc"
        Me.FG04B_Label_By_Acc.Size = New System.Drawing.Size(46, 13)
        Me.FG04B_Label_By_Acc.TabIndex = 82
        Me.FG04B_Label_By_Acc.Text = FG04A.TC_88
        '
        'FG04B_Label_By_Total
        '
        Me.FG04B_Label_By_Total.AutoSize = True
        Me.FG04B_Label_By_Total.Location = New System.Drawing.Point(109, 26)
        Me.FG04B_Label_By_Total.Name = "FG04B_Label_By_Total"
        Me.FG04B_Label_By_Total.Size = New System.Drawing.Size(18, 13)
        Me.FG04B_Label_By_Total.TabIndex = 83
        Me.FG04B_Label_By_Total.Text = FG04A.TC_89
        '
        'FG04B_Label_By_Month
        '
        Me.FG04B_Label_By_Month.AutoSize = True
        Me.FG04B_Label_By_Month.Location = New System.Drawing.Point(191, 26)
        Me.FG04B_Label_By_Month.Name = "FG04B_Label_By_Month"
        Me.FG04B_Label_By_Month.Size = New System.Drawing.Size(30, 13)
        Me.FG04B_Label_By_Month.TabIndex = 85
        Me.FG04B_Label_By_Month.Text = "Date"
        '
        'FG04A_Listbox_ByMonth_Edit
        '
        Me.FG04A_Listbox_ByMonth_Edit.FormattingEnabled = True
        Me.FG04A_Listbox_ByMonth_Edit.HorizontalExtent = 50
        Me.FG04A_Listbox_ByMonth_Edit.Location = New System.Drawing.Point(154, 42)
        Me.FG04A_Listbox_ByMonth_Edit.Name = "FG04A_Listbox_ByMonth_Edit"
        Me.FG04A_Listbox_ByMonth_Edit.ScrollAlwaysVisible = True
        Me.FG04A_Listbox_ByMonth_Edit.Size = New System.Drawing.Size(109, 225)
        Me.FG04A_Listbox_ByMonth_Edit.TabIndex = 84
        '
        'FG04A_Label9
        '
        Me.FG04A_Label9.AutoSize = True
        Me.FG04A_Label9.Location = New System.Drawing.Point(327, 26)
        Me.FG04A_Label9.Name = "FG04A_Label9"
        Me.FG04A_Label9.Size = New System.Drawing.Size(60, 13)
        Me.FG04A_Label9.TabIndex = 87
        Me.FG04A_Label9.Text = "By Category"
        '
        'FG04B_Listbox_Trans_Month
        '
        Me.FG04B_Listbox_Trans_Month.FormattingEnabled = True
        Me.FG04B_Listbox_Trans_Month.HorizontalExtent = 300
        Me.FG04B_Listbox_Trans_Month.Location = New System.Drawing.Point(261, 42)
        Me.FG04B_Listbox_Trans_Month.Name = "FG04B_Listbox_Trans_Month"
        Me.FG04B_Listbox_Trans_Month.ScrollAlwaysVisible = True
        Me.FG04B_Listbox_Trans_Month.Size = New System.Drawing.Size(224, 225)
        Me.FG04B_Listbox_Trans_Month.TabIndex = 86
        '
        'FG04B_Label_By_Cat
        '
        Me.FG04B_Label_By_Cat.AutoSize = True
        Me.FG04B_Label_By_Cat.Location = New System.Drawing.Point(531, 26)
        Me.FG04B_Label_By_Cat.Name = "FG04B_Label_By_Cat"
        Me.FG04B_Label_By_Cat.Size = New System.Drawing.Size(43, 13)
        Me.FG04B_Label_By_Cat.TabIndex = 89
        Me.FG04B_Label_By_Cat.Text = "Notes"
        '
        'FG04B_Cat_List_Trans_Acc
        '
        Me.FG04B_Cat_List_Trans_Acc.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.FG04B_Cat_List_Trans_Acc.FormattingEnabled = True
        Me.FG04B_Cat_List_Trans_Acc.HorizontalExtent = 200
        Me.FG04B_Cat_List_Trans_Acc.Location = New System.Drawing.Point(481, 42)
        Me.FG04B_Cat_List_Trans_Acc.Name = "FG04B_Cat_List_Trans_Acc"
        Me.FG04B_Cat_List_Trans_Acc.ScrollAlwaysVisible = True
        Me.FG04B_Cat_List_Trans_Acc.Size = New System.Drawing.Size(148, 225)
        Me.FG04B_Cat_List_Trans_Acc.TabIndex = 88
        '
        'FG04A_GroupBox_ByMonth
        '
        Me.FG04A_GroupBox_ByMonth.Controls.Add(Me.FG04B_Listbox_Total_Sort)
        Me.FG04A_GroupBox_ByMonth.Controls.Add(Me.FG04B_LSSort)
        Me.FG04A_GroupBox_ByMonth.Controls.Add(Me.FG04B_Listbox_Trans_Month)
        Me.FG04A_GroupBox_ByMonth.Controls.Add(Me.FG04B_Label_By_Cat)
        Me.FG04A_GroupBox_ByMonth.Controls.Add(Me.FG04B_Cat_List_Trans_Edit)
        Me.FG04A_GroupBox_ByMonth.Controls.Add(Me.FG04B_Cat_List_Trans_Acc)
        Me.FG04A_GroupBox_ByMonth.Controls.Add(Me.FG04A_Account_Trans_Edit)
        Me.FG04A_GroupBox_ByMonth.Controls.Add(Me.FG04A_Label9)
        Me.FG04A_GroupBox_ByMonth.Controls.Add(Me.FG04B_Label_By_Total)
        Me.FG04A_GroupBox_ByMonth.Controls.Add(Me.FG04B_Label_By_Acc)
        Me.FG04A_GroupBox_ByMonth.Controls.Add(Me.FG04B_Label_By_Month)
        Me.FG04A_GroupBox_ByMonth.Controls.Add(Me.FG04A_Listbox_ByMonth_Edit)
        Me.FG04A_GroupBox_ByMonth.Location = New System.Drawing.Point(168, 358)
        Me.FG04A_GroupBox_ByMonth.Name = "FG04A_GroupBox_ByMonth"
        Me.FG04A_GroupBox_ByMonth.Size = New System.Drawing.Size(928, 285)
        Me.FG04A_GroupBox_ByMonth.TabIndex = 90
        Me.FG04A_GroupBox_ByMonth.TabStop = False
        Me.FG04A_GroupBox_ByMonth.Text = "Information by Category and Account"
        '
        'FG04B_Listbox_Total_Sort
        '
        Me.FG04B_Listbox_Total_Sort.FormattingEnabled = True
        Me.FG04B_Listbox_Total_Sort.HorizontalExtent = 50
        Me.FG04B_Listbox_Total_Sort.Location = New System.Drawing.Point(772, 42)
        Me.FG04B_Listbox_Total_Sort.Name = "FG04B_Listbox_Total_Sort"
        Me.FG04B_Listbox_Total_Sort.ScrollAlwaysVisible = True
        Me.FG04B_Listbox_Total_Sort.Size = New System.Drawing.Size(71, 225)
        Me.FG04B_Listbox_Total_Sort.TabIndex = 90
        '
        'FG04B_LSSort
        '
        Me.FG04B_LSSort.AutoSize = True
        Me.FG04B_LSSort.Location = New System.Drawing.Point(786, 26)
        Me.FG04B_LSSort.Name = "FG04B_LSSort"
        Me.FG04B_LSSort.Size = New System.Drawing.Size(43, 13)
        Me.FG04B_LSSort.TabIndex = 91
        Me.FG04B_LSSort.Text = "Credit"
        '
        'FG04A_Boc_Check_Out_Cat
        '
        Me.FG04A_Boc_Check_Out_Cat.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FG04B_Out_Cat_Name})
        Me.FG04A_Boc_Check_Out_Cat.Name = "FG04A_Boc_Check_Out_Cat"
        Me.FG04A_Boc_Check_Out_Cat.Size = New System.Drawing.Size(136, 26)
        '
        'FG04B_Out_Cat_Name
        '
        Me.FG04B_Out_Cat_Name.Name = "FG04B_Out_Cat_Name"
        Me.FG04B_Out_Cat_Name.Size = New System.Drawing.Size(135, 22)
        Me.FG04B_Out_Cat_Name.Text = "Categories"
        '
        'FG04B_Check_Out_Account
        '
        Me.FG04B_Check_Out_Account.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FG04B_Out_Acc_Name, Me.FG04B_Menu_Out_F_Cat_Name, Me.FG04B_Menu_Out_L_Acc_Name})
        Me.FG04B_Check_Out_Account.Name = "FG04B_Check_Out_Account"
        Me.FG04B_Check_Out_Account.Size = New System.Drawing.Size(162, 70)
        '
        'FG04B_Out_Acc_Name
        '
        Me.FG04B_Out_Acc_Name.Name = "FG04B_Out_Acc_Name"
        Me.FG04B_Out_Acc_Name.Size = New System.Drawing.Size(161, 22)
        Me.FG04B_Out_Acc_Name.Text = "By Transaction"
        '
        'FG04B_Menu_Out_F_Cat_Name
        '
        Me.FG04B_Menu_Out_F_Cat_Name.Name = "FG04B_Menu_Out_F_Cat_Name"
        Me.FG04B_Menu_Out_F_Cat_Name.Size = New System.Drawing.Size(161, 22)
        Me.FG04B_Menu_Out_F_Cat_Name.Text = "Sort By Account"
        '
        'FG04B_Menu_Out_L_Acc_Name
        '
        Me.FG04B_Menu_Out_L_Acc_Name.Name = "FG04B_Menu_Out_L_Acc_Name"
        Me.FG04B_Menu_Out_L_Acc_Name.Size = New System.Drawing.Size(161, 22)
        Me.FG04B_Menu_Out_L_Acc_Name.Text = "Location in Line"
        '
        'FG04A_Timer_Status
        '
        Me.FG04A_Timer_Status.Interval = 1000
        '
        'FG04A
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.ClientSize = New System.Drawing.Size(1108, 672)
        Me.Controls.Add(Me.FG04A_GroupBox_ByMonth)
        Me.Controls.Add(Me.FG04A_GroupBox_Cat_Trans)
        Me.Controls.Add(Me.FG04A_StatusStrip1)
        Me.Controls.Add(Me.FG04A_GroupBox_Lists)
        Me.Controls.Add(Me.FG04B_Label_Notes)
        Me.Controls.Add(Me.FG04A_GroupBox_Acc_Trans_Edit_Balance)
        Me.Controls.Add(Me.FG04B_TNotes)
        Me.Controls.Add(Me.FG04A_GroupBox_Acc_Trans_Edit)
        Me.Controls.Add(Me.FG04B_Label_Cat)
        Me.Controls.Add(Me.FG04B_Label_Total_Cat_Ac)
        Me.Controls.Add(Me.FG04A_Account_CT)
        Me.Controls.Add(Me.FG04B_Label_Move_A_C)
        Me.Controls.Add(Me.FG04B_Label_Total_Acc)
        Me.Controls.Add(Me.FG04A_GroupBox_Notes)
        Me.Controls.Add(Me.FG04A_Format_Frequency)
        Me.Controls.Add(Me.FG04B_PictureBox)
        Me.Controls.Add(Me.FG04A_NumericUpDown1)
        Me.Controls.Add(Me.FG04B_MenuStrip1)
        Me.Controls.Add(Me.FG04A_Label_TDate)
        Me.Controls.Add(Me.FG04A_Label_TD)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.FG04B_MenuStrip1
        Me.Name = "FG04A"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Check Book Program"
        CType(Me.FG04A_Amount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FG04B_MenuStrip1.ResumeLayout(False)
        Me.FG04B_MenuStrip1.PerformLayout()
        CType(Me.FG04A_ErrorProv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FG04A_NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FG04B_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FG04B_Edit.ResumeLayout(False)
        Me.FG04A_StatusStrip1.ResumeLayout(False)
        Me.FG04A_StatusStrip1.PerformLayout()
        Me.FG04A_GroupBox_Cat_Trans.ResumeLayout(False)
        Me.FG04A_GroupBox_Cat_Trans.PerformLayout()
        Me.FG04A_GroupBox_Acc_Trans_Edit.ResumeLayout(False)
        Me.FG04A_GroupBox_Acc_Trans_Edit.PerformLayout()
        Me.FG04A_Account_CT.ResumeLayout(False)
        Me.FG04A_Account_CT.PerformLayout()
        Me.FG04A_GroupBox_Acc_Trans_Edit_Balance.ResumeLayout(False)
        Me.FG04A_GroupBox_Acc_Trans_Edit_Balance.PerformLayout()
        Me.FG04A_GroupBox_Notes.ResumeLayout(False)
        Me.FG04A_GroupBox_Notes.PerformLayout()
        Me.FG04A_GroupBox_Lists.ResumeLayout(False)
        Me.FG04A_GroupBox_Lists.PerformLayout()
        Me.FG04A_GroupBox_ByMonth.ResumeLayout(False)
        Me.FG04A_GroupBox_ByMonth.PerformLayout()
        Me.FG04A_Boc_Check_Out_Cat.ResumeLayout(False)
        Me.FG04B_Check_Out_Account.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ' InitializeComponent creates the form's components under these names; BindComponents hands each
    ' one to the field that the code names, which wires its Handles clauses.
    Private FG04A_Category As System.Windows.Forms.ComboBox
    Private FG04A_Amount As System.Windows.Forms.NumericUpDown
    Private FG04A_AddCat As System.Windows.Forms.Button
    Private FG04A_Category2 As System.Windows.Forms.ComboBox
    Private FG04A_Notes As System.Windows.Forms.TextBox
    Private FG04A_AddNtoL As System.Windows.Forms.Button
    Private FG04A_TransByCat As System.Windows.Forms.ListBox
    Private FG04B_MenuStrip1 As System.Windows.Forms.MenuStrip
    Private FG04A_Bt_File As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Bt_Print As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Bt_ClearTrans As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Bt_Info As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Bt_Logout As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Bt_Exit As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_bt_Quit As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Bt_qt_nosave As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Bt_File_S As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Bt_File_X As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Bt_Edit As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Bt_Edit_CtrlDel As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Bt_Edit_Del As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Edit_Sep1 As System.Windows.Forms.ToolStripSeparator
    Private FG04A_Bt_Edit_O As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Bt_Edit_E As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Bt_Edit_T As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Edit_Sep2 As System.Windows.Forms.ToolStripSeparator
    Private FG04A_Bt_ClearCat As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Bt_AddCat As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Bt_NewAcount As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Format_Cat As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_W_Format_5 As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_B_Format_3 As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_R_Format_3 As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_bt_Columns As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Bt_LockCol As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Bt_CPI As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Bt_CPO As System.Windows.Forms.ToolStripMenuItem
    Private FG04B_Help As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_History_Help As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Basic_Help As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Trans_Help As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Edit_Help As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Overview_Help As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Label11 As System.Windows.Forms.Label
    Private FG04A_Label8 As System.Windows.Forms.Label
    Private FG04A_Label7 As System.Windows.Forms.Label
    Private FG04A_AddCat2 As System.Windows.Forms.Button
    Private FG04A_TBox_AddCat As System.Windows.Forms.TextBox
    Private FG04A_Label12 As System.Windows.Forms.Label
    Private FG04A_Label2 As System.Windows.Forms.Label
    Private FG04A_Label13 As System.Windows.Forms.Label
    Private FG04A_Label1 As System.Windows.Forms.Label
    Private FG04A_Label3 As System.Windows.Forms.Label
    Private FG04A_Label4 As System.Windows.Forms.Label
    Private FG04A_Label5 As System.Windows.Forms.TextBox
    Private FG04A_Label6 As System.Windows.Forms.TextBox
    Private FG04A_TAcountNum As System.Windows.Forms.TextBox
    Private FG04A_TCheckNum As System.Windows.Forms.TextBox
    Private FG04A_TDeposit As System.Windows.Forms.TextBox
    Private FG04A_Label_TDate As System.Windows.Forms.Label
    Private FG04A_Label_TD As System.Windows.Forms.Label
    Private FG04A_Date As System.Windows.Forms.DateTimePicker
    Private FG04A_Label10 As System.Windows.Forms.Label
    Private FG04A_Balance As System.Windows.Forms.TextBox
    Private FG04A_AddTrans As System.Windows.Forms.Button
    Private FG04A_Account As System.Windows.Forms.ListBox
    Private FG04A_ClearAcounts As System.Windows.Forms.Button
    Private FG04A_Cat As System.Windows.Forms.ListBox
    Private FG04A_ToolTip As System.Windows.Forms.ToolTip
    Private FG04A_Format_Frequency As System.Windows.Forms.ComboBox
    Private FG04A_ErrorProv1 As System.Windows.Forms.ErrorProvider
    Private FG04A_TFormat_Frequency As System.Windows.Forms.TextBox
    Private FG04A_Label14 As System.Windows.Forms.Label
    Private FG04A_Account_Trans As System.Windows.Forms.Label
    Private FG04A_Cat_Trans As System.Windows.Forms.Label
    Private FG04A_Label_Month As System.Windows.Forms.Label
    Private FG04A_Label_Year As System.Windows.Forms.Label
    Private FG04A_Label_Day As System.Windows.Forms.Label
    Private FG04A_Label_Week As System.Windows.Forms.Label
    Private FG04A_Label_OneTime As System.Windows.Forms.Label
    Private FG04A_PrintDialog1 As System.Windows.Forms.PrintDialog
    Private FG04A_PrintDocument1 As System.Drawing.Printing.PrintDocument
    Private FG04A_Label_Interest As System.Windows.Forms.Label
    Private FG04A_NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Private FG04B_Label_Move_A_C As System.Windows.Forms.Label
    Private FG04B_Label_Total_Cat_Ac As System.Windows.Forms.Label
    Private FG04B_TNotes As System.Windows.Forms.TextBox
    Private FG04B_Label_Notes As System.Windows.Forms.Label
    Private FG04B_PictureBox As System.Windows.Forms.PictureBox
    Private FG04B_Edit As System.Windows.Forms.ContextMenuStrip
    Private FG04B_Edit_Cat As System.Windows.Forms.ToolStripMenuItem
    Private FG04B_Edit_Acc As System.Windows.Forms.ToolStripMenuItem
    Private FG04B_Edit_Loc As System.Windows.Forms.ToolStripMenuItem
    Private FG04B_Edit_Sep1 As System.Windows.Forms.ToolStripSeparator
    Private FG04B_Edit_Loc_All As System.Windows.Forms.ToolStripMenuItem
    Private FG04B_Edit_Cat_All As System.Windows.Forms.ToolStripMenuItem
    Private FG04B_Edit_Acc_All As System.Windows.Forms.ToolStripMenuItem
    Private FG04B_Edit_Def As System.Windows.Forms.ToolStripMenuItem
    Private FG04B_Out_Def As System.Windows.Forms.ToolStripMenuItem
    Private FG04B_Out_Acc As System.Windows.Forms.ToolStripMenuItem
    Private FG04B_Edit_Sep2 As System.Windows.Forms.ToolStripSeparator
    Private FG04B_Out_Cat As System.Windows.Forms.ToolStripMenuItem
    Private FG04B_Edit_Sep3 As System.Windows.Forms.ToolStripSeparator
    Private FG04B_Out_Loc As System.Windows.Forms.ToolStripMenuItem
    Private FG04B_Out_Extra As System.Windows.Forms.ToolStripMenuItem
    Private FG04B_Edit_Sep4 As System.Windows.Forms.ToolStripSeparator
    Private FG04B_Out_Acc_L_Name As System.Windows.Forms.ToolStripMenuItem
    Private FG04B_Label_Total_Acc As System.Windows.Forms.Label
    Private FG04B_Label_Cat As System.Windows.Forms.Label
    Private FG04B_Cat_List_Trans_Edit As System.Windows.Forms.ListBox
    Private FG04A_StatusStrip1 As System.Windows.Forms.StatusStrip
    Private FG04B_Status_TransByCat As System.Windows.Forms.ToolStripStatusLabel
    Private FG04B_Status_TC_Categories As System.Windows.Forms.ToolStripStatusLabel
    Private FG04B_Status_TC_Credit As System.Windows.Forms.ToolStripStatusLabel
    Private FG04B_Status_TC_Label As System.Windows.Forms.ToolStripStatusLabel
    Private FG04B_Status_TC_Debit As System.Windows.Forms.ToolStripStatusLabel
    Private FG04A_Status_AccB As System.Windows.Forms.ToolStripStatusLabel
    Private FG04A_Status_AccT_Balance As System.Windows.Forms.ToolStripStatusLabel
    Private FG04A_Status_TransByAcc As System.Windows.Forms.ToolStripStatusLabel
    Private FG04B_Status_Acc As System.Windows.Forms.ToolStripStatusLabel
    Private FG04A_Status_Acc_Label As System.Windows.Forms.ToolStripStatusLabel
    Private FG04A_Status_Acc_Value As System.Windows.Forms.ToolStripStatusLabel
    Private FG04A_Status_C As System.Windows.Forms.ToolStripStatusLabel
    Private FG04A_Status_Cur_Total_Ac As System.Windows.Forms.ToolStripStatusLabel
    Private FG04B_Status_Total As System.Windows.Forms.ToolStripStatusLabel
    Private FG04A_Status_CB As System.Windows.Forms.ToolStripStatusLabel
    Private FG04A_Status_CB_Total As System.Windows.Forms.ToolStripStatusLabel
    Private FG04B_Status_Cat As System.Windows.Forms.ToolStripStatusLabel
    Private FG04A_Status_C_T As System.Windows.Forms.ToolStripStatusLabel
    Private FG04A_Status_C_Total As System.Windows.Forms.ToolStripStatusLabel
    Private FG04A_Status_CB_Total_Ac As System.Windows.Forms.ToolStripStatusLabel
    Private FG04A_Status_C_CB_Total As System.Windows.Forms.ToolStripStatusLabel
    Private FG04B_Cat_List_Total As System.Windows.Forms.ListBox
    Private FG04B_Cat_Listbox_Name As System.Windows.Forms.TextBox
    Private FG04B_Label_Enter_Cat As System.Windows.Forms.Button
    Private FG04A_Buttom_Cat_Add As System.Windows.Forms.Button
    Private FG04A_GroupBox_Cat_Trans As System.Windows.Forms.GroupBox
    Private FG04A_GroupBox_Acc_Trans_Edit As System.Windows.Forms.GroupBox
    Private FG04A_TWithdrawl As System.Windows.Forms.TextBox
    Private FG04A_Account_CT As System.Windows.Forms.GroupBox
    Private FG04A_GroupBox_Acc_Trans_Edit_Balance As System.Windows.Forms.GroupBox
    Private FG04A_GroupBox_Notes As System.Windows.Forms.GroupBox
    Private FG04A_GroupBox_Lists As System.Windows.Forms.GroupBox
    Private FG04A_Timer_Sort As System.Windows.Forms.Timer
    Private FG04A_OpenFileD1 As System.Windows.Forms.OpenFileDialog
    Private FG04A_Account_Trans_Edit As System.Windows.Forms.ListBox
    Private FG04B_Label_By_Acc As System.Windows.Forms.Label
    Private FG04B_Label_By_Total As System.Windows.Forms.Label
    Private FG04B_Label_By_Month As System.Windows.Forms.Label
    Private FG04A_Listbox_ByMonth_Edit As System.Windows.Forms.ListBox
    Private FG04A_Label9 As System.Windows.Forms.Label
    Private FG04B_Listbox_Trans_Month As System.Windows.Forms.ListBox
    Private FG04B_Label_By_Cat As System.Windows.Forms.Label
    Private FG04B_Cat_List_Trans_Acc As System.Windows.Forms.ListBox
    Private FG04A_GroupBox_ByMonth As System.Windows.Forms.GroupBox
    Private FG04B_Listbox_Total_Sort As System.Windows.Forms.ListBox
    Private FG04B_LSSort As System.Windows.Forms.Label
    Private FG04A_Boc_Check_Out_Cat As System.Windows.Forms.ContextMenuStrip
    Private FG04B_Out_Cat_Name As System.Windows.Forms.ToolStripMenuItem
    Private FG04B_Check_Out_Account As System.Windows.Forms.ContextMenuStrip
    Private FG04B_Out_Acc_Name As System.Windows.Forms.ToolStripMenuItem
    Private FG04B_Menu_Out_F_Cat_Name As System.Windows.Forms.ToolStripMenuItem
    Private FG04B_Menu_Out_L_Acc_Name As System.Windows.Forms.ToolStripMenuItem
    Private FG04A_Timer_CB As System.Windows.Forms.Timer
    Private FG04A_Timer_Status As System.Windows.Forms.Timer

    Private Sub BindComponents()
        CategoryBox = FG04A_Category
        frt = FG04A_Amount
        AddEntryButton = FG04A_AddCat
        fru = FG04A_Category2
        frv = FG04A_Notes
        SearchTextButton = FG04A_AddNtoL
        SearchSelectionList = FG04A_TransByCat
        frx = FG04B_MenuStrip1
        B9AAA = FG04A_Bt_File
        ftg = FG04A_Bt_Print
        mnuItem13 = FG04A_Bt_ClearTrans
        ImportQifMenuItem = FG04A_Bt_Info
        ImportOfxMenuItem = FG04A_Bt_Logout
        fvu = FG04A_Bt_Exit
        ExportQifMenuItem = FG04A_bt_Quit
        ExportCsvMenuItem = FG04A_Bt_qt_nosave
        BD0AA = FG04A_Bt_File_S
        fth = FG04A_Bt_File_X
        C6AAA = FG04A_Bt_Edit
        DeleteTableMenuItem = FG04A_Bt_Edit_CtrlDel
        fta = FG04A_Bt_Edit_Del
        sep8 = FG04A_Edit_Sep1
        ftk = FG04A_Bt_Edit_O
        fvl = FG04A_Bt_Edit_E
        fwo = FG04A_Bt_Edit_T
        sep4 = FG04A_Edit_Sep2
        BAAAA = FG04A_Bt_ClearCat
        fww = FG04A_Bt_AddCat
        fwx = FG04A_Bt_NewAcount
        fry = FG04A_Format_Cat
        fuz = FG04A_W_Format_5
        fva = FG04A_B_Format_3
        C60AA = FG04A_R_Format_3
        mnuItem19 = FG04A_bt_Columns
        DebtReduceMenuItem = FG04A_Bt_LockCol
        SaveItMenuItem = FG04A_Bt_CPI
        B71AA = FG04A_Bt_CPO
        fuy = FG04B_Help
        fsv = FG04A_History_Help
        fsw = FG04A_Basic_Help
        AboutMenuItem = FG04A_Trans_Help
        fvp = FG04A_Edit_Help
        fwq = FG04A_Overview_Help
        frz = FG04A_Label11
        CHAAA = FG04A_Label8
        fsa = FG04A_Label7
        SearchSelectionButton = FG04A_AddCat2
        SearchTextBox = FG04A_TBox_AddCat
        fsd = FG04A_Label12
        fse = FG04A_Label2
        C10AA = FG04A_Label13
        fsf = FG04A_Label1
        fsg = FG04A_Label3
        CFAAA = FG04A_Label4
        GBPBalance = FG04A_Label5
        CADBalance = FG04A_Label6
        AUDBalance = FG04A_TAcountNum
        JPYBalance = FG04A_TCheckNum
        MXNBalance = FG04A_TDeposit
        fsl = FG04A_Label_TDate
        TableLabel = FG04A_Label_TD
        EntryDate = FG04A_Date
        fso = FG04A_Label10
        fsp = FG04A_Balance
        InvoiceButton = FG04A_AddTrans
        InvoiceList = FG04A_Account
        TaxCodeButton = FG04A_ClearAcounts
        TaxCodeList = FG04A_Cat
        fst = FG04A_ToolTip
        ConvertCurrencyBox = FG04A_Format_Frequency
        EntryErrors = FG04A_ErrorProv1
        USDBalance = FG04A_TFormat_Frequency
        fsy = FG04A_Label14
        EURSymbol = FG04A_Account_Trans
        USDSymbol = FG04A_Cat_Trans
        MXNSymbol = FG04A_Label_Month
        JPYSymbol = FG04A_Label_Year
        AUDSymbol = FG04A_Label_Day
        CADSymbol = FG04A_Label_Week
        GBPSymbol = FG04A_Label_OneTime
        fti = FG04A_PrintDialog1
        ftj = FG04A_PrintDocument1
        SymbolLabel = FG04A_Label_Interest
        AmountToConvert = FG04A_NumericUpDown1
        CurrencyLabel = FG04B_Label_Move_A_C
        ftp = FG04B_Label_Total_Cat_Ac
        ConvertedAmount = FG04B_TNotes
        fts = FG04B_Label_Notes
        ftt = FG04B_PictureBox
        FormMenu = FG04B_Edit
        ftu = FG04B_Edit_Cat
        ftv = FG04B_Edit_Acc
        ftw = FG04B_Edit_Loc
        fty = FG04B_Edit_Sep1
        ftx = FG04B_Edit_Loc_All
        B8AAA = FG04B_Edit_Cat_All
        fvm = FG04B_Edit_Acc_All
        fvn = FG04B_Edit_Def
        fvq = FG04B_Out_Def
        DeleteTableFormMenuItem = FG04B_Out_Acc
        ftz = FG04B_Edit_Sep2
        fua = FG04B_Out_Cat
        sepMenu1 = FG04B_Edit_Sep3
        fuc = FG04B_Out_Loc
        AboutFormMenuItem = FG04B_Out_Extra
        sep6 = FG04B_Edit_Sep4
        fwz = FG04B_Out_Acc_L_Name
        lblCaption1 = FG04B_Label_Total_Acc
        C4AAA = FG04B_Label_Cat
        fue = FG04B_Cat_List_Trans_Edit
        StatusStrip1 = FG04A_StatusStrip1
        lblStatus1 = FG04B_Status_TransByCat
        CurrencyStatus = FG04B_Status_TC_Categories
        lblStatus3 = FG04B_Status_TC_Credit
        lblStatus4 = FG04B_Status_TC_Label
        fuj = FG04B_Status_TC_Debit
        lblStatus6 = FG04A_Status_AccB
        ful = FG04A_Status_AccT_Balance
        lblStatus8 = FG04A_Status_TransByAcc
        fun = FG04B_Status_Acc
        lblStatus10 = FG04A_Status_Acc_Label
        fup = FG04A_Status_Acc_Value
        lblStatus12 = FG04A_Status_C
        fur = FG04A_Status_Cur_Total_Ac
        lblStatus14 = FG04B_Status_Total
        fut = FG04A_Status_CB
        lblStatus16 = FG04A_Status_CB_Total
        fuv = FG04B_Status_Cat
        lblStatus18 = FG04A_Status_C_T
        lblStatus19 = FG04A_Status_C_Total
        tsslCount = FG04A_Status_CB_Total_Ac
        DateStatus = FG04A_Status_C_CB_Total
        TableList = FG04B_Cat_List_Total
        NewTableName = FG04B_Cat_Listbox_Name
        OpenTableButton = FG04B_Label_Enter_Cat
        CreateTableButton = FG04A_Buttom_Cat_Add
        TablesGroup = FG04A_GroupBox_Cat_Trans
        grpBox2 = FG04A_GroupBox_Acc_Trans_Edit
        EURBalance = FG04A_TWithdrawl
        EntryGroup = FG04A_Account_CT
        grpBox4 = FG04A_GroupBox_Acc_Trans_Edit_Balance
        StatusGroup = FG04A_GroupBox_Notes
        grpBox6 = FG04A_GroupBox_Lists
        StatusTimer = FG04A_Timer_Sort
        fvr = FG04A_OpenFileD1
        fwc = FG04A_Account_Trans_Edit
        lblCaption3 = FG04B_Label_By_Acc
        lblCaption4 = FG04B_Label_By_Total
        lblCaption6 = FG04B_Label_By_Month
        fwh = FG04A_Listbox_ByMonth_Edit
        lblCaption5 = FG04A_Label9
        fwf = FG04B_Listbox_Trans_Month
        Label1 = FG04B_Label_By_Cat
        fwi = FG04B_Cat_List_Trans_Acc
        RegisterGroup = FG04A_GroupBox_ByMonth
        fwt = FG04B_Listbox_Total_Sort
        lblAgiOffsets = FG04B_LSSort
        TableMenu = FG04A_Boc_Check_Out_Cat
        DeleteTableListMenuItem = FG04B_Out_Cat_Name
        RegisterMenu = FG04B_Check_Out_Account
        fwn = FG04B_Out_Acc_Name
        C50AA = FG04B_Menu_Out_F_Cat_Name
        fwv = FG04B_Menu_Out_L_Acc_Name
        SyncTimer = FG04A_Timer_CB
        tmrAutoBackup = FG04A_Timer_Status
    End Sub
End Class
