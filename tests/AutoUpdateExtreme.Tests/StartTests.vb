Imports System.Drawing
Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports Microsoft.Win32

Public Class StartTests

    ''' <summary>
    ''' The per-user autostart key, under which the program is expected to register its own path.
    ''' </summary>
    Private Const RunKey As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Run"

    <Fact>
    Public Sub FormAwalLoadsBottomRightWithItsIconAndRunsAtStartup()
        ' The My.Forms default instance, the same FormAwal object that the program's own code
        ' reaches.
        Dim form As FormAwal = Global.AutoUpdateExtreme.My.MyProject.Forms.FormAwal
        form.Show()
        Try
            Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
            ' Placed at the bottom-right of the primary working area: for example, a 1024x768 area
            ' and a 300x100 form give the location (724, 668).
            Assert.Equal(New Point(area.Width - form.Width, area.Height - form.Height), form.Location)
            ' A white pixel at (8, 8) of the icon shows that the form's icon was set.
            Assert.Equal(Color.White.ToArgb(), form.Icon.ToBitmap().GetPixel(8, 8).ToArgb())
            Assert.Equal(Application.ExecutablePath, Registry.CurrentUser.OpenSubKey(RunKey).GetValue("AutoUpdateExtreme"))

            ' RemoveValue deletes the autostart entry, so reading it back gives Nothing.
            form.RemoveValue("AutoUpdateExtreme")
            Assert.Null(Registry.CurrentUser.OpenSubKey(RunKey).GetValue("AutoUpdateExtreme"))
        Finally
            ' Stops the shared default form's timer so it does not tick into later tests.
            form.Timer1.Stop()
            form.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub AtAListedHourTheStartChecksAndAnnouncesOnceNotOnEveryTick()
        ' The program runs by itself with its clock at 09:00, from a copy of its folder whose settings name a local server.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "AutoUpdateStart" & Guid.NewGuid().ToString("N"))
        ' A folder unique to this run, so a copy left by an earlier run cannot interfere.
        Directory.CreateDirectory(folder)
        Using server As New WebServer()
            server.Files("/UpdateExtreme.xml") = Encoding.UTF8.GetBytes("<Update/>")
            server.Files("/info.txt") = Encoding.UTF8.GetBytes("Maintenance tonight")
            For Each name As String In Directory.GetFiles(Application.StartupPath)
                File.Copy(name, Path.Combine(folder, Path.GetFileName(name)))
            Next
            Dim config As String = Path.Combine(folder, "AutoUpdateExtreme.exe.config")
            ' Points the copy's settings at the test server by replacing the default
            ' localhost:8080 address in its config.
            File.WriteAllText(config, File.ReadAllText(config).Replace("http://localhost:8080", server.Url))
            File.WriteAllText(Path.Combine(folder, "extreme.exe"), "")

            ' timeout puts the program in a process group of its own and ends all of it on TERM
            Dim program As Process = Process.Start(New ProcessStartInfo("timeout", "60 faketime -f ""@2026-12-15 09:00:00"" mono AutoUpdateExtreme.exe") With {.WorkingDirectory = folder, .UseShellExecute = False})
            Dim until As Date = Date.Now.AddSeconds(30)
            ' The announcement is fetched last in a check. If 30 seconds pass without it, the
            ' asserts below fail on their counts.
            Do Until server.Requests.Contains("/info.txt") OrElse Date.Now > until
                Threading.Thread.Sleep(100)
            Loop
            Threading.Thread.Sleep(3500) ' three more ticks of the one-second timer
            Process.Start("kill", "-TERM " & program.Id).WaitForExit()
            program.WaitForExit()

            ' One feed request across several ticks within the same hour shows that the check runs
            ' once, not on every tick.
            Assert.Equal(1, server.Requests.Where(Function(request) request = "/UpdateExtreme.xml").Count())
            ' FormAwal.CheckInfo reads it, then the announcement window's Load once more
            Assert.Equal(2, server.Requests.Where(Function(request) request = "/info.txt").Count())
        End Using
        Directory.Delete(folder, True)
    End Sub

End Class
