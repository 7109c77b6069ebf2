''' <summary>
''' Checks ClsDB against AutoUpdate.mdb, which Db.Reset empties before every test. getVer gives ""
''' on an empty table, then the newest status 1 row, skipping a newer row with status 0.
''' GetLastUpdate moves to the next ID after an insert, and getExistVer matches only versions that
''' were inserted.
''' </summary>
Public Class ClsDBTests

    Public Sub New()
        Db.Reset()
    End Sub

    <Fact>
    Public Sub GetVerGivesTheNewestAppliedVersionOrNothing()
        Dim objDB As New ClsDB
        Assert.Equal("", objDB.getVer())

        objDB.execute("INSERT INTO lastUpdate (version, status) VALUES (?, ?)", "v1.0.1", 1)
        objDB.execute("INSERT INTO lastUpdate (version, status) VALUES (?, ?)", "v1.0.2", 1)
        objDB.execute("INSERT INTO lastUpdate (version, status) VALUES (?, ?)", "v1.0.3", 0)
        Assert.Equal("v1.0.2", objDB.getVer())
    End Sub

    <Fact>
    Public Sub GetExistVerAndGetLastUpdateFollowExecute()
        Dim objDB As New ClsDB
        objDB.execute("INSERT INTO lastUpdate (version, status) VALUES (?, 0)", "v1.0.1")
        Dim first As String = objDB.GetLastUpdate()
        objDB.execute("INSERT INTO lastUpdate (version, status) VALUES (?, 0)", "v1.0.2")

        Assert.Equal(CStr(CInt(first) + 1), objDB.GetLastUpdate())
        Assert.True(objDB.getExistVer("v1.0.1"))
        Assert.False(objDB.getExistVer("v9.9.9"))
    End Sub

End Class
