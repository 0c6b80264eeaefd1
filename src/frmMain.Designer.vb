<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents CrystalReportViewer As CrystalDecisions.Windows.Forms.CrystalReportViewer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.CrystalReportViewer = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuReports = New System.Windows.Forms.MenuItem
        Me.mnuAgents = New System.Windows.Forms.MenuItem
        Me.mnuRounds = New System.Windows.Forms.MenuItem
        Me.mnuWinners = New System.Windows.Forms.MenuItem
        Me.mnuSep1 = New System.Windows.Forms.MenuItem
        Me.mnuCanvas = New System.Windows.Forms.MenuItem
        Me.mnuCanvassByCanvasser = New System.Windows.Forms.MenuItem
        Me.mnuCanvassByScheme = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuCanvassByDate = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuWeeklySummaryReport = New System.Windows.Forms.MenuItem
        Me.mnuWeeklySummaryReportScheme = New System.Windows.Forms.MenuItem
        Me.mnuWeeklySummaryReportSchemeByMonth = New System.Windows.Forms.MenuItem
        Me.mnuWeeklySummaryReportSchemeByWeek = New System.Windows.Forms.MenuItem
        Me.mnuWeeklySummaryReportSchemeSO = New System.Windows.Forms.MenuItem
        Me.mnuWeeklySummaryReportAgent = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuProgressReport = New System.Windows.Forms.MenuItem
        Me.mnuProgressReportCompanyTotals = New System.Windows.Forms.MenuItem
        Me.mnuProgressReportCompanyTotalsAllPickup = New System.Windows.Forms.MenuItem
        Me.mnuProgressReportCompanyTotalsNormalPickup = New System.Windows.Forms.MenuItem
        Me.mnuProgressReportCompanyTotalsFirstPickup = New System.Windows.Forms.MenuItem
        Me.mnuProgressReportCompanyTotalsSecondPickup = New System.Windows.Forms.MenuItem
        Me.mnuProgressReportCompanyTotalsFirstSecondPickup = New System.Windows.Forms.MenuItem
        Me.mnuProgressReportMonthlyProgress = New System.Windows.Forms.MenuItem
        Me.mnuProgressReportMonthlyProgressAllPickup = New System.Windows.Forms.MenuItem
        Me.mnuProgressReportMonthlyProgressNormalPickup = New System.Windows.Forms.MenuItem
        Me.mnuProgressReportMonthlyProgressFirstPickup = New System.Windows.Forms.MenuItem
        Me.mnuProgressReportMonthlyProgressSecondPickup = New System.Windows.Forms.MenuItem
        Me.mnuProgressReportMonthlyProgressFirstSecondPickup = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.mnuCustomers = New System.Windows.Forms.MenuItem
        Me.mnuSep2 = New System.Windows.Forms.MenuItem
        Me.mnuLabels = New System.Windows.Forms.MenuItem
        Me.mnuLabels2Across = New System.Windows.Forms.MenuItem
        Me.mnuLabels3Across = New System.Windows.Forms.MenuItem
        Me.mnuSep3 = New System.Windows.Forms.MenuItem
        Me.mnuEnvelopes = New System.Windows.Forms.MenuItem
        Me.mnuDataSource = New System.Windows.Forms.MenuItem
        Me.mnuDSLabels = New System.Windows.Forms.MenuItem
        Me.mnuSep4 = New System.Windows.Forms.MenuItem
        Me.mnuDSNews = New System.Windows.Forms.MenuItem
        Me.mnuDSAdverts = New System.Windows.Forms.MenuItem
        Me.mnuWelcomeLetter = New System.Windows.Forms.MenuItem
        Me.mnuWelcomeLetterAll = New System.Windows.Forms.MenuItem
        Me.mnuWelcomeLetterByDate = New System.Windows.Forms.MenuItem
        Me.mnuIMail = New System.Windows.Forms.MenuItem
        Me.mnuIMailAll = New System.Windows.Forms.MenuItem
        Me.mnuIMailPostal = New System.Windows.Forms.MenuItem
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.SuspendLayout()
        '
        'CrystalReportViewer
        '
        Me.CrystalReportViewer.ActiveViewIndex = -1
        Me.CrystalReportViewer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CrystalReportViewer.Cursor = System.Windows.Forms.Cursors.Default
        Me.CrystalReportViewer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CrystalReportViewer.Location = New System.Drawing.Point(0, 0)
        Me.CrystalReportViewer.Name = "CrystalReportViewer"
        Me.CrystalReportViewer.Padding = New System.Windows.Forms.Padding(2)
        Me.CrystalReportViewer.ShowGroupTreeButton = False
        Me.CrystalReportViewer.Size = New System.Drawing.Size(1018, 715)
        Me.CrystalReportViewer.TabIndex = 0
        Me.CrystalReportViewer.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        Me.CrystalReportViewer.ToolPanelWidth = 202
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExit, Me.mnuReports, Me.mnuDataSource})
        '
        'mnuExit
        '
        Me.mnuExit.Index = 0
        Me.mnuExit.Text = "E&xit"
        '
        'mnuReports
        '
        Me.mnuReports.Index = 1
        Me.mnuReports.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAgents, Me.mnuRounds, Me.mnuWinners, Me.mnuSep1, Me.mnuCanvas, Me.MenuItem1, Me.mnuWeeklySummaryReport, Me.MenuItem2, Me.mnuProgressReport, Me.MenuItem5, Me.mnuCustomers, Me.mnuSep2, Me.mnuLabels, Me.mnuSep3, Me.mnuEnvelopes})
        Me.mnuReports.Text = "Reports"
        '
        'mnuAgents
        '
        Me.mnuAgents.Index = 0
        Me.mnuAgents.Text = "Agents Report"
        '
        'mnuRounds
        '
        Me.mnuRounds.Index = 1
        Me.mnuRounds.Text = "Rounds Report"
        '
        'mnuWinners
        '
        Me.mnuWinners.Index = 2
        Me.mnuWinners.Text = "Winners Report"
        '
        'mnuSep1
        '
        Me.mnuSep1.Index = 3
        Me.mnuSep1.Text = "-"
        '
        'mnuCanvas
        '
        Me.mnuCanvas.Index = 4
        Me.mnuCanvas.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCanvassByCanvasser, Me.mnuCanvassByScheme, Me.MenuItem3, Me.mnuCanvassByDate})
        Me.mnuCanvas.Text = "Canvass Report"
        '
        'mnuCanvassByCanvasser
        '
        Me.mnuCanvassByCanvasser.Index = 0
        Me.mnuCanvassByCanvasser.Text = "By Canvasser"
        '
        'mnuCanvassByScheme
        '
        Me.mnuCanvassByScheme.Index = 1
        Me.mnuCanvassByScheme.Text = "By Scheme"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "-"
        '
        'mnuCanvassByDate
        '
        Me.mnuCanvassByDate.Index = 3
        Me.mnuCanvassByDate.Text = "By Date"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 5
        Me.MenuItem1.Text = "-"
        '
        'mnuWeeklySummaryReport
        '
        Me.mnuWeeklySummaryReport.Index = 6
        Me.mnuWeeklySummaryReport.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuWeeklySummaryReportScheme, Me.mnuWeeklySummaryReportAgent})
        Me.mnuWeeklySummaryReport.Text = "Summary Report"
        '
        'mnuWeeklySummaryReportScheme
        '
        Me.mnuWeeklySummaryReportScheme.Index = 0
        Me.mnuWeeklySummaryReportScheme.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuWeeklySummaryReportSchemeByMonth, Me.mnuWeeklySummaryReportSchemeByWeek, Me.mnuWeeklySummaryReportSchemeSO})
        Me.mnuWeeklySummaryReportScheme.Text = "Scheme Summary"
        '
        'mnuWeeklySummaryReportSchemeByMonth
        '
        Me.mnuWeeklySummaryReportSchemeByMonth.Index = 0
        Me.mnuWeeklySummaryReportSchemeByMonth.Text = "By Month"
        '
        'mnuWeeklySummaryReportSchemeByWeek
        '
        Me.mnuWeeklySummaryReportSchemeByWeek.Index = 1
        Me.mnuWeeklySummaryReportSchemeByWeek.Text = "By Week"
        '
        'mnuWeeklySummaryReportSchemeSO
        '
        Me.mnuWeeklySummaryReportSchemeSO.Index = 2
        Me.mnuWeeklySummaryReportSchemeSO.Text = "Standing Orders"
        '
        'mnuWeeklySummaryReportAgent
        '
        Me.mnuWeeklySummaryReportAgent.Index = 1
        Me.mnuWeeklySummaryReportAgent.Text = "Agent Summary"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 7
        Me.MenuItem2.Text = "-"
        '
        'mnuProgressReport
        '
        Me.mnuProgressReport.Index = 8
        Me.mnuProgressReport.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuProgressReportCompanyTotals, Me.mnuProgressReportMonthlyProgress})
        Me.mnuProgressReport.Text = "Progress Report"
        '
        'mnuProgressReportCompanyTotals
        '
        Me.mnuProgressReportCompanyTotals.Index = 0
        Me.mnuProgressReportCompanyTotals.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuProgressReportCompanyTotalsAllPickup, Me.mnuProgressReportCompanyTotalsNormalPickup, Me.mnuProgressReportCompanyTotalsFirstPickup, Me.mnuProgressReportCompanyTotalsSecondPickup, Me.mnuProgressReportCompanyTotalsFirstSecondPickup})
        Me.mnuProgressReportCompanyTotals.Text = "Company Totals"
        '
        'mnuProgressReportCompanyTotalsAllPickup
        '
        Me.mnuProgressReportCompanyTotalsAllPickup.Index = 0
        Me.mnuProgressReportCompanyTotalsAllPickup.Text = "All Pickup"
        '
        'mnuProgressReportCompanyTotalsNormalPickup
        '
        Me.mnuProgressReportCompanyTotalsNormalPickup.Index = 1
        Me.mnuProgressReportCompanyTotalsNormalPickup.Text = "Normal Pickup"
        '
        'mnuProgressReportCompanyTotalsFirstPickup
        '
        Me.mnuProgressReportCompanyTotalsFirstPickup.Index = 2
        Me.mnuProgressReportCompanyTotalsFirstPickup.Text = "First Pickup"
        '
        'mnuProgressReportCompanyTotalsSecondPickup
        '
        Me.mnuProgressReportCompanyTotalsSecondPickup.Index = 3
        Me.mnuProgressReportCompanyTotalsSecondPickup.Text = "Second Pickup"
        '
        'mnuProgressReportCompanyTotalsFirstSecondPickup
        '
        Me.mnuProgressReportCompanyTotalsFirstSecondPickup.Index = 4
        Me.mnuProgressReportCompanyTotalsFirstSecondPickup.Text = "First && Second Pickup"
        '
        'mnuProgressReportMonthlyProgress
        '
        Me.mnuProgressReportMonthlyProgress.Index = 1
        Me.mnuProgressReportMonthlyProgress.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuProgressReportMonthlyProgressAllPickup, Me.mnuProgressReportMonthlyProgressNormalPickup, Me.mnuProgressReportMonthlyProgressFirstPickup, Me.mnuProgressReportMonthlyProgressSecondPickup, Me.mnuProgressReportMonthlyProgressFirstSecondPickup})
        Me.mnuProgressReportMonthlyProgress.Text = "Monthly Progress"
        '
        'mnuProgressReportMonthlyProgressAllPickup
        '
        Me.mnuProgressReportMonthlyProgressAllPickup.Index = 0
        Me.mnuProgressReportMonthlyProgressAllPickup.Text = "All Pickup"
        '
        'mnuProgressReportMonthlyProgressNormalPickup
        '
        Me.mnuProgressReportMonthlyProgressNormalPickup.Index = 1
        Me.mnuProgressReportMonthlyProgressNormalPickup.Text = "Normal Pickup"
        '
        'mnuProgressReportMonthlyProgressFirstPickup
        '
        Me.mnuProgressReportMonthlyProgressFirstPickup.Index = 2
        Me.mnuProgressReportMonthlyProgressFirstPickup.Text = "First Pickup"
        '
        'mnuProgressReportMonthlyProgressSecondPickup
        '
        Me.mnuProgressReportMonthlyProgressSecondPickup.Index = 3
        Me.mnuProgressReportMonthlyProgressSecondPickup.Text = "Second Pickup"
        '
        'mnuProgressReportMonthlyProgressFirstSecondPickup
        '
        Me.mnuProgressReportMonthlyProgressFirstSecondPickup.Index = 4
        Me.mnuProgressReportMonthlyProgressFirstSecondPickup.Text = "First && Second Pickup"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 9
        Me.MenuItem5.Text = "-"
        '
        'mnuCustomers
        '
        Me.mnuCustomers.Index = 10
        Me.mnuCustomers.Text = "Customers"
        '
        'mnuSep2
        '
        Me.mnuSep2.Index = 11
        Me.mnuSep2.Text = "-"
        '
        'mnuLabels
        '
        Me.mnuLabels.Index = 12
        Me.mnuLabels.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuLabels2Across, Me.mnuLabels3Across})
        Me.mnuLabels.Text = "Labels"
        '
        'mnuLabels2Across
        '
        Me.mnuLabels2Across.Index = 0
        Me.mnuLabels2Across.Text = "Avery L7160"
        '
        'mnuLabels3Across
        '
        Me.mnuLabels3Across.Index = 1
        Me.mnuLabels3Across.Text = "Avery L7163"
        '
        'mnuSep3
        '
        Me.mnuSep3.Index = 13
        Me.mnuSep3.Text = "-"
        '
        'mnuEnvelopes
        '
        Me.mnuEnvelopes.Index = 14
        Me.mnuEnvelopes.Text = "Envelopes"
        '
        'mnuDataSource
        '
        Me.mnuDataSource.Enabled = False
        Me.mnuDataSource.Index = 2
        Me.mnuDataSource.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDSLabels, Me.mnuSep4, Me.mnuDSNews, Me.mnuDSAdverts, Me.mnuWelcomeLetter, Me.mnuIMail})
        Me.mnuDataSource.Text = "Data Source"
        '
        'mnuDSLabels
        '
        Me.mnuDSLabels.Index = 0
        Me.mnuDSLabels.Text = "Labels"
        '
        'mnuSep4
        '
        Me.mnuSep4.Index = 1
        Me.mnuSep4.Text = "-"
        '
        'mnuDSNews
        '
        Me.mnuDSNews.Index = 2
        Me.mnuDSNews.Text = "News"
        '
        'mnuDSAdverts
        '
        Me.mnuDSAdverts.Index = 3
        Me.mnuDSAdverts.Text = "Adverts"
        '
        'mnuWelcomeLetter
        '
        Me.mnuWelcomeLetter.Index = 4
        Me.mnuWelcomeLetter.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuWelcomeLetterAll, Me.mnuWelcomeLetterByDate})
        Me.mnuWelcomeLetter.Text = "Welcome Letter"
        '
        'mnuWelcomeLetterAll
        '
        Me.mnuWelcomeLetterAll.Index = 0
        Me.mnuWelcomeLetterAll.Text = "All"
        '
        'mnuWelcomeLetterByDate
        '
        Me.mnuWelcomeLetterByDate.Index = 1
        Me.mnuWelcomeLetterByDate.Text = "By Date"
        '
        'mnuIMail
        '
        Me.mnuIMail.Index = 5
        Me.mnuIMail.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuIMailAll, Me.mnuIMailPostal})
        Me.mnuIMail.Text = "IMail"
        '
        'mnuIMailAll
        '
        Me.mnuIMailAll.Index = 0
        Me.mnuIMailAll.Text = "All"
        '
        'mnuIMailPostal
        '
        Me.mnuIMailPostal.Index = 1
        Me.mnuIMailPostal.Text = "Postal"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1018, 715)
        Me.Controls.Add(Me.CrystalReportViewer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Top Draw - Reports Viewer"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuAgents As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRounds As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWinners As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSep1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustomers As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSep2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLabels As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReports As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDataSource As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLabels2Across As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLabels3Across As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSep3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEnvelopes As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDSLabels As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSep4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDSNews As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWelcomeLetter As System.Windows.Forms.MenuItem
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents mnuCanvas As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCanvassByCanvasser As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWelcomeLetterAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWelcomeLetterByDate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCanvassByScheme As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWeeklySummaryReport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWeeklySummaryReportScheme As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWeeklySummaryReportAgent As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWeeklySummaryReportSchemeByMonth As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWeeklySummaryReportSchemeByWeek As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCanvassByDate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuIMail As System.Windows.Forms.MenuItem
    Friend WithEvents mnuIMailAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuIMailPostal As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWeeklySummaryReportSchemeSO As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProgressReport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProgressReportCompanyTotals As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProgressReportCompanyTotalsAllPickup As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProgressReportCompanyTotalsNormalPickup As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProgressReportCompanyTotalsFirstPickup As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProgressReportCompanyTotalsSecondPickup As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProgressReportCompanyTotalsFirstSecondPickup As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProgressReportMonthlyProgress As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProgressReportMonthlyProgressAllPickup As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProgressReportMonthlyProgressNormalPickup As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProgressReportMonthlyProgressFirstPickup As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProgressReportMonthlyProgressSecondPickup As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProgressReportMonthlyProgressFirstSecondPickup As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDSAdverts As System.Windows.Forms.MenuItem

End Class
