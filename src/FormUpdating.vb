''' <summary>
''' When shown, starts the downloaded update file from FileUpdate and waits for it to exit, then
''' marks LaunchApp.strPubVer applied (status 1) in lastUpdate, logging any failure. Either way it
''' then closes PopupForm and itself and restarts FormAwal's check timer.
''' </summary>
Public Class FormUpdating

    Public Sub New()
        InitializeComponent()
        Me.Icon = My.Resources.TrayIcon
    End Sub

    Private Sub FormUpdating_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Application.DoEvents()
        Try
            'jalankan file update yang sudah didownload dan tunggu sampai selesai
            Dim proc As Process = Process.Start(Application.StartupPath & "\FileUpdate\" & LaunchApp.strFile)
            proc.WaitForExit()

            Dim oClass As New ClsDB
            oClass.execute("UPDATE lastUpdate SET status = 1 WHERE version = ?", LaunchApp.strPubVer)
        Catch ex As Exception
            ClsDB.dumLog(ex.Message)
            ClsDB.dumLog(ex.ToString)
            ClsDB.dumLog("FormUpdating")
        End Try

        PopupForm.Close()
        Me.Close()
        FormAwal.Timer1.Start()
    End Sub

End Class
