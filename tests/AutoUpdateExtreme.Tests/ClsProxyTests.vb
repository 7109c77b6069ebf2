Imports System.IO

Public Class ClsProxyTests

    Public Sub New()
        ' Before every test the proxy is switched off in XData.ext and both update tables are
        ' emptied.
        Db.Reset()
    End Sub

    <Fact>
    Public Sub EnabledProxyFollowsXSetting()
        Db.Value("XData.ext", "UPDATE XSETTING SET useproxy = 1, proxy = '10.1.2.3', port = '3128'")
        Dim proxy As New clsProxy
        Assert.True(proxy.enabledProxy())
        Assert.Equal("10.1.2.3:3128", proxy.strProxyAddress)

        Db.Value("XData.ext", "UPDATE XSETTING SET useproxy = 0")
        Assert.False(New clsProxy().enabledProxy())
    End Sub

    <Fact>
    Public Sub EnabledProxyWritesItsErrorIntoErrlog()
        Dim xdata As String = Db.PathOf("XData.ext")
        Dim errlog As String = Db.PathOf("errlog")
        ' The real database is swapped for an empty file so the XSETTING query fails. Finally
        ' restores it even when an assertion fails, since other tests need it.
        File.Move(xdata, xdata & ".bak")
        File.WriteAllText(xdata, "")
        File.WriteAllText(errlog, "")
        Try
            Assert.False(New clsProxy().enabledProxy())
            Assert.Contains("XSETTING", File.ReadAllText(errlog))
        Finally
            File.Delete(xdata)
            File.Move(xdata & ".bak", xdata)
            File.Delete(errlog)
        End Try
    End Sub

End Class
