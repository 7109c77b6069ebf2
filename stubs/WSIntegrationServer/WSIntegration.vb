' Stand-in for eXtreme's claim and asset web service (binding WSIntegrationSoap), which can't be had
' here. An ASP.NET web service with the 14 operations of the client in src/IxveLix, under the
' client's parameter names; Host.vb serves it. Its answers are computed from the request: a
' dbUser/dbPassword other than the pair the host was started with gives False and an ErrMsg; the
' list operations give one table of the InParam values; the *DataSetFormat operations give empty
' tables; the OutParam operations give values derived from InParam, and the Update* ones the row
' counts of the DataSets sent.
Imports System.Data
Imports System.Web.Services

''' <summary>
''' Every operation first calls Allowed against the Shared DbUserName and DbUserPassword, so one
''' credential pair holds for all requests and has to be assigned before serving. When that check
''' fails, the operation returns False at once and leaves its ByRef DataSet or OutParam as it was
''' sent. List and Derive treat a missing InParam as empty, so they give an empty table or an empty
''' OutParam.
''' </summary>
<WebService(Namespace:="http://tempuri.org/")>
<WebServiceBinding(Name:="WSIntegrationSoap", Namespace:="http://tempuri.org/")>
Public Class WSIntegration
    Inherits WebService

    Public Shared DbUserName As String
    Public Shared DbUserPassword As String

    <WebMethod()>
    Public Function GetListClaimCOL(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef Dataset As DataSet, ByRef ErrMsg As String) As Boolean
        Return List("ClaimCOL", dbUser, dbPassword, InParam, Dataset, ErrMsg)
    End Function

    <WebMethod()>
    Public Function GetListClaimRepairShop(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef Dataset As DataSet, ByRef ErrMsg As String) As Boolean
        Return List("RepairShop", dbUser, dbPassword, InParam, Dataset, ErrMsg)
    End Function

    <WebMethod()>
    Public Function GetListClaimSupplier(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef Dataset As DataSet, ByRef ErrMsg As String) As Boolean
        Return List("Supplier", dbUser, dbPassword, InParam, Dataset, ErrMsg)
    End Function

    <WebMethod()>
    Public Function GetListClaimLocation(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef Dataset As DataSet, ByRef ErrMsg As String) As Boolean
        Return List("Location", dbUser, dbPassword, InParam, Dataset, ErrMsg)
    End Function

    <WebMethod()>
    Public Function GetListClaimInspector(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef Dataset As DataSet, ByRef ErrMsg As String) As Boolean
        Return List("Inspector", dbUser, dbPassword, InParam, Dataset, ErrMsg)
    End Function

    <WebMethod()>
    Public Function GetListDeductible(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef Dataset As DataSet, ByRef ErrMsg As String) As Boolean
        Return List("Deductible", dbUser, dbPassword, InParam, Dataset, ErrMsg)
    End Function

    <WebMethod()>
    Public Function GetClaimDataSetFormat(ByVal dbUser As String, ByVal dbPassword As String, ByRef DataHeader As DataSet, ByRef DataDetailJob As DataSet, ByRef DataDetailPart As DataSet, ByRef ErrMsg As String) As Boolean
        If Not Allowed(dbUser, dbPassword, ErrMsg) Then Return False
        DataHeader = Format("ClaimHeader")
        DataDetailJob = Format("ClaimJob")
        DataDetailPart = Format("ClaimPart")
        Return True
    End Function

    <WebMethod()>
    Public Function GetAssetDataSetFormat(ByVal dbUser As String, ByVal dbPassword As String, ByRef DataSet As DataSet, ByRef ErrMsg As String) As Boolean
        If Not Allowed(dbUser, dbPassword, ErrMsg) Then Return False
        DataSet = Format("Asset")
        Return True
    End Function

    <WebMethod()>
    Public Function ValidateClaimData(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef OutParam() As Object, ByRef ErrMsg As String) As Boolean
        Return Derive("Valid", dbUser, dbPassword, InParam, OutParam, ErrMsg)
    End Function

    <WebMethod()>
    Public Function GetClaimCNO(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef OutParam() As Object, ByRef ErrMsg As String) As Boolean
        Return Derive("CNO", dbUser, dbPassword, InParam, OutParam, ErrMsg)
    End Function

    <WebMethod()>
    Public Function RegisterAssetData(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef OutParam() As Object, ByRef ErrMsg As String) As Boolean
        Return Derive("Asset", dbUser, dbPassword, InParam, OutParam, ErrMsg)
    End Function

    <WebMethod()>
    Public Function UpdateClaimData(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef OutParam() As Object, ByVal DataHeader As DataSet, ByVal DataDetailJob As DataSet, ByVal DataDetailPart As DataSet, ByRef ErrMsg As String) As Boolean
        If Not Allowed(dbUser, dbPassword, ErrMsg) Then Return False
        OutParam = New Object() {Rows(DataHeader), Rows(DataDetailJob), Rows(DataDetailPart)}
        Return True
    End Function

    <WebMethod()>
    Public Function UpdateAssetData(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef OutParam() As Object, ByVal DataSet As DataSet, ByRef ErrMsg As String) As Boolean
        If Not Allowed(dbUser, dbPassword, ErrMsg) Then Return False
        OutParam = New Object() {Rows(DataSet)}
        Return True
    End Function

    <WebMethod()>
    Public Function DropDeductible(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef ErrMsg As String) As Boolean
        Return Allowed(dbUser, dbPassword, ErrMsg)
    End Function

    Private Shared Function Allowed(ByVal dbUser As String, ByVal dbPassword As String, ByRef ErrMsg As String) As Boolean
        If dbUser = DbUserName AndAlso dbPassword = DbUserPassword Then
            ErrMsg = ""
            Return True
        End If
        ErrMsg = "Login failed for user '" & dbUser & "'."
        Return False
    End Function

    Private Shared Function List(ByVal name As String, ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef Dataset As DataSet, ByRef ErrMsg As String) As Boolean
        If Not Allowed(dbUser, dbPassword, ErrMsg) Then Return False
        Dataset = Format(name)
        For Each value As Object In If(InParam, New Object() {})
            Dataset.Tables(0).Rows.Add(Convert.ToString(value))
        Next
        Return True
    End Function

    Private Shared Function Derive(ByVal name As String, ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef OutParam() As Object, ByRef ErrMsg As String) As Boolean
        If Not Allowed(dbUser, dbPassword, ErrMsg) Then Return False
        Dim values As Object() = If(InParam, New Object() {})
        OutParam = New Object(values.Length - 1) {}
        For i As Integer = 0 To values.Length - 1
            OutParam(i) = name & "-" & Convert.ToString(values(i))
        Next
        Return True
    End Function

    ' A DataSet of one table, named after the operation, with one text column.
    Private Shared Function Format(ByVal name As String) As DataSet
        Dim result As New DataSet(name)
        result.Tables.Add(name).Columns.Add("Value", GetType(String))
        Return result
    End Function

    Private Shared Function Rows(ByVal sent As DataSet) As Integer
        Dim count As Integer = 0
        If sent IsNot Nothing Then
            For Each table As DataTable In sent.Tables
                count += table.Rows.Count
            Next
        End If
        Return count
    End Function

End Class
