' Wraps the embedded layout "Customers First Pickup.rpt" as a typed Crystal report and adds a
' component that produces cacheable instances of it. Customers_First_Pickup tells the ReportClass
' base which resource to load and exposes nine sections by position. The report header and page
' header come first, then two nested groups around the detail section, then the report footer and
' page footer. CachedCustomers_First_Pickup creates the report through ICachedReport.CreateReport
' and reports fixed cache settings; the setters on both classes ignore assigned values.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

Public Class Customers_First_Pickup
    Inherits ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName As String
        Get
            ' The resource name contains spaces while the class name uses underscores. The string
            ' must match the embedded file name exactly, spaces included.
            Return "Customers First Pickup.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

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
            ' The full name is the short name with the Reports prefix, so a rename of the .rpt
            ' must update both strings.
            Return "Reports.Customers First Pickup.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection1 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Indices run 0 to 8 in collection order. Changing the sections in the .rpt layout
            ' changes what each of these properties returns.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection1 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupHeaderSection3 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Group 3 is the outer group: its header is at index 2 and its footer at index 6,
            ' enclosing group 4 at indices 3 and 5.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupHeaderSection4 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection1 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The detail section sits at index 4, inside both group headers (indices 2 and 3) and
            ' before both group footers (indices 5 and 6).
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupFooterSection4 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupFooterSection3 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection1 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection1 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The page footer is last at index 8, after the report footer at index 7.
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property
End Class


''' <summary>
''' This component is what a cached report source holds; the report itself is created only when
''' CreateReport is called.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
Public Class CachedCustomers_First_Pickup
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
            ' Always False, so database logon info is not shared for this report.
            Return false
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' The shared library default timeout is used, and the setter discards any other value.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    Public Overridable Function CreateReport As ReportDocument Implements ICachedReport.CreateReport
        ' A new report is built on each call and given this component's Site; the Site is Nothing
        ' when the component has no site.
        Dim rpt As Customers_First_Pickup = New Customers_First_Pickup()
        rpt.Site = Me.Site
        Return rpt
    End Function


    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Returning Nothing gives no custom cache key, so request details do not influence caching
        ' here.
        Return Nothing
    End Function

End Class
