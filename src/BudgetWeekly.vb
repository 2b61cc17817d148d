' Declares the state of a Windows Forms form: many control fields for numbers, dates, choices,
' text and buttons, plus per-instance data such as two database path strings, two
' regular-expression patterns for reading dollar amounts out of text, a parsed Double, a creation
' flag, a DataSet and an OleDb data adapter. The constructor calls InitializeComponent, so every
' field initializer has already run when that method starts. Dispose releases the components
' container first and then always lets the base Form finish its own cleanup, even if the first
' step throws.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BudgetWeekly
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' None of these control fields is declared WithEvents, so no method can attach to their events
    ''' with a Handles clause; any event wiring for them has to use AddHandler. They are also
    ''' declared without New, so each one is Nothing until something assigns it.
    ''' </summary>
    Private NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown7 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown8 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown9 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown10 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown11 As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' The ComboBox numbering runs from 1 to 28 and is spread across the class. Code that builds a
    ''' control name from a number should check that the name exists rather than assume the order it
    ''' appears in here.
    ''' </summary>
    Private ComboBox6 As System.Windows.Forms.ComboBox
    Private ComboBox7 As System.Windows.Forms.ComboBox
    Private ComboBox22 As System.Windows.Forms.ComboBox
    Private ComboBox23 As System.Windows.Forms.ComboBox
    Private ComboBox24 As System.Windows.Forms.ComboBox
    Private ComboBox25 As System.Windows.Forms.ComboBox
    Private ComboBox26 As System.Windows.Forms.ComboBox
    Private Label60 As System.Windows.Forms.Label
    Private Label61 As System.Windows.Forms.Label
    Private TextBox23 As System.Windows.Forms.TextBox
    Private TextBox24 As System.Windows.Forms.TextBox
    Private Label62 As System.Windows.Forms.Label
    Private TextBox25 As System.Windows.Forms.TextBox
    Private TextBox26 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Like the other controls, btnSend is Private and not WithEvents, so only code inside this
    ''' class can reach it or hook its Click event, and that must be done through AddHandler.
    ''' </summary>
    Private btnSend As System.Windows.Forms.Button
    Private PasteInvoiceRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private NumericUpDown12 As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' A file dialog held per form instance. If it is placed in the components container, the
    ''' Dispose override below releases it along with the rest of that container.
    ''' </summary>
    Private OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Private TextBox2 As System.Windows.Forms.TextBox
    Private TextBox3 As System.Windows.Forms.TextBox
    Private ComboBox1 As System.Windows.Forms.ComboBox
    Private ComboBox2 As System.Windows.Forms.ComboBox
    Private ComboBox3 As System.Windows.Forms.ComboBox
    Private ComboBox4 As System.Windows.Forms.ComboBox
    Private ComboBox5 As System.Windows.Forms.ComboBox
    Private ComboBox27 As System.Windows.Forms.ComboBox
    Private ComboBox28 As System.Windows.Forms.ComboBox
    Private DeleteAllInvoicesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private DeleteLastTransactionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' NumericUpDown13 and NumericUpDown14 are not declared, so the numbered spin boxes skip from
    ''' 12 to 15. Loops over a numeric range of these controls must allow for that gap.
    ''' </summary>
    Private NumericUpDown15 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown16 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown17 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown18 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown19 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown20 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown21 As System.Windows.Forms.NumericUpDown
    Private TextBox4 As System.Windows.Forms.TextBox
    Private TextBox5 As System.Windows.Forms.TextBox
    Private TextBox6 As System.Windows.Forms.TextBox
    Private NumericUpDown22 As System.Windows.Forms.NumericUpDown
    Private Label63 As System.Windows.Forms.Label
    Private Label64 As System.Windows.Forms.Label
    Private Label65 As System.Windows.Forms.Label
    Private Label66 As System.Windows.Forms.Label
    Private Label67 As System.Windows.Forms.Label
    Private NumericUpDown23 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown24 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown25 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown26 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown27 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown28 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown29 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown30 As System.Windows.Forms.NumericUpDown
    Private ComboBox8 As System.Windows.Forms.ComboBox
    Private ComboBox9 As System.Windows.Forms.ComboBox
    Private ComboBox10 As System.Windows.Forms.ComboBox
    Private ComboBox11 As System.Windows.Forms.ComboBox
    Private ComboBox12 As System.Windows.Forms.ComboBox
    Private ComboBox13 As System.Windows.Forms.ComboBox
    Private ComboBox14 As System.Windows.Forms.ComboBox
    Private TextBox7 As System.Windows.Forms.TextBox
    Private TextBox8 As System.Windows.Forms.TextBox
    Private TextBox9 As System.Windows.Forms.TextBox
    Private TextBox10 As System.Windows.Forms.TextBox
    Private TextBox11 As System.Windows.Forms.TextBox
    Private TextBox12 As System.Windows.Forms.TextBox
    Private TextBox13 As System.Windows.Forms.TextBox
    Private NumericUpDown31 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown32 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown33 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown34 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown35 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown36 As System.Windows.Forms.NumericUpDown
    Private NumericUpDown37 As System.Windows.Forms.NumericUpDown
    Private ComboBox15 As System.Windows.Forms.ComboBox
    Private ComboBox16 As System.Windows.Forms.ComboBox
    Private ComboBox17 As System.Windows.Forms.ComboBox
    Private ComboBox18 As System.Windows.Forms.ComboBox
    Private ComboBox19 As System.Windows.Forms.ComboBox
    Private ComboBox20 As System.Windows.Forms.ComboBox
    Private TextBox14 As System.Windows.Forms.TextBox
    Private TextBox15 As System.Windows.Forms.TextBox
    Private TextBox16 As System.Windows.Forms.TextBox
    Private TextBox17 As System.Windows.Forms.TextBox
    Private TextBox18 As System.Windows.Forms.TextBox
    Private TextBox19 As System.Windows.Forms.TextBox
    Private TextBox20 As System.Windows.Forms.TextBox
    Private ComboBox21 As System.Windows.Forms.ComboBox
    Private PopVendorInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private RowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private PopForRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private ClearToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private TextBox21 As System.Windows.Forms.TextBox
    Private DeleteInvoiceFromBudgetDatabyDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private DeleteAllRowsByDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A second context menu; the menu-item fields above it can only be reached through this class
    ''' because they are all Private.
    ''' </summary>
    Private ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Private CreateNewBudgetTableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Twenty-eight date pickers, DateTimePicker1 through DateTimePicker28, with no gaps in the
    ''' numbering, unlike the NumericUpDown and Button series.
    ''' </summary>
    Private DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker4 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker5 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker6 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker7 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker8 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker9 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker10 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker11 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker12 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker13 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker14 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker15 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker16 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker17 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker18 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker19 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker20 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker21 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker22 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker23 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker24 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker25 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker26 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker27 As System.Windows.Forms.DateTimePicker
    Private DateTimePicker28 As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' The Button series here runs 5 to 21 and 24 to 32, and Button22 and Button23 are declared
    ''' further down. No Button1 to Button4 exists in this class.
    ''' </summary>
    Private Button5 As System.Windows.Forms.Button
    Private Button6 As System.Windows.Forms.Button
    Private Button7 As System.Windows.Forms.Button
    Private Button8 As System.Windows.Forms.Button
    Private Button9 As System.Windows.Forms.Button
    Private Button10 As System.Windows.Forms.Button
    Private Button11 As System.Windows.Forms.Button
    Private Button12 As System.Windows.Forms.Button
    Private Button13 As System.Windows.Forms.Button
    Private Button14 As System.Windows.Forms.Button
    Private Button15 As System.Windows.Forms.Button
    Private Button16 As System.Windows.Forms.Button
    Private Button17 As System.Windows.Forms.Button
    Private Button18 As System.Windows.Forms.Button
    Private Button19 As System.Windows.Forms.Button
    Private Button20 As System.Windows.Forms.Button
    Private Button21 As System.Windows.Forms.Button
    Private Button24 As System.Windows.Forms.Button
    Private Button25 As System.Windows.Forms.Button
    Private Button26 As System.Windows.Forms.Button
    Private Button27 As System.Windows.Forms.Button
    Private Button28 As System.Windows.Forms.Button
    Private Button29 As System.Windows.Forms.Button
    Private Button30 As System.Windows.Forms.Button
    Private Button31 As System.Windows.Forms.Button
    Private Button32 As System.Windows.Forms.Button
    Private TextBox22 As System.Windows.Forms.TextBox
    Private Button22 As System.Windows.Forms.Button
    Private Button23 As System.Windows.Forms.Button
    Private SumAllCategoriesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private AddNewCategoryTableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' A Dim at class level is Private. This field starts as Nothing, unlike strDatabaseFileName
    ''' below, so code that reads it must not assume it holds a path until it has been assigned.
    ''' </summary>
    Dim strDatabaseFile As String = Nothing
    ''' <summary>
    ''' Field initializers run when the form is constructed, after the base constructor and before
    ''' InitializeComponent. This copies Form1.GetUserFolder once per instance, so changing Form1.GetUserFolder later does
    ''' not affect a BudgetWeekly that already exists.
    ''' </summary>
    Dim strDatabaseFileName As String = Form1.GetUserFolder
    ''' <summary>
    ''' Matches a "$" followed by at most one whitespace character and then a signed decimal in the
    ''' group named value. Unlike pattern, it needs no text around it. For example, "$ 12.50" gives
    ''' "12.50" and "$-3" gives "-3". "$.5" does not match because \d+ needs a digit before the
    ''' point, and "$1,200" gives only "1" because the comma ends the digits.
    ''' </summary>
    Dim currencyvalue As String = "\$\s?(?<value>[+-]?\d+(\.\d+)?)"
    ''' <summary>
    ''' Splits one line of text around a dollar amount. "one" is lazy, so it takes everything,
    ''' spaces included, up to the first whitespace followed by "$". "two" is lazy too and stops at
    ''' the next whitespace, so it holds at most one word. "three" takes the rest of the line.
    ''' Example: "Rent $ 1200 Landlord monthly fee" gives one "Rent", value "1200", two "Landlord",
    ''' three "monthly fee". The text needs a whitespace before the "$" and at least two more
    ''' whitespace characters after the amount, or it does not match.
    ''' Used as the regex pattern for the bill text; the handlers read its groups named value, one,
    ''' two and three, and a name the pattern lacks gives an empty value.
    ''' </summary>
    Dim pattern As String = "(?<one>.*?)\s\$\s?(?<value>[+-]?\d+(\.\d+)?)\s(?<two>.*?)\s(?<three>.*)"
    ''' <summary>
    ''' Starts at 0.0, the default for Double. It keeps whatever was last stored in it for the life
    ''' of the form, so a stale amount stays in place until something overwrites it.
    ''' </summary>
    Dim dblCurrencyValue As Double
    ''' <summary>
    ''' Set to False on each new form instance, so the flag records only what happens during this
    ''' instance and resets whenever the form is created again.
    ''' </summary>
    Dim biCreatedBudgetDatabase As Boolean = False
    ''' <summary>
    ''' Nothing until assigned. Because it is not in the components container unless something adds
    ''' it, the Dispose override does not release it by itself.
    ''' </summary>
    Private bm1 As System.Drawing.Bitmap
    Private mstrFindString As String = ""
    ''' <summary>
    ''' Created with New during construction, so unlike the adapter below it is never Nothing when
    ''' the form's own methods run, and each form instance gets its own empty DataSet.
    ''' </summary>
    Dim CatBudgetDataSet As New DataSet
    ''' <summary>
    ''' Declared without New, so it stays Nothing until code assigns it. Any Fill or Update through
    ''' it must come after that assignment, or it raises a NullReferenceException.
    ''' </summary>
    Dim BudgetCatAdapter As System.Data.OleDb.OleDbDataAdapter

    ''' <summary>
    ''' InitializeComponent is called here, after all field initializers have run, so code inside it
    ''' can already read strDatabaseFileName, the patterns and CatBudgetDataSet.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even when disposing the container throws, so
        ' the form's own resources are still released on that path.
        Try
            ' components is only disposed on the explicit path. The IsNot Nothing check covers a
            ' form whose container was never created, which would otherwise raise a
            ' NullReferenceException.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container disposes every component that was added to it, in one
                ' call, rather than each one separately.
                components.Dispose()
            End If
        Finally
            ' Passes the same disposing flag on, so the base Form releases its window handle and
            ' child controls according to the same explicit-or-finalizer path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
