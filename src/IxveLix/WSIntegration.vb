Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IxveLix

    ''' <summary>
    ''' SOAP client for the WSIntegration binding. Every operation takes the database user and
    ''' password as its first two parameters, returns the server's Boolean result, and hands back
    ''' the server's ErrMsg string. In the synchronous methods, SOAP faults and transport failures
    ''' throw from Invoke as SoapException or WebException. In the async methods they arrive in the
    ''' Error of the completed event. XmlInclude of Object() lets an element of InParam or OutParam
    ''' itself be an Object array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WSIntegrationSoap", [Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Object()))>  _
    Public Class WSIntegration
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' One completion callback per operation. Each is created on that operation's first async
        ''' call and then kept for the life of the instance.
        ''' </summary>
        Private GetListClaimCOLOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Holds the completion delegate for GetListClaimRepairShopAsync, bound to
        ''' OnGetListClaimRepairShopOperationCompleted. Each operation has its own field, so every
        ''' completion reaches the handler that builds the matching EventArgs type. The index layout
        ''' of that type fits only its own operation.
        ''' </summary>
        Private GetListClaimRepairShopOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Delegate for GetListClaimSupplierAsync, bound to
        ''' OnGetListClaimSupplierOperationCompleted. Its results use the list layout: Dataset at
        ''' index 1 and ErrMsg at index 2.
        ''' </summary>
        Private GetListClaimSupplierOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Delegate for GetListClaimLocationAsync, bound to
        ''' OnGetListClaimLocationOperationCompleted. It uses the same list layout, with Dataset at
        ''' 1 and ErrMsg at 2.
        ''' </summary>
        Private GetListClaimLocationOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Delegate for GetListClaimInspectorAsync, bound to
        ''' OnGetListClaimInspectorOperationCompleted. It uses the same list layout as the other
        ''' claim list operations.
        ''' </summary>
        Private GetListClaimInspectorOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Delegate for GetClaimDataSetFormatAsync. Its handler builds args with five slots: the
        ''' Boolean, three DataSets, then ErrMsg at index 4. That is the widest result layout in
        ''' this client.
        ''' </summary>
        Private GetClaimDataSetFormatOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Delegate for ValidateClaimDataAsync. The results it routes hold OutParam, an Object
        ''' array, at index 1 in place of a DataSet.
        ''' </summary>
        Private ValidateClaimDataOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Delegate for UpdateClaimDataAsync. Eight values go out for this operation, but the
        ''' routed results hold only three: the Boolean, OutParam and ErrMsg.
        ''' </summary>
        Private UpdateClaimDataOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Delegate for GetClaimCNOAsync. It uses the same OutParam layout as ValidateClaimData.
        ''' </summary>
        Private GetClaimCNOOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Delegate for DropDeductibleAsync. Its results hold only two slots, so its handler's args
        ''' read ErrMsg at index 1.
        ''' </summary>
        Private DropDeductibleOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Delegate for GetListDeductibleAsync. It uses the same Dataset layout as the claim list
        ''' operations.
        ''' </summary>
        Private GetListDeductibleOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Delegate for GetAssetDataSetFormatAsync. Its result has one DataSet at index 1, which
        ''' the args expose as DataSet rather than Dataset.
        ''' </summary>
        Private GetAssetDataSetFormatOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Delegate for UpdateAssetDataAsync. The DataSet it sends is not returned, so the results
        ''' hold OutParam at 1 and ErrMsg at 2.
        ''' </summary>
        Private UpdateAssetDataOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Delegate for RegisterAssetDataAsync. It uses the same OutParam layout as
        ''' ValidateClaimData and GetClaimCNO.
        ''' </summary>
        Private RegisterAssetDataOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True means changes to Url leave UseDefaultCredentials alone. It is False only while the
        ''' constructor's automatic choice for a local address stands and no caller has assigned
        ''' UseDefaultCredentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first. So when the settings value is assigned below,
            ' MyBase.Url still holds the base default and useDefaultCredentialsSetExplicitly is
            ' still False. The Url setter clears credentials only when the old address is local,
            ' so on this first assignment the outcome depends on that base default, not only on
            ' the configured address.
            MyBase.New()
            ' The endpoint is read from application settings. This assignment goes through the
            ' Shadows Url setter, so the same credential rule applies.
            Me.Url = My.MySettings.Default.AutoUpdateX2_IxveLix_WSIntegration
            ' Default credentials are switched on automatically only for a localhost address on
            ' port 1024 or above. Any other configured address keeps the base class setting and
            ' counts as an explicit choice, so the Url setter will not change it later.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the Shadows UseDefaultCredentials setter, which
                ' sets useDefaultCredentialsSetExplicitly to True. That is why the reset to False
                ' must come after it. If the two were swapped, the setter would mark this
                ' automatic choice as explicit, and the Url setter could never withdraw it. With
                ' default credentials on, requests carry the credentials of the account the
                ' process runs under.
                Me.UseDefaultCredentials = true
                ' False marks the True above as automatic. The Url setter may undo it if the
                ' address moves off the local machine.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' True here makes the Url setter's credential rule inert for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows hides the base property instead of overriding it. Code that holds this client
        ''' through a SoapHttpClientProtocol or WebClientProtocol reference and sets Url there calls
        ''' the base setter, so the credential rule below is skipped. Only assignments made through
        ''' a WSIntegration reference apply it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' The getter adds nothing. This class keeps no copy of the address, so this
                ' property and MyBase.Url always return the same value.
                Return MyBase.Url
            End Get
            Set
                ' The test reads MyBase.Url before the assignment below, so it sees the old
                ' address, not the new one. Default credentials are cleared only when all three
                ' hold: the old address is local, nobody has assigned UseDefaultCredentials, and
                ' the new address is not local. Moving from localhost on port 8080 to a remote
                ' host clears them. Moving from localhost:8080 to localhost:9090 leaves them on.
                ' If the assignment came first, the old address would be lost and the rule could
                ' never fire.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly, skipping the Shadows setter, so
                    ' useDefaultCredentialsSetExplicitly stays False. Nothing in this class turns
                    ' the credentials back on afterwards, even if the address later returns to a
                    ' local one.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Every synchronous and asynchronous operation below posts to this stored address.
                ' A change here affects the next call that starts, whichever operation it is.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Like Url, this hides rather than overrides. Setting UseDefaultCredentials through a
        ''' base-typed reference changes the value but never raises the flag. A later Url change
        ''' made through WSIntegration can then still clear it under the Url setter's rule.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The value goes to the base class first, and the flag is raised after it. This
                ' happens on every assignment, even one that writes the value already held.
                ' Writing back the current value is therefore enough to pin it against later Url
                ' changes.
                MyBase.UseDefaultCredentials = value
                ' Any assignment marks the choice as explicit, whether the value is True or False.
                ' From then on, changing Url never touches the credentials again.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        '''<remarks/>
        Public Event GetListClaimCOLCompleted As GetListClaimCOLCompletedEventHandler

        '''<remarks/>
        Public Event GetListClaimRepairShopCompleted As GetListClaimRepairShopCompletedEventHandler

        '''<remarks/>
        Public Event GetListClaimSupplierCompleted As GetListClaimSupplierCompletedEventHandler

        '''<remarks/>
        Public Event GetListClaimLocationCompleted As GetListClaimLocationCompletedEventHandler

        '''<remarks/>
        Public Event GetListClaimInspectorCompleted As GetListClaimInspectorCompletedEventHandler

        '''<remarks/>
        Public Event GetClaimDataSetFormatCompleted As GetClaimDataSetFormatCompletedEventHandler

        '''<remarks/>
        Public Event ValidateClaimDataCompleted As ValidateClaimDataCompletedEventHandler

        '''<remarks/>
        Public Event UpdateClaimDataCompleted As UpdateClaimDataCompletedEventHandler

        '''<remarks/>
        Public Event GetClaimCNOCompleted As GetClaimCNOCompletedEventHandler

        '''<remarks/>
        Public Event DropDeductibleCompleted As DropDeductibleCompletedEventHandler

        '''<remarks/>
        Public Event GetListDeductibleCompleted As GetListDeductibleCompletedEventHandler

        '''<remarks/>
        Public Event GetAssetDataSetFormatCompleted As GetAssetDataSetFormatCompletedEventHandler

        '''<remarks/>
        Public Event UpdateAssetDataCompleted As UpdateAssetDataCompletedEventHandler

        '''<remarks/>
        Public Event RegisterAssetDataCompleted As RegisterAssetDataCompletedEventHandler

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetListClaimCOL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetListClaimCOL(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef Dataset As System.Data.DataSet, ByRef ErrMsg As String) As Boolean
            ' Invoke looks up the operation by this name, so the string must stay equal to the
            ' function's own name. In wrapped literal style the parameter names become the XML
            ' element names, so renaming dbUser, InParam or the others changes the message the
            ' server receives. Dataset and ErrMsg are ByRef, so their current values travel in the
            ' request as well as being read back.
            Dim results() As Object = Me.Invoke("GetListClaimCOL", New Object() {dbUser, dbPassword, InParam, Dataset, ErrMsg})
            ' The results array holds the return value at index 0, followed only by the ByRef
            ' parameters in declared order: Dataset at 1, ErrMsg at 2. Adding or reordering a
            ' ByRef parameter shifts every later index.
            Dataset = CType(results(1),System.Data.DataSet)
            ' If results(2) holds Nothing, CType yields Nothing, so ErrMsg can be Nothing after
            ' the call. Code that reads its length should test for Nothing first.
            ErrMsg = CType(results(2),String)
            ' A False return is a normal result carrying the server's verdict, while faults and
            ' transport errors throw from Invoke. Every assignment here comes after Invoke
            ' returns. A call that throws therefore leaves the caller's Dataset and ErrMsg
            ' variables exactly as they were.
            Return CType(results(0),Boolean)
        End Function

        '''<remarks/>
        Public Overloads Sub GetListClaimCOLAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal Dataset As System.Data.DataSet, ByVal ErrMsg As String)
            ' This overload passes Nothing as userState. To stop a particular call through
            ' CancelAsync, start it with the overload that takes a userState.
            Me.GetListClaimCOLAsync(dbUser, dbPassword, InParam, Dataset, ErrMsg, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetListClaimCOLAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal Dataset As System.Data.DataSet, ByVal ErrMsg As String, ByVal userState As Object)
            ' The delegate is created on the first async call of this operation and reused
            ' afterwards. Every call of this operation completes through the same handler, and
            ' only userState tells the calls apart.
            If (Me.GetListClaimCOLOperationCompleted Is Nothing) Then
                Me.GetListClaimCOLOperationCompleted = AddressOf Me.OnGetListClaimCOLOperationCompleted
            End If
            ' Dataset and ErrMsg are ByVal here, so they are request values only. Results reach
            ' the caller solely through GetListClaimCOLCompleted.
            Me.InvokeAsync("GetListClaimCOL", New Object() {dbUser, dbPassword, InParam, Dataset, ErrMsg}, Me.GetListClaimCOLOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' SendOrPostCallback passes a single Object, so the handler takes arg As Object and casts
        ''' it. The only reference to this private method is the AddressOf in GetListClaimCOLAsync,
        ''' and InvokeAsync calls that delegate with an InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetListClaimCOLOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the result is dropped without notice, including any
            ' error. The callback runs through the AsyncOperation captured when the call started,
            ' so in Windows Forms a call begun on the UI thread raises this event on that thread.
            If (Not (Me.GetListClaimCOLCompletedEvent) Is Nothing) Then
                ' The cast matches what InvokeAsync posts. Any other argument type would throw
                ' InvalidCastException here, inside the completion callback rather than in the
                ' code that started the call.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged from
                ' InvokeAsync.
                RaiseEvent GetListClaimCOLCompleted(Me, New GetListClaimCOLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetListClaimRepairShop", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetListClaimRepairShop(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef Dataset As System.Data.DataSet, ByRef ErrMsg As String) As Boolean
            ' Same result layout as GetListClaimCOL: Dataset at 1, ErrMsg at 2.
            Dim results() As Object = Me.Invoke("GetListClaimRepairShop", New Object() {dbUser, dbPassword, InParam, Dataset, ErrMsg})
            ' Dataset now refers to the DataSet deserialized from the response. The DataSet the
            ' caller passed in was only serialized into the request and is not filled in place, so
            ' code holding the old reference does not see the server's data.
            Dataset = CType(results(1),System.Data.DataSet)
            ErrMsg = CType(results(2),String)
            Return CType(results(0),Boolean)
        End Function

        '''<remarks/>
        Public Overloads Sub GetListClaimRepairShopAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal Dataset As System.Data.DataSet, ByVal ErrMsg As String)
            ' Forwards to the six-argument overload, which does all the work, with userState set
            ' to Nothing. Both overloads send the same request.
            Me.GetListClaimRepairShopAsync(dbUser, dbPassword, InParam, Dataset, ErrMsg, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetListClaimRepairShopAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal Dataset As System.Data.DataSet, ByVal ErrMsg As String, ByVal userState As Object)
            ' The delegate field belongs to the instance. Two WSIntegration objects therefore each
            ' build their own delegate on their first GetListClaimRepairShopAsync call.
            If (Me.GetListClaimRepairShopOperationCompleted Is Nothing) Then
                Me.GetListClaimRepairShopOperationCompleted = AddressOf Me.OnGetListClaimRepairShopOperationCompleted
            End If
            ' InvokeAsync returns as soon as the request is started. The outcome, success or
            ' failure, is known only when OnGetListClaimRepairShopOperationCompleted runs.
            Me.InvokeAsync("GetListClaimRepairShop", New Object() {dbUser, dbPassword, InParam, Dataset, ErrMsg}, Me.GetListClaimRepairShopOperationCompleted, userState)
        End Sub

        Private Sub OnGetListClaimRepairShopOperationCompleted(ByVal arg As Object)
            ' GetListClaimRepairShopCompletedEvent is the hidden backing field Visual Basic
            ' declares for the event, and it is Nothing while no handler is attached. The test
            ' avoids building event args nobody will read. RaiseEvent alone would also do nothing
            ' in that case.
            If (Not (Me.GetListClaimRepairShopCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The new args object receives the Results array from InvokeAsync. Its Dataset
                ' property reads index 1 and ErrMsg reads index 2, the same layout as the
                ' synchronous GetListClaimRepairShop.
                RaiseEvent GetListClaimRepairShopCompleted(Me, New GetListClaimRepairShopCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetListClaimSupplier", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetListClaimSupplier(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef Dataset As System.Data.DataSet, ByRef ErrMsg As String) As Boolean
            ' Dataset and ErrMsg are both serialized with their current values before being
            ' overwritten. A large DataSet already held by the caller therefore adds to the size
            ' of the request.
            Dim results() As Object = Me.Invoke("GetListClaimSupplier", New Object() {dbUser, dbPassword, InParam, Dataset, ErrMsg})
            ' The DataSet is replaced, not merged. Rows in the caller's old DataSet appear in the
            ' new one only if the server sent them back.
            Dataset = CType(results(1),System.Data.DataSet)
            ErrMsg = CType(results(2),String)
            ' The return value sits at index 0 in every operation of this client, whatever the
            ' number of ByRef parameters.
            Return CType(results(0),Boolean)
        End Function

        '''<remarks/>
        Public Overloads Sub GetListClaimSupplierAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal Dataset As System.Data.DataSet, ByVal ErrMsg As String)
            ' Passes Nothing as userState. Only the six-argument overload reaches InvokeAsync.
            Me.GetListClaimSupplierAsync(dbUser, dbPassword, InParam, Dataset, ErrMsg, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetListClaimSupplierAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal Dataset As System.Data.DataSet, ByVal ErrMsg As String, ByVal userState As Object)
            ' The field is Nothing only before this instance's first GetListClaimSupplierAsync
            ' call. After that the same delegate is passed on every call.
            If (Me.GetListClaimSupplierOperationCompleted Is Nothing) Then
                Me.GetListClaimSupplierOperationCompleted = AddressOf Me.OnGetListClaimSupplierOperationCompleted
            End If
            Me.InvokeAsync("GetListClaimSupplier", New Object() {dbUser, dbPassword, InParam, Dataset, ErrMsg}, Me.GetListClaimSupplierOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs through the AsyncOperation captured when InvokeAsync started. Where the starting
        ''' thread had no SynchronizationContext, the default context posts it to a thread-pool
        ''' thread.
        ''' </summary>
        Private Sub OnGetListClaimSupplierOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetListClaimSupplierCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is passed unchanged, so a handler can match this completion to the
                ' object given to the six-argument GetListClaimSupplierAsync.
                RaiseEvent GetListClaimSupplierCompleted(Me, New GetListClaimSupplierCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetListClaimLocation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetListClaimLocation(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef Dataset As System.Data.DataSet, ByRef ErrMsg As String) As Boolean
            ' Both DataSets and strings here are reference values. Passing Nothing for Dataset is
            ' allowed by the signature and is serialized as the request's Dataset element.
            Dim results() As Object = Me.Invoke("GetListClaimLocation", New Object() {dbUser, dbPassword, InParam, Dataset, ErrMsg})
            Dataset = CType(results(1),System.Data.DataSet)
            ErrMsg = CType(results(2),String)
            ' A True result with ErrMsg holding text, or a False result with Nothing in ErrMsg,
            ' are both possible as far as this method is concerned. It returns exactly what the
            ' server sent.
            Return CType(results(0),Boolean)
        End Function

        '''<remarks/>
        Public Overloads Sub GetListClaimLocationAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal Dataset As System.Data.DataSet, ByVal ErrMsg As String)
            ' Forwards with a Nothing userState. Calls started this way cannot be singled out
            ' later through CancelAsync.
            Me.GetListClaimLocationAsync(dbUser, dbPassword, InParam, Dataset, ErrMsg, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetListClaimLocationAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal Dataset As System.Data.DataSet, ByVal ErrMsg As String, ByVal userState As Object)
            If (Me.GetListClaimLocationOperationCompleted Is Nothing) Then
                ' Binds OnGetListClaimLocationOperationCompleted to this instance. InvokeAsync
                ' posts back through this delegate once the response or error is in.
                Me.GetListClaimLocationOperationCompleted = AddressOf Me.OnGetListClaimLocationOperationCompleted
            End If
            Me.InvokeAsync("GetListClaimLocation", New Object() {dbUser, dbPassword, InParam, Dataset, ErrMsg}, Me.GetListClaimLocationOperationCompleted, userState)
        End Sub

        Private Sub OnGetListClaimLocationOperationCompleted(ByVal arg As Object)
            ' If no handler is attached when the response arrives, the completion is discarded.
            ' Attaching a handler after the call has finished does not replay it.
            If (Not (Me.GetListClaimLocationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled from the base invocation travel into the args. Its
                ' properties consult them before reading the results array.
                RaiseEvent GetListClaimLocationCompleted(Me, New GetListClaimLocationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetListClaimInspector", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetListClaimInspector(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef Dataset As System.Data.DataSet, ByRef ErrMsg As String) As Boolean
            ' The operation name passed to Invoke must match the method carrying the
            ' SoapDocumentMethod attribute. Invoke finds that attribute through the name to build
            ' the request.
            Dim results() As Object = Me.Invoke("GetListClaimInspector", New Object() {dbUser, dbPassword, InParam, Dataset, ErrMsg})
            Dataset = CType(results(1),System.Data.DataSet)
            ErrMsg = CType(results(2),String)
            ' Index 0 is read last. Its order among these reads does not matter, because each read
            ' only indexes the same finished array.
            Return CType(results(0),Boolean)
        End Function

        '''<remarks/>
        Public Overloads Sub GetListClaimInspectorAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal Dataset As System.Data.DataSet, ByVal ErrMsg As String)
            ' Forwards to the overload with userState, passing Nothing.
            Me.GetListClaimInspectorAsync(dbUser, dbPassword, InParam, Dataset, ErrMsg, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetListClaimInspectorAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal Dataset As System.Data.DataSet, ByVal ErrMsg As String, ByVal userState As Object)
            If (Me.GetListClaimInspectorOperationCompleted Is Nothing) Then
                Me.GetListClaimInspectorOperationCompleted = AddressOf Me.OnGetListClaimInspectorOperationCompleted
            End If
            ' The request sends the ByVal Dataset and ErrMsg, and the response reaches the caller
            ' only through GetListClaimInspectorCompleted.
            Me.InvokeAsync("GetListClaimInspector", New Object() {dbUser, dbPassword, InParam, Dataset, ErrMsg}, Me.GetListClaimInspectorOperationCompleted, userState)
        End Sub

        Private Sub OnGetListClaimInspectorOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetListClaimInspectorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds GetListClaimInspectorCompletedEventArgs, whose three properties read
                ' indexes 0, 1 and 2.
                RaiseEvent GetListClaimInspectorCompleted(Me, New GetListClaimInspectorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetClaimDataSetFormat", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetClaimDataSetFormat(ByVal dbUser As String, ByVal dbPassword As String, ByRef DataHeader As System.Data.DataSet, ByRef DataDetailJob As System.Data.DataSet, ByRef DataDetailPart As System.Data.DataSet, ByRef ErrMsg As String) As Boolean
            ' All three DataSets are ByRef, so whatever the caller holds in them is serialized
            ' into the request before the server's versions replace them.
            Dim results() As Object = Me.Invoke("GetClaimDataSetFormat", New Object() {dbUser, dbPassword, DataHeader, DataDetailJob, DataDetailPart, ErrMsg})
            ' With four ByRef parameters the indexes run from 1 to 4: DataHeader, DataDetailJob,
            ' DataDetailPart, then ErrMsg.
            DataHeader = CType(results(1),System.Data.DataSet)
            ' Each DataSet slot is assigned on its own. A slot holding Nothing leaves only that
            ' argument Nothing, without affecting the other two.
            DataDetailJob = CType(results(2),System.Data.DataSet)
            DataDetailPart = CType(results(3),System.Data.DataSet)
            ' ErrMsg is last at index 4. These statements read fixed indexes, so their order among
            ' themselves does not change the outcome.
            ErrMsg = CType(results(4),String)
            ' GetClaimDataSetFormat takes no InParam. The only inputs besides the login pair are
            ' the three DataSets and ErrMsg, and all four come back replaced.
            Return CType(results(0),Boolean)
        End Function

        '''<remarks/>
        Public Overloads Sub GetClaimDataSetFormatAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal DataHeader As System.Data.DataSet, ByVal DataDetailJob As System.Data.DataSet, ByVal DataDetailPart As System.Data.DataSet, ByVal ErrMsg As String)
            ' Forwards with a Nothing userState to the overload that starts the call.
            Me.GetClaimDataSetFormatAsync(dbUser, dbPassword, DataHeader, DataDetailJob, DataDetailPart, ErrMsg, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetClaimDataSetFormatAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal DataHeader As System.Data.DataSet, ByVal DataDetailJob As System.Data.DataSet, ByVal DataDetailPart As System.Data.DataSet, ByVal ErrMsg As String, ByVal userState As Object)
            ' The delegate is created on this operation's first async call.
            If (Me.GetClaimDataSetFormatOperationCompleted Is Nothing) Then
                Me.GetClaimDataSetFormatOperationCompleted = AddressOf Me.OnGetClaimDataSetFormatOperationCompleted
            End If
            ' The three DataSets are only sent from this overload. The formats the server returns
            ' arrive through GetClaimDataSetFormatCompleted, not through these arguments.
            Me.InvokeAsync("GetClaimDataSetFormat", New Object() {dbUser, dbPassword, DataHeader, DataDetailJob, DataDetailPart, ErrMsg}, Me.GetClaimDataSetFormatOperationCompleted, userState)
        End Sub

        Private Sub OnGetClaimDataSetFormatOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetClaimDataSetFormatCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args built here expose five properties over indexes 0 to 4, matching the
                ' synchronous method: Result, DataHeader, DataDetailJob, DataDetailPart, ErrMsg.
                RaiseEvent GetClaimDataSetFormatCompleted(Me, New GetClaimDataSetFormatCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ValidateClaimData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidateClaimData(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef OutParam() As Object, ByRef ErrMsg As String) As Boolean
            ' OutParam is sent as it stands and then replaced by a new array from the response.
            ' The caller's original array is not filled in place.
            Dim results() As Object = Me.Invoke("ValidateClaimData", New Object() {dbUser, dbPassword, InParam, OutParam, ErrMsg})
            ' The returned array may contain Object arrays as elements, as the class-level
            ' XmlInclude allows. Callers should check an element's type before casting it.
            OutParam = CType(results(1),Object())
            ErrMsg = CType(results(2),String)
            ' The Boolean is read after OutParam and ErrMsg are set. A caller therefore receives
            ' all three together or, when Invoke throws, none of them.
            Return CType(results(0),Boolean)
        End Function

        '''<remarks/>
        Public Overloads Sub ValidateClaimDataAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal OutParam() As Object, ByVal ErrMsg As String)
            ' Forwards with a Nothing userState.
            Me.ValidateClaimDataAsync(dbUser, dbPassword, InParam, OutParam, ErrMsg, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub ValidateClaimDataAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal OutParam() As Object, ByVal ErrMsg As String, ByVal userState As Object)
            ' Creates the delegate on this operation's first async call.
            If (Me.ValidateClaimDataOperationCompleted Is Nothing) Then
                Me.ValidateClaimDataOperationCompleted = AddressOf Me.OnValidateClaimDataOperationCompleted
            End If
            ' OutParam is sent with its current contents, and the server's reply reaches only
            ' ValidateClaimDataCompleted.
            Me.InvokeAsync("ValidateClaimData", New Object() {dbUser, dbPassword, InParam, OutParam, ErrMsg}, Me.ValidateClaimDataOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' This handler runs once for each completed ValidateClaimDataAsync call, whether the call
        ''' succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnValidateClaimDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.ValidateClaimDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds ValidateClaimDataCompletedEventArgs, which reads OutParam at index 1 and
                ' ErrMsg at index 2.
                RaiseEvent ValidateClaimDataCompleted(Me, New ValidateClaimDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateClaimData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateClaimData(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef OutParam() As Object, ByVal DataHeader As System.Data.DataSet, ByVal DataDetailJob As System.Data.DataSet, ByVal DataDetailPart As System.Data.DataSet, ByRef ErrMsg As String) As Boolean
            ' DataHeader, DataDetailJob and DataDetailPart are ByVal, so they travel only to the
            ' server. Only OutParam and ErrMsg are ByRef and come back.
            Dim results() As Object = Me.Invoke("UpdateClaimData", New Object() {dbUser, dbPassword, InParam, OutParam, DataHeader, DataDetailJob, DataDetailPart, ErrMsg})
            ' Because the three DataSets are not returned, OutParam sits at index 1 and ErrMsg at
            ' 2, even though eight values were sent.
            OutParam = CType(results(1),Object())
            ' ErrMsg was the eighth value sent but is read from index 2. Only ByRef positions take
            ' slots in the results array, so the three ByVal DataSets add none.
            ErrMsg = CType(results(2),String)
            ' The Boolean at index 0 is the only part of the result that does not depend on the
            ' ByRef layout.
            Return CType(results(0),Boolean)
        End Function

        '''<remarks/>
        Public Overloads Sub UpdateClaimDataAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal OutParam() As Object, ByVal DataHeader As System.Data.DataSet, ByVal DataDetailJob As System.Data.DataSet, ByVal DataDetailPart As System.Data.DataSet, ByVal ErrMsg As String)
            ' Forwards all seven request values with a Nothing userState.
            Me.UpdateClaimDataAsync(dbUser, dbPassword, InParam, OutParam, DataHeader, DataDetailJob, DataDetailPart, ErrMsg, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub UpdateClaimDataAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal OutParam() As Object, ByVal DataHeader As System.Data.DataSet, ByVal DataDetailJob As System.Data.DataSet, ByVal DataDetailPart As System.Data.DataSet, ByVal ErrMsg As String, ByVal userState As Object)
            ' Creates the delegate on this operation's first async call.
            If (Me.UpdateClaimDataOperationCompleted Is Nothing) Then
                Me.UpdateClaimDataOperationCompleted = AddressOf Me.OnUpdateClaimDataOperationCompleted
            End If
            ' The three DataSets are sent and not returned, just as in the synchronous call.
            Me.InvokeAsync("UpdateClaimData", New Object() {dbUser, dbPassword, InParam, OutParam, DataHeader, DataDetailJob, DataDetailPart, ErrMsg}, Me.UpdateClaimDataOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs for an UpdateClaimDataAsync call. None of the
        ''' DataSets sent with that call are part of it.
        ''' </summary>
        Private Sub OnUpdateClaimDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateClaimDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds UpdateClaimDataCompletedEventArgs, whose layout matches the synchronous
                ' UpdateClaimData: OutParam at 1, ErrMsg at 2.
                RaiseEvent UpdateClaimDataCompleted(Me, New UpdateClaimDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetClaimCNO", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetClaimCNO(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef OutParam() As Object, ByRef ErrMsg As String) As Boolean
            ' Same result layout as ValidateClaimData: OutParam at 1, ErrMsg at 2.
            Dim results() As Object = Me.Invoke("GetClaimCNO", New Object() {dbUser, dbPassword, InParam, OutParam, ErrMsg})
            ' OutParam is replaced by the array from the response. Any elements the caller placed
            ' in the old array are not carried over unless the server sent them back.
            OutParam = CType(results(1),Object())
            ErrMsg = CType(results(2),String)
            ' The Boolean result comes from index 0, as for every operation here.
            Return CType(results(0),Boolean)
        End Function

        '''<remarks/>
        Public Overloads Sub GetClaimCNOAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal OutParam() As Object, ByVal ErrMsg As String)
            ' Forwards with a Nothing userState.
            Me.GetClaimCNOAsync(dbUser, dbPassword, InParam, OutParam, ErrMsg, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetClaimCNOAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal OutParam() As Object, ByVal ErrMsg As String, ByVal userState As Object)
            If (Me.GetClaimCNOOperationCompleted Is Nothing) Then
                ' Binds OnGetClaimCNOOperationCompleted to this instance for every later
                ' GetClaimCNOAsync call.
                Me.GetClaimCNOOperationCompleted = AddressOf Me.OnGetClaimCNOOperationCompleted
            End If
            ' InvokeAsync serializes OutParam and ErrMsg as request values. They are ByVal here,
            ' so the caller's variables stay untouched.
            Me.InvokeAsync("GetClaimCNO", New Object() {dbUser, dbPassword, InParam, OutParam, ErrMsg}, Me.GetClaimCNOOperationCompleted, userState)
        End Sub

        Private Sub OnGetClaimCNOOperationCompleted(ByVal arg As Object)
            ' Skips building args when GetClaimCNOCompleted has no handler attached.
            If (Not (Me.GetClaimCNOCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetClaimCNOCompletedEventArgs reads OutParam at 1 and ErrMsg at 2, as the
                ' synchronous method does.
                RaiseEvent GetClaimCNOCompleted(Me, New GetClaimCNOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DropDeductible", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DropDeductible(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef ErrMsg As String) As Boolean
            ' Only ErrMsg is ByRef here, so the response holds just two values.
            Dim results() As Object = Me.Invoke("DropDeductible", New Object() {dbUser, dbPassword, InParam, ErrMsg})
            ' With no other ByRef parameter, ErrMsg is at index 1, not 2 as in the other
            ' operations.
            ErrMsg = CType(results(1),String)
            ' No DataSet or OutParam comes back, so the Boolean and ErrMsg are the whole result of
            ' this operation.
            Return CType(results(0),Boolean)
        End Function

        '''<remarks/>
        Public Overloads Sub DropDeductibleAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal ErrMsg As String)
            ' Forwards with a Nothing userState.
            Me.DropDeductibleAsync(dbUser, dbPassword, InParam, ErrMsg, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub DropDeductibleAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal ErrMsg As String, ByVal userState As Object)
            ' Creates the delegate on this operation's first async call.
            If (Me.DropDeductibleOperationCompleted Is Nothing) Then
                Me.DropDeductibleOperationCompleted = AddressOf Me.OnDropDeductibleOperationCompleted
            End If
            ' Only four values are sent: the login pair, InParam and ErrMsg.
            Me.InvokeAsync("DropDeductible", New Object() {dbUser, dbPassword, InParam, ErrMsg}, Me.DropDeductibleOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs on completion of a DropDeductibleAsync call. Results hold just two slots.
        ''' </summary>
        Private Sub OnDropDeductibleOperationCompleted(ByVal arg As Object)
            If (Not (Me.DropDeductibleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' DropDeductibleCompletedEventArgs has no data property, only Result and ErrMsg,
                ' reading indexes 0 and 1.
                RaiseEvent DropDeductibleCompleted(Me, New DropDeductibleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetListDeductible", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetListDeductible(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef Dataset As System.Data.DataSet, ByRef ErrMsg As String) As Boolean
            ' Same result layout as GetListClaimCOL: Dataset at 1, ErrMsg at 2.
            Dim results() As Object = Me.Invoke("GetListDeductible", New Object() {dbUser, dbPassword, InParam, Dataset, ErrMsg})
            ' Same layout as GetListClaimCOL: Dataset at 1.
            Dataset = CType(results(1),System.Data.DataSet)
            ErrMsg = CType(results(2),String)
            ' Index 0 always holds the return value, regardless of how many ByRef parameters
            ' follow.
            Return CType(results(0),Boolean)
        End Function

        '''<remarks/>
        Public Overloads Sub GetListDeductibleAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal Dataset As System.Data.DataSet, ByVal ErrMsg As String)
            ' Forwards with a Nothing userState.
            Me.GetListDeductibleAsync(dbUser, dbPassword, InParam, Dataset, ErrMsg, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetListDeductibleAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal Dataset As System.Data.DataSet, ByVal ErrMsg As String, ByVal userState As Object)
            If (Me.GetListDeductibleOperationCompleted Is Nothing) Then
                ' Binds OnGetListDeductibleOperationCompleted to this instance.
                Me.GetListDeductibleOperationCompleted = AddressOf Me.OnGetListDeductibleOperationCompleted
            End If
            ' The request carries the ByVal Dataset and ErrMsg, and the reply arrives only through
            ' GetListDeductibleCompleted.
            Me.InvokeAsync("GetListDeductible", New Object() {dbUser, dbPassword, InParam, Dataset, ErrMsg}, Me.GetListDeductibleOperationCompleted, userState)
        End Sub

        Private Sub OnGetListDeductibleOperationCompleted(ByVal arg As Object)
            ' Skips building args when GetListDeductibleCompleted has no handler.
            If (Not (Me.GetListDeductibleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetListDeductibleCompletedEventArgs uses Dataset at 1 and ErrMsg at 2.
                RaiseEvent GetListDeductibleCompleted(Me, New GetListDeductibleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAssetDataSetFormat", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAssetDataSetFormat(ByVal dbUser As String, ByVal dbPassword As String, ByRef DataSet As System.Data.DataSet, ByRef ErrMsg As String) As Boolean
            ' This parameter is named DataSet, while the list operations use Dataset. In wrapped
            ' literal style that name is the XML element name, and XML names are case sensitive,
            ' so the two spellings are not interchangeable.
            Dim results() As Object = Me.Invoke("GetAssetDataSetFormat", New Object() {dbUser, dbPassword, DataSet, ErrMsg})
            ' The parameter DataSet has the same name as System.Data.DataSet, and Visual Basic
            ' names are not case sensitive. Inside this method the bare name DataSet means the
            ' parameter, which is why the type must be written fully qualified here.
            DataSet = CType(results(1),System.Data.DataSet)
            ErrMsg = CType(results(2),String)
            ' GetAssetDataSetFormat takes no InParam. The DataSet sent in is the only input
            ' besides the login pair and ErrMsg.
            Return CType(results(0),Boolean)
        End Function

        '''<remarks/>
        Public Overloads Sub GetAssetDataSetFormatAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal DataSet As System.Data.DataSet, ByVal ErrMsg As String)
            ' Forwards with a Nothing userState.
            Me.GetAssetDataSetFormatAsync(dbUser, dbPassword, DataSet, ErrMsg, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetAssetDataSetFormatAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal DataSet As System.Data.DataSet, ByVal ErrMsg As String, ByVal userState As Object)
            ' Creates the delegate on this operation's first async call.
            If (Me.GetAssetDataSetFormatOperationCompleted Is Nothing) Then
                Me.GetAssetDataSetFormatOperationCompleted = AddressOf Me.OnGetAssetDataSetFormatOperationCompleted
            End If
            ' The DataSet is ByVal here, so it is a request value only, and the server's DataSet
            ' reaches GetAssetDataSetFormatCompleted.
            Me.InvokeAsync("GetAssetDataSetFormat", New Object() {dbUser, dbPassword, DataSet, ErrMsg}, Me.GetAssetDataSetFormatOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs once for each completed GetAssetDataSetFormatAsync call.
        ''' </summary>
        Private Sub OnGetAssetDataSetFormatOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAssetDataSetFormatCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetAssetDataSetFormatCompletedEventArgs exposes the returned DataSet at index 1
                ' under the property name DataSet.
                RaiseEvent GetAssetDataSetFormatCompleted(Me, New GetAssetDataSetFormatCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateAssetData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateAssetData(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef OutParam() As Object, ByVal DataSet As System.Data.DataSet, ByRef ErrMsg As String) As Boolean
            ' The DataSet is ByVal and is only sent. OutParam returns at index 1 and ErrMsg at
            ' index 2.
            Dim results() As Object = Me.Invoke("UpdateAssetData", New Object() {dbUser, dbPassword, InParam, OutParam, DataSet, ErrMsg})
            ' OutParam is read from index 1. The DataSet sent as the fifth value is ByVal, so it
            ' takes no slot in the results.
            OutParam = CType(results(1),Object())
            ErrMsg = CType(results(2),String)
            ' The Boolean at index 0 is the server's outcome for the asset update.
            Return CType(results(0),Boolean)
        End Function

        '''<remarks/>
        Public Overloads Sub UpdateAssetDataAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal OutParam() As Object, ByVal DataSet As System.Data.DataSet, ByVal ErrMsg As String)
            ' Forwards with a Nothing userState.
            Me.UpdateAssetDataAsync(dbUser, dbPassword, InParam, OutParam, DataSet, ErrMsg, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub UpdateAssetDataAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal OutParam() As Object, ByVal DataSet As System.Data.DataSet, ByVal ErrMsg As String, ByVal userState As Object)
            ' Creates the delegate on this operation's first async call.
            If (Me.UpdateAssetDataOperationCompleted Is Nothing) Then
                Me.UpdateAssetDataOperationCompleted = AddressOf Me.OnUpdateAssetDataOperationCompleted
            End If
            ' Six request values are sent, the same set and order as the synchronous call.
            Me.InvokeAsync("UpdateAssetData", New Object() {dbUser, dbPassword, InParam, OutParam, DataSet, ErrMsg}, Me.UpdateAssetDataOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs once for each completed UpdateAssetDataAsync call.
        ''' </summary>
        Private Sub OnUpdateAssetDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateAssetDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UpdateAssetDataCompletedEventArgs reads OutParam at 1 and ErrMsg at 2.
                RaiseEvent UpdateAssetDataCompleted(Me, New UpdateAssetDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RegisterAssetData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegisterAssetData(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByRef OutParam() As Object, ByRef ErrMsg As String) As Boolean
            ' Same result layout as ValidateClaimData: OutParam at 1, ErrMsg at 2.
            Dim results() As Object = Me.Invoke("RegisterAssetData", New Object() {dbUser, dbPassword, InParam, OutParam, ErrMsg})
            ' Same layout as ValidateClaimData: OutParam is replaced, not filled in place.
            OutParam = CType(results(1),Object())
            ErrMsg = CType(results(2),String)
            ' Returns the Boolean from index 0.
            Return CType(results(0),Boolean)
        End Function

        '''<remarks/>
        Public Overloads Sub RegisterAssetDataAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal OutParam() As Object, ByVal ErrMsg As String)
            ' Forwards with a Nothing userState.
            Me.RegisterAssetDataAsync(dbUser, dbPassword, InParam, OutParam, ErrMsg, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub RegisterAssetDataAsync(ByVal dbUser As String, ByVal dbPassword As String, ByVal InParam() As Object, ByVal OutParam() As Object, ByVal ErrMsg As String, ByVal userState As Object)
            If (Me.RegisterAssetDataOperationCompleted Is Nothing) Then
                ' Binds OnRegisterAssetDataOperationCompleted to this instance for all later
                ' RegisterAssetDataAsync calls.
                Me.RegisterAssetDataOperationCompleted = AddressOf Me.OnRegisterAssetDataOperationCompleted
            End If
            ' OutParam and ErrMsg are sent as request values only.
            Me.InvokeAsync("RegisterAssetData", New Object() {dbUser, dbPassword, InParam, OutParam, ErrMsg}, Me.RegisterAssetDataOperationCompleted, userState)
        End Sub

        Private Sub OnRegisterAssetDataOperationCompleted(ByVal arg As Object)
            ' Skips building args when RegisterAssetDataCompleted has no handler.
            If (Not (Me.RegisterAssetDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' RegisterAssetDataCompletedEventArgs reads OutParam at 1 and ErrMsg at 2.
                RaiseEvent RegisterAssetDataCompleted(Me, New RegisterAssetDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Delegates to the base class. userState must be the same object that was passed to
            ' the Async overload whose call is to be stopped.
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Returns True only for an absolute URI whose host is localhost, in any letter case, and
        ''' whose port is 1024 or more. The constructor calls it once, and the Url setter calls it
        ''' twice, for the old and the new address.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal serviceUrl As String) As Boolean
            ' Nothing and the empty string are treated as not local and return before a Uri is
            ' built.
            If ((serviceUrl Is Nothing) _
                        OrElse (serviceUrl Is String.Empty)) Then
                ' Returning False here means a missing address is never treated as local, so it
                ' cannot turn on default credentials.
                Return false
            End If
            ' Any other value must be an absolute URI. A relative or malformed address throws
            ' UriFormatException here, which surfaces from the constructor or from the Url setter.
            Dim wsUri As System.Uri = New System.Uri(serviceUrl)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' OrdinalIgnoreCase makes LOCALHOST, localhost and localHost match alike.
                Return true
            End If
            Return false
        End Function
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub GetListClaimCOLCompletedEventHandler(ByVal sender As Object, ByVal e As GetListClaimCOLCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetListClaimCOLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the reference passed to the constructor, which is the Results array from
        ''' InvokeCompletedEventArgs. Every property of this object reads that same array.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend limits creation to this assembly. In this file the only caller is
        ''' OnGetListClaimCOLOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' AsyncCompletedEventArgs keeps exception, cancelled and userState as Error, Cancelled
            ' and UserState. RaiseExceptionIfNecessary consults the first two.
            MyBase.New(exception, cancelled, userState)
            ' Me.results is the field. Inside the constructor the bare name results means the
            ' parameter, which hides the field.
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' RaiseExceptionIfNecessary throws before the array is touched. It throws a
                ' TargetInvocationException wrapping Error if the call failed, or otherwise an
                ' InvalidOperationException if it was cancelled. A handler should check Error and
                ' Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' Index 0 is the server's Boolean, the same value the synchronous GetListClaimCOL
                ' returns.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property Dataset() As System.Data.DataSet
            Get
                ' Every property guards itself separately. Reading ErrMsg to explain a failure
                ' also throws when Error is set, and the failure is then described by Error, not
                ' ErrMsg.
                Me.RaiseExceptionIfNecessary
                ' Index 1 is the Dataset, the first ByRef parameter of GetListClaimCOL.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property ErrMsg() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 2 is ErrMsg, the last ByRef parameter.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub GetListClaimRepairShopCompletedEventHandler(ByVal sender As Object, ByVal e As GetListClaimRepairShopCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetListClaimRepairShopCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Same role as in GetListClaimCOLCompletedEventArgs: the shared Results array, read by
        ''' index.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Created only by OnGetListClaimRepairShopOperationCompleted in this file.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Error is checked before Cancelled, so a call that both failed and was cancelled
                ' surfaces as the TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property Dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the DataSet deserialized from the response at index 1.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property ErrMsg() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns ErrMsg from index 2. It can be Nothing if that slot holds Nothing.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub GetListClaimSupplierCompletedEventHandler(ByVal sender As Object, ByVal e As GetListClaimSupplierCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetListClaimSupplierCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Stores the Results array for the GetListClaimSupplier completion.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Called only from OnGetListClaimSupplierOperationCompleted in this file.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws instead of returning when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property Dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 1 holds the Dataset.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property ErrMsg() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 2 holds ErrMsg.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub GetListClaimLocationCompletedEventHandler(ByVal sender As Object, ByVal e As GetListClaimLocationCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetListClaimLocationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Stores the Results array for the GetListClaimLocation completion.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Called only from OnGetListClaimLocationOperationCompleted in this file.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws for a failed or cancelled call before reading index 0.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property Dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 1 holds the Dataset.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property ErrMsg() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 2 holds ErrMsg.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub GetListClaimInspectorCompletedEventHandler(ByVal sender As Object, ByVal e As GetListClaimInspectorCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetListClaimInspectorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Stores the Results array for the GetListClaimInspector completion.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Called only from OnGetListClaimInspectorOperationCompleted in this file.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws for a failed or cancelled call before reading index 0.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property Dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 1 holds the Dataset.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property ErrMsg() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 2 holds ErrMsg.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub GetClaimDataSetFormatCompletedEventHandler(ByVal sender As Object, ByVal e As GetClaimDataSetFormatCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetClaimDataSetFormatCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' This array has five slots, unlike the three of the list operations.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Called only from OnGetClaimDataSetFormatOperationCompleted in this file.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Each of the five properties runs this check, so any of them throws after a
                ' failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property DataHeader() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' DataHeader is index 1, the first ByRef DataSet of GetClaimDataSetFormat.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property DataDetailJob() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' DataDetailJob is index 2.
                Return CType(Me.results(2),System.Data.DataSet)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property DataDetailPart() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' DataDetailPart is index 3.
                Return CType(Me.results(3),System.Data.DataSet)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property ErrMsg() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' ErrMsg is at index 4 here, not 2 as in the list operations.
                Return CType(Me.results(4),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub ValidateClaimDataCompletedEventHandler(ByVal sender As Object, ByVal e As ValidateClaimDataCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ValidateClaimDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Stores the Results array for the ValidateClaimData completion.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Called only from OnValidateClaimDataOperationCompleted in this file.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 0 holds the server's Boolean outcome.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property OutParam() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 1 is cast to an Object array. Its elements may themselves be Object
                ' arrays.
                Return CType(Me.results(1),Object())
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property ErrMsg() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 2 holds ErrMsg.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub UpdateClaimDataCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateClaimDataCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateClaimDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds three slots, though the request that produced them carried eight values.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Called only from OnUpdateClaimDataOperationCompleted in this file.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 0 holds the server's Boolean outcome.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property OutParam() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' OutParam at index 1. None of the DataSets sent with the call come back here.
                Return CType(Me.results(1),Object())
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property ErrMsg() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 2 holds ErrMsg.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub GetClaimCNOCompletedEventHandler(ByVal sender As Object, ByVal e As GetClaimCNOCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetClaimCNOCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Stores the Results array for the GetClaimCNO completion.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Called only from OnGetClaimCNOOperationCompleted in this file.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Throws for a failed or cancelled call before reading index 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property OutParam() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 1 is OutParam, the array that replaces the one the caller sent.
                Return CType(Me.results(1),Object())
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property ErrMsg() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 2 holds ErrMsg.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub DropDeductibleCompletedEventHandler(ByVal sender As Object, ByVal e As DropDeductibleCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DropDeductibleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds only two slots, the Boolean and ErrMsg.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Called only from OnDropDeductibleOperationCompleted in this file.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 0 is the whole outcome apart from ErrMsg, since this operation returns no
                ' data.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property ErrMsg() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' ErrMsg is at index 1 here. Reading index 2 would run past the two-slot array.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub GetListDeductibleCompletedEventHandler(ByVal sender As Object, ByVal e As GetListDeductibleCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetListDeductibleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Stores the Results array for the GetListDeductible completion.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Called only from OnGetListDeductibleOperationCompleted in this file.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Throws for a failed or cancelled call before reading index 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property Dataset() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 1 holds the Dataset.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property ErrMsg() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 2 holds ErrMsg.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub GetAssetDataSetFormatCompletedEventHandler(ByVal sender As Object, ByVal e As GetAssetDataSetFormatCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetAssetDataSetFormatCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Stores the Results array for the GetAssetDataSetFormat completion.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Called only from OnGetAssetDataSetFormatOperationCompleted in this file.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Throws for a failed or cancelled call before reading index 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property DataSet() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' The property named DataSet returns index 1. Inside this class the type is
                ' written fully qualified because the property shares its name.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property ErrMsg() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 2 holds ErrMsg.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub UpdateAssetDataCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateAssetDataCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateAssetDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Stores the Results array for the UpdateAssetData completion.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Called only from OnUpdateAssetDataOperationCompleted in this file.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 0 holds the server's Boolean outcome.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property OutParam() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' OutParam at index 1. The DataSet sent with the call is not returned.
                Return CType(Me.results(1),Object())
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property ErrMsg() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 2 holds ErrMsg.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub RegisterAssetDataCompletedEventHandler(ByVal sender As Object, ByVal e As RegisterAssetDataCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RegisterAssetDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Stores the Results array for the RegisterAssetData completion.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Called only from OnRegisterAssetDataOperationCompleted in this file.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Throws for a failed or cancelled call before reading index 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property OutParam() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 1 holds OutParam.
                Return CType(Me.results(1),Object())
            End Get
        End Property

        '''<remarks/>
        Public ReadOnly Property ErrMsg() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 2 holds ErrMsg, the last slot of this three-slot array.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class

End Namespace
