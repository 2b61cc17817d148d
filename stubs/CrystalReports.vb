' Stand-in for the Crystal Reports runtime (CrystalDecisions.*), which can't be had here. It
' declares only the members the program calls. There is no report engine and no .rpt file:
' ResourceName only names the report, and CrystalReportViewer shows the data table handed to the
' report's SetDataSource in a DataGridView docked in the viewer.
' It is compiled into the program (<Compile Include="..\stubs\CrystalReports.vb" />), hence the
' Global namespaces.

Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Data
Imports System.Windows.Forms

Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private ReadOnly definition As New ReportDefinition
        Private table As DataTable

        Public ReadOnly Property ReportDefinition() As ReportDefinition
            Get
                Return definition
            End Get
        End Property

        Public Sub SetDataSource(ByVal dataTable As DataTable)
            table = dataTable
        End Sub

        ' What the viewer shows: the table given to SetDataSource, or Nothing.
        Friend ReadOnly Property DataTable() As DataTable
            Get
                Return table
            End Get
        End Property
    End Class

    Public Class ReportClass
        Inherits ReportDocument

        Private name As String = ""

        Public Sub New()
        End Sub

        Public Overridable Property ResourceName() As String
            Get
                Return name
            End Get
            Set(ByVal value As String)
                name = value
            End Set
        End Property
    End Class

    Public Class ReportDefinition
        Private ReadOnly list As New Sections

        Public ReadOnly Property Sections() As Sections
            Get
                Return list
            End Get
        End Property
    End Class

    ' Five bands, as the generated SectionN properties expect: report header, page header,
    ' details, report footer, page footer.
    Public Class Sections
        Private ReadOnly items() As Section = {New Section, New Section, New Section, New Section, New Section}

        Default Public ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                Return items(index)
            End Get
        End Property
    End Class

    Public Class Section
        Friend Sub New()
        End Sub
    End Class

End Namespace

Namespace Global.CrystalDecisions.Shared

    Public Class RequestContext
    End Class

    Public Class ExportOptions
    End Class

End Namespace

Namespace Global.CrystalDecisions.ReportSource

    Public Interface ICachedReport
        Property IsCacheable() As Boolean
        Property ShareDBLogonInfo() As Boolean
        Property CacheTimeOut() As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public NotInheritable Class CachedReportConstants
        ' Nothing here caches reports; this value is only handed back.
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(6)

        Private Sub New()
        End Sub
    End Class

End Namespace

Namespace Global.CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly grid As New DataGridView
        Private source As Object

        Public Sub New()
            grid.Dock = DockStyle.Fill
            grid.ReadOnly = True
            grid.AllowUserToAddRows = False
            grid.AllowUserToDeleteRows = False
            Controls.Add(grid)
        End Sub

        Public Property ActiveViewIndex() As Integer
        Public Property DisplayGroupTree() As Boolean
        Public Property SelectionFormula() As String = ""
        Public Property ViewTimeSelectionFormula() As String = ""

        ' A report (ReportDocument) whose data table is shown; anything else shows nothing.
        Public Property ReportSource() As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(value, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                If report Is Nothing Then
                    grid.DataSource = Nothing
                Else
                    grid.DataSource = report.DataTable
                End If
            End Set
        End Property
    End Class

End Namespace
