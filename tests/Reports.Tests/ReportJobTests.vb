''' <summary>
''' Each report job from the main window: its dialog, the service call and the report in the viewer.
''' User ANNE sees the schemes Northfield Lottery, Northfield Juniors and Riverside Draw.
''' </summary>
Public Class ReportJobTests

    <Fact>
    Public Sub AgentsReportShowsTheChosenSchemesAgents()
        ' The dialog's scheme index picks the scheme, and the agents report for it has one agent
        ' row. Its Customers count comes back as the text "2".
        InMainWindow(Sub(main)
                         Choose(Of frmSchemes)(main.mnuAgents, Sub(d) d.lstSchemes.SelectedIndex = 2)
                         ' ReportSource holds the report object itself, so its type shows which
                         ' report class the job chose.
                         Assert.IsType(Of Agents)(main.CrystalReportViewer.ReportSource)
                         Assert.Equal({"Dev Shah"}, Column(Shown(main), "Agent"))
                         Assert.Equal({"2"}, Column(Shown(main), "Customers"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub RoundsReportShowsTheDrawPerRoundUnderTheParentScheme()
        InMainWindow(Sub(main)
                         ' lstDraws index 0 takes the first draw listed for the chosen scheme.
                         Choose(Of frmSchemeWeek)(main.mnuRounds, Sub(d)
                                                                      d.lstSchemes.SelectedIndex = 1
                                                                      d.lstDraws.SelectedIndex = 0
                                                                  End Sub)
                         Assert.IsType(Of Rounds)(main.CrystalReportViewer.ReportSource)
                         ' Shown is read once here and reused for all three column checks.
                         Dim rows As DataTable = Shown(main)
                         ' The draw of the second scheme is reported under its parent. SchemeGroup
                         ' carries the parent scheme's name, Round names the junior round, and one
                         ' customer paid.
                         Assert.Equal({"Northfield Lottery"}, Column(rows, "SchemeGroup"))
                         Assert.Equal({"Juniors Round"}, Column(rows, "Round"))
                         Assert.Equal({"1"}, Column(rows, "CustomersPaid"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub WinnersReportShowsTheChosenDrawsWinners()
        InMainWindow(Sub(main)
                         Choose(Of frmSchemeWeek)(main.mnuWinners, Sub(d)
                                                                       d.lstSchemes.SelectedIndex = 0
                                                                       ' Draw index 1 is the scheme's second draw; its
                                                                       ' winners come back as 1001 then 1002, in that
                                                                       ' order.
                                                                       d.lstDraws.SelectedIndex = 1
                                                                   End Sub)
                         Assert.IsType(Of Winners)(main.CrystalReportViewer.ReportSource)
                         Assert.Equal({"1001", "1002"}, Column(Shown(main), "CustomerNumber"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub CanvassByCanvasserShowsSignUpsBetweenTheDates()
        InMainWindow(Sub(main)
                         Choose(Of frmCanvassReportByDate)(main.mnuCanvassByCanvasser, Sub(d)
                                                                                          d.lstCanvasser.SelectedIndex = 0
                                                                                          ' The range covers all of November 2026, and
                                                                                          ' canvasser 0's sign-ups in it are 1003 and 1006.
                                                                                          d.dateStartDate.Value = New Date(2026, 11, 1)
                                                                                          d.dateEndDate.Value = New Date(2026, 11, 30)
                                                                                      End Sub)
                         Assert.IsType(Of CanvassReportByCanvasser)(main.CrystalReportViewer.ReportSource)
                         Assert.Equal({"1003", "1006"}, Column(Shown(main), "CustomerNumber"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub CanvassBySchemeCountsSignUpsPerCanvasser()
        InMainWindow(Sub(main)
                         Choose(Of frmCanvassReportByScheme)(main.mnuCanvassByScheme, Sub(d)
                                                                                         ' Each row pairs a canvasser with a sign-up count,
                                                                                         ' so the two Column calls line up by position: the
                                                                                         ' first canvasser has 2 and the second has 1.
                                                                                         d.lstScheme.SelectedIndex = 1
                                                                                         d.dateStartDate.Value = New Date(2026, 11, 1)
                                                                                         d.dateEndDate.Value = New Date(2026, 12, 31)
                                                                                     End Sub)
                         Assert.IsType(Of CanvassReportByScheme)(main.CrystalReportViewer.ReportSource)
                         Assert.Equal({"Frank Moss", "Gina Hale"}, Column(Shown(main), "Canvasser"))
                         Assert.Equal({"2", "1"}, Column(Shown(main), "SignUps"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub CanvassByDateShowsSignUpsWithTheirPickup()
        InMainWindow(Sub(main)
                         Choose(Of frmCanvassReportByDate)(main.mnuCanvassByDate, Sub(d)
                                                                                     ' Canvasser 1 over November and December gives 1002
                                                                                     ' with first pickup and 1008 with second pickup, and
                                                                                     ' the Pickup text follows the same row order.
                                                                                     d.lstCanvasser.SelectedIndex = 1
                                                                                     d.dateStartDate.Value = New Date(2026, 11, 1)
                                                                                     d.dateEndDate.Value = New Date(2026, 12, 31)
                                                                                 End Sub)
                         Assert.IsType(Of Canvass_Report_Pickup)(main.CrystalReportViewer.ReportSource)
                         Assert.Equal({"1002", "1008"}, Column(Shown(main), "CustomerNumber"))
                         Assert.Equal({"First", "Second"}, Column(Shown(main), "Pickup"))
                         ' 1008 signed up in the afternoon of the end date, 8 December.
                         Choose(Of frmCanvassReportByDate)(main.mnuCanvassByDate, Sub(d)
                                                                                     d.lstCanvasser.SelectedIndex = 1
                                                                                     d.dateStartDate.Value = New Date(2026, 11, 1)
                                                                                     ' A range ending on 8 December must still include
                                                                                     ' 1008's afternoon sign-up, so the end date counts
                                                                                     ' as the whole day, not just its midnight start.
                                                                                     d.dateEndDate.Value = New Date(2026, 12, 8)
                                                                                 End Sub)
                         Assert.Equal({"1002", "1008"}, Column(Shown(main), "CustomerNumber"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub SchemeSummaryByMonthShowsEachDrawOfTheMonth()
        InMainWindow(Sub(main)
                         Choose(Of frmWeeklySummarySchemes)(main.mnuWeeklySummaryReportSchemeByMonth, Sub(d)
                                                                                                         d.lstSchemes.SelectedIndex = 1
                                                                                                         ' Month and pickup are chosen by their list text and
                                                                                                         ' the year by SelectedValue. December 2026 has draws
                                                                                                         ' in weeks 49 and 50, and each Amount is formatted
                                                                                                         ' to two decimals.
                                                                                                         d.lstMonth.SelectedItem = "December"
                                                                                                         d.lstYear.SelectedValue = 2026
                                                                                                         d.lstPickup.SelectedItem = "All"
                                                                                                     End Sub)
                         Assert.IsType(Of WeeklySummarySheet)(main.CrystalReportViewer.ReportSource)
                         Assert.Equal({"49", "50"}, Column(Shown(main), "WeekNumber"))
                         Assert.Equal({"6.00", "6.00"}, Column(Shown(main), "Amount"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub SchemeSummaryByWeekShowsTheMonthsNthWeek()
        InMainWindow(Sub(main)
                         Choose(Of frmWeeklySummarySchemesByWeek)(main.mnuWeeklySummaryReportSchemeByWeek, Sub(d)
                                                                                                              d.lstSchemes.SelectedIndex = 1
                                                                                                              d.lstMonth.SelectedItem = "December"
                                                                                                              ' Week "2" is the month's second draw: of December's
                                                                                                              ' weeks 49 and 50, only 50 is kept.
                                                                                                              d.lstWeek.SelectedItem = "2"
                                                                                                              d.lstYear.SelectedValue = 2026
                                                                                                          End Sub)
                         Assert.IsType(Of WeeklySummarySheetByWeek)(main.CrystalReportViewer.ReportSource)
                         Assert.Equal({"50"}, Column(Shown(main), "WeekNumber"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub StandingOrdersSummaryShowsTheMonthsStandingOrderPayments()
        InMainWindow(Sub(main)
                         Choose(Of frmWeeklySummarySO)(main.mnuWeeklySummaryReportSchemeSO, Sub(d)
                                                                                               d.lstSchemes.SelectedIndex = 1
                                                                                               ' Only scheme and month are set here. The rows list
                                                                                               ' 1001 and 1004, then the same pair again, so each
                                                                                               ' customer has two standing-order payment rows for
                                                                                               ' December.
                                                                                               d.lstMonth.SelectedItem = "December"
                                                                                           End Sub)
                         Assert.IsType(Of MonthlySummarySheetSO)(main.CrystalReportViewer.ReportSource)
                         Assert.Equal({"1001", "1004", "1001", "1004"}, Column(Shown(main), "CustomerNumber"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub AgentSummaryShowsTheAgentsCustomersPayments()
        InMainWindow(Sub(main)
                         Choose(Of frmWeeklySummaryAgents)(main.mnuWeeklySummaryReportAgent, Sub(d)
                                                                                                ' Agent index 1 in November 2026 gives a single
                                                                                                ' week, 46, in which one of that agent's customers
                                                                                                ' paid.
                                                                                                d.lstAgents.SelectedIndex = 1
                                                                                                d.lstMonth.SelectedItem = "November"
                                                                                                d.lstYear.SelectedValue = 2026
                                                                                            End Sub)
                         Assert.IsType(Of Weekly_Summary_Report_By_Agent)(main.CrystalReportViewer.ReportSource)
                         Assert.Equal({"46"}, Column(Shown(main), "WeekNumber"))
                         Assert.Equal({"1"}, Column(Shown(main), "CustomersPaid"))
                     End Sub)
    End Sub

    ' New customers of Northfield Lottery in November 2026: 1002 (first pickup), 1003 (second).
    <Theory>
    <InlineData("mnuProgressReportCompanyTotalsAllPickup", "2")>
    <InlineData("mnuProgressReportCompanyTotalsNormalPickup", "0")>
    <InlineData("mnuProgressReportCompanyTotalsFirstPickup", "1")>
    <InlineData("mnuProgressReportCompanyTotalsSecondPickup", "1")>
    <InlineData("mnuProgressReportCompanyTotalsFirstSecondPickup", "2")>
    Public Sub CompanyTotalsShowEachSchemeForThePickup(ByVal item As String, ByVal newCustomers As String)
        InMainWindow(Sub(main)
                         ' MenuItem turns the InlineData name into the menu item. All five items
                         ' open the same dialog and report and differ only in which pickups count
                         ' as new.
                         Choose(Of frmMonthlyProgressReport)(MenuItem(main, item), Sub(d)
                                                                                       d.lstMonth.SelectedItem = "November"
                                                                                       d.lstYear.SelectedValue = 2026
                                                                                   End Sub)
                         Assert.IsType(Of MonthlyProgressReportByMonth)(main.CrystalReportViewer.ReportSource)
                         ' Each of ANNE's three schemes gets a row in this order, so
                         ' NewCustomers(0) belongs to Northfield Lottery. All pickups counts 1002
                         ' and 1003 (2), normal counts neither (0), first or second counts one
                         ' each (1), and first-plus-second counts both (2).
                         Assert.Equal({"Northfield Lottery", "Northfield Juniors", "Riverside Draw"}, Column(Shown(main), "Scheme"))
                         Assert.Equal(newCustomers, Column(Shown(main), "NewCustomers")(0))
                     End Sub)
    End Sub

    ' New customers of all ANNE's schemes in December 2026: 1005 (first pickup), 1009 (second).
    <Theory>
    <InlineData("mnuProgressReportMonthlyProgressAllPickup", "2")>
    <InlineData("mnuProgressReportMonthlyProgressNormalPickup", "0")>
    <InlineData("mnuProgressReportMonthlyProgressFirstPickup", "1")>
    <InlineData("mnuProgressReportMonthlyProgressSecondPickup", "1")>
    <InlineData("mnuProgressReportMonthlyProgressFirstSecondPickup", "2")>
    Public Sub MonthlyProgressShowsEachMonthForThePickup(ByVal item As String, ByVal newInDecember As String)
        InMainWindow(Sub(main)
                         Choose(Of frmMonthlyProgressReportStartYear)(MenuItem(main, item), Sub(d)
                                                                                                ' Scheme index 0 stands for all the user's schemes
                                                                                                ' together.
                                                                                                d.lstSchemes.SelectedIndex = 0
                                                                                                d.lstYear.SelectedValue = 2026
                                                                                            End Sub)
                         Assert.IsType(Of MonthlyProgressReportStartYear)(main.CrystalReportViewer.ReportSource)
                         ' There is one row per month of 2026, so index 11 is December. Its 1005
                         ' (first) and 1009 (second) give 2 for all pickups, 1 for either single
                         ' pickup and 0 for normal.
                         Assert.Equal(12, Shown(main).Rows.Count)
                         Assert.Equal(newInDecember, Column(Shown(main), "NewCustomers")(11))
                     End Sub)
    End Sub

    ' North Round A: 1001 active, 1002 active first pickup, 1003 cancelled, 1009 active second pickup.
    <Theory>
    <InlineData(0, "Customers", "1001 1002 1009")>
    <InlineData(1, "Customers", "1003")>
    <InlineData(2, "Customers", "1001 1002 1003 1009")>
    <InlineData(3, "Customers_First_Pickup", "1002")>
    <InlineData(4, "Customers_Second_Pickup", "1009")>
    Public Sub CustomersReportFollowsTheWhatToPrintChoice(ByVal whatToPrint As Integer, ByVal report As String, ByVal customers As String)
        InMainWindow(Sub(main)
                         Choose(Of frmSchemeRounds)(main.mnuCustomers, Sub(d)
                                                                           d.lstSchemes.SelectedIndex = 0
                                                                           d.lstRounds.SelectedIndex = 0
                                                                           ' The what-to-print index chooses both the filter
                                                                           ' and the report class: 0 active, 1 cancelled, 2
                                                                           ' everyone, 3 first pickup only, 4 second pickup
                                                                           ' only. Choices 0 to 2 share the Customers report.
                                                                           d.lstWhatToPrint.SelectedIndex = whatToPrint
                                                                       End Sub)
                         ' The report is compared by type name because the expected class changes
                         ' from one InlineData row to the next.
                         Assert.Equal(report, main.CrystalReportViewer.ReportSource.GetType().Name)
                         ' The numbers are joined with spaces to match the InlineData text, and
                         ' they keep the report's row order.
                         Assert.Equal(customers, String.Join(" ", Column(Shown(main), "CustomerNumber")))
                     End Sub)
    End Sub

    <Theory>
    <InlineData("mnuLabels2Across", "Labels3Across")>
    <InlineData("mnuLabels3Across", "Labels2Across")>
    Public Sub LabelsShowTheRoundsAddresses(ByVal item As String, ByVal report As String)
        InMainWindow(Sub(main)
                         Choose(Of frmSchemeRounds)(MenuItem(main, item), Sub(d)
                                                                              d.lstSchemes.SelectedIndex = 0
                                                                              ' Round index 1 with the first what-to-print choice
                                                                              ' yields a single address row. The report class is
                                                                              ' checked by name because it changes with the menu
                                                                              ' item.
                                                                              d.lstRounds.SelectedIndex = 1
                                                                              d.lstWhatToPrint.SelectedIndex = 0
                                                                          End Sub)
                         Assert.Equal(report, main.CrystalReportViewer.ReportSource.GetType().Name)
                         Assert.Equal({"4 Oak Road"}, Column(Shown(main), "Address1"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub EnvelopesShowTheRoundsAddresses()
        InMainWindow(Sub(main)
                         Choose(Of frmSchemeRounds)(main.mnuEnvelopes, Sub(d)
                                                                           d.lstSchemes.SelectedIndex = 0
                                                                           d.lstRounds.SelectedIndex = 0
                                                                           ' What-to-print 1 keeps only cancelled customers,
                                                                           ' which in round index 0 is 1003 alone, so one post
                                                                           ' code is expected.
                                                                           d.lstWhatToPrint.SelectedIndex = 1
                                                                       End Sub)
                         Assert.IsType(Of Envelopes)(main.CrystalReportViewer.ReportSource)
                         Assert.Equal({"NF1 2CD"}, Column(Shown(main), "PostCode"))
                     End Sub)
    End Sub

    ''' <summary>
    ''' Looks up a non-public instance property of frmMain by name so InlineData can name menu items
    ''' as strings. A name that does not match makes GetProperty return Nothing, and then GetValue
    ''' throws.
    ''' </summary>
    Private Shared Function MenuItem(ByVal main As frmMain, ByVal name As String) As MenuItem
        Return CType(GetType(frmMain).GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(main), MenuItem)
    End Function

End Class
