''' <summary>
''' Checks start-up behaviour directly on the forms. The login OK button stays disabled until both
''' fields hold text other than blanks. Showing the main window creates the data folder under My
''' Documents and enables Data Source, and Exit disposes the main window.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub LoginOkWaitsForBothFields()
        Using login As New frmUser
            login.Show()
            Assert.False(login.ButOK.Enabled)
            login.txtUsername.Text = "   "
            login.txtPassword.Text = "secret"
            Assert.False(login.ButOK.Enabled)
            login.txtUsername.Text = "ANNE"
            Assert.True(login.ButOK.Enabled)
            login.txtPassword.Text = " "
            Assert.False(login.ButOK.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub MainLoadMakesDataFolderAndEnablesDataSource()
        Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Reports.NET")
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Using main As New frmMain(1)
            Assert.False(main.mnuDataSource.Enabled)
            main.Show()
            Assert.True(Directory.Exists(folder))
            Assert.True(main.mnuDataSource.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesMainWindow()
        Dim main As New frmMain(1)
        main.Show()
        main.mnuExit.PerformClick()
        Assert.True(main.IsDisposed)
    End Sub

End Class
