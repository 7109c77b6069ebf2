Imports System.Collections.Generic
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

' A web server on 127.0.0.1 for the tests: serves the files it is given, 404 for anything else,
' and keeps the path of each request.
Public Class WebServer
    Implements IDisposable

    ''' <summary>
    ''' Keys are absolute request paths such as "/a.txt", matched case-sensitively by the default
    ''' string comparer.
    ''' </summary>
    Public ReadOnly Files As New Dictionary(Of String, Byte())
    Public ReadOnly Requests As New List(Of String)
    Public ReadOnly Url As String
    Private ReadOnly listener As New HttpListener()

    Public Sub New()
        Url = "http://127.0.0.1:" & FreePort()
        listener.Prefixes.Add(Url & "/")
        listener.Start()
        Dim serve As New Thread(AddressOf ServeAll) With {.IsBackground = True}
        serve.Start()
    End Sub

    ''' <summary>
    ''' Binding to port 0 lets the OS choose an unused loopback port, which is read and released
    ''' right away for the caller to bind.
    ''' </summary>
    Public Shared Function FreePort() As Integer
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function

    ''' <summary>
    ''' Runs on a background thread and answers one request at a time. Closing the listener makes
    ''' GetContext throw, and the catch below ends the loop.
    ''' </summary>
    Private Sub ServeAll()
        Try
            Do
                Dim context As HttpListenerContext = listener.GetContext()
                Dim body As Byte() = Nothing
                Requests.Add(context.Request.Url.AbsolutePath)
                context.Response.KeepAlive = False ' a later server may take the same port
                If Files.TryGetValue(context.Request.Url.AbsolutePath, body) Then
                    context.Response.OutputStream.Write(body, 0, body.Length)
                Else
                    context.Response.StatusCode = 404
                End If
                context.Response.Close()
            Loop
        Catch ex As Exception
            ' stopped
        End Try
    End Sub

    ''' <summary>
    ''' Stops the listener, which ends ServeAll and frees the port.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        listener.Close()
    End Sub

End Class
