<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as a user would. Modal windows are answered from Application.Idle, inside
''' the window's own message loop, once a visible form of the type asked for is open.
''' </summary>
Friend Module Ui

    Public Const User As String = "ANNE"
    Public Const Password As String = "Secret1"

    Public Function Answer(Of T As Form)(ByVal action As Action(Of T)) As EventHandler
        Return AnswerForm(Function(f) TypeOf f Is T, Sub(f) action(CType(f, T)))
    End Function

    Public Function AnswerForm(ByVal wanted As Func(Of Form, Boolean), ByVal action As Action(Of Form)) As EventHandler
        Dim handler As EventHandler = Nothing
        handler = Sub(sender, e)
                      Dim form As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso wanted(f))
                      If form IsNot Nothing Then
                          RemoveHandler Application.Idle, handler
                          action(form)
                      End If
                  End Sub
        AddHandler Application.Idle, handler
        Return handler
    End Function

    ''' <summary>
    ''' Logs in through frmUser and runs the steps in the main window that the login opens.
    ''' </summary>
    Public Sub InMainWindow(ByVal steps As Action(Of frmMain))
        Dim failure As Exception = Nothing
        Dim opened As Boolean = False
        Using login As New frmUser
            login.Show()
            login.txtUsername.Text = User
            login.txtPassword.Text = Password
            Dim handler As EventHandler = Answer(Of frmMain)(Sub(main)
                                                                 opened = True
                                                                 Try
                                                                     steps(main)
                                                                 Catch ex As Exception
                                                                     failure = ex
                                                                 Finally
                                                                     main.Close()
                                                                 End Try
                                                             End Sub)
            login.ButOK.PerformClick()
            RemoveHandler Application.Idle, handler
        End Using
        Assert.True(opened, "the main window did not open")
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Clicks a menu item and answers the dialog it shows by choosing and pressing OK.
    ''' </summary>
    Public Sub Choose(Of T As Form)(ByVal item As MenuItem, ByVal choices As Action(Of T))
        Answer(Of T)(Sub(dialog)
                         choices(dialog)
                         CType(dialog.Controls.Find("ButOK", True).Single(), Button).PerformClick()
                         ' A choice that leaves OK disabled must not hang the test: the dialog closes as cancelled.
                         If dialog.Visible Then dialog.Close()
                     End Sub)
        item.PerformClick()
    End Sub

    ''' <summary>
    ''' Runs the steps, answering each message box that they show; returns the messages' texts.
    ''' </summary>
    Public Function Messages(ByVal steps As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim handler As EventHandler = Sub(sender, e)
                                          For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f.GetType().Name = "MessageBoxForm").ToList()
                                              texts.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box)))
                                              box.Close()
                                          Next
                                      End Sub
        AddHandler Application.Idle, handler
        Try
            steps()
        Finally
            RemoveHandler Application.Idle, handler
        End Try
        Return texts
    End Function

    ''' <summary>
    ''' The rows that the report in the viewer received, as the viewer's grid shows them.
    ''' </summary>
    Public Function Shown(ByVal main As frmMain) As DataTable
        Return CType(main.CrystalReportViewer.Controls.OfType(Of DataGridView)().Single().DataSource, DataTable)
    End Function

    Public Function Column(ByVal table As DataTable, ByVal name As String) As String()
        Return table.Rows.Cast(Of DataRow)().Select(Function(r) Convert.ToString(r(name), Globalization.CultureInfo.InvariantCulture)).ToArray()
    End Function

End Module
