' Wraps the embedded Crystal Reports layout CanvassReportByCanvasser.rpt as a typed report and
' pairs it with a factory component that supports caching. CanvassReportByCanvasser gives the
' ReportClass base the resource names it loads the layout from, and it exposes each layout section
' by its position in ReportDefinition.Sections. CachedCanvassReportByCanvasser implements
' ICachedReport, so a report source can get a new report from CreateReport; the component's own
' Site is copied onto each report. Every property setter ignores the assigned value, so names,
' cache flags and timeout stay fixed at run time.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

Public Class CanvassReportByCanvasser
    Inherits ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' This is the short name of the embedded .rpt, and FullResourceName adds the Reports prefix.
    ''' Both must match how the layout is embedded, or the base class cannot find it.
    ''' </summary>
    Public Overrides Property ResourceName As String
        Get
            Return "CanvassReportByCanvasser.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The getter always returns True, and assigning a value has no effect.
    ''' </summary>
    Public Overrides Property NewGenerator As Boolean
        Get
            Return true
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName As String
        Get
            Return "Reports.CanvassReportByCanvasser.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are fetched by position, not by name: Section1 is index 0 and Section5 is
            ' index 6. Adding, removing or reordering sections in the .rpt therefore changes which
            ' Section each property returns.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section2 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupHeaderSection1 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The group header at index 2 and the group footer at index 4 enclose Section3 at
            ' index 3.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupFooterSection1 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property
End Class


<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
Public Class CachedCanvassReportByCanvasser
    Inherits System.ComponentModel.Component
    Implements ICachedReport


    Public Overridable Property IsCacheable As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' This is fixed at False, so database logon info is not shared through this cached report.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' The timeout comes from the library default constant rather than from a value set for
            ' this report.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Each call builds a new report and gives it this component's Site, so the report shares the
    ''' component's container. If the component has no site, the report's Site is Nothing.
    ''' </summary>
    Public Overridable Function CreateReport As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As CanvassReportByCanvasser = New CanvassReportByCanvasser()
        rpt.Site = Me.Site
        Return rpt
    End Function


    ''' <summary>
    ''' Returning Nothing supplies no custom key, so nothing taken from the request is added to the
    ''' cache key here.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Return Nothing
    End Function

End Class
