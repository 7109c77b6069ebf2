' Calls the claim web service through IxveLix.WSIntegration, at the endpoint of its setting:
' one list synchronously, one asynchronously through its Completed event.
' Usage: mono ClaimListExample.exe dbUser dbPassword
Imports System.Data
Imports System.Threading
Imports AutoUpdateExtreme.IxveLix

Module ClaimListExample

    ''' <summary>
    ''' Set only by LocationCompleted. Main blocks on it, so the process stays alive until the
    ''' asynchronous call has reported, and waits forever if no completion arrives.
    ''' </summary>
    Private ReadOnly done As New ManualResetEvent(False)

    Sub Main(ByVal args() As String)
        Dim service As New WSIntegration()
        Console.WriteLine("Endpoint: " & service.Url)

        Dim dataset As DataSet = Nothing
        Dim errMsg As String = Nothing
        ' args(0) and args(1) are the database user and password that the service checks. With
        ' fewer than two arguments, this line throws IndexOutOfRangeException before any call is
        ' made.
        Dim ok As Boolean = service.GetListClaimCOL(args(0), args(1), New Object() {"COL-01", "COL-02"}, dataset, errMsg)
        Print("GetListClaimCOL", ok, dataset, errMsg)

        ' Attached before the Async call so a completion cannot be raised with no handler; without
        ' the handler, done is never set.
        AddHandler service.GetListClaimLocationCompleted, AddressOf LocationCompleted
        service.GetListClaimLocationAsync(args(0), args(1), New Object() {"Jakarta", "Surabaya"}, Nothing, Nothing)
        done.WaitOne()
    End Sub

    Private Sub LocationCompleted(ByVal sender As Object, ByVal e As GetListClaimLocationCompletedEventArgs)
        If e.Error IsNot Nothing Then
            Console.WriteLine("GetListClaimLocationAsync failed: " & e.Error.Message)
        Else
            ' Reached only when no error was reported, so Result and the returned values are read
            ' only from a completed call.
            Print("GetListClaimLocationAsync", e.Result, e.Dataset, e.ErrMsg)
        End If
        done.Set()
    End Sub

    Private Sub Print(ByVal operation As String, ByVal ok As Boolean, ByVal dataset As DataSet, ByVal errMsg As String)
        ' In VB, Nothing compares equal to "", so a missing or empty errMsg prints just the
        ' operation and flag, e.g. "GetListClaimCOL: True".
        Console.WriteLine(operation & ": " & ok & If(errMsg <> "", " (" & errMsg & ")", ""))
        If dataset Is Nothing Then Return
        ' Only the first table is printed, one line per row with the values joined by ", ".
        For Each row As DataRow In dataset.Tables(0).Rows
            Console.WriteLine("  " & String.Join(", ", row.ItemArray))
        Next
    End Sub

End Module
