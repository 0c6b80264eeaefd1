' Stand-in for the Crystal Reports engine, which no package registry serves. It holds only the
' members that the Reports program uses: a report keeps the table handed to SetDataSource, and the
' viewer in Viewer.vb shows it. No .rpt layout is read or rendered.
Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Friend DataSource As DataTable

        Public Sub SetDataSource(ByVal dataTable As DataTable)
            DataSource = dataTable
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument

        Private ReadOnly definition As New ReportDefinition

        Public Overridable Property ResourceName() As String
        Public Overridable Property NewGenerator() As Boolean
        Public Overridable Property FullResourceName() As String

        Public ReadOnly Property ReportDefinition() As ReportDefinition
            Get
                Return definition
            End Get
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

    Public Class Sections
        Private ReadOnly items As New System.Collections.Generic.List(Of Section)

        Default Public ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                ' This stub accepts any non-negative index and creates blank sections on read. The
                ' library indexes only the sections the loaded layout defines.
                While items.Count <= index
                    items.Add(New Section)
                End While
                Return items(index)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Empty here, whereas the library's Section exposes its name, its format settings and its
    ''' report objects.
    ''' </summary>
    Public Class Section
    End Class

End Namespace

Namespace CrystalDecisions.ReportSource

    Public Interface ICachedReport
        Property IsCacheable() As Boolean
        Property ShareDBLogonInfo() As Boolean
        Property CacheTimeOut() As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public NotInheritable Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(6)
    End Class

End Namespace

Namespace CrystalDecisions.Shared

    Public Class RequestContext
    End Class

    Public Class ExportOptions
    End Class

End Namespace
