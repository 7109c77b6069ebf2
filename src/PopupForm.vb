Imports System.Net
Imports System.IO
Imports System.Data.OleDb
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates


''' <summary>
''' Shows update information in a popup at the lower-right corner of the screen and records newly
''' seen versions in an Access database. Loading the form calls readXml, which reads
''' LaunchApp.strXml under the version key from ClsDB, fills the text boxes and, for an unknown
''' version, downloads the update file and UpdateExtreme.xml before inserting lastUpdate and
''' detailUpdate rows. A countdown on Timer1 then runs, and the form hides and opens FormUpdating
''' when it reaches zero or when UpdtNwButton is clicked. Loading stops FormAwal's timer, and
''' Button1 restarts it ten seconds after closing.
''' </summary>
Public Class PopupForm

    ''' <summary>
    ''' Decremented once per Timer1 tick, and the countdown ends only when it equals exactly 0, so
    ''' it must start above 0.
    ''' </summary>
    Dim detikAwal As Integer = 30 'jumlah detik countdown
    Friend conn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\AutoUpdate.mdb;Persist Security Info=False")
    ''' <summary>
    ''' Only incremented here, once per tick, and never reset by this form.
    ''' </summary>
    Dim tmrr As Integer 'mencatat berapa kali iklan muncul
    Public Sub New()


        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.TrayIcon
        ' The callback is process-wide for ServicePointManager, and each new PopupForm installs it
        ' again, replacing any callback set before.
        ServicePointManager.ServerCertificateValidationCallback = AddressOf CertificateValidationCallBack

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        tmrr = tmrr + 1  'menghitung iklan muncul

        detikAwal = detikAwal - 1
        lblsecond.Text = detikAwal ' menampilkan countdown detik pada label
        ' With a start of 30, the thirtieth tick brings detikAwal to 0, so the form hides and
        ' FormUpdating opens.
        If detikAwal = 0 Then ' jika detikAwal sudah 0 maka Timer berhenti
            Timer1.Stop()
            Me.Hide()
            FormUpdating.Show()
        End If
    End Sub

    Public Sub readXml()

        'untuk membaca data dari xml pada local maupun server
        'data yang dibaca akan disimpan pada database lastUpdate dan databases DetailUpdate

        Dim doc As New System.Xml.XmlDocument
        Dim xmlNodeList As System.Xml.XmlNodeList
        Dim xmlNode As System.Xml.XmlNode
        Dim oClass As New ClsDB

        ' The version key picks which child of Update is read; for a key V2 the header path is
        ' /Update/V2/Header.
        LaunchApp.VerXML = oClass.getVer()

        doc.LoadXml(LaunchApp.strXml)
        xmlNodeList = doc.DocumentElement.SelectNodes("/Update/" & LaunchApp.VerXML & "/Header")
        ' Item(0) is Nothing when no Header matches, so it is only used after the Count check
        ' below.
        xmlNode = xmlNodeList.Item(0)

        ' Without a matching Header nothing is shown or saved, and txtDesc keeps its previous
        ' text.
        If xmlNodeList.Count > 0 Then

            txtver.Text = xmlNode.SelectSingleNode("Version").InnerText
            LaunchApp.strPubVer = txtver.Text
            txtlast.Text = xmlNode.SelectSingleNode("TanggalUpdate").InnerText
            txtjam.Text = xmlNode.SelectSingleNode("JamUpdate").InnerText

            xmlNodeList = Nothing
            xmlNodeList = doc.DocumentElement.SelectNodes("/Update/" & LaunchApp.VerXML & "/Detail/Details")


            'dicatat hanya jika kedua file berhasil didownload, supaya gagal download diulang pada cek berikutnya
            If oClass.getExistVer(txtver.Text) = False AndAlso download(LaunchApp.strFile) AndAlso downloadXml() Then
                'save ke tabel lastUpdate dan descript

                ' simpan dl detail update
                Dim strsql As String = "insert into lastUpdate(version,tglUpdate,jamUpdate,status) values('" & txtver.Text.Replace("'", "''") & "','" & txtlast.Text.Replace("'", "''") & "','" & txtjam.Text.Replace("'", "''") & "',0)"
                ' Reached only for a version not yet stored whose two downloads both returned
                ' True; AndAlso means a known version starts no download, and a failed file
                ' download skips the XML download. Single quotes are doubled so the values stay
                ' inside the SQL string literals.
                oClass.execute(strsql)
                ' Spliced unquoted into every detailUpdate insert as ID_lastUpdate, so it must be
                ' a numeric string.
                Dim lastUpdate As String = oClass.GetLastUpdate

                'save detail update
                Dim jenisAplikasi As String
                Dim jenisUpdate As String
                Dim Description As String


                ' Cleared so that blocks from an earlier check do not pile up in the text.
                LaunchApp.descript = ""

                ' Each Details element adds one block ending in a blank line to the description
                ' and one detailUpdate row.
                For Each xmlNode In xmlNodeList

                    jenisAplikasi = xmlNode.SelectSingleNode("JenisAplikasi").InnerText
                    jenisUpdate = xmlNode.SelectSingleNode("JenisUpdate").InnerText
                    Description = xmlNode.SelectSingleNode("Description").InnerText


                    LaunchApp.descript = LaunchApp.descript & "Application : " & jenisAplikasi & "; Update Type : " & jenisUpdate & "; Description : " & Description & vbNewLine & vbNewLine
                    strsql = "insert into detailUpdate(ID_lastUpdate,jenisAplikasi,jenisUpdate,description) values(" & lastUpdate & ",'" & jenisAplikasi.Replace("'", "''") & "','" & jenisUpdate.Replace("'", "''") & "','" & Description.Replace("'", "''") & "')"
                    oClass.execute(strsql)


                Next 'loop xmlNodeList
            End If 'cek value exists?

            ' Runs even when nothing new was saved, so for a known version txtDesc shows whatever
            ' LaunchApp.descript already held.
            txtDesc.Text = LaunchApp.descript

        End If 'cek ada xml

    End Sub


    ''' <summary>
    ''' Unlike readXml, this insert leaves out the status column. Any exception is discarded, and
    ''' the Finally block closes con on a separate ClsDB instance created there.
    ''' </summary>
    Sub SaveLog()
        Try
            Dim strsql As String = "insert into lastUpdate(version,tglUpdate,jamUpdate) values('" & txtver.Text.Replace("'", "''") & "','" & txtlast.Text.Replace("'", "''") & "','" & txtjam.Text.Replace("'", "''") & "')"
            Dim oClass As New ClsDB

            oClass.execute(strsql)

        Catch ex As Exception

        Finally
            Dim oClass As New ClsDB
            oClass.con.Close()

        End Try
    End Sub

    Private Sub PopupForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.TopMost = True
    End Sub

    Private Sub PopupForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The working area leaves out the taskbar; a 1920 by 1040 area and a 300 by 200 form give
        ' the position (1620, 840).
        Me.Location = New Point(Screen.PrimaryScreen.WorkingArea.Width - Me.Width, Screen.PrimaryScreen.WorkingArea.Height - Me.Height)
        ' readXml and its downloads run on the UI thread before Timer1 starts, so the countdown
        ' begins only after they finish.
        readXml()
        Timer1.Start()
        FormAwal.Timer1.Enabled = False ' FormAwal adlh form awal jadi ktika di tray dia menghentikan timer krn sudah dpindah ke popupform.
        FormAwal.Visible = False ' sbnrnya tidk usah juga tpi jika ada yg tdk tersembunyi form awal it hide disni

    End Sub
    Public Function CertificateValidationCallBack(ByVal sender As Object, ByVal certificate As X509Certificate, ByVal chain As X509Chain, ByVal sslPolicyErrors As SslPolicyErrors) As Boolean
        ' Accepts a server certificate only when there are no SSL policy errors.
        Return sslPolicyErrors = SslPolicyErrors.None
    End Function

    Function downloadXml() As Boolean

        Dim wC As New System.Net.WebClient
        Try
            Dim objProxy As New clsProxy

            If objProxy.enabledProxy() Then
                Dim proxy As New System.Net.WebProxy(objProxy.strProxyAddress)
                wC.Proxy = proxy
            End If


            ' Writes into the FileUpdate folder that download creates, and download always runs
            ' first in readXml.
            wC.DownloadFile(LaunchApp.strPathDown & "/UpdateExtreme.xml", Application.StartupPath & "\FileUpdate\UpdateExtreme.xml")
            Threading.Thread.Sleep(100)
            Application.DoEvents()
            Return True
        Catch ex As Exception
            ClsDB.dumLog(ex.ToString)
            Return False
        Finally
            wC.Dispose()
        End Try
    End Function

    Function download(ByVal strFileDownload) As Boolean

        Dim wC As New System.Net.WebClient

        Try

            ' This runs before the download, so the processes are ended even when the download
            ' then fails.
            For Each p As Process In Process.GetProcessesByName("UpdateExtreme")

                p.Kill()

            Next

            Dim objProxy As New clsProxy

            If objProxy.enabledProxy() Then
                Dim proxy As New System.Net.WebProxy(objProxy.strProxyAddress)
                wC.Proxy = proxy
            End If


            Dim strPath As String = Application.StartupPath & "\FileUpdate\"

            If Not System.IO.Directory.Exists(strPath) Then
                System.IO.Directory.CreateDirectory(strPath)
            End If

            ' The same name is used for the server path and the local file in FileUpdate, so an
            ' existing local copy is overwritten.
            wC.DownloadFile(LaunchApp.strPathDown & "/" & strFileDownload, strPath & strFileDownload)

            Threading.Thread.Sleep(100)
            Application.DoEvents()
            Return True

        Catch ex As Exception
            ClsDB.dumLog(ex.ToString)
            Return False
        Finally
            wC.Dispose()
        End Try

    End Function

    Private Sub UpdtNwButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdtNwButton.Click
        ' Skips the rest of the countdown and takes the same path as reaching zero.
        Timer1.Stop() 'Stop the Timer.
        FormUpdating.Show()
        Me.Hide()


    End Sub

    Private Async Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.DialogResult = Windows.Forms.DialogResult.Abort 'On Popup form Click ignore or cancel button then dialogresult is Abort.
        Me.Close()
        ' The Await returns control to the UI, and after 10000 ms FormAwal's timer starts again
        ' even though this form is closed.
        Await Task.Delay(10000) 'tunggu tanpa menahan UI
        FormAwal.Timer1.Start()
    End Sub
End Class
