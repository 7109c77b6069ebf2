Imports System.Data
Imports System.Threading.Tasks
Imports AutoUpdateExtreme.IxveLix

' Starts the WSIntegration stand-in from stubs/ on a free port of 127.0.0.1.
Public Class SoapServer
    Implements IDisposable

    Public Const User As String = "claimuser"
    Public Const Password As String = "s3cret"
    Private ReadOnly server As Process
    Private ReadOnly url As String

    ''' <summary>
    ''' Takes a free port first and passes it to the server on its command line along with the user
    ''' and password, so the client URL built on the next line points where the server will listen.
    ''' </summary>
    Public Sub New()
        Dim port As Integer = WebServer.FreePort()
        url = "http://localhost:" & port & "/WSIntegration.asmx"
        server = Process.Start(New ProcessStartInfo("mono", """" & Db.PathOf("WSIntegrationServer.exe") & """ " & User & " " & Password & " " & port) With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        ' Reading this first output line makes the constructor wait until the process is ready, so
        ' no test calls it too early; the text itself is thrown away.
        server.StandardOutput.ReadLine() ' its address, once it listens
    End Sub

    ''' <summary>
    ''' Each call returns a new proxy, so a test that changes its client's Url leaves the other
    ''' tests' clients untouched.
    ''' </summary>
    Public Function Client() As WSIntegration
        Return New WSIntegration() With {.Url = url}
    End Function

    ''' <summary>
    ''' xUnit disposes the class fixture once every test in the class has run, and killing the
    ''' process frees its port.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
    End Sub

End Class

''' <summary>
''' IClassFixture makes all tests here share one SoapServer, while xUnit builds a new instance for
''' each test, so each test gets a fresh client.
''' </summary>
Public Class WSIntegrationTests
    Implements IClassFixture(Of SoapServer)

    Private ReadOnly service As WSIntegration

    Public Sub New(ByVal server As SoapServer)
        service = server.Client()
    End Sub

    <Fact>
    Public Sub ListOperationGivesItsDatasetAndErrMsg()
        Dim dataset As DataSet = Nothing
        Dim errMsg As String = "unset"
        ' The server should return the two names as the first column of table 0, in order; errMsg
        ' starts non-empty so the test can show that the ByRef output was overwritten.
        Assert.True(service.GetListClaimInspector(SoapServer.User, SoapServer.Password, New Object() {"Budi", "Sari"}, dataset, errMsg))
        Assert.Equal(New String() {"Budi", "Sari"}, dataset.Tables(0).Rows.Cast(Of DataRow)().Select(Function(row) CStr(row(0))).ToArray())
        Assert.Equal("", errMsg)
    End Sub

    <Fact>
    Public Sub GetClaimDataSetFormatGivesItsFourOutputs()
        Dim header As DataSet = Nothing, job As DataSet = Nothing, part As DataSet = Nothing
        Dim errMsg As String = "unset"
        ' All four outputs start as Nothing or "unset", so each assertion below proves the server
        ' filled that ByRef argument; the part table is expected to come back with no rows.
        Assert.True(service.GetClaimDataSetFormat(SoapServer.User, SoapServer.Password, header, job, part, errMsg))
        Assert.Equal("ClaimHeader", header.Tables(0).TableName)
        Assert.Equal("ClaimJob", job.Tables(0).TableName)
        Assert.Equal("ClaimPart", part.Tables(0).TableName)
        Assert.Equal(0, part.Tables(0).Rows.Count)
        Assert.Equal("", errMsg)
    End Sub

    <Fact>
    Public Sub DropDeductibleWithAWrongPasswordGivesFalseAndItsErrMsg()
        Dim errMsg As String = Nothing
        ' A bad password is reported through the False result and errMsg, not as an exception.
        Assert.False(service.DropDeductible(SoapServer.User, "wrong", New Object() {"D-1"}, errMsg))
        Assert.Equal("Login failed for user 'claimuser'.", errMsg)
    End Sub

    <Fact>
    Public Sub UpdateClaimDataGivesOutParamAndErrMsg()
        Dim header As New DataSet()
        header.Tables.Add("Header").Columns.Add("CNO")
        header.Tables(0).Rows.Add("C-1")
        header.Tables(0).Rows.Add("C-2")
        Dim outParam As Object() = Nothing
        Dim errMsg As String = "unset"
        ' Two header rows are sent, along with an empty DataSet and Nothing for the remaining data
        ' argument, and outParam should come back as {2, 0, 0}.
        Assert.True(service.UpdateClaimData(SoapServer.User, SoapServer.Password, New Object() {"C"}, outParam, header, New DataSet(), Nothing, errMsg))
        Assert.Equal(New Object() {2, 0, 0}, outParam)
        Assert.Equal("", errMsg)
    End Sub

    <Fact>
    Public Async Function AsyncCallCompletesWithResultAndOutputs() As Task
        ' The proxy reports async calls through a Completed event, and TaskCompletionSource turns
        ' that event into something the test can Await; the out arguments are Nothing because
        ' results arrive on the event args.
        Dim completed As New TaskCompletionSource(Of GetClaimDataSetFormatCompletedEventArgs)()
        AddHandler service.GetClaimDataSetFormatCompleted, Sub(sender, e) completed.SetResult(e)
        service.GetClaimDataSetFormatAsync(SoapServer.User, SoapServer.Password, Nothing, Nothing, Nothing, Nothing)

        Dim args As GetClaimDataSetFormatCompletedEventArgs = Await completed.Task
        Assert.True(args.Result)
        Assert.Equal("ClaimHeader", args.DataHeader.Tables(0).TableName)
        Assert.Equal("ClaimJob", args.DataDetailJob.Tables(0).TableName)
        Assert.Equal("ClaimPart", args.DataDetailPart.Tables(0).TableName)
        Assert.Equal("", args.ErrMsg)
    End Function

    <Fact>
    Public Async Function AsyncCallToAStoppedServerCarriesTheError() As Task
        ' Nothing listens on a newly freed port, so the call fails at connection time, and only
        ' this test's client is redirected.
        service.Url = "http://localhost:" & WebServer.FreePort() & "/WSIntegration.asmx"
        Dim completed As New TaskCompletionSource(Of GetListClaimCOLCompletedEventArgs)()
        AddHandler service.GetListClaimCOLCompleted, Sub(sender, e) completed.SetResult(e)
        service.GetListClaimCOLAsync(SoapServer.User, SoapServer.Password, New Object() {"A"}, Nothing, Nothing)

        Dim args As GetListClaimCOLCompletedEventArgs = Await completed.Task
        Assert.IsType(Of Net.WebException)(args.Error)
        ' Once Error is set, reading a result property on the event args throws
        ' TargetInvocationException that wraps the error.
        Assert.Throws(Of Reflection.TargetInvocationException)(Function() args.Dataset)
    End Function

    <Fact>
    Public Async Function CancelledCallCompletesAsCancelledAndTheNextCallIsAnswered() As Task
        Dim completed As New TaskCompletionSource(Of GetAssetDataSetFormatCompletedEventArgs)()
        AddHandler service.GetAssetDataSetFormatCompleted, Sub(sender, e) completed.SetResult(e)
        Dim state As New Object()
        ' The same state object that starts the call is what CancelAsync uses to find it.
        service.GetAssetDataSetFormatAsync(SoapServer.User, SoapServer.Password, Nothing, Nothing, state)
        service.CancelAsync(state)
        Assert.True((Await completed.Task).Cancelled)

        Dim dataset As DataSet = Nothing
        ' A synchronous call on the same client must still succeed after the cancellation, and
        ' errMsg is passed as a literal Nothing because the test ignores it.
        Assert.True(service.GetListClaimCOL(SoapServer.User, SoapServer.Password, New Object() {"after"}, dataset, Nothing))
        Assert.Equal("after", dataset.Tables(0).Rows(0)(0))
    End Function

    <Fact>
    Public Sub UrlDecidesDefaultCredentialsUntilTheyAreSetExplicitly()
        ' UseDefaultCredentials starts out true and follows Url: a localhost URL keeps it true,
        ' another host turns it false.
        Dim automatic As New WSIntegration()
        Assert.True(automatic.UseDefaultCredentials)
        automatic.Url = "http://localhost:9090/WSIntegration.asmx"
        Assert.True(automatic.UseDefaultCredentials)
        automatic.Url = "http://claims.example.com/WSIntegration.asmx"
        Assert.False(automatic.UseDefaultCredentials)

        Dim explicit As New WSIntegration()
        ' Once it has been set explicitly, later Url changes no longer alter it.
        explicit.UseDefaultCredentials = True
        explicit.Url = "http://claims.example.com/WSIntegration.asmx"
        Assert.True(explicit.UseDefaultCredentials)
    End Sub

End Class
