Imports System.Data.OleDb

Public Class ClsDB

    ''' <summary>
    ''' One connection shared by every method of the instance. newCommand opens it and each caller's
    ''' Finally closes it, so it is closed between calls.
    ''' </summary>
    Public con As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\AutoUpdate.mdb;Persist Security Info=False")

    'versi update terakhir yang sudah dijalankan (status 1)
    Public Function getVer() As String
        ' Takes the highest ID among applied rows (status 1). Gives "" both when there is no such
        ' row and when the query fails, because firstValue returns "" in both cases.
        Return firstValue("SELECT version FROM lastUpdate WHERE status = 1 ORDER BY ID DESC", "version")
    End Function

    Public Function getExistVer(ByVal ver As String) As Boolean
        ' A failed query also yields "", so errors read as False.
        Return firstValue("SELECT ID FROM lastUpdate WHERE version = ?", "ID", ver) <> ""
    End Function

    Public Function GetLastUpdate() As String
        Return firstValue("SELECT ID FROM lastUpdate ORDER BY ID DESC", "ID")
    End Function

    ''' <summary>
    ''' Values bind to the ? marks in order. Exceptions go to AutoUpdate.log and are not raised, so
    ''' a caller cannot tell a failed statement from a successful one.
    ''' </summary>
    Public Sub execute(ByVal sql As String, ByVal ParamArray values() As Object)
        Try
            newCommand(sql, values).ExecuteNonQuery()
        Catch ex As Exception
            dumLog(ex.ToString)
        Finally
            closeConn()
        End Try
    End Sub

    Private Function firstValue(ByVal sql As String, ByVal column As String, ByVal ParamArray values() As Object) As String
        Dim result As String = ""
        Try
            Dim objDataReader As OleDbDataReader = newCommand(sql, values).ExecuteReader
            ' Only the first row is read; with ORDER BY ID DESC that is the newest.
            If objDataReader.Read Then
                ' A DBNull value turns into "" through ToString, the same result as no row.
                result = objDataReader(column).ToString
            End If
        Catch ex As Exception
            dumLog(ex.ToString)
        Finally
            closeConn()
        End Try
        Return result
    End Function

    'parameter Jet berurutan sesuai tanda ?
    Private Function newCommand(ByVal sql As String, ByVal values() As Object) As OleDbCommand
        openConn()
        Dim objCommand As New OleDbCommand(sql, con)
        For Each value As Object In values
            ' Binding is positional, so every parameter has the same name "?" and the order of
            ' values must match the order of the ? marks in sql.
            objCommand.Parameters.AddWithValue("?", value)
        Next
        Return objCommand
    End Function

    Public Sub openConn()
        ' Open throws on a connection that is already open, so it is only called while the
        ' connection is closed.
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
    End Sub

    Public Sub closeConn()
        con.Close()
    End Sub

    ''' <summary>
    ''' Shared, so code without a ClsDB instance can log. It appends one timestamped line per call,
    ''' and any failure to write is swallowed so logging never throws.
    ''' </summary>
    Public Shared Sub dumLog(ByVal msg As String)
        Try
            Dim writer As New System.IO.StreamWriter(Application.StartupPath & "\AutoUpdate.log", True)
            writer.WriteLine("[" & Format(Date.Now, "dd-MMM-yyyy HH:mm:ss") & "] " & msg)
            writer.Close()
        Catch ex As Exception
        End Try
    End Sub

End Class
