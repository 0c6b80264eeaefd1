' Completion delegates and event arguments of the web service proxies' XAsync calls. Both
' proxies (Database\Database.vb and Local\Database.vb) raise these; each hands the reply on
' as Result, typed as its operation returns.

Public MustInherit Class ServiceCompletedEventArgs(Of T)
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private ReadOnly results() As Object

    ''' <summary>
    ''' Protected, so only the per-operation subclasses below create it. The exception, the cancel
    ''' flag and the caller's token go to AsyncCompletedEventArgs, which exposes them as Error,
    ''' Cancelled and UserState. No argument is checked here.
    ''' </summary>
    Protected Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' The array reference itself is stored and not copied. A Nothing or empty array is
        ' accepted at this point and fails only later, when Result is read.
        Me.results = results
    End Sub

    ''' <summary>
    ''' Not cached: each read repeats the error check and the cast. Reading it twice therefore gives
    ''' the same object for a DataSet reply and the same value for a Long or Boolean one.
    ''' </summary>
    Public ReadOnly Property Result() As T
        Get
            ' Error wins over Cancelled: when Error is set this throws a TargetInvocationException
            ' wrapping it, otherwise a true Cancelled throws InvalidOperationException. Handlers
            ' should test e.Error and e.Cancelled before touching Result.
            Me.RaiseExceptionIfNecessary()
            ' Only element 0 is ever read. Example: a cancelled call built with results = Nothing
            ' throws at the check above and never reaches this index, while a successful one built
            ' with Nothing or an empty array throws NullReferenceException or
            ' IndexOutOfRangeException here.
            Return CType(Me.results(0), T)
        End Get
    End Property
End Class

''' <summary>
''' The handler returns nothing. When several handlers are attached to one event, each is called
''' with the same e object.
''' </summary>
Public Delegate Sub Check_Login_DetailsCompletedEventHandler(ByVal sender As Object, ByVal e As Check_Login_DetailsCompletedEventArgs)

''' <summary>
''' The only operation in this file with a Long reply. Test_Connection gives a String,
''' Update_WelcomeLetterFlag a Boolean, and every other operation a DataSet.
''' </summary>
Public Class Check_Login_DetailsCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of Long)

    ''' <summary>
    ''' Friend keeps construction inside this assembly, so code outside it can only receive these
    ''' arguments. The body passes all four values through unchanged, as does every constructor in
    ''' this file.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_AgentsCompletedEventHandler(ByVal sender As Object, ByVal e As Get_AgentsCompletedEventArgs)

''' <summary>
''' For DataSet replies Result returns the very object held in the array, since CType on a reference
''' type makes no copy. A handler that edits its tables changes them for every other handler given
''' this e.
''' </summary>
Public Class Get_AgentsCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_AgentsReport_DataCompletedEventHandler(ByVal sender As Object, ByVal e As Get_AgentsReport_DataCompletedEventArgs)

''' <summary>
''' A reply of Nothing reaches the handler as Nothing rather than as an exception, because casting
''' Nothing to a reference type succeeds. Handlers must check for it themselves.
''' </summary>
Public Class Get_AgentsReport_DataCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_CanvassersCompletedEventHandler(ByVal sender As Object, ByVal e As Get_CanvassersCompletedEventArgs)

''' <summary>
''' The type argument must match what the proxy puts in element 0. A mismatch is not caught by the
''' constructor and throws InvalidCastException only when Result is read.
''' </summary>
Public Class Get_CanvassersCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' UserState is handed back exactly as the caller supplied it. It is how a handler tells
''' completions apart when several of these requests are in flight at once.
''' </summary>
Public Delegate Sub Get_CanvassReportByCanvasserCompletedEventHandler(ByVal sender As Object, ByVal e As Get_CanvassReportByCanvasserCompletedEventArgs)

Public Class Get_CanvassReportByCanvasserCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_CanvassReportByDateCompletedEventHandler(ByVal sender As Object, ByVal e As Get_CanvassReportByDateCompletedEventArgs)

''' <summary>
''' The by-date, by-scheme and by-canvasser canvass replies are distinct types of identical shape. A
''' handler typed for one of them cannot take another's arguments.
''' </summary>
Public Class Get_CanvassReportByDateCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_CanvassReportBySchemeCompletedEventHandler(ByVal sender As Object, ByVal e As Get_CanvassReportBySchemeCompletedEventArgs)

''' <summary>
''' A handler whose parameter is typed as ServiceCompletedEventArgs(Of System.Data.DataSet) can
''' serve any of the DataSet operations here, because each argument class derives from it.
''' </summary>
Public Class Get_CanvassReportBySchemeCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_DrawsCompletedEventHandler(ByVal sender As Object, ByVal e As Get_DrawsCompletedEventArgs)

''' <summary>
''' Adding an operation follows this pattern. Declare a delegate and a class that fixes T to the
''' operation's return type, with a Friend constructor that forwards the four arguments.
''' </summary>
Public Class Get_DrawsCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_RoundsCompletedEventHandler(ByVal sender As Object, ByVal e As Get_RoundsCompletedEventArgs)

''' <summary>
''' A true Cancelled makes Result throw InvalidOperationException even if the proxy also supplied a
''' results array, so the reply of a cancelled call is never readable here.
''' </summary>
Public Class Get_RoundsCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_UserSchemesCompletedEventHandler(ByVal sender As Object, ByVal e As Get_UserSchemesCompletedEventArgs)

