' Stand-in for the Crystal Reports Windows Forms viewer. Setting ReportSource shows the report's
' name and, in a read-only grid, the rows of the table that the report received.
Namespace CrystalDecisions.Windows.Forms

    Public Enum ToolPanelViewType
        None
        GroupTree
        ParameterPanel
    End Enum

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly title As New Label
        Private ReadOnly grid As New DataGridView
        Private source As Object

        ''' <summary>
        ''' These four properties only store what they are given here, while the real viewer uses
        ''' them to set up its toolbar and side panel.
        ''' </summary>
        Public Property ActiveViewIndex() As Integer
        Public Property ShowGroupTreeButton() As Boolean = True
        Public Property ToolPanelView() As ToolPanelViewType
        Public Property ToolPanelWidth() As Integer

        Public Sub New()
            grid.Dock = DockStyle.Fill
            grid.ReadOnly = True
            grid.AllowUserToAddRows = False
            grid.AllowUserToDeleteRows = False
            title.Dock = DockStyle.Top
            Controls.Add(grid)
            Controls.Add(title)
        End Sub

        Public Property ReportSource() As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                Dim report As CrystalDecisions.CrystalReports.Engine.ReportClass = TryCast(value, CrystalDecisions.CrystalReports.Engine.ReportClass)
                title.Text = If(report Is Nothing, String.Empty, report.ResourceName)
                Dim document As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(value, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                grid.DataSource = If(document Is Nothing, Nothing, document.DataSource)
            End Set
        End Property
    End Class

End Namespace
