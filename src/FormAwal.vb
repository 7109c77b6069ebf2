Imports System.Xml
Imports System.Net
Imports Microsoft.Win32


Public Class FormAwal

    ''' <summary>
    ''' Passed ByRef to CreateProcessA; cb must hold the structure's size before the call.
    ''' </summary>
    Private Structure STARTUPINFO
        Dim cb As Integer
        Dim lpReserved As String
        Dim lpDesktop As String
        Dim lpTitle As String
        Dim dwX As Integer
        Dim dwY As Integer
        Dim dwXSize As Integer
        Dim dwYSize As Integer
        Dim dwXCountChars As Integer
        Dim dwYCountChars As Integer
        Dim dwFlags As Integer
        Dim wShowWindow As Short
        Dim cbReserved2 As Short
        Dim lpReserved2 As Integer
        Dim hStdInput As Integer
        Dim hStdOutput As Integer
        Dim hStdError As Integer
    End Structure
    Private Structure PROCESS_INFORMATION
        Dim hProcess As Integer
        Dim hThread As Integer
        Dim dwProcessID As Integer
        Dim dwThreadID As Integer
    End Structure
    ''' <summary>
    ''' Creation flag for CreateProcessA; INFINITE makes WaitForSingleObject wait with no timeout.
    ''' </summary>
    Private Const NORMAL_PRIORITY_CLASS = &H20
    Private Const INFINITE = -1S
    Private Declare Function WaitForInputIdle Lib "user32" (ByVal hProcess As Integer, ByVal dwMilliseconds As Integer) As Integer
    Private Declare Function WaitForSingleObject Lib "kernel32" (ByVal hHandle As Integer, ByVal dwMilliseconds As Integer) As Integer
    Private Declare Function GetShortPathName Lib "kernel32" _
    Alias "GetShortPathNameA" (ByVal lpszLongPath As String, _
           ByVal lpszShortPath As String, _
           ByVal cchBuffer As Integer) As Integer
    Private Declare Function CreateProcessA Lib "kernel32" (ByVal lpApplicationName As Integer, ByVal lpCommandLine As String, ByVal lpProcessAttributes As Integer, ByVal lpThreadAttributes As Integer, ByVal bInheritHandles As Integer, ByVal dwCreationFlags As Integer, ByVal lpEnvirontment As Integer, ByVal lpCurrentDirectory As Integer, ByRef lpStartupInfo As STARTUPINFO, ByRef lpProcessInformation As PROCESS_INFORMATION) As Integer
    Private Declare Function CreateProcessByNum _
 Lib "kernel32" Alias "CreateProcessA" _
 (ByVal lpApplicationName As String, _
 ByVal lpCommandLine As String, _
 ByVal lpProcessAttributes As Integer, _
 ByVal lpThreadAttributes As Integer, _
 ByVal bInheritHandles As Integer, _
 ByVal dwCreationFlags As Integer, _
 ByRef lpEnvironment As Object, _
 ByVal lpCurrentDirectory As String, _
 ByRef lpStartupInfo As STARTUPINFO, _
 ByRef lpProcessInformation As PROCESS_INFORMATION) _
 As Integer
    Private Declare Function CloseHandle Lib "kernel32" (ByVal hObject As Integer) As Integer
    Private Declare Function FindWindow Lib "user32.dll" Alias _
    "FindWindowA" (ByVal lpClassName As String, _
    ByVal lpWindowName As String) As Integer
    ''' <summary>
    ''' Tick counters: tmr drives the update check and tmrHitInfo the announcement download, each
    ''' reset to 0 when its branch runs.
    ''' </summary>
    Dim tmr As Integer
    Dim tmrHitInfo As Integer
    Dim jamCheck As String 'jam (yyyyMMddHH) terakhir Check dijalankan
    Dim jamInfo As String 'jam (yyyyMMddHH) terakhir info diambil
    Private Declare Function SHFileOperation Lib "shell32.dll" _
    Alias "SHFileOperationA" _
    (ByRef lpFileOp As SHFILEOPSTRUCT) As Integer
    Private Const FOF_ALLOWUNDO = &H40
    Private Const FOF_NOCONFIRMATION = &H10
    Private Const FO_COPY = &H2
    Private Structure SHFILEOPSTRUCT
        Dim hwnd As Integer
        Dim wFunc As Integer
        Dim pFrom As String
        Dim pTo As String
        Dim fFlags As Short
        Dim fAnyOperationsAborted As Integer
        Dim hNameMappings As Integer
        Dim lpszProgressTitle As String
    End Structure

    Private Const WAIT_TIMEOUT As Integer = 258

    Public Sub New()
        InitializeComponent()
        Icon = My.Resources.TrayIcon
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Start()
        tmr += 1
        tmrHitInfo += 1
        ' The update check runs when tmr reaches 3600 * 6 = 21600 ticks, or once in each of the
        ' hours 09, 13 and 16. jamCheck keeps the yyyyMMddHH stamp of the last run, so in hour 13
        ' the first tick runs it and later ticks in that hour find jamCheck equal to jamNow and
        ' skip.
        Dim X As Integer = 3600
        Dim Jam() As String = {"09", "13", "15"}
        Dim jamNow As String = Format(Now, "yyyyMMddHH")
        If tmr = X * 6 Or ((Format(Now, "HH") = "09" Or Format(Now, "HH") = "13" Or Format(Now, "HH") = "16") And jamCheck <> jamNow) Then
            tmr = 0
            jamCheck = jamNow
            ' Check runs only when extreme.exe sits in the startup folder.
            If System.IO.File.Exists(Application.StartupPath & "\extreme.exe") = True Then
                Check()
            End If
        End If

        ' Same scheme for announcements: every 7200 ticks, or once in each of hours 09, 13 and 16,
        ' tracked by jamInfo.
        If tmrHitInfo = 7200 Or ((Format(Now, "HH") = "09" Or Format(Now, "HH") = "13" Or Format(Now, "HH") = "16") And jamInfo <> jamNow) Then
            tmrHitInfo = 0
            jamInfo = jamNow
            Dim info As String = CheckInfo()

            ' An empty result means the download failed or returned nothing, so no window appears;
            ' closing first replaces an announcement already on screen instead of leaving the old
            ' one.
            If info <> "" Then
                FormAnnounce.Close()

                FormAnnounce.TextBox1.Text = info
                FormAnnounce.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Downloads the announcement text from LaunchApp.strinfo through the clsProxy proxy when
    ''' enabled; on failure it logs to ClsDB and returns an empty string. The WebClient is disposed
    ''' in every case.
    ''' </summary>
    Function CheckInfo() As String

        Dim myWebRequest As WebClient = New WebClient()
        Dim proxy As New clsProxy
        Dim info As String = ""


        Try

            If proxy.enabledProxy = True Then
                Dim wProxy As New WebProxy(proxy.strProxyAddress)
                myWebRequest.Proxy = wProxy
            End If

            info = myWebRequest.DownloadString(LaunchApp.strinfo)
        Catch ex As Exception
            ClsDB.dumLog(ex.Message)
            ClsDB.dumLog(ex.ToString)
            ClsDB.dumLog("Checkinfo")
        Finally
            myWebRequest.Dispose()
        End Try

        Return info

    End Function

    ''' <summary>
    ''' Starts cmdLine as a new process with inherited handles, blocks the calling thread until it
    ''' exits, then releases both handles. DoEvents first lets pending UI messages run, since the
    ''' form cannot repaint during the wait.
    ''' </summary>
    Sub ExecCmd(ByRef cmdLine As String)
        Application.DoEvents()
        Dim ret As Integer
        Dim proc As New PROCESS_INFORMATION
        Dim start As STARTUPINFO
        start.cb = Len(start)
        ret = CreateProcessA(0&, cmdLine, 0&, 0&, 1&, NORMAL_PRIORITY_CLASS, 0&, 0&, start, proc)
        ret = WaitForSingleObject(proc.hProcess, INFINITE)
        ret = CloseHandle(proc.hProcess)
        ret = CloseHandle(proc.hThread)
    End Sub

    ''' <summary>
    ''' Downloads the update manifest, keeps the raw XML in LaunchApp.strXml and looks for
    ''' /Update/&lt;version&gt;/Header, with the version taken from ClsDB.getVer. A match means an
    ''' update exists: its File goes to LaunchApp.strFile, PopupForm takes over, and this form hides
    ''' with its timer stopped. No match leaves everything running; any error is logged.
    ''' </summary>
    Sub Check()
        Dim myWebRequest As WebClient = New WebClient()
        Dim doc As XmlDocument = New XmlDocument()
        ' With no resolver, the downloaded XML cannot pull in external DTDs or entities.
        doc.XmlResolver = Nothing
        Dim objDB As ClsDB
        Dim proxy As clsProxy
        Try
            objDB = New ClsDB()
            proxy = New clsProxy()

            If proxy.enabledProxy = True Then
                Dim wProxy As New WebProxy(proxy.strProxyAddress)
                myWebRequest.Proxy = wProxy
            End If

            LaunchApp.strXml = myWebRequest.DownloadString(LaunchApp.strReadXML)
            doc.LoadXml(LaunchApp.strXml)

            Dim xHeaderList As XmlNodeList
            xHeaderList = doc.DocumentElement.SelectNodes("/Update/" & objDB.getVer & "/Header")
            ' Only the first Header under the version node is used.
            If xHeaderList.Count > 0 Then
                Dim xHeader As XmlNode = xHeaderList.Item(0)

                LaunchApp.strFile = xHeader.SelectSingleNode("File").InnerText
                Dim strVer As String = xHeader.SelectSingleNode("Version").InnerText

                PopupForm.Show()
                Me.Hide()

                ' Stopping the timer keeps further ticks from running Check and the announcement
                ' download while the popup is open.
                Timer1.Stop()
                tmr = 0
            End If
        Catch ex As Exception
            ClsDB.dumLog(ex.Message)
            ClsDB.dumLog(ex.ToString)
            ClsDB.dumLog("CheckXML")
        Finally
            myWebRequest.Dispose()
        End Try

    End Sub

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Places the form at the bottom right corner of the primary screen's working area, above
        ' the taskbar.
        Location = New Point(Screen.PrimaryScreen.WorkingArea.Width - Width, Screen.PrimaryScreen.WorkingArea.Height - Height)
        Timer1.Enabled = True
        ' Registers the executable under the current user's Run key on every load, so it starts at
        ' logon.
        RunAtStartup(Application.ProductName, Application.ExecutablePath)
    End Sub

    Public Sub RunAtStartup(ByVal ApplicationName As String, ByVal ApplicationPath As String)
        Dim regKey As RegistryKey         'Declare Registry object
        ' CreateSubKey opens the key for writing, creating it if absent.
        regKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run") 'Open Registry Key
        regKey.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True) 'Open Registry Key
        ' The value name is the application name and the data its path; an existing value is
        ' overwritten.
        regKey.SetValue(ApplicationName, ApplicationPath) 'Write value to Registry
        regKey.Close()
    End Sub
    Public Sub RemoveValue(ByVal ApplicationName As String)
        Dim regKey As RegistryKey
        regKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run")
        regKey.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
        ' False means a missing value is not an error.
        regKey.DeleteValue(ApplicationName, False)
        regKey.Close()
    End Sub
End Class
