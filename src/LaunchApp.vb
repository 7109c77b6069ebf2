Module LaunchApp

    'alamat server update, dari My.Settings
    Public strReadXML As String = My.Settings.strReadXML
    Public strinfo As String = My.Settings.strinfo
    Public strPathDown As String = My.Settings.strPathDown

    'diisi saat program berjalan
    Public strXml As String
    Public strFile As String
    Public VerXML As String
    Public strPubVer As String
    Public descript As String

End Module
