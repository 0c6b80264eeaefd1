Option Strict On
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper over the Customers Second Pickup.rpt layout, loaded from the embedded resource named below.
''' </summary>
Public Class Customers_Second_Pickup
    Inherits ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "Customers Second Pickup.rpt"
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

    Public Overrides Property FullResourceName() As String
        Get
            Return "Reports.Customers Second Pickup.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
