Imports System.IO
Imports System.Windows.Forms
Imports Mono.Data.Sqlite

' Reads and resets the program's databases beside the tests (the runner's folder, Application.StartupPath).
Module Db

    Function PathOf(ByVal file As String) As String
        Return Path.Combine(Application.StartupPath, file)
    End Function

    ''' <summary>
    ''' Opens a new connection per call and returns the first column of the first row, or Nothing.
    ''' SQLite integers come back as Long, hence 0L in the tests.
    ''' </summary>
    Function Value(ByVal file As String, ByVal sql As String) As Object
        Using con As New SqliteConnection("Data Source=" & PathOf(file))
            con.Open()
            Using cmd As New SqliteCommand(sql, con)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Sub Reset()
        ' Empties both update tables and switches the proxy off: the state that test constructors
        ' start from.
        Value("AutoUpdate.mdb", "DELETE FROM detailUpdate; DELETE FROM lastUpdate")
        Value("XData.ext", "UPDATE XSETTING SET useproxy = 0, proxy = '', port = ''")
    End Sub

End Module
