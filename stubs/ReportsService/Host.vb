' Host program of the report web service stand-in (Database.vb). Debian's xsp4 does not start
' under Mono 6.8, so this console program hosts ASP.NET itself: it makes an application host on
' its service folder and hands each request that HttpListener takes on
' http://localhost:51056/ to HttpRuntime.
Imports System.Net
Imports System.Web
Imports System.Web.Hosting

Module Program

    Sub Main(ByVal args() As String)
        Dim folder As String = If(args.Length > 0, IO.Path.GetFullPath(args(0)), IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..")))
        Dim server As Host = CType(ApplicationHost.CreateApplicationHost(GetType(Host), "/", folder), Host)
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://localhost:51056/")
        listener.Start()
        Console.WriteLine("Listening on http://localhost:51056/Database.asmx")
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim body() As Byte
            Using buffer As New IO.MemoryStream
                context.Request.InputStream.CopyTo(buffer)
                body = buffer.ToArray()
            End Using
            Dim headers As Specialized.NameValueCollection = context.Request.Headers
            Dim names() As String = headers.AllKeys
            Dim values() As String = names.Select(Function(n) headers(n)).ToArray()
            Dim reply() As Object = server.Process(context.Request.HttpMethod, context.Request.Url.AbsolutePath, context.Request.Url.Query.TrimStart("?"c), names, values, body)
            context.Response.StatusCode = CInt(reply(0))
            context.Response.ContentType = CStr(reply(1))
            Dim output() As Byte = CType(reply(2), Byte())
            context.Response.OutputStream.Write(output, 0, output.Length)
            context.Response.Close()
        Loop
    End Sub

End Module

''' <summary>
''' Lives in the ASP.NET application domain and runs one request there.
''' </summary>
Public Class Host
    Inherits MarshalByRefObject

    Public Function Process(ByVal verb As String, ByVal path As String, ByVal query As String, ByVal names() As String, ByVal values() As String, ByVal body() As Byte) As Object()
        Dim request As New ListenerRequest(verb, path, query, names, values, body)
        HttpRuntime.ProcessRequest(request)
        request.Done.WaitOne()
        Return New Object() {request.Status, request.ContentType, request.Output.ToArray()}
    End Function

    ''' <summary>
    ''' Returning Nothing gives an unlimited remoting lease, so the proxy that Main holds does not
    ''' expire between requests.
    ''' </summary>
    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing
    End Function

End Class

Friend Class ListenerRequest
    Inherits SimpleWorkerRequest

    Private ReadOnly verb As String
    Private ReadOnly names() As String
    Private ReadOnly values() As String
    Private ReadOnly body() As Byte
    Public ReadOnly Done As New Threading.ManualResetEvent(False)
    Public ReadOnly Output As New IO.MemoryStream
    Public Status As Integer = 200
    Public ContentType As String = "text/html"

    Public Sub New(ByVal verb As String, ByVal path As String, ByVal query As String, ByVal names() As String, ByVal values() As String, ByVal body() As Byte)
        MyBase.New(path.TrimStart("/"c), query, New IO.StringWriter)
        Me.verb = verb
        Me.names = names
        Me.values = values
        Me.body = body
    End Sub

    Private Function Header(ByVal name As String) As String
        Dim index As Integer = Array.FindIndex(names, Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
        Return If(index < 0, Nothing, values(index))
    End Function

    ''' <summary>
    ''' SimpleWorkerRequest alone always reports GET and no request body. This override and the body
    ''' members below pass on the listener's real verb and body, so SOAP posts reach the service.
    ''' </summary>
    Public Overrides Function GetHttpVerbName() As String
        Return verb
    End Function

    Public Overrides Function GetKnownRequestHeader(ByVal index As Integer) As String
        Return Header(GetKnownRequestHeaderName(index))
    End Function

    Public Overrides Function GetUnknownRequestHeaders() As String()()
        Return names.Where(Function(n) GetKnownRequestHeaderIndex(n) < 0).Select(Function(n) New String() {n, Header(n)}).ToArray()
    End Function

    Public Overrides Function GetPreloadedEntityBody() As Byte()
        Return body
    End Function

    Public Overrides Function IsEntireEntityBodyIsPreloaded() As Boolean
        Return True
    End Function

    Public Overrides Function GetTotalEntityBodyLength() As Integer
        Return body.Length
    End Function

    Public Overrides Sub SendStatus(ByVal statusCode As Integer, ByVal statusDescription As String)
        Status = statusCode
    End Sub

    Public Overrides Sub SendKnownResponseHeader(ByVal index As Integer, ByVal value As String)
        If index = HeaderContentType Then ContentType = value
    End Sub

    Public Overrides Sub SendUnknownResponseHeader(ByVal name As String, ByVal value As String)
        If String.Equals(name, "Content-Type", StringComparison.OrdinalIgnoreCase) Then ContentType = value
    End Sub

    Public Overrides Sub SendResponseFromMemory(ByVal data() As Byte, ByVal length As Integer)
        Output.Write(data, 0, length)
    End Sub

    Public Overrides Sub FlushResponse(ByVal finalFlush As Boolean)
    End Sub

    ''' <summary>
    ''' Process blocks on Done until HttpRuntime calls this at the end of the response, possibly on
    ''' another thread.
    ''' </summary>
    Public Overrides Sub EndOfRequest()
        Done.Set()
    End Sub

End Class
