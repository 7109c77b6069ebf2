' Host of the WSIntegration stand-in: ASP.NET runs in this process behind an HttpListener on
' 127.0.0.1 (Debian's xsp4 does not start on this Mono).
' Usage: mono WSIntegrationServer.exe dbUser dbPassword [port, 8081]
Imports System.IO
Imports System.Net
Imports System.Threading
Imports System.Web
Imports System.Web.Hosting

Module Host

    Sub Main(ByVal args() As String)
        Dim port As String = If(args.Length > 2, args(2), "8081")
        Dim self As String = GetType(Host).Assembly.Location
        Dim site As String = Path.Combine(Path.GetDirectoryName(self), "site")
        Directory.CreateDirectory(Path.Combine(site, "bin"))
        File.Copy(self, Path.Combine(site, "bin", Path.GetFileNameWithoutExtension(self) & ".dll"), True)
        File.WriteAllText(Path.Combine(site, "WSIntegration.asmx"), "<%@ WebService Class=""WSIntegrationServer.WSIntegration"" %>")
        Dim asp As Worker = CType(ApplicationHost.CreateApplicationHost(GetType(Worker), "/", site), Worker)
        asp.SetCredentials(args(0), args(1))

        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Prefixes.Add("http://localhost:" & port & "/")
        listener.Start()
        Console.WriteLine("WSIntegration stand-in at http://localhost:" & port & "/WSIntegration.asmx")
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Try
                Dim body As New MemoryStream()
                context.Request.InputStream.CopyTo(body)
                Dim status As Integer
                Dim contentType As String = Nothing
                Dim answer As Byte() = asp.Process(context.Request.HttpMethod, context.Request.Url.AbsolutePath.TrimStart("/"c), context.Request.Url.Query.TrimStart("?"c),
                                                   body.ToArray(), context.Request.ContentType, context.Request.Headers("SOAPAction"), status, contentType)
                context.Response.StatusCode = status
                context.Response.ContentType = contentType
                context.Response.OutputStream.Write(answer, 0, answer.Length)
                context.Response.Close()
            Catch ex As IOException ' the caller hung up (CancelAsync): its request is given up
                context.Response.Abort()
            End Try
        Loop
    End Sub

End Module

' Lives in ASP.NET's application domain and hands it each request.
Public Class Worker
    Inherits MarshalByRefObject

    ''' <summary>
    ''' Nothing gives an unlimited lease, unlike MarshalByRefObject's default lease, which would end
    ''' Host's proxy to Worker after a few idle minutes.
    ''' </summary>
    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing
    End Function

    Public Sub SetCredentials(ByVal user As String, ByVal password As String)
        WSIntegration.DbUserName = user
        WSIntegration.DbUserPassword = password
    End Sub

    Public Function Process(ByVal verb As String, ByVal page As String, ByVal query As String, ByVal body As Byte(), ByVal contentType As String, ByVal soapAction As String,
                            ByRef status As Integer, ByRef responseType As String) As Byte()
        Dim request As New Request(page, query, verb, body, contentType, soapAction)
        HttpRuntime.ProcessRequest(request)
        request.Ended.WaitOne()
        status = request.Status
        responseType = request.ResponseType
        Return request.Output.ToArray()
    End Function

End Class

' One request, its body read in full, its answer kept in memory.
Public Class Request
    Inherits SimpleWorkerRequest

    Private ReadOnly verb As String
    Private ReadOnly body As Byte()
    Private ReadOnly contentType As String
    Private ReadOnly soapAction As String
    Public ReadOnly Output As New MemoryStream()
    Public ReadOnly Ended As New ManualResetEvent(False)
    Public Status As Integer = 200
    Public ResponseType As String = "text/xml; charset=utf-8"

    Public Sub New(ByVal page As String, ByVal query As String, ByVal verb As String, ByVal body As Byte(), ByVal contentType As String, ByVal soapAction As String)
        MyBase.New(page, query, TextWriter.Null)
        Me.verb = verb
        Me.body = body
        Me.contentType = contentType
        Me.soapAction = soapAction
    End Sub

    Public Overrides Function GetHttpVerbName() As String
        ' SimpleWorkerRequest always reports GET; this reports the listener's real verb, so SOAP
        ' POSTs reach the service.
        Return verb
    End Function

    Public Overrides Function GetPreloadedEntityBody() As Byte()
        Return body
    End Function

    Public Overrides Function GetPreloadedEntityBodyLength() As Integer
        Return body.Length
    End Function

    Public Overrides Function IsEntireEntityBodyIsPreloaded() As Boolean
        Return True
    End Function

    Public Overrides Function GetKnownRequestHeader(ByVal index As Integer) As String
        If index = HeaderContentType Then Return contentType
        If index = HeaderContentLength Then Return body.Length.ToString()
        Return MyBase.GetKnownRequestHeader(index)
    End Function

    Public Overrides Function GetUnknownRequestHeader(ByVal name As String) As String
        If String.Equals(name, "SOAPAction", StringComparison.OrdinalIgnoreCase) Then Return soapAction
        Return MyBase.GetUnknownRequestHeader(name)
    End Function

    Public Overrides Sub SendStatus(ByVal statusCode As Integer, ByVal statusDescription As String)
        ' SimpleWorkerRequest ignores the status; it is kept here for Host to send on.
        Status = statusCode
    End Sub

    Public Overrides Sub SendKnownResponseHeader(ByVal index As Integer, ByVal value As String)
        If index = HeaderContentType Then ResponseType = value
    End Sub

    Public Overrides Sub SendResponseFromMemory(ByVal data As Byte(), ByVal length As Integer)
        ' SimpleWorkerRequest writes the body into its TextWriter; here the raw bytes go into
        ' Output.
        Output.Write(data, 0, length)
    End Sub

    Public Overrides Sub EndOfRequest()
        ' Empty in SimpleWorkerRequest; here it releases Worker.Process, which waits on Ended.
        Ended.Set()
    End Sub

End Class