''' <summary>
''' This type is separate from the _All variant below even though both carry a DataSet, so each
''' operation has its own event and handler type.
''' </summary>
Public Class Get_UserSchemesCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_UserSchemes_AllCompletedEventHandler(ByVal sender As Object, ByVal e As Get_UserSchemes_AllCompletedEventArgs)

Public Class Get_UserSchemes_AllCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_CustomersReport_DataCompletedEventHandler(ByVal sender As Object, ByVal e As Get_CustomersReport_DataCompletedEventArgs)

Public Class Get_CustomersReport_DataCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_CustomersReportFirstPickup_DataCompletedEventHandler(ByVal sender As Object, ByVal e As Get_CustomersReportFirstPickup_DataCompletedEventArgs)

Public Class Get_CustomersReportFirstPickup_DataCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_CustomersReportSecondPickup_DataCompletedEventHandler(ByVal sender As Object, ByVal e As Get_CustomersReportSecondPickup_DataCompletedEventArgs)

''' <summary>
''' The first- and second-pickup customer replies use separate types. A handler attached to one
''' event receives only that operation's completions.
''' </summary>
Public Class Get_CustomersReportSecondPickup_DataCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_IMail_DataCompletedEventHandler(ByVal sender As Object, ByVal e As Get_IMail_DataCompletedEventArgs)

Public Class Get_IMail_DataCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_IMail_Postal_DataCompletedEventHandler(ByVal sender As Object, ByVal e As Get_IMail_Postal_DataCompletedEventArgs)

Public Class Get_IMail_Postal_DataCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_LabelsReport_DataCompletedEventHandler(ByVal sender As Object, ByVal e As Get_LabelsReport_DataCompletedEventArgs)

Public Class Get_LabelsReport_DataCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_Adverts_DataCompletedEventHandler(ByVal sender As Object, ByVal e As Get_Adverts_DataCompletedEventArgs)

Public Class Get_Adverts_DataCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' Whether or not an error occurred, UserState stays readable, since only Result runs the error
''' check.
''' </summary>
Public Delegate Sub Get_MonthlyProgressReport_DataCompletedEventHandler(ByVal sender As Object, ByVal e As Get_MonthlyProgressReport_DataCompletedEventArgs)

Public Class Get_MonthlyProgressReport_DataCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_MonthlyProgressReportStartYear_DataCompletedEventHandler(ByVal sender As Object, ByVal e As Get_MonthlyProgressReportStartYear_DataCompletedEventArgs)

Public Class Get_MonthlyProgressReportStartYear_DataCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_MonthlySummarySheetSO_DataCompletedEventHandler(ByVal sender As Object, ByVal e As Get_MonthlySummarySheetSO_DataCompletedEventArgs)

Public Class Get_MonthlySummarySheetSO_DataCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_News_DataCompletedEventHandler(ByVal sender As Object, ByVal e As Get_News_DataCompletedEventArgs)

Public Class Get_News_DataCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_RoundsReport_DataCompletedEventHandler(ByVal sender As Object, ByVal e As Get_RoundsReport_DataCompletedEventArgs)

''' <summary>
''' Error holds the failure exactly as the proxy passed it. Reading Result wraps it again in
''' TargetInvocationException, so Error is the direct way to inspect it.
''' </summary>
Public Class Get_RoundsReport_DataCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_PaymentYears_DataCompletedEventHandler(ByVal sender As Object, ByVal e As Get_PaymentYears_DataCompletedEventArgs)

Public Class Get_PaymentYears_DataCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_WinnersReport_DataCompletedEventHandler(ByVal sender As Object, ByVal e As Get_WinnersReport_DataCompletedEventArgs)

Public Class Get_WinnersReport_DataCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Test_ConnectionCompletedEventHandler(ByVal sender As Object, ByVal e As Test_ConnectionCompletedEventArgs)

''' <summary>
''' This is the only String reply. Its Result follows the same rules as a DataSet: Nothing passes
''' through unchanged, and failure or cancellation throws before any cast.
''' </summary>
Public Class Test_ConnectionCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of String)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_WeeklySummarySheet_DataCompletedEventHandler(ByVal sender As Object, ByVal e As Get_WeeklySummarySheet_DataCompletedEventArgs)

Public Class Get_WeeklySummarySheet_DataCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_WeeklySummarySheet_By_Agent_DataCompletedEventHandler(ByVal sender As Object, ByVal e As Get_WeeklySummarySheet_By_Agent_DataCompletedEventArgs)

''' <summary>
''' The weekly summary has three operations (whole sheet, by agent, by week), each with its own
''' delegate and argument type, though all three return a DataSet.
''' </summary>
Public Class Get_WeeklySummarySheet_By_Agent_DataCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_WeeklySummarySheet_Data_By_WeekCompletedEventHandler(ByVal sender As Object, ByVal e As Get_WeeklySummarySheet_Data_By_WeekCompletedEventArgs)

Public Class Get_WeeklySummarySheet_Data_By_WeekCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Get_WelcomeLetter_DataCompletedEventHandler(ByVal sender As Object, ByVal e As Get_WelcomeLetter_DataCompletedEventArgs)

Public Class Get_WelcomeLetter_DataCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of System.Data.DataSet)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

Public Delegate Sub Update_WelcomeLetterFlagCompletedEventHandler(ByVal sender As Object, ByVal e As Update_WelcomeLetterFlagCompletedEventArgs)

''' <summary>
''' A Boolean has no Nothing to mark a missing reply, so a handler learns of failure only through
''' Error and Cancelled, never through the value of Result.
''' </summary>
Public Class Update_WelcomeLetterFlagCompletedEventArgs
    Inherits ServiceCompletedEventArgs(Of Boolean)

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class
