''' <summary>
''' The rules that the report jobs rest on: the login check, remembered choices, the dialog texts
''' that become numbers, and the -1 scheme branch.
''' </summary>
Public Class ReportRuleTests

    <Fact>
    Public Sub WrongPasswordShowsInvalidLoginAndGivesTheFieldsBack()
        ' The login form is driven directly rather than through the main window, and Using
        ' disposes of it afterwards.
        Using login As New frmUser
            login.Show()
            login.txtUsername.Text = User
            ' The test expects the lower-case copy of the real password to fail, so it depends on
            ' Password containing upper-case letters and on a case-sensitive comparison.
            login.txtPassword.Text = Password.ToLower()
            login.ButOK.PerformClick()
            Assert.Equal("* Invalid Login Information Specified, Please Retry", login.labStatus.Text)
            ' After a failed attempt the fields and the OK button are enabled again and the form
            ' stays open, so the user can retry.
            Assert.True(login.txtUsername.Enabled AndAlso login.txtPassword.Enabled AndAlso login.ButOK.Enabled)
            Assert.False(login.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub DialogReopensOnTheEarlierChoiceAndCancelKeepsTheReport()
        InMainWindow(Sub(main)
                         Choose(Of frmSchemes)(main.mnuAgents, Sub(d) d.lstSchemes.SelectedIndex = 2)
                         Dim report As Object = main.CrystalReportViewer.ReportSource
                         ' Starting at -1 makes the later check fail if the dialog handler never
                         ' ran.
                         Dim remembered As Integer = -1
                         ' Answer is set up before the click so it is ready when the dialog opens.
                         ' It records the preselected scheme and then cancels.
                         Answer(Of frmSchemes)(Sub(d)
                                                   remembered = d.lstSchemes.SelectedIndex
                                                   d.ButCancel.PerformClick()
                                               End Sub)
                         main.mnuAgents.PerformClick()
                         Assert.Equal(2, remembered)
                         ' Assert.Same checks the exact instance: cancelling must leave the
                         ' earlier agents report in the viewer rather than rebuild or clear it.
                         Assert.Same(report, main.CrystalReportViewer.ReportSource)
                     End Sub)
    End Sub

    <Fact>
    Public Sub AllMonthsAndFirstPickupReachTheSummaryAsNumbers()
        InMainWindow(Sub(main)
                         Choose(Of frmWeeklySummarySchemes)(main.mnuWeeklySummaryReportSchemeByMonth, Sub(d)
                                                                                                         d.lstSchemes.SelectedIndex = 0
                                                                                                         ' The dialog turns the text choices All and First
                                                                                                         ' Pickup into numbers before the service call. The
                                                                                                         ' result spans every 2026 draw of the three schemes,
                                                                                                         ' seven rows, whose CustomersPaid values add up to
                                                                                                         ' 5.
                                                                                                         d.lstMonth.SelectedItem = "All"
                                                                                                         d.lstYear.SelectedValue = 2026
                                                                                                         d.lstPickup.SelectedItem = "First Pickup"
                                                                                                     End Sub)
                         ' Every 2026 draw of ANNE's three schemes; only 1002 and 1005 have first pickup.
                         Dim rows As DataTable = Shown(main)
                         Assert.Equal(7, rows.Rows.Count)
                         Assert.Equal(5, rows.Rows.Cast(Of DataRow)().Sum(Function(r) CInt(r("CustomersPaid"))))
                     End Sub)
    End Sub

    <Fact>
    Public Sub MonthlyProgressForOneSchemeShowsTheSchemeReport()
        InMainWindow(Sub(main)
                         Choose(Of frmMonthlyProgressReportStartYear)(main.mnuProgressReportMonthlyProgressAllPickup, Sub(d)
                                                                                                                          ' Index 3 is the third scheme after the all-schemes
                                                                                                                          ' entry at 0, so a single scheme is chosen and the
                                                                                                                          ' job switches to the by-scheme report class.
                                                                                                                          d.lstSchemes.SelectedIndex = 3
                                                                                                                          d.lstYear.SelectedValue = 2026
                                                                                                                      End Sub)
                         Assert.IsType(Of MonthlyProgressReportStartYearByScheme)(main.CrystalReportViewer.ReportSource)
                         Dim rows As DataTable = Shown(main)
                         ' Every row names the chosen scheme, and rows run January to December, so
                         ' index 10 below is November.
                         Assert.Equal("Riverside Draw", rows.Rows(0)("Scheme"))
                         ' Riverside: 1006 signed up and 1007 cancelled in November.
                         Assert.Equal({"1", "1"}, {Column(rows, "NewCustomers")(10), Column(rows, "CancelledCustomers")(10)})
                     End Sub)
    End Sub

End Class
