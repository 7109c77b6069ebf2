Imports System.IO
Imports System.Text
Imports System.Windows.Forms

Public Class UpdateJobTests
    Implements IDisposable

    ''' <summary>
    ''' A feed with one entry, element v1.0.0, whose Header offers v1.0.1 of UpdateExtreme.exe with
    ''' two Details. The apostrophes test that quoted text reaches detailUpdate unchanged.
    ''' </summary>
    Private Const Feed As String =
        "<Update><v1.0.0><Header><File>UpdateExtreme.exe</File><Version>v1.0.1</Version>" &
        "<TanggalUpdate>14/12/2026</TanggalUpdate><JamUpdate>13:00</JamUpdate></Header>" &
        "<Detail><Details><JenisAplikasi>Claim</JenisAplikasi><JenisUpdate>Fix</JenisUpdate><Description>O'Brien's claims</Description></Details>" &
        "<Details><JenisAplikasi>Asset</JenisAplikasi><JenisUpdate>New</JenisUpdate><Description>Asset list</Description></Details></Detail></v1.0.0></Update>"

    Private ReadOnly server As New WebServer()
    ''' <summary>
    ''' The My.Forms default instances, shared with the program's code, so the tests see the forms
    ''' it opens. Setting an instance to Nothing in Dispose makes the next access create a new one.
    ''' </summary>
    Private ReadOnly forms As Global.AutoUpdateExtreme.My.MyProject.MyForms = Global.AutoUpdateExtreme.My.MyProject.Forms
    ''' <summary>
    ''' The updater bytes from beside the tests. They are served as the download, compared with what
    ''' readXml saves, and run by FormUpdating.
    ''' </summary>
    Private ReadOnly updater As Byte() = File.ReadAllBytes(Db.PathOf("UpdateExtreme.exe"))
    Private ReadOnly fileUpdate As String = Db.PathOf("FileUpdate")

    ''' <summary>
    ''' Runs before each test: empties the tables, removes FileUpdate, and points LaunchApp's
    ''' addresses at this test's server.
    ''' </summary>
    Public Sub New()
        Db.Reset()
        If Directory.Exists(fileUpdate) Then Directory.Delete(fileUpdate, True)
        server.Files("/UpdateExtreme.xml") = Encoding.UTF8.GetBytes(Feed)
        server.Files("/UpdateExtreme.exe") = updater
        server.Files("/info.txt") = Encoding.UTF8.GetBytes("Maintenance tonight")
        LaunchApp.strReadXML = server.Url & "/UpdateExtreme.xml"
        LaunchApp.strPathDown = server.Url
        LaunchApp.strinfo = server.Url & "/info.txt"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stopped so the shared FormAwal timer does not tick into other tests.
        forms.FormAwal.Timer1.Stop()
        forms.PopupForm = Nothing
        forms.FormUpdating = Nothing
        server.Dispose()
    End Sub

    Private Shared Function PopupShown() As Boolean
        Return Application.OpenForms.OfType(Of PopupForm)().Any()
    End Function

    <Fact>
    Public Sub CheckShowsThePopupOnlyForAnEntryUnderTheAppliedVersion()
        Dim objDB As New ClsDB
        objDB.execute("INSERT INTO lastUpdate (version, status) VALUES (?, 1)", "v1.0.1")
        forms.FormAwal.Timer1.Start()
        ' With v1.0.1 applied, the feed has no element named v1.0.1, so no popup shows and the
        ' timer keeps running.
        forms.FormAwal.Check()
        Assert.False(PopupShown())
        Assert.True(forms.FormAwal.Timer1.Enabled)

        ' getVer now gives v1.0.0, because it is the applied row with the highest ID even though
        ' its version is lower. The feed has an element v1.0.0, so its Header's v1.0.1 is offered.
        objDB.execute("INSERT INTO lastUpdate (version, status) VALUES (?, 1)", "v1.0.0")
        forms.FormAwal.Check()
        Assert.True(PopupShown())
        ' Offering an update stops the check timer and hides FormAwal.
        Assert.False(forms.FormAwal.Timer1.Enabled)
        Assert.False(forms.FormAwal.Visible)
        Dim popup As PopupForm = forms.PopupForm
        Assert.Equal("v1.0.1", popup.txtver.Text)
        Assert.Equal("14/12/2026", popup.txtlast.Text)
        Assert.Equal("13:00", popup.txtjam.Text)
        Assert.Contains("Description : O'Brien's claims", popup.txtDesc.Text)
        ' Each Details row becomes one line of the form "Application : X; Update Type : Y;
        ' Description : Z".
        Assert.Contains("Application : Asset; Update Type : New; Description : Asset list", popup.txtDesc.Text)
    End Sub

    <Fact>
    Public Sub ReadXmlDownloadsAndRecordsANewVersionOnce()
        ' readXml works from the feed text in strXml and the file name in strFile.
        LaunchApp.strXml = Feed
        LaunchApp.strFile = "UpdateExtreme.exe"
        ' With the file gone from the server the download fails.
        server.Files.Remove("/UpdateExtreme.exe")
        Dim failed As New PopupForm()
        failed.readXml()
        Assert.Equal(0L, Db.Value("AutoUpdate.mdb", "SELECT COUNT(*) FROM lastUpdate")) ' so the next check downloads it again

        server.Files("/UpdateExtreme.exe") = updater
        Dim popup As New PopupForm()
        popup.readXml()

        Assert.Equal(updater, File.ReadAllBytes(Path.Combine(fileUpdate, "UpdateExtreme.exe")))
        Assert.Equal(Feed, File.ReadAllText(Path.Combine(fileUpdate, "UpdateExtreme.xml")))
        ' Version, date and time come from the Header. Status 0 marks the update as downloaded but
        ' not yet applied; FormUpdating later sets it to 1.
        Assert.Equal("v1.0.1|14/12/2026|13:00|0", Db.Value("AutoUpdate.mdb", "SELECT version || '|' || tglUpdate || '|' || jamUpdate || '|' || status FROM lastUpdate"))
        ' Both Details rows are linked to the new lastUpdate row through ID_lastUpdate.
        Assert.Equal(2L, Db.Value("AutoUpdate.mdb", "SELECT COUNT(*) FROM detailUpdate d JOIN lastUpdate l ON d.ID_lastUpdate = l.ID"))
        Assert.Equal("O'Brien's claims", Db.Value("AutoUpdate.mdb", "SELECT description FROM detailUpdate WHERE jenisAplikasi = 'Claim'"))

        Dim again As New PopupForm()
        ' Reading a feed whose version is already recorded must add neither a lastUpdate nor a
        ' detailUpdate row.
        again.readXml()
        Assert.Equal(1L, Db.Value("AutoUpdate.mdb", "SELECT COUNT(*) FROM lastUpdate"))
        Assert.Equal(2L, Db.Value("AutoUpdate.mdb", "SELECT COUNT(*) FROM detailUpdate"))
    End Sub

    <Fact>
    Public Sub FormUpdatingRunsTheDownloadedFileAndMarksItsVersionApplied()
        Directory.CreateDirectory(fileUpdate)
        File.WriteAllBytes(Path.Combine(fileUpdate, "UpdateExtreme.exe"), updater)
        File.WriteAllText(Path.Combine(fileUpdate, "UpdateExtreme.xml"), Feed)
        ' Deleted first so the log line asserted below can only come from this run.
        File.Delete(Db.PathOf("UpdateExtreme.log"))
        Dim objDB As New ClsDB
        ' Status 0, the state that readXml leaves, which the form must move to 1.
        objDB.execute("INSERT INTO lastUpdate (version, status) VALUES (?, 0)", "v1.0.1")
        LaunchApp.strFile = "UpdateExtreme.exe"
        LaunchApp.strPubVer = "v1.0.1"

        Dim updating As FormUpdating = forms.FormUpdating
        updating.Show()
        Dim until As Date = Date.Now.AddSeconds(60)
        ' The form works in its Shown handler and then closes itself. Events are pumped so Shown
        ' fires, and the wait gives up after 60 seconds.
        Do While Not updating.IsDisposed AndAlso Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop

        Assert.True(updating.IsDisposed)
        ' The updater writes this line beside the program, which shows that the downloaded file
        ' was really run.
        Assert.Contains("applied v1.0.1", File.ReadAllText(Db.PathOf("UpdateExtreme.log")))
        Assert.Equal("v1.0.1", objDB.getVer())
        Assert.True(forms.FormAwal.Timer1.Enabled)
    End Sub

    ' What is posted to it waits until the test runs it on its own thread, as the program's one UI thread
    ' would. (Mono's WinForms context posts to the thread of its first control, which may be another test's.)
    Private Class UiThreadQueue
        Inherits Threading.SynchronizationContext
        ''' <summary>
        ''' Callbacks posted to this context, waiting for the test thread to take and run them.
        ''' </summary>
        Public ReadOnly Posted As New Concurrent.BlockingCollection(Of Action)
        Public Overrides Sub Post(ByVal d As Threading.SendOrPostCallback, ByVal state As Object)
            ' Post only queues, so each callback runs on the test's thread in the order posted.
            Posted.Add(Sub() d(state))
        End Sub
    End Class

    <Fact>
    Public Sub CancelClosesThePopupAtOnceAndStartsTheChecksAgainTenSecondsLater()
        LaunchApp.strXml = Feed
        LaunchApp.strFile = "UpdateExtreme.exe"
        Dim popup As PopupForm = forms.PopupForm
        popup.Show()
        ' Showing the popup has stopped the check timer, which the cancel must restart later.
        Assert.False(forms.FormAwal.Timer1.Enabled)

        Dim previous As Threading.SynchronizationContext = Threading.SynchronizationContext.Current
        Dim ui As New UiThreadQueue()
        ' Installed before the click so work that the click posts to the current context lands in
        ' ui.Posted.
        Threading.SynchronizationContext.SetSynchronizationContext(ui)
        Try
            Dim clicked As Date = Date.Now
            popup.Button1.PerformClick()
            ' The click returns within two seconds, so the ten-second wait does not block the
            ' thread.
            Assert.True(Date.Now - clicked < TimeSpan.FromSeconds(2))
            Assert.True(popup.IsDisposed)
            Dim work As Action = Nothing
            ' Runs posted work until the timer is enabled again. If no work arrives within 30
            ' seconds, the loop ends and the assert below fails.
            Do While Not forms.FormAwal.Timer1.Enabled AndAlso ui.Posted.TryTake(work, 30000)
                work()
            Loop
            Assert.True(forms.FormAwal.Timer1.Enabled)
            Assert.True(Date.Now - clicked >= TimeSpan.FromSeconds(10))
        Finally
            ' Restored so later tests do not post into a queue that no one drains.
            Threading.SynchronizationContext.SetSynchronizationContext(previous)
        End Try
    End Sub

    <Fact>
    Public Sub CheckInfoGivesTheAnnouncementOrNothingWhenTheServerIsDown()
        ' CheckInfo returns the body of info.txt as text.
        Assert.Equal("Maintenance tonight", forms.FormAwal.CheckInfo())
        Dim announce As FormAnnounce = forms.FormAnnounce
        announce.Show()
        Assert.Equal("Maintenance tonight", announce.TextBox1.Text)
        announce.Close()

        ' A free port with nothing listening makes the request fail; both CheckInfo methods then
        ' give "" instead of throwing.
        LaunchApp.strinfo = "http://127.0.0.1:" & WebServer.FreePort() & "/info.txt"
        Assert.Equal("", forms.FormAwal.CheckInfo())
        Assert.Equal("", New FormAnnounce().CheckInfo())
    End Sub

    <Fact>
    Public Sub DownloadThroughAClosedProxyFailsAndIsLogged()
        ' Mono never sends a loopback address through a proxy, so the address is one that only
        ' the proxy could reach: without the proxy the failure would be a name resolution.
        Db.Value("XData.ext", "UPDATE XSETTING SET useproxy = 1, proxy = '127.0.0.1', port = '" & WebServer.FreePort() & "'")
        LaunchApp.strinfo = "http://update.invalid/info.txt"
        Dim log As String = Db.PathOf("AutoUpdate.log")
        File.Delete(log)

        Assert.Equal("", forms.FormAwal.CheckInfo())
        ' The failure is logged to AutoUpdate.log with the refusal message and the name Checkinfo.
        Assert.Contains("Connection refused", File.ReadAllText(log))
        Assert.Contains("Checkinfo", File.ReadAllText(log))
    End Sub

End Class
