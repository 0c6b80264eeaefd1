' Wraps the embedded layout CanvassReportByScheme.rpt as a typed Crystal report and adds a
' companion component for cached report sources. CanvassReportByScheme fixes the names the
' ReportClass base loads from and maps each section property to a fixed index in
' ReportDefinition.Sections. CachedCanvassReportByScheme answers ICachedReport's questions with
' constants and builds the report on request through CreateReport. The setters discard assigned
' values, so none of these settings can be changed by callers.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

Public Class CanvassReportByScheme
    Inherits ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' This name, and the Reports-prefixed FullResourceName below, must match the embedded .rpt so
    ''' the base class can locate the layout.
    ''' </summary>
    Public Overrides Property ResourceName As String
        Get
            Return "CanvassReportByScheme.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator As Boolean
        Get
            ' The getter always returns True, and the setter discards any value.
            Return true
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName As String
        Get
            Return "Reports.CanvassReportByScheme.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Each property reads a fixed slot, from index 0 for Section1 to index 6 for Section5.
            ' Changing the section layout in the .rpt shifts which Section each property returns.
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
            ' Indices 2 and 4 hold the group header and group footer, with Section3 at index 3
            ' between them.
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


''' <summary>
''' This component is hosted by the report-source machinery; it reports that it can be cached and
''' creates the typed report when one is needed.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
Public Class CachedCanvassReportByScheme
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

    Public Overridable Property ShareDBLogonInfo As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' Fixed at False: this report does not share database logon info with other cached
            ' reports.
            Return false
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' The library's default timeout constant is used, and assigning a different TimeSpan
            ' has no effect.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    Public Overridable Function CreateReport As ReportDocument Implements ICachedReport.CreateReport
        ' A separate report instance is returned on every call. Copying Site passes on this
        ' component's container, or Nothing if the component has no site.
        Dim rpt As CanvassReportByScheme = New CanvassReportByScheme()
        rpt.Site = Me.Site
        Return rpt
    End Function


    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' No custom cache key is built, so request details do not change the key.
        Return Nothing
    End Function

End Class
