Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.Win32

Public Class StartTests

    Private Const RunKey As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Run"

    <Fact>
    Public Sub FormAwalLoadsBottomRightWithItsIconAndRunsAtStartup()
        Dim form As FormAwal = Global.AutoUpdateExtreme.My.MyProject.Forms.FormAwal
        form.Show()
        Try
            Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
            Assert.Equal(New Point(area.Width - form.Width, area.Height - form.Height), form.Location)
            Assert.Equal(Color.White.ToArgb(), form.Icon.ToBitmap().GetPixel(8, 8).ToArgb())
            Assert.Equal(Application.ExecutablePath, Registry.CurrentUser.OpenSubKey(RunKey).GetValue("AutoUpdateExtreme"))

            form.RemoveValue("AutoUpdateExtreme")
            Assert.Null(Registry.CurrentUser.OpenSubKey(RunKey).GetValue("AutoUpdateExtreme"))
        Finally
            form.Timer1.Stop()
            form.Hide()
        End Try
    End Sub

End Class
