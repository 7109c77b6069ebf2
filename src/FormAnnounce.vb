Imports System.Net

Public Class FormAnnounce

    Dim detikAwal As Integer = 60
    Dim tmrr As Integer
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reasserted on every activation so the announcement stays above other windows whenever it
    ''' regains focus.
    ''' </summary>
    Private Sub FormAnnounce_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.TopMost = True
    End Sub

    Private Sub FormAnnounce_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Load downloads the text itself, so any text a caller puts in TextBox1 before Show is
        ' replaced by a fresh download.
        TextBox1.Text = CheckInfo()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs)

    End Sub


    Function CheckInfo() As String
        Try
            Dim myWebRequest As WebClient = New WebClient()
            Dim proxy As New clsProxy
            Dim info As String = ""

            ' A failed download becomes an empty string here, so callers see "" rather than an
            ' exception.
            Try
                If proxy.enabledProxy = True Then
                    Dim wProxy As New WebProxy(proxy.strProxyAddress)
                    myWebRequest.Proxy = wProxy
                End If

                info = myWebRequest.DownloadString(LaunchApp.strinfo)
            Catch ex As Exception
                info = ""
            End Try

            Return info

        Catch ex As Exception
            ' Only reached if setup before the inner Try throws; the function then returns Nothing
            ' instead of a string.
            ClsDB.dumLog(ex.Message)
            ClsDB.dumLog(ex.ToString)
            ClsDB.dumLog("CheckInfo")
            Exit Function
        End Try
    End Function
End Class
