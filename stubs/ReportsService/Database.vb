' Stand-in for the report web service (Database.asmx), another program that is not part of this
' project. Each web method has the name, parameters and order of the client proxy
' (src/Local/Database.vb) and computes its answer from Data.xml, loaded once per process.
Imports System.Web.Services

<WebService(Namespace:="http://tempuri.org/Top_Draw/Web_Service/Database")>
Public Class Database
    Inherits WebService

    Private Shared ReadOnly Data As DataSet = LoadData()

    Private Shared Function LoadData() As DataSet
        Dim ds As New DataSet
        ds.ReadXml(IO.Path.Combine(Web.HttpRuntime.AppDomainAppPath, "Data.xml"))
        Return ds
    End Function

#Region " Helpers "

    Private Shared Sub Log(ByVal operation As String, ByVal ParamArray values() As Object)
        Console.WriteLine(operation & "(" & String.Join(", ", values) & ")")
    End Sub

    Private Shared Function Rows(ByVal table As String) As IEnumerable(Of DataRow)
        Return Data.Tables(table).Rows.Cast(Of DataRow)()
    End Function

    ''' <summary>
    ''' A DataSet of one table. Columns are "Name" (text) or "Name:Type" (a System type name).
    ''' </summary>
    Private Shared Function Answer(ByVal name As String, ByVal columns As String, ByVal values As IEnumerable(Of Object())) As DataSet
        Dim table As New DataTable(name)
        For Each column As String In columns.Split(","c)
            Dim parts() As String = column.Split(":"c)
            table.Columns.Add(parts(0), If(parts.Length > 1, Type.GetType("System." & parts(1)), GetType(String)))
        Next
        For Each row As Object() In values
            table.Rows.Add(row)
        Next
        Dim ds As New DataSet("Report")
        ds.Tables.Add(table)
        Return ds
    End Function

    ''' <summary>
    ''' Dates arrive as year-day-month text without padding: "2026-5-3" is 5 March 2026.
    ''' </summary>
    Private Shared Function ParseDate(ByVal text As String) As Date
        Dim parts() As String = text.Split("-"c)
        Return New Date(CInt(parts(0)), CInt(parts(2)), CInt(parts(1)))
    End Function

    Private Shared Function Between(ByVal value As Object, ByVal first As Date, ByVal last As Date) As Boolean
        Return CDate(value) >= first AndAlso CDate(value) <= last
    End Function

    Private Shared Function UserSchemeIDs(ByVal UserID As Long) As List(Of Long)
        Return Rows("UserSchemes").Where(Function(r) CLng(r("UserID")) = UserID).Select(Function(r) CLng(r("SchemeID"))).ToList()
    End Function

    ''' <summary>
    ''' Scheme -1 stands for every scheme of the user, or every scheme when no user is given.
    ''' </summary>
    Private Shared Function InScope(ByVal SchemeID As Long, Optional ByVal UserID As Long = -1) As Func(Of Long, Boolean)
        If SchemeID <> -1 Then Return Function(id) id = SchemeID
        If UserID = -1 Then Return Function(id) True
        Dim ids As List(Of Long) = UserSchemeIDs(UserID)
        Return Function(id) ids.Contains(id)
    End Function

    Private Const SchemeColumns As String = "ID:Int64,Name,ParentID:Int64"

    Private Shared Function UserSchemes(ByVal UserID As Long) As IEnumerable(Of Object())
        Dim ids As List(Of Long) = UserSchemeIDs(UserID)
        Return Rows("Schemes").Where(Function(s) ids.Contains(CLng(s("ID")))).Select(Function(s) New Object() {s("ID"), s("Name"), s("ParentID")})
    End Function

    Private Shared Function SchemeName(ByVal SchemeID As Long) As String
        Dim scheme As DataRow = Rows("Schemes").FirstOrDefault(Function(r) CLng(r("ID")) = SchemeID)
        Return If(scheme Is Nothing, String.Empty, CStr(scheme("Name")))
    End Function

    Private Shared Function Customer(ByVal number As Long) As DataRow
        Return Rows("Customers").First(Function(c) CLng(c("CustomerNumber")) = number)
    End Function

    Private Shared Function IsCancelled(ByVal c As DataRow) As Boolean
        Return Not IsDBNull(c("CancelDate"))
    End Function

    Private Shared Function StatusWanted(ByVal c As DataRow, ByVal Active As Boolean, ByVal Cancelled As Boolean) As Boolean
        Return If(IsCancelled(c), Cancelled, Active)
    End Function

    ''' <summary>
    ''' Pickup codes: 0 normal, 1 first pickup, 2 second pickup; -1 takes every code.
    ''' </summary>
    Private Shared Function PickupWanted(ByVal c As DataRow, ByVal Pickup As Long) As Boolean
        Return Pickup = -1 OrElse CInt(c("Pickup")) = Pickup
    End Function

    ''' <summary>
    ''' Pickup as text: "" takes every code; "Normal", "First", "Second" or "First And Second".
    ''' </summary>
    Private Shared Function PickupWanted(ByVal c As DataRow, ByVal Pickup As String) As Boolean
        Dim code As Integer = CInt(c("Pickup"))
        Select Case Pickup
            Case "Normal" : Return code = 0
            Case "First" : Return code = 1
            Case "Second" : Return code = 2
            Case "First And Second" : Return code = 1 OrElse code = 2
            Case Else : Return True
        End Select
    End Function

    Private Shared Function PickupName(ByVal c As DataRow) As String
        Return New String() {"Normal", "First", "Second"}(CInt(c("Pickup")))
    End Function

    Private Const AddressColumns As String = "CustomerNumber:Int64,CustomerName,Address1,Address2,Address3,Town,District,PostCode"

    Private Shared Function Address(ByVal c As DataRow) As Object()
        Return New Object() {c("CustomerNumber"), c("CustomerName"), c("Address1"), c("Address2"), c("Address3"), c("Town"), c("District"), c("PostCode")}
    End Function

    Private Shared Function CustomersOf(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean) As IEnumerable(Of DataRow)
        Return Rows("Customers").Where(Function(c) CLng(c("SchemeID")) = SchemeID AndAlso CLng(c("RoundID")) = RoundID AndAlso StatusWanted(c, Active, Cancelled))
    End Function

    Private Shared Function SignUps(ByVal canvasser As Long, ByVal dateStartDate As String, ByVal dateEndDate As String) As IEnumerable(Of DataRow)
        Dim first As Date = ParseDate(dateStartDate)
        Dim last As Date = ParseDate(dateEndDate)
        Return Rows("Customers").Where(Function(c) (canvasser = -1 OrElse CLng(c("CanvasserID")) = canvasser) AndAlso Between(c("SignUpDate"), first, last))
    End Function

    Private Shared Function CanvasserName(ByVal id As Long) As String
        Return CStr(Rows("Canvassers").First(Function(r) CLng(r("ID")) = id)("Canvasser"))
    End Function

    ''' <summary>
    ''' One row per draw: customers that paid in it and the money collected, counting only the
    ''' customers that the filter keeps.
    ''' </summary>
    Private Shared Function DrawSummary(ByVal draws As IEnumerable(Of DataRow), ByVal wanted As Func(Of DataRow, Boolean)) As DataSet
        Return Answer("WeeklySummary", "Scheme,WeekNumber:Int64,DrawDate:DateTime,CustomersPaid:Int32,Amount:Decimal",
            draws.OrderBy(Function(d) CDate(d("DrawDate"))).Select(Function(d)
                Dim paid As List(Of DataRow) = Rows("Payments").Where(Function(p) CLng(p("DrawID")) = CLng(d("ID")) AndAlso wanted(Customer(CLng(p("CustomerNumber"))))).ToList()
                Return New Object() {SchemeName(CLng(d("SchemeID"))), d("WeekNumber"), d("DrawDate"), paid.Count, paid.Sum(Function(p) CDec(p("Amount")))}
            End Function))
    End Function

    Private Shared Function DrawsIn(ByVal scope As Func(Of Long, Boolean), ByVal Month As Long, ByVal Year As Long) As IEnumerable(Of DataRow)
        Return Rows("Draws").Where(Function(d) scope(CLng(d("SchemeID"))) AndAlso CDate(d("DrawDate")).Year = Year AndAlso (Month = -1 OrElse CDate(d("DrawDate")).Month = Month))
    End Function

    ''' <summary>
    ''' New, cancelled and active customers of the schemes in scope for one month, and the money
    ''' they paid in it.
    ''' </summary>
    Private Shared Function Progress(ByVal scope As Func(Of Long, Boolean), ByVal Year As Long, ByVal Month As Long, ByVal Pickup As String) As Object()
        Dim first As New Date(CInt(Year), CInt(Month), 1)
        Dim last As Date = first.AddMonths(1).AddDays(-1)
        Dim customers As List(Of DataRow) = Rows("Customers").Where(Function(c) scope(CLng(c("SchemeID"))) AndAlso PickupWanted(c, Pickup)).ToList()
        Dim numbers As List(Of Long) = customers.Select(Function(c) CLng(c("CustomerNumber"))).ToList()
        Return New Object() {
            customers.Where(Function(c) Between(c("SignUpDate"), first, last)).Count(),
            customers.Where(Function(c) IsCancelled(c) AndAlso Between(c("CancelDate"), first, last)).Count(),
            customers.Where(Function(c) CDate(c("SignUpDate")) <= last AndAlso (Not IsCancelled(c) OrElse CDate(c("CancelDate")) > last)).Count(),
            Rows("Payments").Where(Function(p) numbers.Contains(CLng(p("CustomerNumber"))) AndAlso Between(p("PaymentDate"), first, last)).Sum(Function(p) CDec(p("Amount")))}
    End Function

    Private Const ProgressColumns As String = "NewCustomers:Int32,CancelledCustomers:Int32,ActiveCustomers:Int32,Amount:Decimal"

#End Region

    <WebMethod()>
    Public Function Check_Login_Details(ByVal Username As String, ByVal Password As String) As Long
        Log("Check_Login_Details", Username, "****")
        Dim user As DataRow = Rows("Users").FirstOrDefault(Function(u) CStr(u("Username")) = Username AndAlso CStr(u("Password")) = Password)
        Return If(user Is Nothing, 0, CLng(user("ID")))
    End Function

    <WebMethod()>
    Public Function Get_UserSchemes(ByVal UserID As Long) As DataSet
        Log("Get_UserSchemes", UserID)
        Return Answer("Schemes", SchemeColumns, UserSchemes(UserID))
    End Function

    <WebMethod()>
    Public Function Get_UserSchemes_All(ByVal UserID As Long) As DataSet
        Log("Get_UserSchemes_All", UserID)
        Return Answer("Schemes", SchemeColumns, {New Object() {-1L, "All Schemes", -1L}}.Concat(UserSchemes(UserID)))
    End Function

    <WebMethod()>
    Public Function Get_Rounds(ByVal SchemeID As Long) As DataSet
        Log("Get_Rounds", SchemeID)
        Return Answer("Rounds", "ID:Int64,Name", Rows("Rounds").Where(Function(r) CLng(r("SchemeID")) = SchemeID).Select(Function(r) New Object() {r("ID"), r("Name")}))
    End Function

    <WebMethod()>
    Public Function Get_Draws(ByVal SchemeID As Long) As DataSet
        Log("Get_Draws", SchemeID)
        Return Answer("Draws", "ID:Int64,WeekNumber:Int64,DrawDate:DateTime", Rows("Draws").Where(Function(d) CLng(d("SchemeID")) = SchemeID).OrderByDescending(Function(d) CDate(d("DrawDate"))).Select(Function(d) New Object() {d("ID"), d("WeekNumber"), d("DrawDate")}))
    End Function

    <WebMethod()>
    Public Function Get_Agents(ByVal UserID As Long) As DataSet
        Log("Get_Agents", UserID)
        Dim ids As List(Of Long) = UserSchemeIDs(UserID)
        Dim agents As List(Of Long) = Rows("AgentSchemes").Where(Function(a) ids.Contains(CLng(a("SchemeID")))).Select(Function(a) CLng(a("AgentID"))).ToList()
        Return Answer("Agents", "ID:Int64,Name", Rows("Agents").Where(Function(a) agents.Contains(CLng(a("ID")))).Select(Function(a) New Object() {a("ID"), a("Name")}))
    End Function

    <WebMethod()>
    Public Function Get_Canvassers() As DataSet
        Log("Get_Canvassers")
        Return Answer("Canvassers", "ID:Int64,Canvasser", Rows("Canvassers").Select(Function(c) New Object() {c("ID"), c("Canvasser")}))
    End Function

    <WebMethod()>
    Public Function Get_PaymentYears_Data() As DataSet
        Log("Get_PaymentYears_Data")
        Return Answer("Years", "Year:Int32", Rows("Payments").Select(Function(p) CDate(p("PaymentDate")).Year).Distinct().OrderBy(Function(y) y).Select(Function(y) New Object() {y}))
    End Function

    <WebMethod()>
    Public Function Get_AgentsReport_Data(ByVal SchemeID As Long) As DataSet
        Log("Get_AgentsReport_Data", SchemeID)
        Dim agents As List(Of Long) = Rows("AgentSchemes").Where(Function(a) CLng(a("SchemeID")) = SchemeID).Select(Function(a) CLng(a("AgentID"))).ToList()
        Return Answer("Agents", "Scheme,Agent,Customers:Int32", Rows("Agents").Where(Function(a) agents.Contains(CLng(a("ID")))).Select(Function(a) New Object() {SchemeName(SchemeID), a("Name"),
            Rows("Customers").Count(Function(c) CLng(c("SchemeID")) = SchemeID AndAlso CLng(c("AgentID")) = CLng(a("ID")))}))
    End Function

    <WebMethod()>
    Public Function Get_RoundsReport_Data(ByVal DrawID As Long, ByVal SchemeID As Long, ByVal ParentID As Long) As DataSet
        Log("Get_RoundsReport_Data", DrawID, SchemeID, ParentID)
        Return Answer("Rounds", "SchemeGroup,Round,CustomersPaid:Int32,Amount:Decimal", Rows("Rounds").Where(Function(r) CLng(r("SchemeID")) = SchemeID).Select(Function(r)
            Dim paid As List(Of DataRow) = Rows("Payments").Where(Function(p) CLng(p("DrawID")) = DrawID AndAlso CLng(Customer(CLng(p("CustomerNumber")))("RoundID")) = CLng(r("ID"))).ToList()
            Return New Object() {SchemeName(ParentID), r("Name"), paid.Count, paid.Sum(Function(p) CDec(p("Amount")))}
        End Function))
    End Function

    <WebMethod()>
    Public Function Get_WinnersReport_Data(ByVal DrawID As Long) As DataSet
        Log("Get_WinnersReport_Data", DrawID)
        Dim draw As DataRow = Rows("Draws").First(Function(d) CLng(d("ID")) = DrawID)
        Return Answer("Winners", "WeekNumber:Int64,DrawDate:DateTime,CustomerNumber:Int64,CustomerName,Prize:Decimal", Rows("Winners").Where(Function(w) CLng(w("DrawID")) = DrawID).Select(Function(w) New Object() {draw("WeekNumber"), draw("DrawDate"), w("CustomerNumber"), Customer(CLng(w("CustomerNumber")))("CustomerName"), w("Prize")}))
    End Function

    <WebMethod()>
    Public Function Get_CanvassReportByCanvasser(ByVal UserID As Long, ByVal dateStartDate As String, ByVal dateEndDate As String) As DataSet
        Log("Get_CanvassReportByCanvasser", UserID, dateStartDate, dateEndDate)
        Return Answer("Canvass", "Canvasser,CustomerNumber:Int64,CustomerName,Scheme,SignUpDate:DateTime", SignUps(UserID, dateStartDate, dateEndDate).Select(Function(c) New Object() {CanvasserName(UserID), c("CustomerNumber"), c("CustomerName"), SchemeName(CLng(c("SchemeID"))), c("SignUpDate")}))
    End Function

    <WebMethod()>
    Public Function Get_CanvassReportByDate(ByVal UserID As Long, ByVal dateStartDate As String, ByVal dateEndDate As String) As DataSet
        Log("Get_CanvassReportByDate", UserID, dateStartDate, dateEndDate)
        Return Answer("Canvass", "Canvasser,CustomerNumber:Int64,CustomerName,Scheme,SignUpDate:DateTime,Pickup", SignUps(UserID, dateStartDate, dateEndDate).Select(Function(c) New Object() {CanvasserName(UserID), c("CustomerNumber"), c("CustomerName"), SchemeName(CLng(c("SchemeID"))), c("SignUpDate"), PickupName(c)}))
    End Function

    <WebMethod()>
    Public Function Get_CanvassReportByScheme(ByVal SchemeID As Long, ByVal dateStartDate As String, ByVal dateEndDate As String) As DataSet
        Log("Get_CanvassReportByScheme", SchemeID, dateStartDate, dateEndDate)
        Dim scope As Func(Of Long, Boolean) = InScope(SchemeID)
        Return Answer("Canvass", "Scheme,Canvasser,SignUps:Int32", SignUps(-1, dateStartDate, dateEndDate).Where(Function(c) scope(CLng(c("SchemeID")))).GroupBy(Function(c) CLng(c("CanvasserID"))).OrderBy(Function(g) g.Key).Select(Function(g) New Object() {If(SchemeID = -1, "All Schemes", SchemeName(SchemeID)), CanvasserName(g.Key), g.Count()}))
    End Function

    <WebMethod()>
    Public Function Get_CustomersReport_Data(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean) As DataSet
        Log("Get_CustomersReport_Data", SchemeID, RoundID, Active, Cancelled)
        Return CustomersReport(CustomersOf(SchemeID, RoundID, Active, Cancelled))
    End Function

    <WebMethod()>
    Public Function Get_CustomersReportFirstPickup_Data(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean) As DataSet
        Log("Get_CustomersReportFirstPickup_Data", SchemeID, RoundID, Active, Cancelled)
        Return CustomersReport(CustomersOf(SchemeID, RoundID, Active, Cancelled).Where(Function(c) PickupWanted(c, 1)))
    End Function

    <WebMethod()>
    Public Function Get_CustomersReportSecondPickup_Data(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean) As DataSet
        Log("Get_CustomersReportSecondPickup_Data", SchemeID, RoundID, Active, Cancelled)
        Return CustomersReport(CustomersOf(SchemeID, RoundID, Active, Cancelled).Where(Function(c) PickupWanted(c, 2)))
    End Function

    Private Shared Function CustomersReport(ByVal customers As IEnumerable(Of DataRow)) As DataSet
        Return Answer("Customers", "CustomerNumber:Int64,CustomerName,Address1,Town,PostCode,Status,Pickup", customers.Select(Function(c) New Object() {c("CustomerNumber"), c("CustomerName"), c("Address1"), c("Town"), c("PostCode"), If(IsCancelled(c), "Cancelled", "Active"), PickupName(c)}))
    End Function

    <WebMethod()>
    Public Function Get_LabelsReport_Data(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean) As DataSet
        Log("Get_LabelsReport_Data", SchemeID, RoundID, Active, Cancelled)
        Return Answer("Labels", AddressColumns, CustomersOf(SchemeID, RoundID, Active, Cancelled).Select(AddressOf Address))
    End Function

    <WebMethod()>
    Public Function Get_IMail_Data(ByVal SchemeID As Long, ByVal RoundID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean, ByVal Pickup As Long) As DataSet
        Log("Get_IMail_Data", SchemeID, RoundID, Active, Cancelled, Pickup)
        Return IMail(CustomersOf(SchemeID, RoundID, Active, Cancelled), Pickup)
    End Function

    <WebMethod()>
    Public Function Get_IMail_Postal_Data(ByVal SchemeID As Long, ByVal Active As Boolean, ByVal Cancelled As Boolean, ByVal Pickup As Long) As DataSet
        Log("Get_IMail_Postal_Data", SchemeID, Active, Cancelled, Pickup)
        Return IMail(Rows("Customers").Where(Function(c) CLng(c("SchemeID")) = SchemeID AndAlso StatusWanted(c, Active, Cancelled)), Pickup)
    End Function

    ''' <summary>
    ''' Address rows; Pickup 1 or 2 keeps only that pickup code, 0 keeps every customer.
    ''' </summary>
    Private Shared Function IMail(ByVal customers As IEnumerable(Of DataRow), ByVal Pickup As Long) As DataSet
        Return Answer("IMail", AddressColumns, customers.Where(Function(c) Pickup = 0 OrElse PickupWanted(c, Pickup)).Select(AddressOf Address))
    End Function

    <WebMethod()>
    Public Function Get_Adverts_Data(ByVal SchemeID As Long) As DataSet
        Log("Get_Adverts_Data", SchemeID)
        Return OptedIn("Adverts", SchemeID)
    End Function

    <WebMethod()>
    Public Function Get_News_Data(ByVal SchemeID As Long) As DataSet
        Log("Get_News_Data", SchemeID)
        Return OptedIn("News", SchemeID)
    End Function

    ''' <summary>
    ''' Name and e-mail of the scheme's customers whose opt-in column (Adverts or News) is set.
    ''' </summary>
    Private Shared Function OptedIn(ByVal optIn As String, ByVal SchemeID As Long) As DataSet
        Return Answer(optIn, "CustomerName,EmailAddress", Rows("Customers").Where(Function(c) CLng(c("SchemeID")) = SchemeID AndAlso CBool(c(optIn))).Select(Function(c) New Object() {c("CustomerName"), c("EmailAddress")}))
    End Function

    <WebMethod()>
    Public Function Get_WeeklySummarySheet_Data(ByVal SchemeID As Long, ByVal Month As Long, ByVal Year As Long, ByVal Pickup As Long, ByVal UserID As Long) As DataSet
        Log("Get_WeeklySummarySheet_Data", SchemeID, Month, Year, Pickup, UserID)
        Return DrawSummary(DrawsIn(InScope(SchemeID, UserID), Month, Year), Function(c) PickupWanted(c, Pickup))
    End Function

    <WebMethod()>
    Public Function Get_WeeklySummarySheet_Data_By_Week(ByVal SchemeID As Long, ByVal Month As Long, ByVal Week As Long, ByVal Year As Long, ByVal Pickup As Long, ByVal UserID As Long) As DataSet
        Log("Get_WeeklySummarySheet_Data_By_Week", SchemeID, Month, Week, Year, Pickup, UserID)
        ' Week n of a month is its days 7n-6 to 7n; the fourth week runs to the month's end.
        Return DrawSummary(DrawsIn(InScope(SchemeID, UserID), Month, Year).Where(Function(d) Math.Min((CDate(d("DrawDate")).Day - 1) \ 7 + 1, 4) = Week), Function(c) PickupWanted(c, Pickup))
    End Function

    <WebMethod()>
    Public Function Get_WeeklySummarySheet_By_Agent_Data(ByVal AgentID As Long, ByVal Month As Long, ByVal Year As Long, ByVal Pickup As Long) As DataSet
        Log("Get_WeeklySummarySheet_By_Agent_Data", AgentID, Month, Year, Pickup)
        Dim schemes As List(Of Long) = Rows("AgentSchemes").Where(Function(a) CLng(a("AgentID")) = AgentID).Select(Function(a) CLng(a("SchemeID"))).ToList()
        Return DrawSummary(DrawsIn(Function(id) schemes.Contains(id), Month, Year), Function(c) CLng(c("AgentID")) = AgentID AndAlso PickupWanted(c, Pickup))
    End Function

    <WebMethod()>
    Public Function Get_MonthlySummarySheetSO_Data(ByVal SchemeID As Long, ByVal Month As Long) As DataSet
        Log("Get_MonthlySummarySheetSO_Data", SchemeID, Month)
        Dim scope As Func(Of Long, Boolean) = InScope(SchemeID)
        Dim year As Integer = Rows("Payments").Max(Function(p) CDate(p("PaymentDate")).Year)
        Return Answer("StandingOrders", "Scheme,CustomerNumber:Int64,CustomerName,PaymentDate:DateTime,Amount:Decimal", Rows("Payments").Where(Function(p) CDate(p("PaymentDate")).Year = year AndAlso CDate(p("PaymentDate")).Month = Month).Select(Function(p) New With {.Payment = p, .Customer = Customer(CLng(p("CustomerNumber")))}).Where(Function(x) CBool(x.Customer("StandingOrder")) AndAlso scope(CLng(x.Customer("SchemeID")))).Select(Function(x) New Object() {SchemeName(CLng(x.Customer("SchemeID"))), x.Customer("CustomerNumber"), x.Customer("CustomerName"), x.Payment("PaymentDate"), x.Payment("Amount")}))
    End Function

    <WebMethod()>
    Public Function Get_MonthlyProgressReport_Data(ByVal Month As Long, ByVal Year As Long, ByVal UserID As Long, ByVal Pickup As String) As DataSet
        Log("Get_MonthlyProgressReport_Data", Month, Year, UserID, Pickup)
        Return Answer("Progress", "Scheme," & ProgressColumns, UserSchemeIDs(UserID).Select(Function(id) New Object() {SchemeName(id)}.Concat(Progress(Function(s) s = id, Year, Month, Pickup)).ToArray()))
    End Function

    <WebMethod()>
    Public Function Get_MonthlyProgressReportStartYear_Data(ByVal Year As Long, ByVal UserID As Long, ByVal Pickup As String, ByVal intSchemeID As Long) As DataSet
        Log("Get_MonthlyProgressReportStartYear_Data", Year, UserID, Pickup, intSchemeID)
        Dim scope As Func(Of Long, Boolean) = InScope(intSchemeID, UserID)
        Return Answer("Progress", "Scheme,Month:Int32,MonthName," & ProgressColumns, Enumerable.Range(1, 12).Select(Function(m) New Object() {If(intSchemeID = -1, "All Schemes", SchemeName(intSchemeID)), m, Globalization.CultureInfo.InvariantCulture.DateTimeFormat.GetMonthName(m)}.Concat(Progress(scope, Year, m, Pickup)).ToArray()))
    End Function

    <WebMethod()>
    Public Function Get_WelcomeLetter_Data(ByVal WelcomeLetter As Boolean, ByVal dateStartDate As String, ByVal dateEndDate As String) As DataSet
        Log("Get_WelcomeLetter_Data", WelcomeLetter, dateStartDate, dateEndDate)
        Dim waiting As IEnumerable(Of DataRow) = Rows("Customers").Where(Function(c) Not CBool(c("WelcomeLetterSent")))
        If WelcomeLetter Then
            Dim first As Date = ParseDate(dateStartDate)
            Dim last As Date = ParseDate(dateEndDate)
            waiting = waiting.Where(Function(c) Between(c("SignUpDate"), first, last))
        End If
        Return Answer("WelcomeLetter", AddressColumns, waiting.Select(AddressOf Address))
    End Function

    <WebMethod()>
    Public Function Update_WelcomeLetterFlag() As Boolean
        Log("Update_WelcomeLetterFlag")
        SyncLock Data
            For Each c As DataRow In Rows("Customers").Where(Function(r) Not CBool(r("WelcomeLetterSent"))).ToList()
                c("WelcomeLetterSent") = True
            Next
        End SyncLock
        Return True
    End Function

End Class
