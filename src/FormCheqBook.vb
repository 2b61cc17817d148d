Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FormCheqBook
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private CBAccount As System.Windows.Forms.ComboBox
    Private NumericUpDownNewNoCheq As System.Windows.Forms.NumericUpDown
    Private ButtonBalance As System.Windows.Forms.Button
    Private CBBeneficiaryName As System.Windows.Forms.ComboBox
    Private TextBoxAmount As System.Windows.Forms.TextBox
    Private ButtonPrint As System.Windows.Forms.Button
    Private ListBoxAccountName As System.Windows.Forms.ListBox
    Private MainMenuCheque As System.Windows.Forms.MenuStrip
    Private MMenuItemFile As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemHelp As System.Windows.Forms.ToolStripMenuItem
    Private LABeneficiaryName As System.Windows.Forms.Label
    Private LAAmount As System.Windows.Forms.Label
    Private LBAccountName As System.Windows.Forms.Label
    Private ButtonAdd As System.Windows.Forms.Button
    Private TextBoxCurrency As System.Windows.Forms.TextBox
    Private LACurrency As System.Windows.Forms.Label
    Private LADate As System.Windows.Forms.Label
    Private LANumCheqPrint As System.Windows.Forms.Label
    Private LAEndBalance As System.Windows.Forms.Label
    Private LAAmount1 As System.Windows.Forms.Label
    Private LABenefeciaryName1 As System.Windows.Forms.Label
    Private TextBoxAccountName1 As System.Windows.Forms.TextBox
    Private TextBoxAmount1 As System.Windows.Forms.TextBox
    Private TextBoxBeneficiary1 As System.Windows.Forms.TextBox
    Private TextBoxBeneficiary2 As System.Windows.Forms.TextBox
    Private LACurrency1 As System.Windows.Forms.Label
    Private LADate1 As System.Windows.Forms.Label
    Private DateTimePickerDate1 As System.Windows.Forms.DateTimePicker
    Private LANumCheqPrint1 As System.Windows.Forms.Label
    Private TextBoxNumCheqPrint1 As System.Windows.Forms.TextBox
    Private ButtonDelCheque As System.Windows.Forms.Button
    Private ListBoxChequePrint As System.Windows.Forms.ListBox
    Private ButtonViewCheque As System.Windows.Forms.Button
    Private ListBoxAccountBalance As System.Windows.Forms.ListBox
    Private ToolTipAddCheque As System.Windows.Forms.ToolTip
    Private ErrorProviderAddCheque As System.Windows.Forms.ErrorProvider
    Private MMenuItemReFirst As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemNewAcc As System.Windows.Forms.ToolStripMenuItem
    Private TextBoxTotal As System.Windows.Forms.TextBox
    Private LATotal As System.Windows.Forms.Label
    Private MMenuItemDonate As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemOptions As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemDelLastAcc As System.Windows.Forms.ToolStripMenuItem
    Private LAStartBalance As System.Windows.Forms.Label
    Private LAAccountName1 As System.Windows.Forms.Label
    Private LAInfo1 As System.Windows.Forms.Label
    Private LAInfo2 As System.Windows.Forms.Label
    Private LAInfo3 As System.Windows.Forms.Label
    Private LAInfo4 As System.Windows.Forms.Label
    Private LAInfo5 As System.Windows.Forms.Label
    Private MMenuItemOpenFile As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemDataBase As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Despite its name, this field is a PrintDialog, not a SaveFileDialog.
    ''' </summary>
    Private SaveFileDlgCheck As System.Windows.Forms.PrintDialog
    Private PrintDoc As System.Drawing.Printing.PrintDocument
    Private MMenuItemSearch As System.Windows.Forms.ToolStripMenuItem
    Private TextBoxBeneficiary As System.Windows.Forms.TextBox
    Private LABeneficiary As System.Windows.Forms.Label
    Private CBCurrType As System.Windows.Forms.ComboBox
    Private NumCheqCountPrint As System.Windows.Forms.NumericUpDown
    Private LANumCheqCountPrint As System.Windows.Forms.Label
    Private LAFromNumCheqPrint As System.Windows.Forms.Label
    Private TextBoxToNumCheqPrint As System.Windows.Forms.TextBox
    Private LAToNumCheqPrint As System.Windows.Forms.Label
    Private PictureBoxAddCheque As System.Windows.Forms.PictureBox
    Private CMenuListBoxAcc As System.Windows.Forms.ContextMenuStrip
    Private CMenuItemDelAcc As System.Windows.Forms.ToolStripMenuItem
    Private CMenuItemDelAllAcc As System.Windows.Forms.ToolStripMenuItem
    Private CMenuItemClearOutpChq As System.Windows.Forms.ToolStripMenuItem
    Private CMenuItemDelOutpChq As System.Windows.Forms.ToolStripMenuItem
    Private CMenuItemPrintCheck As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Declared as a ToolStripSeparator, not a ContextMenuStrip.
    ''' </summary>
    Private CMenuListBoxCheqPrint As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Declared as a ToolStripSeparator, not a ContextMenuStrip.
    ''' </summary>
    Private CMenuListBoxPrint As System.Windows.Forms.ToolStripSeparator
    Private MMenuItemPrint As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private MMenuItemSave As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemExit As System.Windows.Forms.ToolStripMenuItem
    Private LAStatusBarReadyStatus As System.Windows.Forms.Label
    Private LATotalAllAmount As System.Windows.Forms.Label
    Private ListBoxAllDataChqPrint As System.Windows.Forms.ListBox
    Private StatusStripCheque As System.Windows.Forms.StatusStrip
    Private LABegin As System.Windows.Forms.ToolStripStatusLabel
    Private LACount As System.Windows.Forms.ToolStripStatusLabel
    Private LASumm As System.Windows.Forms.ToolStripStatusLabel
    Private LAEnd As System.Windows.Forms.ToolStripStatusLabel
    Private LCountAccount As System.Windows.Forms.ToolStripStatusLabel
    Private LBeginSumm As System.Windows.Forms.ToolStripStatusLabel
    Private LEndSumm As System.Windows.Forms.ToolStripStatusLabel
    Private LACountAll As System.Windows.Forms.ToolStripStatusLabel
    Private LASummAll As System.Windows.Forms.ToolStripStatusLabel
    Private LABeginSummAll As System.Windows.Forms.ToolStripStatusLabel
    Private LEndSummAll As System.Windows.Forms.ToolStripStatusLabel
    Private LACount1 As System.Windows.Forms.ToolStripStatusLabel
    Private LASumm1 As System.Windows.Forms.ToolStripStatusLabel
    Private LBilans As System.Windows.Forms.ToolStripStatusLabel
    Private LSumm As System.Windows.Forms.ToolStripStatusLabel
    Private LDate As System.Windows.Forms.ToolStripStatusLabel
    Private LACountAccAll As System.Windows.Forms.ToolStripStatusLabel
    Private LACountAcc As System.Windows.Forms.ToolStripStatusLabel
    Private ToolStripStatusLabelReady As System.Windows.Forms.ToolStripStatusLabel
    Private MMenuItemInfo As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemSMS As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemHelpContents As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemAbout As System.Windows.Forms.ToolStripMenuItem
    Private ButtonClear As System.Windows.Forms.Button
    Private ButtonSearch As System.Windows.Forms.Button
    Private TextBoxSearch As System.Windows.Forms.TextBox
    Private ListBoxSearch As System.Windows.Forms.ListBox
    Private GroupBoxPeriododfTime As System.Windows.Forms.GroupBox
    Private GBListBoxMark As System.Windows.Forms.GroupBox
    Private GroupBoxAccount As System.Windows.Forms.GroupBox
    Private GBListBoxSearch As System.Windows.Forms.GroupBox
    Private GBOptionSearch As System.Windows.Forms.GroupBox
    Private GBFirstDate As System.Windows.Forms.GroupBox
    Private MMenuItemAMCheck As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemADDAutomatically As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemADDManually As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemADDAMTimer As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread. The handler may use controls directly,
    ''' but the form stops responding while the handler runs.
    ''' </summary>
    Private timerADDAM As System.Windows.Forms.Timer
    Private MMenuItemAMInfo As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemADDAMClear As System.Windows.Forms.ToolStripMenuItem
    Private OpenDialogCheqBook As System.Windows.Forms.OpenFileDialog
    Private MMenuItemADDAMSettings As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemADDAMOFF As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemAMADDSettings As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemADDAMTimerOFF As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemDoc2Exl As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemVievInExcel As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemClearSearch As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemClearCurrInCome As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemAMClears As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemAMDelChq As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemDonates As System.Windows.Forms.ToolStripMenuItem
    Private ListBoxIncome As System.Windows.Forms.ListBox
    Private LADoc2exl As System.Windows.Forms.Label
    Private LAIncome As System.Windows.Forms.Label
    Private LADep As System.Windows.Forms.Label
    Private ListBoxDep As System.Windows.Forms.ListBox
    Private LABD As System.Windows.Forms.Label
    Private ListBoxBD As System.Windows.Forms.ListBox
    Private LASelectAcc As System.Windows.Forms.Label
    Private ListBoxMark As System.Windows.Forms.ListBox
    Private GBListBoxBD As System.Windows.Forms.GroupBox
    Private TextBoxSelectAcc As System.Windows.Forms.TextBox
    Private CMenuGBListBoxBDCollapsed As System.Windows.Forms.ContextMenuStrip
    Private CMenuItemBDClear As System.Windows.Forms.ToolStripMenuItem
    Private CMenuGBListBoxBDExpanded As System.Windows.Forms.ContextMenuStrip
    Private CMenuItemBDAddAll As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemDep As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Ticks on the UI thread in the same way as timerADDAM.
    ''' </summary>
    Private timerAMTimer As System.Windows.Forms.Timer
    Private ToolStripMenuItemDepAddManually As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripStatusLabelHelp As System.Windows.Forms.ToolStripStatusLabel
    Private ToolStripStatusLabelInDep As System.Windows.Forms.ToolStripStatusLabel
    Private MMenuItemVievReports As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemImportReports As System.Windows.Forms.ToolStripMenuItem
    Private ListBoxReports As System.Windows.Forms.ListBox
    Private LAReports As System.Windows.Forms.Label
    Private MMenuItemRecreatedIN As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemRecreatedOUT As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemClearReports As System.Windows.Forms.ToolStripMenuItem
    Private MMenuItemGroupChq As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private MMenuItemAlgo As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Private ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Ticks on the UI thread in the same way as timerADDAM.
    ''' </summary>
    Private ClearAllDateCheck As System.Windows.Forms.Timer

#Region "Variables"
    Private currency As New net.webservicex.CurrencyConvertor()
    Private valuta As String
    Private Number1 As Double
    Private Number2 As Double
    Private Result As String
    ''' <summary>
    ''' A single WebClient instance runs one request at a time. If another call starts while one is
    ''' still in progress, WebClient throws NotSupportedException.
    ''' </summary>
    Private httpClient As New System.Net.WebClient()
    ''' <summary>
    ''' These initializers read the ModuleData values once, when each form is constructed. If
    ''' ModuleData is reassigned afterwards, these fields keep the values they read at construction.
    ''' </summary>
    Private UpdateFirst As String = ModuleData.UpdateFirstNew
    Private UpdateSecond As String = ModuleData.UpdateSecondNew
    Private UpdateThird As String = ModuleData.UpdateThirdNew
    Private FA01 As String = ""
    Private backup As Boolean = False
    Private WriteDB As Boolean = False
    Private ReadDB As String = ModuleData.ReadDBNew
    Private ReadDBstop As String = ModuleData.StoreDBNew
    Private tbl01 As String = ModuleData.tbl01New
    Private tbl02 As String = ModuleData.tbl02New
    ''' <summary>
    ''' Unlike the other table fields, this one is typed Object, so its members are resolved when
    ''' the program runs rather than when it compiles.
    ''' </summary>
    Private tbl03 As Object = ModuleData.tbl03New
    Private tbl04 As String = ModuleData.tbl04New
    Private tbl05 As String = ModuleData.tbl05New
    Private tbl06 As String = ModuleData.tbl06New
    ''' <summary>
    ''' Starts as Nothing, unlike FA01, which starts as an empty string. Any check on it has to
    ''' handle Nothing as well as empty.
    ''' </summary>
    Private fromDB As String = Nothing
#End Region
    Public Info As String = ""
    ''' <summary>
    ''' Starts as Nothing and stays so until assigned.
    ''' </summary>
    Public RichiesteCaricate As DataTable
    Public ds01 As New DataSet
    Private dsImportato As New DataSet
    Public dsCHECK As New DataSet
    Public dsCHECKbk As New DataSet
    Public dsPRINT As New DataSet
    Public dsPRINT0 As New DataSet
    Public dsPRINT000 As New DataSet
    Public dsPRINT02 As New DataSet
    Public dsSearchdata0 As New DataSet

    ''' <summary>
    ''' Starts as Nothing and stays so until assigned.
    ''' </summary>
    Private dtINCOMECHIUSURE As DataTable

    Public dsDep As New DataSet

    ''' <summary>
    ''' The adapters start as Nothing and must be created before Fill or Update is called on them.
    ''' </summary>
    Public adp01 As OleDbDataAdapter
    Public DV01 As New DataSet
    Public adp02 As OleDbDataAdapter
    Public DV02 As New DataSet
    Public adp03 As OleDbDataAdapter
    Public PercorsoExcel As String
    Public adp04 As OleDbDataAdapter
    Private adp05 As OleDbDataAdapter
    Public adp06 As OleDbDataAdapter
    Public adp07 As OleDbDataAdapter
    Public adp08 As OleDbDataAdapter
    Public adp09 As OleDbDataAdapter
    Public adp10 As OleDbDataAdapter
    Public adp11 As OleDbDataAdapter
    Public adp12 As OleDbDataAdapter
    ''' <summary>
    ''' The connection is created without a connection string. ConnectionString must be set before
    ''' Open is called, or OleDbConnection throws InvalidOperationException.
    ''' </summary>
    Public MyConnection As OleDbConnection = New OleDbConnection
    Public MyConnectionString As String
    Private Conninsert As String
    Private VerifyPMNBL As Boolean = False
    Public DataPath As String = ModuleData.DataPathNew
    ''' <summary>
    ''' Defaults to a dollar sign until it is assigned.
    ''' </summary>
    Public CurrencySymbol As String = "$"
    Private FileReader As System.IO.StreamReader

    ''' <summary>
    ''' Each gr04 array is declared with an upper bound of 7, so it holds 8 Doubles at indices 0 to
    ''' 7. A loop that runs to 8, or that uses Length as its last index, goes past the end.
    ''' </summary>
    Public gr04r1(7) As Double
    Public gr04r2(7) As Double
    Public gr04r3(7) As Double
    Public gr04r4(7) As Double
    Public gr04r5(7) As Double
    Public gr04r6(7) As Double
    Public gr04r7(7) As Double
    Public retrnw As Boolean = True
    Public gr04r8(7) As Double

#Region "Booleans"
    Private ExpG As Integer = 0
    Private Ctrll As Integer = 0
    Private Counter77 As Boolean
    Public Disable As Boolean = False
    Private rc As Integer = 0
    Private BKviewed As Boolean = False
    Private Search As Boolean = False
    Public BKVIEWED0 As Boolean = False
    Public bhv As Boolean = False
#End Region

#Region "Integers"
    Public CountRichiesti As Integer = 0

    ''' <summary>
    ''' These counters and sums are Int32. A total must stay within -2,147,483,648 to 2,147,483,647,
    ''' and a value carrying fractional cents cannot be held here without being converted to an
    ''' Integer.
    ''' </summary>
    Private TotalIncome As Integer = 0
    Private CountIncome As Integer = 0
    Private SummaIncome As Integer = 0

    Private TotalInTimeLab As Integer = 0
    Private CountInTimeLab As Integer = 0
    Private SummaInTimeLab As Integer = 0

    Private TotalOutTimeLab As Integer = 0
    Private CountOutTimeLab As Integer = 0
#End Region

    Private BlkEvntInSrch0 As Boolean = False
    Private BlkEvntInSrch As Boolean = False
    Private BlkEvntInSrchClrA As Boolean = False
    Private BlkEvntInSrchClrN As Boolean = False
    Private OFFAMTimer As Boolean = False
    Private OFFAMClear As Boolean = False

    ''' <summary>
    ''' Field initializers run before this body. That means the connection, the WebClient, the proxy
    ''' and the ModuleData copies already exist here, but the controls do not exist until
    ''' InitializeComponent returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base Form is disposed even if disposing the designer components
        ' throws.
        Try
            ' Only the managed components are released, and only when called with disposing True.
            ' On the finalizer path, other managed objects must not be touched. components stays
            ' Nothing if the designer never created it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
