' Defines a Crystal Reports report class tied to the embedded Labels2Across layout, and a
' cacheable component that builds it. Labels2Across gives the ReportClass base the resource names
' it uses to find the report definition. It also exposes the layout's eleven sections by fixed
' position in ReportDefinition.Sections. CachedLabels2Across implements ICachedReport with fixed
' answers, and its CreateReport returns a new Labels2Across that carries the component's Site.
' Every property setter in both classes discards its value.
Option Strict On
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel


''' <summary>
''' Each section property below depends on the section order of the embedded layout. If sections are
''' added, removed or reordered in the report file, these indexes must change too, or they will
''' return the wrong section or go out of range.
''' </summary>
Public Class Labels2Across
    Inherits ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "Labels2Across.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The Reports prefix plus the file name must match the manifest name of the embedded resource
    ''' for the base class to locate the layout.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Reports.Labels2Across.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Browsable(false) hides these accessors from the property grid, and Hidden keeps the designer
    ''' from writing them into generated code. Each one reads the live section on every call.
    ''' </summary>
    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Indexes 2 through 8 hold seven detail sections in a row, so DetailSectionN sits at
            ' index N + 1; for example, DetailSection7 is at index 8.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The report footer is at index 9, ahead of the page footer at 10, while the headers
            ' above run report header at 0, then page header at 1.
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property
End Class

<Global.System.Drawing.ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedLabels2Across
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' This property and the next two return fixed values and ignore writes: always cacheable,
    ''' logon information not shared, and the library's default timeout.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' Each call builds a new report and copies this component's Site onto it, so the report shares
    ''' the component's container and services.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim Report As Labels2Across = New Labels2Across
        Report.Site = Me.Site
        Return Report
    End Function

    ''' <summary>
    ''' Returns Nothing for every request, so no custom cache key is supplied and the request
    ''' context is never read.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Return Nothing
    End Function
End Class
