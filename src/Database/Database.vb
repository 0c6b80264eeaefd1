Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Database
    
    ''' <summary>
    ''' Client proxy that sends SOAP document/literal requests over HTTP to one remote report
    ''' service and hands back its replies as DataSets, or as a single Long, String or Boolean.
    ''' Every remote operation appears in four forms: a blocking method that packs its arguments
    ''' into an object array and reads element 0 of the reply, a Begin/End pair on the IAsyncResult
    ''' pattern, and two ...Async overloads whose completion goes through a lazily created
    ''' SendOrPostCallback field to a private handler that raises the matching ...Completed event.
    ''' All four forms of one operation find their SOAP metadata through the same operation name
    ''' string, which must name the blocking method carrying the SoapDocumentMethod attribute. The
    ''' constructor fixes the endpoint, and the shadowed Url and UseDefaultCredentials properties
    ''' share one private flag that decides whether default credentials are withdrawn when the
    ''' endpoint moves off a local host.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="DatabaseSoap", [Namespace]:="http://tempuri.org/CalraNor/Web_Service/Database")>  _
    Public Class Database
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Delegate handed to InvokeAsync for Check_Login_Details; it stays Nothing until the first
        ''' Check_Login_DetailsAsync call on this instance, and that same delegate is then reused by
        ''' every later call.
        ''' </summary>
        Private Check_Login_DetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each ...OperationCompleted field from here down follows the same rule as the one above:
        ''' one field per remote operation, filled on first use of that operation's Async overload
        ''' and never cleared again.
        ''' </summary>
        Private Get_AgentsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_AgentsReport_DataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_CanvassersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_CanvassReportByCanvasserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_CanvassReportByDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_CanvassReportBySchemeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_DrawsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_RoundsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_UserSchemesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_UserSchemes_AllOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_CustomersReport_DataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_CustomersReportFirstPickup_DataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_CustomersReportSecondPickup_DataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_IMail_DataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_IMail_Postal_DataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_LabelsReport_DataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_Adverts_DataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_MonthlyProgressReport_DataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_MonthlyProgressReportStartYear_DataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_MonthlySummarySheetSO_DataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_News_DataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_RoundsReport_DataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_PaymentYears_DataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_WinnersReport_DataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Test_ConnectionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_WeeklySummarySheet_DataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_WeeklySummarySheet_By_Agent_DataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_WeeklySummarySheet_Data_By_WeekOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Get_WelcomeLetter_DataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Update_WelcomeLetterFlagOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials counts as settled, either because a caller
        ''' assigned it or because the constructor found a non-local endpoint; only while it is
        ''' False may the Url setter switch default credentials off by itself.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Points the proxy at its fixed endpoint through the shadowed Url setter, then settles the
        ''' credentials flag according to whether that endpoint counts as local.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigned through Me.Url, so the shadowed setter runs; at this moment
            ' useDefaultCredentialsSetExplicitly still holds False, the default for a Boolean
            ' field.
            Me.Url = "https://database.calranor.info/ReportsWebService/Database.asmx"
            ' The fixed address uses HTTPS on its default port, which is below 1024, so
            ' IsLocalFileSystemWebService returns False for it and the Else branch is the one
            ' taken unless the address is changed.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' A local endpoint gets default credentials switched on, but the flag is left
                ' False on purpose so that a later move to a remote Url can switch them off again.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A remote endpoint marks the setting as settled, so from now on the Url setter
                ' never clears UseDefaultCredentials by itself on this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that moving the proxy from a local endpoint to a remote one
        ''' withdraws default credentials that were only switched on automatically by the
        ''' constructor.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current address is local, nobody has set
                ' UseDefaultCredentials deliberately, and the new address is not local. Example:
                ' moving from localhost on port 8080 to a remote host on port 443 with the flag
                ' False turns default credentials off; with the flag True they are left as they
                ' were.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written to MyBase rather than Me so that the shadowed UseDefaultCredentials
                    ' setter is bypassed and the flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the check, because the check needs the old
                ' address still held in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that a caller chose a value; reading passes
        ''' straight through to the base class.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Nothing in this class ever sets the flag back to False, so after any explicit
                ' assignment, even of False, the Url setter leaves credentials exactly as the
                ' caller left them.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by OnCheck_Login_DetailsOperationCompleted once a Check_Login_DetailsAsync call
        ''' ends, whether it succeeded, failed or was cancelled; the args carry the error and
        ''' cancellation state beside the results, so handlers should look at those before using the
        ''' result.
        ''' </summary>
        Public Event Check_Login_DetailsCompleted As Check_Login_DetailsCompletedEventHandler
        
        ''' <summary>
        ''' Fired only through the Async path; the blocking Get_Agents and the
        ''' BeginGet_Agents/EndGet_Agents pair never raise it.
        ''' </summary>
        Public Event Get_AgentsCompleted As Get_AgentsCompletedEventHandler
        
        Public Event Get_AgentsReport_DataCompleted As Get_AgentsReport_DataCompletedEventHandler
        
        Public Event Get_CanvassersCompleted As Get_CanvassersCompletedEventHandler
        
        Public Event Get_CanvassReportByCanvasserCompleted As Get_CanvassReportByCanvasserCompletedEventHandler
        
        Public Event Get_CanvassReportByDateCompleted As Get_CanvassReportByDateCompletedEventHandler
        
        Public Event Get_CanvassReportBySchemeCompleted As Get_CanvassReportBySchemeCompletedEventHandler
        
        Public Event Get_DrawsCompleted As Get_DrawsCompletedEventHandler
        
        Public Event Get_RoundsCompleted As Get_RoundsCompletedEventHandler
        
        Public Event Get_UserSchemesCompleted As Get_UserSchemesCompletedEventHandler
        
        Public Event Get_UserSchemes_AllCompleted As Get_UserSchemes_AllCompletedEventHandler
        
        ''' <summary>
        ''' The three customer report events below each belong to their own operation, so a handler
        ''' on one of them is never called for either of the other two, even though all three take
        ''' the same arguments.
        ''' </summary>
        Public Event Get_CustomersReport_DataCompleted As Get_CustomersReport_DataCompletedEventHandler
        
        Public Event Get_CustomersReportFirstPickup_DataCompleted As Get_CustomersReportFirstPickup_DataCompletedEventHandler
        
        Public Event Get_CustomersReportSecondPickup_DataCompleted As Get_CustomersReportSecondPickup_DataCompletedEventHandler
        
        Public Event Get_IMail_DataCompleted As Get_IMail_DataCompletedEventHandler
        
        Public Event Get_IMail_Postal_DataCompleted As Get_IMail_Postal_DataCompletedEventHandler
        
        Public Event Get_LabelsReport_DataCompleted As Get_LabelsReport_DataCompletedEventHandler
        
        Public Event Get_Adverts_DataCompleted As Get_Adverts_DataCompletedEventHandler
        
        Public Event Get_MonthlyProgressReport_DataCompleted As Get_MonthlyProgressReport_DataCompletedEventHandler
        
        Public Event Get_MonthlyProgressReportStartYear_DataCompleted As Get_MonthlyProgressReportStartYear_DataCompletedEventHandler
        
        Public Event Get_MonthlySummarySheetSO_DataCompleted As Get_MonthlySummarySheetSO_DataCompletedEventHandler
        
        Public Event Get_News_DataCompleted As Get_News_DataCompletedEventHandler
        
        Public Event Get_RoundsReport_DataCompleted As Get_RoundsReport_DataCompletedEventHandler
        
        Public Event Get_PaymentYears_DataCompleted As Get_PaymentYears_DataCompletedEventHandler
        
        Public Event Get_WinnersReport_DataCompleted As Get_WinnersReport_DataCompletedEventHandler
        
        ''' <summary>
        ''' Unlike most events here, the result carried for Test_Connection is a String, not a
        ''' DataSet.
        ''' </summary>
        Public Event Test_ConnectionCompleted As Test_ConnectionCompletedEventHandler
        
        Public Event Get_WeeklySummarySheet_DataCompleted As Get_WeeklySummarySheet_DataCompletedEventHandler
        
        Public Event Get_WeeklySummarySheet_By_Agent_DataCompleted As Get_WeeklySummarySheet_By_Agent_DataCompletedEventHandler
        
        Public Event Get_WeeklySummarySheet_Data_By_WeekCompleted As Get_WeeklySummarySheet_Data_By_WeekCompletedEventHandler
        
        Public Event Get_WelcomeLetter_DataCompleted As Get_WelcomeLetter_DataCompletedEventHandler
        
        ''' <summary>
        ''' Result carried for Update_WelcomeLetterFlag is a Boolean; the event is raised only
        ''' through Update_WelcomeLetterFlagAsync.
        ''' </summary>
        Public Event Update_WelcomeLetterFlagCompleted As Update_WelcomeLetterFlagCompletedEventHandler
        
        ''' <summary>
        ''' Invoke reads this attribute by reflection from the method it is told to run: the SOAP
        ''' action, the request and response namespaces, literal use and the wrapped parameter style
        ''' all come from here, and the Begin and Async forms reach the same metadata through the
        ''' name string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Check_Login_Details", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Check_Login_Details(ByVal Username As String, ByVal Password As String) As Long
            ' Username and Password fill the wrapped request element in array order, which must
            ' follow the declared parameter order; Invoke blocks until the reply arrives and
            ' throws a SoapException if the service returns a fault.
            Dim results() As Object = Me.Invoke("Check_Login_Details", New Object() {Username, Password})
            ' The reply's single return value sits at index 0; if the reply carried no value,
            ' CType turns Nothing into 0 for a Long, so a 0 here can also mean an empty answer.
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Sends the same request without blocking; callback runs when the reply is in, and
        ''' asyncState is made available again on the returned IAsyncResult.
        ''' </summary>
        Public Function BeginCheck_Login_Details(ByVal Username As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Check_Login_Details", New Object() {Username, Password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginCheck_Login_Details on this proxy; it
        ''' waits if the call is still running and rethrows any failure from the request.
        ''' </summary>
        Public Function EndCheck_Login_Details(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so calls made through this overload cannot be told apart by
        ''' state in the completed event or picked out by CancelAsync.
        ''' </summary>
        Public Overloads Sub Check_Login_DetailsAsync(ByVal Username As String, ByVal Password As String)
            Me.Check_Login_DetailsAsync(Username, Password, Nothing)
        End Sub
        
        Public Overloads Sub Check_Login_DetailsAsync(ByVal Username As String, ByVal Password As String, ByVal userState As Object)
            ' The delegate is created once per proxy and reused, so every pending
            ' Check_Login_Details call reports through the same private handler.
            If (Me.Check_Login_DetailsOperationCompleted Is Nothing) Then
                Me.Check_Login_DetailsOperationCompleted = AddressOf Me.OnCheck_Login_DetailsOperationCompleted
            End If
            ' InvokeAsync returns at once; the base class later calls the delegate with an
            ' InvokeCompletedEventArgs, posted to the synchronization context that was current
            ' when this line ran, so a UI caller gets its event back on the UI thread.
            Me.InvokeAsync("Check_Login_Details", New Object() {Username, Password}, Me.Check_Login_DetailsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class completion callback into the public event, unpacking results,
        ''' error, cancellation and userState into the typed event args.
        ''' </summary>
        Private Sub OnCheck_Login_DetailsOperationCompleted(ByVal arg As Object)
            ' With no subscriber nothing is raised and the reply is dropped;
            ' Check_Login_DetailsCompletedEvent is the hidden backing field Visual Basic creates
            ' for the event.
            If (Not (Me.Check_Login_DetailsCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync always reports completion with an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Check_Login_DetailsCompleted(Me, New Check_Login_DetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Action and namespaces differ from Check_Login_Details only in the operation name; all
        ''' operations in this class share the same request and response namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_Agents", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_Agents(ByVal UserID As Long) As System.Data.DataSet
            ' UserID is the one request element; being a Long, it is always sent, as there is no
            ' Nothing value for it to take.
            Dim results() As Object = Me.Invoke("Get_Agents", New Object() {UserID})
            ' A DataSet result is passed on as read from the reply; if the reply carries no
            ' DataSet, CType leaves Nothing and callers must check for it.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Same request as Get_Agents, but the caller gets an IAsyncResult back and must later pass
        ''' it to EndGet_Agents to obtain the DataSet or the exception.
        ''' </summary>
        Public Function BeginGet_Agents(ByVal UserID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Get_Agents", New Object() {UserID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Calling this before the request ends blocks the calling thread until the reply arrives.
        ''' </summary>
        Public Function EndGet_Agents(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Short overload that forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub Get_AgentsAsync(ByVal UserID As Long)
            Me.Get_AgentsAsync(UserID, Nothing)
        End Sub
        
        Public Overloads Sub Get_AgentsAsync(ByVal UserID As Long, ByVal userState As Object)
            ' Lazy creation means no delegate is allocated for operations this proxy never calls
            ' asynchronously.
            If (Me.Get_AgentsOperationCompleted Is Nothing) Then
                Me.Get_AgentsOperationCompleted = AddressOf Me.OnGet_AgentsOperationCompleted
            End If
            ' Only the name, the argument array and the shared completion delegate differ between
            ' operations at this step.
            Me.InvokeAsync("Get_Agents", New Object() {UserID}, Me.Get_AgentsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_AgentsOperationCompleted(ByVal arg As Object)
            ' The check avoids building event args when nobody listens.
            If (Not (Me.Get_AgentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled come from the base class unchanged, so a failed call still
                ' raises this event rather than throwing.
                RaiseEvent Get_AgentsCompleted(Me, New Get_AgentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wraps the Get_AgentsReport_Data operation; its single argument is a SchemeID rather than
        ''' the UserID taken by Get_Agents.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_AgentsReport_Data", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_AgentsReport_Data(ByVal SchemeID As Long) As System.Data.DataSet
            ' Swapping in a UserID here would still compile, since both are Long, so the caller
            ' must pass the scheme key this operation takes.
            Dim results() As Object = Me.Invoke("Get_AgentsReport_Data", New Object() {SchemeID})
            ' The DataSet arrives deserialized from the reply; any tables, relations and schema it
            ' holds come from the service.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Begin form: the argument array is the same one-element array the blocking method builds.
        ''' </summary>
        Public Function BeginGet_AgentsReport_Data(ByVal SchemeID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Get_AgentsReport_Data", New Object() {SchemeID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke returns the same object array as Invoke, so element 0 is the DataSet here too.
        ''' </summary>
        Public Function EndGet_AgentsReport_Data(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_AgentsReport_DataAsync(ByVal SchemeID As Long)
            Me.Get_AgentsReport_DataAsync(SchemeID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState given here comes back unchanged in the completed event args and can be
        ''' used to match replies to requests.
        ''' </summary>
        Public Overloads Sub Get_AgentsReport_DataAsync(ByVal SchemeID As Long, ByVal userState As Object)
            If (Me.Get_AgentsReport_DataOperationCompleted Is Nothing) Then
                Me.Get_AgentsReport_DataOperationCompleted = AddressOf Me.OnGet_AgentsReport_DataOperationCompleted
            End If
            ' Several calls may be pending at once; each reports separately through the shared
            ' delegate with its own userState.
            Me.InvokeAsync("Get_AgentsReport_Data", New Object() {SchemeID}, Me.Get_AgentsReport_DataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_AgentsReport_DataOperationCompleted(ByVal arg As Object)
            ' The event is read through its backing field, so the check sees whatever handlers are
            ' attached at completion time, not at call time.
            If (Not (Me.Get_AgentsReport_DataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_AgentsReport_DataCompleted(Me, New Get_AgentsReport_DataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments; the wrapped request element is sent empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_Canvassers", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_Canvassers() As System.Data.DataSet
            ' New Object(-1) {} is an array of length zero, matching a web method with no
            ' parameters; passing Nothing instead would break the call.
            Dim results() As Object = Me.Invoke("Get_Canvassers", New Object(-1) {})
            ' Element 0 still holds the return value even when the request had no arguments.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Only callback and asyncState are passed, as the operation itself has no inputs.
        ''' </summary>
        Public Function BeginGet_Canvassers(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Get_Canvassers", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The IAsyncResult must come from BeginGet_Canvassers on this same proxy; a result from
        ''' another operation's Begin method would be cast to the wrong type.
        ''' </summary>
        Public Function EndGet_Canvassers(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' With no arguments, this overload differs from the other only by passing Nothing as
        ''' userState.
        ''' </summary>
        Public Overloads Sub Get_CanvassersAsync()
            Me.Get_CanvassersAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Every Get_CanvassersAsync call shares one completion delegate, so replies can be told
        ''' apart only through userState.
        ''' </summary>
        Public Overloads Sub Get_CanvassersAsync(ByVal userState As Object)
            If (Me.Get_CanvassersOperationCompleted Is Nothing) Then
                Me.Get_CanvassersOperationCompleted = AddressOf Me.OnGet_CanvassersOperationCompleted
            End If
            ' The empty array is built anew for each call, just as in the blocking form.
            Me.InvokeAsync("Get_Canvassers", New Object(-1) {}, Me.Get_CanvassersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_CanvassersOperationCompleted(ByVal arg As Object)
            ' Handlers attached after the reply arrives miss it; attach before calling
            ' Get_CanvassersAsync.
            If (Not (Me.Get_CanvassersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_CanvassersCompleted(Me, New Get_CanvassersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a UserID and a start and end date for the canvass report by canvasser; the dates
        ''' are typed String, not Date.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_CanvassReportByCanvasser", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_CanvassReportByCanvasser(ByVal UserID As Long, ByVal dateStartDate As String, ByVal dateEndDate As String) As System.Data.DataSet
            ' The two date strings go over the wire as text exactly as given; this proxy neither
            ' checks nor formats them, so their format is whatever the service expects.
            Dim results() As Object = Me.Invoke("Get_CanvassReportByCanvasser", New Object() {UserID, dateStartDate, dateEndDate})
            ' A reply without a DataSet leaves Nothing here, just as for the other report calls.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Begin form with the same three-element array: UserID, then start date, then end date.
        ''' </summary>
        Public Function BeginGet_CanvassReportByCanvasser(ByVal UserID As Long, ByVal dateStartDate As String, ByVal dateEndDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Get_CanvassReportByCanvasser", New Object() {UserID, dateStartDate, dateEndDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Any SoapException or transport failure from the request is thrown from here, not from
        ''' BeginGet_CanvassReportByCanvasser.
        ''' </summary>
        Public Function EndGet_CanvassReportByCanvasser(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards the three report arguments unchanged and adds Nothing as userState.
        ''' </summary>
        Public Overloads Sub Get_CanvassReportByCanvasserAsync(ByVal UserID As Long, ByVal dateStartDate As String, ByVal dateEndDate As String)
            Me.Get_CanvassReportByCanvasserAsync(UserID, dateStartDate, dateEndDate, Nothing)
        End Sub
        
        Public Overloads Sub Get_CanvassReportByCanvasserAsync(ByVal UserID As Long, ByVal dateStartDate As String, ByVal dateEndDate As String, ByVal userState As Object)
            ' Field and handler are paired one to one; assigning another operation's handler here
            ' would raise the wrong event.
            If (Me.Get_CanvassReportByCanvasserOperationCompleted Is Nothing) Then
                Me.Get_CanvassReportByCanvasserOperationCompleted = AddressOf Me.OnGet_CanvassReportByCanvasserOperationCompleted
            End If
            ' InvokeAsync copies the arguments into its own request, so later changes to the
            ' caller's variables do not affect a call already started.
            Me.InvokeAsync("Get_CanvassReportByCanvasser", New Object() {UserID, dateStartDate, dateEndDate}, Me.Get_CanvassReportByCanvasserOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_CanvassReportByCanvasserOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_CanvassReportByCanvasserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args type is specific to this operation, so handlers of other report events
                ' cannot be attached to this one.
                RaiseEvent Get_CanvassReportByCanvasserCompleted(Me, New Get_CanvassReportByCanvasserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same three arguments, in the same order, as the report by canvasser, but a separate
        ''' operation on the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_CanvassReportByDate", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_CanvassReportByDate(ByVal UserID As Long, ByVal dateStartDate As String, ByVal dateEndDate As String) As System.Data.DataSet
            ' Start date comes before end date in the array; swapping them would still be sent
            ' without error here, as no check is made on this side.
            Dim results() As Object = Me.Invoke("Get_CanvassReportByDate", New Object() {UserID, dateStartDate, dateEndDate})
            ' The DataSet is returned to the caller as deserialized; this proxy neither caches nor
            ' copies it.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Three report arguments, then callback and asyncState, the order used by every Begin
        ''' method here.
        ''' </summary>
        Public Function BeginGet_CanvassReportByDate(ByVal UserID As Long, ByVal dateStartDate As String, ByVal dateEndDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Get_CanvassReportByDate", New Object() {UserID, dateStartDate, dateEndDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns element 0 of the EndInvoke array, cast to DataSet.
        ''' </summary>
        Public Function EndGet_CanvassReportByDate(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_CanvassReportByDateAsync(ByVal UserID As Long, ByVal dateStartDate As String, ByVal dateEndDate As String)
            Me.Get_CanvassReportByDateAsync(UserID, dateStartDate, dateEndDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is passed straight to InvokeAsync and comes back in
        ''' Get_CanvassReportByDateCompleted.
        ''' </summary>
        Public Overloads Sub Get_CanvassReportByDateAsync(ByVal UserID As Long, ByVal dateStartDate As String, ByVal dateEndDate As String, ByVal userState As Object)
            If (Me.Get_CanvassReportByDateOperationCompleted Is Nothing) Then
                Me.Get_CanvassReportByDateOperationCompleted = AddressOf Me.OnGet_CanvassReportByDateOperationCompleted
            End If
            ' The operation name here must match the one in the blocking method and its attribute,
            ' or the base class cannot find the call metadata.
            Me.InvokeAsync("Get_CanvassReportByDate", New Object() {UserID, dateStartDate, dateEndDate}, Me.Get_CanvassReportByDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_CanvassReportByDateOperationCompleted(ByVal arg As Object)
            ' Without a handler the completed call is silently discarded, including any error it
            ' carried.
            If (Not (Me.Get_CanvassReportByDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_CanvassReportByDateCompleted(Me, New Get_CanvassReportByDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Scheme-based variant: SchemeID takes the place of UserID, and the date strings follow.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_CanvassReportByScheme", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_CanvassReportByScheme(ByVal SchemeID As Long, ByVal dateStartDate As String, ByVal dateEndDate As String) As System.Data.DataSet
            ' Array order SchemeID, start date, end date must follow the declared parameters of
            ' this method.
            Dim results() As Object = Me.Invoke("Get_CanvassReportByScheme", New Object() {SchemeID, dateStartDate, dateEndDate})
            ' Element 0 of the results is the only value this operation returns.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_CanvassReportByScheme(ByVal SchemeID As Long, ByVal dateStartDate As String, ByVal dateEndDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the scheme-based canvass report without blocking.
            Return Me.BeginInvoke("Get_CanvassReportByScheme", New Object() {SchemeID, dateStartDate, dateEndDate}, callback, asyncState)
        End Function
        
        Public Function EndGet_CanvassReportByScheme(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Pairs with BeginGet_CanvassReportByScheme; calling it a second time with the same
            ' IAsyncResult is not supported by the base class.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_CanvassReportBySchemeAsync(ByVal SchemeID As Long, ByVal dateStartDate As String, ByVal dateEndDate As String)
            Me.Get_CanvassReportBySchemeAsync(SchemeID, dateStartDate, dateEndDate, Nothing)
        End Sub
        
        Public Overloads Sub Get_CanvassReportBySchemeAsync(ByVal SchemeID As Long, ByVal dateStartDate As String, ByVal dateEndDate As String, ByVal userState As Object)
            ' One delegate per operation keeps the completion of this report separate from the two
            ' other canvass reports.
            If (Me.Get_CanvassReportBySchemeOperationCompleted Is Nothing) Then
                Me.Get_CanvassReportBySchemeOperationCompleted = AddressOf Me.OnGet_CanvassReportBySchemeOperationCompleted
            End If
            ' The scheme key and both date strings travel in the request in this order.
            Me.InvokeAsync("Get_CanvassReportByScheme", New Object() {SchemeID, dateStartDate, dateEndDate}, Me.Get_CanvassReportBySchemeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_CanvassReportBySchemeOperationCompleted(ByVal arg As Object)
            ' Raised only if a handler is attached to Get_CanvassReportBySchemeCompleted.
            If (Not (Me.Get_CanvassReportBySchemeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_CanvassReportBySchemeCompleted(Me, New Get_CanvassReportBySchemeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Draws for a scheme: one SchemeID argument, DataSet back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_Draws", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_Draws(ByVal SchemeID As Long) As System.Data.DataSet
            ' A single Long element fills the wrapped request.
            Dim results() As Object = Me.Invoke("Get_Draws", New Object() {SchemeID})
            ' A missing DataSet in the reply surfaces here as Nothing rather than as an exception.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_Draws(ByVal SchemeID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same one-element argument array as the blocking form.
            Return Me.BeginInvoke("Get_Draws", New Object() {SchemeID}, callback, asyncState)
        End Function
        
        Public Function EndGet_Draws(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Blocks until the Get_Draws request has completed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_DrawsAsync(ByVal SchemeID As Long)
            Me.Get_DrawsAsync(SchemeID, Nothing)
        End Sub
        
        Public Overloads Sub Get_DrawsAsync(ByVal SchemeID As Long, ByVal userState As Object)
            ' The delegate field is not thread-guarded; two first calls racing on different
            ' threads may each create a delegate, and both point to the same handler.
            If (Me.Get_DrawsOperationCompleted Is Nothing) Then
                Me.Get_DrawsOperationCompleted = AddressOf Me.OnGet_DrawsOperationCompleted
            End If
            ' Returns immediately; the result comes back through Get_DrawsCompleted.
            Me.InvokeAsync("Get_Draws", New Object() {SchemeID}, Me.Get_DrawsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_DrawsOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_DrawsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_DrawsCompleted(Me, New Get_DrawsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Rounds for a scheme, with the same single SchemeID argument shape as Get_Draws.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_Rounds", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_Rounds(ByVal SchemeID As Long) As System.Data.DataSet
            ' Only the operation name string distinguishes this call from Get_Draws and
            ' Get_News_Data at this point.
            Dim results() As Object = Me.Invoke("Get_Rounds", New Object() {SchemeID})
            ' DataSet from the reply, or Nothing if none came back.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_Rounds(ByVal SchemeID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of Get_Rounds.
            Return Me.BeginInvoke("Get_Rounds", New Object() {SchemeID}, callback, asyncState)
        End Function
        
        Public Function EndGet_Rounds(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Gives the DataSet or rethrows the failure of the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_RoundsAsync(ByVal SchemeID As Long)
            Me.Get_RoundsAsync(SchemeID, Nothing)
        End Sub
        
        Public Overloads Sub Get_RoundsAsync(ByVal SchemeID As Long, ByVal userState As Object)
            ' Delegate created on first use, then shared by every later Get_RoundsAsync call.
            If (Me.Get_RoundsOperationCompleted Is Nothing) Then
                Me.Get_RoundsOperationCompleted = AddressOf Me.OnGet_RoundsOperationCompleted
            End If
            ' Schedules the request; completion arrives through OnGet_RoundsOperationCompleted.
            Me.InvokeAsync("Get_Rounds", New Object() {SchemeID}, Me.Get_RoundsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_RoundsOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_RoundsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_RoundsCompleted(Me, New Get_RoundsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Schemes for a user, keyed by a UserID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_UserSchemes", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_UserSchemes(ByVal UserID As Long) As System.Data.DataSet
            ' The operation name is the only thing that separates this call from
            ' Get_UserSchemes_All, so copying one block to make another means changing every name
            ' string in it.
            Dim results() As Object = Me.Invoke("Get_UserSchemes", New Object() {UserID})
            ' Cast of element 0 to DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_UserSchemes(ByVal UserID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of Get_UserSchemes.
            Return Me.BeginInvoke("Get_UserSchemes", New Object() {UserID}, callback, asyncState)
        End Function
        
        Public Function EndGet_UserSchemes(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke must get the IAsyncResult returned by BeginGet_UserSchemes.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_UserSchemesAsync(ByVal UserID As Long)
            Me.Get_UserSchemesAsync(UserID, Nothing)
        End Sub
        
        Public Overloads Sub Get_UserSchemesAsync(ByVal UserID As Long, ByVal userState As Object)
            ' Each operation has its own delegate, so completions of Get_UserSchemes and
            ' Get_UserSchemes_All never cross.
            If (Me.Get_UserSchemesOperationCompleted Is Nothing) Then
                Me.Get_UserSchemesOperationCompleted = AddressOf Me.OnGet_UserSchemesOperationCompleted
            End If
            ' UserID is the only request element.
            Me.InvokeAsync("Get_UserSchemes", New Object() {UserID}, Me.Get_UserSchemesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_UserSchemesOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_UserSchemesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_UserSchemesCompleted(Me, New Get_UserSchemesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same argument as Get_UserSchemes, but a distinct operation whose own result comes back
        ''' from the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_UserSchemes_All", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_UserSchemes_All(ByVal UserID As Long) As System.Data.DataSet
            ' A single UserID element; the service side alone decides what separates this list
            ' from the one Get_UserSchemes returns.
            Dim results() As Object = Me.Invoke("Get_UserSchemes_All", New Object() {UserID})
            ' DataSet or Nothing, as with the other list calls.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_UserSchemes_All(ByVal UserID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of Get_UserSchemes_All.
            Return Me.BeginInvoke("Get_UserSchemes_All", New Object() {UserID}, callback, asyncState)
        End Function
        
        Public Function EndGet_UserSchemes_All(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Element 0 of the EndInvoke array holds the DataSet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_UserSchemes_AllAsync(ByVal UserID As Long)
            Me.Get_UserSchemes_AllAsync(UserID, Nothing)
        End Sub
        
        Public Overloads Sub Get_UserSchemes_AllAsync(ByVal UserID As Long, ByVal userState As Object)
            ' Lazily bound to OnGet_UserSchemes_AllOperationCompleted.
            If (Me.Get_UserSchemes_AllOperationCompleted Is Nothing) Then
                Me.Get_UserSchemes_AllOperationCompleted = AddressOf Me.OnGet_UserSchemes_AllOperationCompleted
            End If
            ' The reply is delivered through Get_UserSchemes_AllCompleted.
            Me.InvokeAsync("Get_UserSchemes_All", New Object() {UserID}, Me.Get_UserSchemes_AllOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_UserSchemes_AllOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_UserSchemes_AllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_UserSchemes_AllCompleted(Me, New Get_UserSchemes_AllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Customer report filtered by scheme and round plus two Boolean flags; the three customer
        ''' report operations share this exact parameter list.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_CustomersReport_Data", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_CustomersReport_Data(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean) As System.Data.DataSet
            ' Four elements in fixed order: SchemeID, RoundID, Active, Cancelled. The two Booleans
            ' are adjacent and of the same type, so swapping them compiles and sends without
            ' complaint here.
            Dim results() As Object = Me.Invoke("Get_CustomersReport_Data", New Object() {SchemeID, RoundID, Active, Cancelled})
            ' The report rows come back as a DataSet, or Nothing if the reply has none.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_CustomersReport_Data(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same four filters, then callback and asyncState.
            Return Me.BeginInvoke("Get_CustomersReport_Data", New Object() {SchemeID, RoundID, Active, Cancelled}, callback, asyncState)
        End Function
        
        Public Function EndGet_CustomersReport_Data(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Rethrows any failure of the Get_CustomersReport_Data request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards all four filters and adds Nothing as userState.
        ''' </summary>
        Public Overloads Sub Get_CustomersReport_DataAsync(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean)
            Me.Get_CustomersReport_DataAsync(SchemeID, RoundID, Active, Cancelled, Nothing)
        End Sub
        
        Public Overloads Sub Get_CustomersReport_DataAsync(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean, ByVal userState As Object)
            ' Bound once to OnGet_CustomersReport_DataOperationCompleted.
            If (Me.Get_CustomersReport_DataOperationCompleted Is Nothing) Then
                Me.Get_CustomersReport_DataOperationCompleted = AddressOf Me.OnGet_CustomersReport_DataOperationCompleted
            End If
            ' Booleans are boxed into the object array and serialized as XML boolean values in the
            ' request.
            Me.InvokeAsync("Get_CustomersReport_Data", New Object() {SchemeID, RoundID, Active, Cancelled}, Me.Get_CustomersReport_DataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_CustomersReport_DataOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_CustomersReport_DataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_CustomersReport_DataCompleted(Me, New Get_CustomersReport_DataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' First-pickup variant of the customer report with the identical four parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_CustomersReportFirstPickup_Data", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_CustomersReportFirstPickup_Data(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean) As System.Data.DataSet
            ' The same four-element array as Get_CustomersReport_Data; only the operation name
            ' sends it to the first-pickup report.
            Dim results() As Object = Me.Invoke("Get_CustomersReportFirstPickup_Data", New Object() {SchemeID, RoundID, Active, Cancelled})
            ' DataSet of the first-pickup report, or Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_CustomersReportFirstPickup_Data(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the first-pickup report.
            Return Me.BeginInvoke("Get_CustomersReportFirstPickup_Data", New Object() {SchemeID, RoundID, Active, Cancelled}, callback, asyncState)
        End Function
        
        Public Function EndGet_CustomersReportFirstPickup_Data(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Completes the first-pickup report request and returns its DataSet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_CustomersReportFirstPickup_DataAsync(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean)
            Me.Get_CustomersReportFirstPickup_DataAsync(SchemeID, RoundID, Active, Cancelled, Nothing)
        End Sub
        
        Public Overloads Sub Get_CustomersReportFirstPickup_DataAsync(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean, ByVal userState As Object)
            ' Delegate kept apart from the other two customer report operations.
            If (Me.Get_CustomersReportFirstPickup_DataOperationCompleted Is Nothing) Then
                Me.Get_CustomersReportFirstPickup_DataOperationCompleted = AddressOf Me.OnGet_CustomersReportFirstPickup_DataOperationCompleted
            End If
            ' Completion surfaces through Get_CustomersReportFirstPickup_DataCompleted.
            Me.InvokeAsync("Get_CustomersReportFirstPickup_Data", New Object() {SchemeID, RoundID, Active, Cancelled}, Me.Get_CustomersReportFirstPickup_DataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_CustomersReportFirstPickup_DataOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_CustomersReportFirstPickup_DataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_CustomersReportFirstPickup_DataCompleted(Me, New Get_CustomersReportFirstPickup_DataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Second-pickup variant; same parameter list as the other two customer reports.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_CustomersReportSecondPickup_Data", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_CustomersReportSecondPickup_Data(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean) As System.Data.DataSet
            ' Identical argument shape to the first-pickup call; the name string alone picks the
            ' second-pickup report.
            Dim results() As Object = Me.Invoke("Get_CustomersReportSecondPickup_Data", New Object() {SchemeID, RoundID, Active, Cancelled})
            ' Element 0 holds the second-pickup DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_CustomersReportSecondPickup_Data(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the second-pickup report.
            Return Me.BeginInvoke("Get_CustomersReportSecondPickup_Data", New Object() {SchemeID, RoundID, Active, Cancelled}, callback, asyncState)
        End Function
        
        Public Function EndGet_CustomersReportSecondPickup_Data(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for and returns the second-pickup result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_CustomersReportSecondPickup_DataAsync(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean)
            Me.Get_CustomersReportSecondPickup_DataAsync(SchemeID, RoundID, Active, Cancelled, Nothing)
        End Sub
        
        Public Overloads Sub Get_CustomersReportSecondPickup_DataAsync(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean, ByVal userState As Object)
            ' Lazily bound to OnGet_CustomersReportSecondPickup_DataOperationCompleted.
            If (Me.Get_CustomersReportSecondPickup_DataOperationCompleted Is Nothing) Then
                Me.Get_CustomersReportSecondPickup_DataOperationCompleted = AddressOf Me.OnGet_CustomersReportSecondPickup_DataOperationCompleted
            End If
            ' Result delivered via Get_CustomersReportSecondPickup_DataCompleted.
            Me.InvokeAsync("Get_CustomersReportSecondPickup_Data", New Object() {SchemeID, RoundID, Active, Cancelled}, Me.Get_CustomersReportSecondPickup_DataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_CustomersReportSecondPickup_DataOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_CustomersReportSecondPickup_DataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_CustomersReportSecondPickup_DataCompleted(Me, New Get_CustomersReportSecondPickup_DataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same filters as the customer reports plus a Pickup value typed Long.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_IMail_Data", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_IMail_Data(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean, ByVal Pickup As Long) As System.Data.DataSet
            ' Five elements: SchemeID, RoundID, Active, Cancelled, Pickup. Pickup is last and is a
            ' Long here, unlike the String Pickup of the monthly progress reports.
            Dim results() As Object = Me.Invoke("Get_IMail_Data", New Object() {SchemeID, RoundID, Active, Cancelled, Pickup})
            ' Returns the DataSet from the reply, or Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_IMail_Data(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean, ByVal Pickup As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Five arguments, then callback and asyncState.
            Return Me.BeginInvoke("Get_IMail_Data", New Object() {SchemeID, RoundID, Active, Cancelled, Pickup}, callback, asyncState)
        End Function
        
        Public Function EndGet_IMail_Data(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Ends the Get_IMail_Data request started by BeginGet_IMail_Data.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_IMail_DataAsync(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean, ByVal Pickup As Long)
            ' Forwards all five arguments and adds Nothing as userState.
            Me.Get_IMail_DataAsync(SchemeID, RoundID, Active, Cancelled, Pickup, Nothing)
        End Sub
        
        Public Overloads Sub Get_IMail_DataAsync(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean, ByVal Pickup As Long, ByVal userState As Object)
            If (Me.Get_IMail_DataOperationCompleted Is Nothing) Then
                Me.Get_IMail_DataOperationCompleted = AddressOf Me.OnGet_IMail_DataOperationCompleted
            End If
            ' The five arguments are sent in the declared order.
            Me.InvokeAsync("Get_IMail_Data", New Object() {SchemeID, RoundID, Active, Cancelled, Pickup}, Me.Get_IMail_DataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_IMail_DataOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_IMail_DataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_IMail_DataCompleted(Me, New Get_IMail_DataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like Get_IMail_Data but without RoundID, so it takes four arguments instead of five.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_IMail_Postal_Data", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_IMail_Postal_Data(ByVal SchemeID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean, ByVal Pickup As Long) As System.Data.DataSet
            ' Order is SchemeID, Active, Cancelled, Pickup; reusing the five-element array of
            ' Get_IMail_Data here would shift every value by one place.
            Dim results() As Object = Me.Invoke("Get_IMail_Postal_Data", New Object() {SchemeID, Active, Cancelled, Pickup})
            ' DataSet from the reply, or Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_IMail_Postal_Data(ByVal SchemeID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean, ByVal Pickup As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Four arguments, then callback and asyncState.
            Return Me.BeginInvoke("Get_IMail_Postal_Data", New Object() {SchemeID, Active, Cancelled, Pickup}, callback, asyncState)
        End Function
        
        Public Function EndGet_IMail_Postal_Data(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Completes the postal request and returns its DataSet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_IMail_Postal_DataAsync(ByVal SchemeID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean, ByVal Pickup As Long)
            Me.Get_IMail_Postal_DataAsync(SchemeID, Active, Cancelled, Pickup, Nothing)
        End Sub
        
        Public Overloads Sub Get_IMail_Postal_DataAsync(ByVal SchemeID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean, ByVal Pickup As Long, ByVal userState As Object)
            If (Me.Get_IMail_Postal_DataOperationCompleted Is Nothing) Then
                Me.Get_IMail_Postal_DataOperationCompleted = AddressOf Me.OnGet_IMail_Postal_DataOperationCompleted
            End If
            ' Same four-element array as the blocking form.
            Me.InvokeAsync("Get_IMail_Postal_Data", New Object() {SchemeID, Active, Cancelled, Pickup}, Me.Get_IMail_Postal_DataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_IMail_Postal_DataOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_IMail_Postal_DataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_IMail_Postal_DataCompleted(Me, New Get_IMail_Postal_DataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Labels report; takes the four filters shared with the customer reports.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_LabelsReport_Data", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_LabelsReport_Data(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean) As System.Data.DataSet
            ' SchemeID, RoundID, Active, Cancelled, in that order.
            Dim results() As Object = Me.Invoke("Get_LabelsReport_Data", New Object() {SchemeID, RoundID, Active, Cancelled})
            ' Label rows come back as a DataSet, or Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_LabelsReport_Data(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the labels report.
            Return Me.BeginInvoke("Get_LabelsReport_Data", New Object() {SchemeID, RoundID, Active, Cancelled}, callback, asyncState)
        End Function
        
        Public Function EndGet_LabelsReport_Data(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for and returns the labels DataSet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_LabelsReport_DataAsync(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean)
            Me.Get_LabelsReport_DataAsync(SchemeID, RoundID, Active, Cancelled, Nothing)
        End Sub
        
        Public Overloads Sub Get_LabelsReport_DataAsync(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean, ByVal userState As Object)
            If (Me.Get_LabelsReport_DataOperationCompleted Is Nothing) Then
                Me.Get_LabelsReport_DataOperationCompleted = AddressOf Me.OnGet_LabelsReport_DataOperationCompleted
            End If
            ' Reply delivered through Get_LabelsReport_DataCompleted.
            Me.InvokeAsync("Get_LabelsReport_Data", New Object() {SchemeID, RoundID, Active, Cancelled}, Me.Get_LabelsReport_DataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_LabelsReport_DataOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_LabelsReport_DataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_LabelsReport_DataCompleted(Me, New Get_LabelsReport_DataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adverts for a scheme: one SchemeID argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_Adverts_Data", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_Adverts_Data(ByVal SchemeID As Long) As System.Data.DataSet
            ' A single-element request.
            Dim results() As Object = Me.Invoke("Get_Adverts_Data", New Object() {SchemeID})
            ' DataSet from the reply, or Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_Adverts_Data(ByVal SchemeID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of Get_Adverts_Data.
            Return Me.BeginInvoke("Get_Adverts_Data", New Object() {SchemeID}, callback, asyncState)
        End Function
        
        Public Function EndGet_Adverts_Data(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Returns element 0 of the EndInvoke array as a DataSet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_Adverts_DataAsync(ByVal SchemeID As Long)
            Me.Get_Adverts_DataAsync(SchemeID, Nothing)
        End Sub
        
        Public Overloads Sub Get_Adverts_DataAsync(ByVal SchemeID As Long, ByVal userState As Object)
            If (Me.Get_Adverts_DataOperationCompleted Is Nothing) Then
                Me.Get_Adverts_DataOperationCompleted = AddressOf Me.OnGet_Adverts_DataOperationCompleted
            End If
            ' The userState passed here comes back in Get_Adverts_DataCompleted.
            Me.InvokeAsync("Get_Adverts_Data", New Object() {SchemeID}, Me.Get_Adverts_DataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_Adverts_DataOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_Adverts_DataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_Adverts_DataCompleted(Me, New Get_Adverts_DataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Month and Year are Long and Pickup is a String here, unlike the Long Pickup of the
        ''' weekly and IMail calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_MonthlyProgressReport_Data", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_MonthlyProgressReport_Data(ByVal Month As Long, ByVal Year As Long, ByVal UserID As Long, ByVal Pickup As String) As System.Data.DataSet
            ' Order is Month, Year, UserID, Pickup; the three Longs come first, so mixing up
            ' Month, Year and UserID would go unnoticed on this side.
            Dim results() As Object = Me.Invoke("Get_MonthlyProgressReport_Data", New Object() {Month, Year, UserID, Pickup})
            ' The DataSet, or Nothing if the reply carried none.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_MonthlyProgressReport_Data(ByVal Month As Long, ByVal Year As Long, ByVal UserID As Long, ByVal Pickup As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Four arguments, then callback and asyncState.
            Return Me.BeginInvoke("Get_MonthlyProgressReport_Data", New Object() {Month, Year, UserID, Pickup}, callback, asyncState)
        End Function
        
        Public Function EndGet_MonthlyProgressReport_Data(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Completes the monthly progress request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_MonthlyProgressReport_DataAsync(ByVal Month As Long, ByVal Year As Long, ByVal UserID As Long, ByVal Pickup As String)
            Me.Get_MonthlyProgressReport_DataAsync(Month, Year, UserID, Pickup, Nothing)
        End Sub
        
        Public Overloads Sub Get_MonthlyProgressReport_DataAsync(ByVal Month As Long, ByVal Year As Long, ByVal UserID As Long, ByVal Pickup As String, ByVal userState As Object)
            If (Me.Get_MonthlyProgressReport_DataOperationCompleted Is Nothing) Then
                Me.Get_MonthlyProgressReport_DataOperationCompleted = AddressOf Me.OnGet_MonthlyProgressReport_DataOperationCompleted
            End If
            ' Pickup text is sent as given; this proxy puts no limit on its content.
            Me.InvokeAsync("Get_MonthlyProgressReport_Data", New Object() {Month, Year, UserID, Pickup}, Me.Get_MonthlyProgressReport_DataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_MonthlyProgressReport_DataOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_MonthlyProgressReport_DataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_MonthlyProgressReport_DataCompleted(Me, New Get_MonthlyProgressReport_DataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Year-based variant: no Month, and a scheme key named intSchemeID is added at the end.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_MonthlyProgressReportStartYear_Data", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_MonthlyProgressReportStartYear_Data(ByVal Year As Long, ByVal UserID As Long, ByVal Pickup As String, ByVal intSchemeID As Long) As System.Data.DataSet
            ' Order is Year, UserID, Pickup, intSchemeID; the scheme key is last here, whereas
            ' most other calls put SchemeID first.
            Dim results() As Object = Me.Invoke("Get_MonthlyProgressReportStartYear_Data", New Object() {Year, UserID, Pickup, intSchemeID})
            ' The DataSet, or Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_MonthlyProgressReportStartYear_Data(ByVal Year As Long, ByVal UserID As Long, ByVal Pickup As String, ByVal intSchemeID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same four-element array.
            Return Me.BeginInvoke("Get_MonthlyProgressReportStartYear_Data", New Object() {Year, UserID, Pickup, intSchemeID}, callback, asyncState)
        End Function
        
        Public Function EndGet_MonthlyProgressReportStartYear_Data(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for and returns the start-year result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_MonthlyProgressReportStartYear_DataAsync(ByVal Year As Long, ByVal UserID As Long, ByVal Pickup As String, ByVal intSchemeID As Long)
            Me.Get_MonthlyProgressReportStartYear_DataAsync(Year, UserID, Pickup, intSchemeID, Nothing)
        End Sub
        
        Public Overloads Sub Get_MonthlyProgressReportStartYear_DataAsync(ByVal Year As Long, ByVal UserID As Long, ByVal Pickup As String, ByVal intSchemeID As Long, ByVal userState As Object)
            If (Me.Get_MonthlyProgressReportStartYear_DataOperationCompleted Is Nothing) Then
                Me.Get_MonthlyProgressReportStartYear_DataOperationCompleted = AddressOf Me.OnGet_MonthlyProgressReportStartYear_DataOperationCompleted
            End If
            ' Completion goes through Get_MonthlyProgressReportStartYear_DataCompleted.
            Me.InvokeAsync("Get_MonthlyProgressReportStartYear_Data", New Object() {Year, UserID, Pickup, intSchemeID}, Me.Get_MonthlyProgressReportStartYear_DataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_MonthlyProgressReportStartYear_DataOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_MonthlyProgressReportStartYear_DataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_MonthlyProgressReportStartYear_DataCompleted(Me, New Get_MonthlyProgressReportStartYear_DataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Monthly summary sheet: SchemeID and Month, no year.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_MonthlySummarySheetSO_Data", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_MonthlySummarySheetSO_Data(ByVal SchemeID As Long, ByVal Month As Long) As System.Data.DataSet
            ' Two elements: SchemeID, then Month.
            Dim results() As Object = Me.Invoke("Get_MonthlySummarySheetSO_Data", New Object() {SchemeID, Month})
            ' The DataSet from the reply, or Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_MonthlySummarySheetSO_Data(ByVal SchemeID As Long, ByVal Month As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Two arguments, then callback and asyncState.
            Return Me.BeginInvoke("Get_MonthlySummarySheetSO_Data", New Object() {SchemeID, Month}, callback, asyncState)
        End Function
        
        Public Function EndGet_MonthlySummarySheetSO_Data(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Completes the summary sheet request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_MonthlySummarySheetSO_DataAsync(ByVal SchemeID As Long, ByVal Month As Long)
            Me.Get_MonthlySummarySheetSO_DataAsync(SchemeID, Month, Nothing)
        End Sub
        
        Public Overloads Sub Get_MonthlySummarySheetSO_DataAsync(ByVal SchemeID As Long, ByVal Month As Long, ByVal userState As Object)
            If (Me.Get_MonthlySummarySheetSO_DataOperationCompleted Is Nothing) Then
                Me.Get_MonthlySummarySheetSO_DataOperationCompleted = AddressOf Me.OnGet_MonthlySummarySheetSO_DataOperationCompleted
            End If
            ' Sends SchemeID and Month in the declared order.
            Me.InvokeAsync("Get_MonthlySummarySheetSO_Data", New Object() {SchemeID, Month}, Me.Get_MonthlySummarySheetSO_DataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_MonthlySummarySheetSO_DataOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_MonthlySummarySheetSO_DataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_MonthlySummarySheetSO_DataCompleted(Me, New Get_MonthlySummarySheetSO_DataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' News for a scheme, with one SchemeID argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_News_Data", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_News_Data(ByVal SchemeID As Long) As System.Data.DataSet
            ' A single-element request.
            Dim results() As Object = Me.Invoke("Get_News_Data", New Object() {SchemeID})
            ' DataSet from the reply, or Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_News_Data(ByVal SchemeID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of Get_News_Data.
            Return Me.BeginInvoke("Get_News_Data", New Object() {SchemeID}, callback, asyncState)
        End Function
        
        Public Function EndGet_News_Data(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Returns the News DataSet or rethrows the failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_News_DataAsync(ByVal SchemeID As Long)
            Me.Get_News_DataAsync(SchemeID, Nothing)
        End Sub
        
        Public Overloads Sub Get_News_DataAsync(ByVal SchemeID As Long, ByVal userState As Object)
            If (Me.Get_News_DataOperationCompleted Is Nothing) Then
                Me.Get_News_DataOperationCompleted = AddressOf Me.OnGet_News_DataOperationCompleted
            End If
            ' Result delivered through Get_News_DataCompleted.
            Me.InvokeAsync("Get_News_Data", New Object() {SchemeID}, Me.Get_News_DataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_News_DataOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_News_DataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_News_DataCompleted(Me, New Get_News_DataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Rounds report keyed by DrawID, SchemeID and ParentID, all Long.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_RoundsReport_Data", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_RoundsReport_Data(ByVal DrawID As Long, ByVal SchemeID As Long, ByVal ParentID As Long) As System.Data.DataSet
            ' Order is DrawID, SchemeID, ParentID; all three are Long, so swapping them still
            ' compiles and sends.
            Dim results() As Object = Me.Invoke("Get_RoundsReport_Data", New Object() {DrawID, SchemeID, ParentID})
            ' The DataSet, or Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_RoundsReport_Data(ByVal DrawID As Long, ByVal SchemeID As Long, ByVal ParentID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three-element array as the blocking form.
            Return Me.BeginInvoke("Get_RoundsReport_Data", New Object() {DrawID, SchemeID, ParentID}, callback, asyncState)
        End Function
        
        Public Function EndGet_RoundsReport_Data(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for and returns the rounds report DataSet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_RoundsReport_DataAsync(ByVal DrawID As Long, ByVal SchemeID As Long, ByVal ParentID As Long)
            Me.Get_RoundsReport_DataAsync(DrawID, SchemeID, ParentID, Nothing)
        End Sub
        
        Public Overloads Sub Get_RoundsReport_DataAsync(ByVal DrawID As Long, ByVal SchemeID As Long, ByVal ParentID As Long, ByVal userState As Object)
            If (Me.Get_RoundsReport_DataOperationCompleted Is Nothing) Then
                Me.Get_RoundsReport_DataOperationCompleted = AddressOf Me.OnGet_RoundsReport_DataOperationCompleted
            End If
            ' The three keys are sent in the declared order.
            Me.InvokeAsync("Get_RoundsReport_Data", New Object() {DrawID, SchemeID, ParentID}, Me.Get_RoundsReport_DataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_RoundsReport_DataOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_RoundsReport_DataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_RoundsReport_DataCompleted(Me, New Get_RoundsReport_DataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_PaymentYears_Data", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_PaymentYears_Data() As System.Data.DataSet
            ' Zero-length argument array, as for the other parameterless calls.
            Dim results() As Object = Me.Invoke("Get_PaymentYears_Data", New Object(-1) {})
            ' DataSet from the reply, or Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_PaymentYears_Data(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only callback and asyncState are passed.
            Return Me.BeginInvoke("Get_PaymentYears_Data", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGet_PaymentYears_Data(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Returns element 0 as the DataSet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_PaymentYears_DataAsync()
            Me.Get_PaymentYears_DataAsync(Nothing)
        End Sub
        
        Public Overloads Sub Get_PaymentYears_DataAsync(ByVal userState As Object)
            If (Me.Get_PaymentYears_DataOperationCompleted Is Nothing) Then
                Me.Get_PaymentYears_DataOperationCompleted = AddressOf Me.OnGet_PaymentYears_DataOperationCompleted
            End If
            ' An empty argument array is sent through InvokeAsync as well.
            Me.InvokeAsync("Get_PaymentYears_Data", New Object(-1) {}, Me.Get_PaymentYears_DataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_PaymentYears_DataOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_PaymentYears_DataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_PaymentYears_DataCompleted(Me, New Get_PaymentYears_DataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Winners report keyed by a single DrawID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_WinnersReport_Data", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_WinnersReport_Data(ByVal DrawID As Long) As System.Data.DataSet
            ' DrawID is the only request element.
            Dim results() As Object = Me.Invoke("Get_WinnersReport_Data", New Object() {DrawID})
            ' DataSet from the reply, or Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_WinnersReport_Data(ByVal DrawID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the winners report.
            Return Me.BeginInvoke("Get_WinnersReport_Data", New Object() {DrawID}, callback, asyncState)
        End Function
        
        Public Function EndGet_WinnersReport_Data(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Completes the winners report request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_WinnersReport_DataAsync(ByVal DrawID As Long)
            Me.Get_WinnersReport_DataAsync(DrawID, Nothing)
        End Sub
        
        Public Overloads Sub Get_WinnersReport_DataAsync(ByVal DrawID As Long, ByVal userState As Object)
            If (Me.Get_WinnersReport_DataOperationCompleted Is Nothing) Then
                Me.Get_WinnersReport_DataOperationCompleted = AddressOf Me.OnGet_WinnersReport_DataOperationCompleted
            End If
            ' Reply delivered via Get_WinnersReport_DataCompleted.
            Me.InvokeAsync("Get_WinnersReport_Data", New Object() {DrawID}, Me.Get_WinnersReport_DataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_WinnersReport_DataOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_WinnersReport_DataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_WinnersReport_DataCompleted(Me, New Get_WinnersReport_DataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless call that returns a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Test_Connection", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Test_Connection() As String
            ' Sends an empty request; if the endpoint cannot be reached, Invoke throws instead of
            ' returning.
            Dim results() As Object = Me.Invoke("Test_Connection", New Object(-1) {})
            ' A missing value stays Nothing after the cast to String; it is not turned into an
            ' empty string.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTest_Connection(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of Test_Connection.
            Return Me.BeginInvoke("Test_Connection", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndTest_Connection(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the String, or rethrows the failure of the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Test_ConnectionAsync()
            Me.Test_ConnectionAsync(Nothing)
        End Sub
        
        Public Overloads Sub Test_ConnectionAsync(ByVal userState As Object)
            If (Me.Test_ConnectionOperationCompleted Is Nothing) Then
                Me.Test_ConnectionOperationCompleted = AddressOf Me.OnTest_ConnectionOperationCompleted
            End If
            ' Completion goes through Test_ConnectionCompleted, whose args carry the String
            ' result.
            Me.InvokeAsync("Test_Connection", New Object(-1) {}, Me.Test_ConnectionOperationCompleted, userState)
        End Sub
        
        Private Sub OnTest_ConnectionOperationCompleted(ByVal arg As Object)
            If (Not (Me.Test_ConnectionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Test_ConnectionCompleted(Me, New Test_ConnectionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Weekly summary with five Long arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_WeeklySummarySheet_Data", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_WeeklySummarySheet_Data(ByVal SchemeID As Long, ByVal Month As Long, ByVal Year As Long, ByVal Pickup As Long, ByVal UserID As Long) As System.Data.DataSet
            ' Order is SchemeID, Month, Year, Pickup, UserID; every element is a Long, so nothing
            ' at compile time catches a misplaced one.
            Dim results() As Object = Me.Invoke("Get_WeeklySummarySheet_Data", New Object() {SchemeID, Month, Year, Pickup, UserID})
            ' The DataSet, or Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_WeeklySummarySheet_Data(ByVal SchemeID As Long, ByVal Month As Long, ByVal Year As Long, ByVal Pickup As Long, ByVal UserID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Five arguments, then callback and asyncState.
            Return Me.BeginInvoke("Get_WeeklySummarySheet_Data", New Object() {SchemeID, Month, Year, Pickup, UserID}, callback, asyncState)
        End Function
        
        Public Function EndGet_WeeklySummarySheet_Data(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for and returns the weekly summary result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_WeeklySummarySheet_DataAsync(ByVal SchemeID As Long, ByVal Month As Long, ByVal Year As Long, ByVal Pickup As Long, ByVal UserID As Long)
            Me.Get_WeeklySummarySheet_DataAsync(SchemeID, Month, Year, Pickup, UserID, Nothing)
        End Sub
        
        Public Overloads Sub Get_WeeklySummarySheet_DataAsync(ByVal SchemeID As Long, ByVal Month As Long, ByVal Year As Long, ByVal Pickup As Long, ByVal UserID As Long, ByVal userState As Object)
            If (Me.Get_WeeklySummarySheet_DataOperationCompleted Is Nothing) Then
                Me.Get_WeeklySummarySheet_DataOperationCompleted = AddressOf Me.OnGet_WeeklySummarySheet_DataOperationCompleted
            End If
            ' Sends the five Longs in the declared order.
            Me.InvokeAsync("Get_WeeklySummarySheet_Data", New Object() {SchemeID, Month, Year, Pickup, UserID}, Me.Get_WeeklySummarySheet_DataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_WeeklySummarySheet_DataOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_WeeklySummarySheet_DataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_WeeklySummarySheet_DataCompleted(Me, New Get_WeeklySummarySheet_DataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Agent-based weekly summary: AgentID takes the first place, and there is no SchemeID or
        ''' UserID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_WeeklySummarySheet_By_Agent_Data", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_WeeklySummarySheet_By_Agent_Data(ByVal AgentID As Long, ByVal Month As Long, ByVal Year As Long, ByVal Pickup As Long) As System.Data.DataSet
            ' Order is AgentID, Month, Year, Pickup.
            Dim results() As Object = Me.Invoke("Get_WeeklySummarySheet_By_Agent_Data", New Object() {AgentID, Month, Year, Pickup})
            ' The DataSet, or Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_WeeklySummarySheet_By_Agent_Data(ByVal AgentID As Long, ByVal Month As Long, ByVal Year As Long, ByVal Pickup As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same four-element array as the blocking form.
            Return Me.BeginInvoke("Get_WeeklySummarySheet_By_Agent_Data", New Object() {AgentID, Month, Year, Pickup}, callback, asyncState)
        End Function
        
        Public Function EndGet_WeeklySummarySheet_By_Agent_Data(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Completes the agent summary request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_WeeklySummarySheet_By_Agent_DataAsync(ByVal AgentID As Long, ByVal Month As Long, ByVal Year As Long, ByVal Pickup As Long)
            Me.Get_WeeklySummarySheet_By_Agent_DataAsync(AgentID, Month, Year, Pickup, Nothing)
        End Sub
        
        Public Overloads Sub Get_WeeklySummarySheet_By_Agent_DataAsync(ByVal AgentID As Long, ByVal Month As Long, ByVal Year As Long, ByVal Pickup As Long, ByVal userState As Object)
            If (Me.Get_WeeklySummarySheet_By_Agent_DataOperationCompleted Is Nothing) Then
                Me.Get_WeeklySummarySheet_By_Agent_DataOperationCompleted = AddressOf Me.OnGet_WeeklySummarySheet_By_Agent_DataOperationCompleted
            End If
            ' Reply delivered through Get_WeeklySummarySheet_By_Agent_DataCompleted.
            Me.InvokeAsync("Get_WeeklySummarySheet_By_Agent_Data", New Object() {AgentID, Month, Year, Pickup}, Me.Get_WeeklySummarySheet_By_Agent_DataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_WeeklySummarySheet_By_Agent_DataOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_WeeklySummarySheet_By_Agent_DataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_WeeklySummarySheet_By_Agent_DataCompleted(Me, New Get_WeeklySummarySheet_By_Agent_DataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Week-filtered weekly summary with six Long arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_WeeklySummarySheet_Data_By_Week", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_WeeklySummarySheet_Data_By_Week(ByVal SchemeID As Long, ByVal Month As Long, ByVal Week As Long, ByVal Year As Long, ByVal Pickup As Long, ByVal UserID As Long) As System.Data.DataSet
            ' Week sits between Month and Year, so this array differs from
            ' Get_WeeklySummarySheet_Data's by one inserted element; the full order is SchemeID,
            ' Month, Week, Year, Pickup, UserID.
            Dim results() As Object = Me.Invoke("Get_WeeklySummarySheet_Data_By_Week", New Object() {SchemeID, Month, Week, Year, Pickup, UserID})
            ' The DataSet, or Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_WeeklySummarySheet_Data_By_Week(ByVal SchemeID As Long, ByVal Month As Long, ByVal Week As Long, ByVal Year As Long, ByVal Pickup As Long, ByVal UserID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Six arguments, then callback and asyncState.
            Return Me.BeginInvoke("Get_WeeklySummarySheet_Data_By_Week", New Object() {SchemeID, Month, Week, Year, Pickup, UserID}, callback, asyncState)
        End Function
        
        Public Function EndGet_WeeklySummarySheet_Data_By_Week(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for and returns the week-filtered result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_WeeklySummarySheet_Data_By_WeekAsync(ByVal SchemeID As Long, ByVal Month As Long, ByVal Week As Long, ByVal Year As Long, ByVal Pickup As Long, ByVal UserID As Long)
            Me.Get_WeeklySummarySheet_Data_By_WeekAsync(SchemeID, Month, Week, Year, Pickup, UserID, Nothing)
        End Sub
        
        Public Overloads Sub Get_WeeklySummarySheet_Data_By_WeekAsync(ByVal SchemeID As Long, ByVal Month As Long, ByVal Week As Long, ByVal Year As Long, ByVal Pickup As Long, ByVal UserID As Long, ByVal userState As Object)
            If (Me.Get_WeeklySummarySheet_Data_By_WeekOperationCompleted Is Nothing) Then
                Me.Get_WeeklySummarySheet_Data_By_WeekOperationCompleted = AddressOf Me.OnGet_WeeklySummarySheet_Data_By_WeekOperationCompleted
            End If
            ' Sends all six Longs in the declared order.
            Me.InvokeAsync("Get_WeeklySummarySheet_Data_By_Week", New Object() {SchemeID, Month, Week, Year, Pickup, UserID}, Me.Get_WeeklySummarySheet_Data_By_WeekOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_WeeklySummarySheet_Data_By_WeekOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_WeeklySummarySheet_Data_By_WeekCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_WeeklySummarySheet_Data_By_WeekCompleted(Me, New Get_WeeklySummarySheet_Data_By_WeekCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Welcome letter data: a Boolean flag and two date strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Get_WelcomeLetter_Data", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_WelcomeLetter_Data(ByVal WelcomeLetter As Boolean, ByVal dateStartDate As String, ByVal dateEndDate As String) As System.Data.DataSet
            ' Order is WelcomeLetter, start date, end date; the dates are passed as text without
            ' any check here.
            Dim results() As Object = Me.Invoke("Get_WelcomeLetter_Data", New Object() {WelcomeLetter, dateStartDate, dateEndDate})
            ' The DataSet, or Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_WelcomeLetter_Data(ByVal WelcomeLetter As Boolean, ByVal dateStartDate As String, ByVal dateEndDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Three arguments, then callback and asyncState.
            Return Me.BeginInvoke("Get_WelcomeLetter_Data", New Object() {WelcomeLetter, dateStartDate, dateEndDate}, callback, asyncState)
        End Function
        
        Public Function EndGet_WelcomeLetter_Data(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Completes the welcome letter request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_WelcomeLetter_DataAsync(ByVal WelcomeLetter As Boolean, ByVal dateStartDate As String, ByVal dateEndDate As String)
            Me.Get_WelcomeLetter_DataAsync(WelcomeLetter, dateStartDate, dateEndDate, Nothing)
        End Sub
        
        Public Overloads Sub Get_WelcomeLetter_DataAsync(ByVal WelcomeLetter As Boolean, ByVal dateStartDate As String, ByVal dateEndDate As String, ByVal userState As Object)
            If (Me.Get_WelcomeLetter_DataOperationCompleted Is Nothing) Then
                Me.Get_WelcomeLetter_DataOperationCompleted = AddressOf Me.OnGet_WelcomeLetter_DataOperationCompleted
            End If
            ' Reply delivered via Get_WelcomeLetter_DataCompleted.
            Me.InvokeAsync("Get_WelcomeLetter_Data", New Object() {WelcomeLetter, dateStartDate, dateEndDate}, Me.Get_WelcomeLetter_DataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_WelcomeLetter_DataOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_WelcomeLetter_DataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_WelcomeLetter_DataCompleted(Me, New Get_WelcomeLetter_DataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns a Boolean; it is the only operation here whose name
        ''' describes an update.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalraNor/Web_Service/Database/Update_WelcomeLetterFlag", RequestNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", ResponseNamespace:="http://tempuri.org/CalraNor/Web_Service/Database", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Update_WelcomeLetterFlag() As Boolean
            ' An empty request; what gets updated is decided entirely on the service side.
            Dim results() As Object = Me.Invoke("Update_WelcomeLetterFlag", New Object(-1) {})
            ' A missing value becomes False through CType, so False can mean either a False answer
            ' or no answer.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginUpdate_WelcomeLetterFlag(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of Update_WelcomeLetterFlag.
            Return Me.BeginInvoke("Update_WelcomeLetterFlag", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndUpdate_WelcomeLetterFlag(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Returns the Boolean, or rethrows the failure of the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub Update_WelcomeLetterFlagAsync()
            Me.Update_WelcomeLetterFlagAsync(Nothing)
        End Sub
        
        Public Overloads Sub Update_WelcomeLetterFlagAsync(ByVal userState As Object)
            If (Me.Update_WelcomeLetterFlagOperationCompleted Is Nothing) Then
                Me.Update_WelcomeLetterFlagOperationCompleted = AddressOf Me.OnUpdate_WelcomeLetterFlagOperationCompleted
            End If
            ' The Boolean result arrives through Update_WelcomeLetterFlagCompleted.
            Me.InvokeAsync("Update_WelcomeLetterFlag", New Object(-1) {}, Me.Update_WelcomeLetterFlagOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdate_WelcomeLetterFlagOperationCompleted(ByVal arg As Object)
            If (Not (Me.Update_WelcomeLetterFlagCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Update_WelcomeLetterFlagCompleted(Me, New Update_WelcomeLetterFlagCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending ...Async call started with this userState; a cancelled call still
        ''' raises its completed event, with the cancellation flag set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an address as local only when its host is localhost, in any letter case, and its
        ''' port is 1024 or higher; the constructor and the Url setter use it to decide on default
        ''' credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing address counts as not local, which keeps the Uri constructor from being
            ' reached with Nothing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws a UriFormatException for text that is not an absolute
            ' URI, so such a Url makes the setter or the constructor throw.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Example: localhost on port 8080 gives True; localhost on port 80, or any other host
            ' on port 8080, gives False. Without an explicit port, the scheme's default port is
            ' what gets compared.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every other address counts as remote.
            Return false
        End Function
    End Class
    
End Namespace
