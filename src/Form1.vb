' Holds the main form's state: a currency-conversion web service proxy and a WebClient created
' with each instance, plus mode flags, counters and DataTables kept as fields so every member of
' this partial class can reach them. The constructor builds the controls before binding them, and
' disposal releases the designer's components before the base form.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Variables"
    Friend CurrencyService As New net.webservicex.CurrencyConvertor()
    Private valuta As String
    Private Number1 As Double
    Private Number2 As Double
    Private Result As String
    Private httpClient As New System.Net.WebClient()
    Private FA01 As String = ""
    Private backup As Boolean = False
    Private WriteDB As Boolean = False
    Private fromDB As String = Nothing
#End Region
    Public Info As String = ""
    Public RichiesteCaricate As DataTable

    Private dtINCOMECHIUSURE As DataTable


    Public PercorsoExcel As String
    Public MyConnectionString As String
    Private Conninsert As String
    Private VerifyPMNBL As Boolean = False
    Public CurrencySymbol As String = "$"
    Private FileReader As System.IO.StreamReader

    Public Yes_No As Boolean = True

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
    ''' With Visual Basic's default checked arithmetic, a total going past 2,147,483,647 raises
    ''' OverflowException instead of wrapping around.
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
    ''' and the DataSets already exist here, but the controls do not exist until
    ''' InitializeComponent returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent so that the controls already exist when it is called.
        BindComponents()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is Nothing when the designer added no container-owned parts, and it is
            ' released only on an explicit Dispose (disposing True), never from the finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form still releases its handle and controls even if
            ' components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
