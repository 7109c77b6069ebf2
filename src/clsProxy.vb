Imports System.Data.OleDb

Public Class clsProxy

    Public StrSQL As String
    ''' <summary>
    ''' Each clsProxy instance owns its own connection to the Jet database XData.ext in the startup
    ''' folder.
    ''' </summary>
    Public conn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\XData.ext;Jet OLEDB:Database Password=YOUR_DB_PASSWORD")
    Public appPath As String = My.Application.Info.DirectoryPath
    Dim objCommand As OleDbCommand
    Dim objDataReader As OleDbDataReader
    Public strProxyAddress As String
    
    Public strUsername As String
    Public strUserpwd As String

    ''' <summary>
    ''' Reads the first row of XSETTING, returns its useproxy flag and fills strProxyAddress as
    ''' proxy:port, so host and port 8080 give host:8080. With no row or on any error it returns
    ''' False and leaves strProxyAddress unset; the connection is closed in every case.
    ''' </summary>
    Public Function enabledProxy() As Boolean
        Dim retStatus As Boolean
        Try


            openConn()
            StrSQL = "SELECT useproxy,proxy,port FROM XSETTING"
            objCommand = New OleDbCommand(StrSQL, conn)
            objDataReader = objCommand.ExecuteReader
            objDataReader.Read()
            If objDataReader.HasRows = True Then
                ' useproxy is converted from its string form, so the column must hold a value
                ' Boolean conversion accepts, such as True, False or a number.
                retStatus = objDataReader("useproxy").ToString
                strProxyAddress = Trim(objDataReader("proxy").ToString & ":" & objDataReader("port").ToString)
            End If
        Catch ex As Exception
            writeError("ERROR =>>" & ex.StackTrace & Environment.NewLine & " MESSAGE =>> " & ex.ToString)
        Finally
            closeConn()
        End Try
        Return retStatus
    End Function

    ''' <summary>
    ''' Appends a timestamped entry to errlog in the application directory, but only if that file
    ''' already exists; otherwise it shows a message box and writes nothing. On Error Resume Next
    ''' keeps logging failures from raising.
    ''' </summary>
    Public Sub writeError(ByVal Contents As String)
        On Error Resume Next
        Dim filename As String = ""
        filename = appPath & "\errlog"
        If Dir(filename, FileAttribute.Normal) = "" Then
            MsgBox("File Log not found", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim writer As New System.IO.StreamWriter(filename, True)
        writer.WriteLine("[" & Format(Date.Now, "dd-MMM-yyyy hh:mm:ss") & "]>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>")
        writer.WriteLine(Contents)
        writer.Close()
        Exit Sub
    End Sub

    Public Sub openConn()
        Try
            ' Opening only when closed avoids an exception on an already open connection; an open
            ' failure is logged and surfaces later when the command runs.
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
        Catch ex As Exception
            writeError("ERROR =>>" & ex.StackTrace & Environment.NewLine & " MESSAGE =>> " & ex.ToString)
        End Try
    End Sub
    Public Sub closeConn()
        Try
            conn.Close()
        Catch ex As Exception
            writeError("ERROR =>>" & ex.StackTrace & Environment.NewLine & " MESSAGE =>> " & ex.ToString)
        End Try
    End Sub

End Class
