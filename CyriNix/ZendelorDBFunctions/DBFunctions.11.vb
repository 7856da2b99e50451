' Acts as a SOAP client for a remote web service by extending SoapHttpClientProtocol, with each
' remote operation exposed as ordinary Visual Basic methods. Most operations have three parts. A
' blocking method packs its arguments into an object array and hands them to Invoke. A pair of
' Async overloads hands the same array to InvokeAsync. A private handler turns the raw
' InvokeCompletedEventArgs into that operation's Completed event. On first use, each Async starter
' stores a delegate to its handler in a per-operation field, and every later call on the same
' instance reuses that delegate.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ZendelorDBFunctions
    
    Partial Public Class DBFunctions
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Runs once per finished ExecuteNonQuerySharedDB async call and receives the
        ''' InvokeCompletedEventArgs that InvokeAsync passes as a plain Object. It rewraps Results,
        ''' Error, Cancelled and UserState into the operation's own event args type so subscribers
        ''' get a typed result.
        ''' </summary>
        Private Sub OnExecuteNonQuerySharedDBOperationCompleted(ByVal arg As Object)
            ' ExecuteNonQuerySharedDBCompletedEvent is the backing delegate field that Visual
            ' Basic creates for the event. When no handler is attached it is Nothing, so the cast
            ' and the allocation below are skipped and the outcome of the call is dropped without
            ' notice.
            If (Not (Me.ExecuteNonQuerySharedDBCompletedEvent) Is Nothing) Then
                ' The cast holds for calls started through InvokeAsync, because that is the
                ' argument type it hands to its callback. Calling this handler directly with any
                ' other object would throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded rather than thrown, so a failed or cancelled
                ' remote call reaches subscribers only through these event args and never as an
                ' exception on this thread.
                RaiseEvent ExecuteNonQuerySharedDBCompleted(Me, New ExecuteNonQuerySharedDBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ChargeCCManualStr", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChargeCCManualStr(ByVal Token As String, ByVal Acct As String, ByVal CardName As String, ByVal Amount As String, ByVal EMail As String, ByVal Testing As String) As String
            ' Invoke finds the SOAP metadata for the call by this method-name string, so the
            ' string must match the method's own name exactly. The object array is matched to the
            ' parameters by position, so its order must follow the signature. For example,
            ' ChargeCCManualStr(t, a, n, "10.00", e, x) sends six elements in that order, with
            ' Amount as text. The call blocks until the reply arrives, and a SOAP fault or
            ' transport error surfaces here as an exception.
            Dim results() As Object = Me.Invoke("ChargeCCManualStr", New Object() {Token, Acct, CardName, Amount, EMail, Testing})
            ' Invoke returns the return value first, followed by any out or ref values. With none
            ' declared, index 0 is the only element. If that element is Nothing, CType to String
            ' yields Nothing instead of throwing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ChargeCCManualStrAsync(ByVal Token As String, ByVal Acct As String, ByVal CardName As String, ByVal Amount As String, ByVal EMail As String, ByVal Testing As String)
            ' Starts the call with no user state, so the completion event carries Nothing in
            ' UserState and this call cannot be picked out later by passing a state object to
            ' CancelAsync.
            Me.ChargeCCManualStrAsync(Token, Acct, CardName, Amount, EMail, Testing, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ChargeCCManualStrAsync(ByVal Token As String, ByVal Acct As String, ByVal CardName As String, ByVal Amount As String, ByVal EMail As String, ByVal Testing As String, ByVal userState As Object)
            ' The callback field is filled only on first use and then reused, so every async
            ' ChargeCCManualStr call on this instance shares one delegate pointing at the handler
            ' below.
            If (Me.ChargeCCManualStrOperationCompleted Is Nothing) Then
                Me.ChargeCCManualStrOperationCompleted = AddressOf Me.OnChargeCCManualStrOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply or an error arrives, the stored callback
            ' runs on the synchronization context captured when the call began, if there was one.
            ' userState travels through unchanged and appears again as UserState on the event
            ' args.
            Me.InvokeAsync("ChargeCCManualStr", New Object() {Token, Acct, CardName, Amount, EMail, Testing}, Me.ChargeCCManualStrOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for ChargeCCManualStrAsync: it converts the generic completion data into
        ''' ChargeCCManualStrCompletedEventArgs and raises ChargeCCManualStrCompleted.
        ''' </summary>
        Private Sub OnChargeCCManualStrOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler has subscribed, so starting the async call without
            ' subscribing first discards its string reply.
            If (Not (Me.ChargeCCManualStrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is passed on, mirroring how the blocking form reads
                ' element 0. Reading the string is left to the event args object.
                RaiseEvent ChargeCCManualStrCompleted(Me, New ChargeCCManualStrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ChargeECheckManualStr", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChargeECheckManualStr(ByVal Token As String, ByVal Acct As String, ByVal CardName As String, ByVal Amount As String, ByVal EMail As String, ByVal Testing As String) As String
            ' Same argument list and name-matching rule as ChargeCCManualStr, but for the
            ' ChargeECheckManualStr operation with its own SOAP action. In a wrapped literal call
            ' the parameter names, such as CardName, become the request element names, so renaming
            ' a parameter changes the message sent.
            Dim results() As Object = Me.Invoke("ChargeECheckManualStr", New Object() {Token, Acct, CardName, Amount, EMail, Testing})
            ' Only element 0 is read, and the reply is taken as a single string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ChargeECheckManualStrAsync(ByVal Token As String, ByVal Acct As String, ByVal CardName As String, ByVal Amount As String, ByVal EMail As String, ByVal Testing As String)
            ' Forwards to the full overload with userState Nothing, so the completion event cannot
            ' tell concurrent calls of this kind apart.
            Me.ChargeECheckManualStrAsync(Token, Acct, CardName, Amount, EMail, Testing, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ChargeECheckManualStrAsync(ByVal Token As String, ByVal Acct As String, ByVal CardName As String, ByVal Amount As String, ByVal EMail As String, ByVal Testing As String, ByVal userState As Object)
            ' One-time setup of the ChargeECheckManualStr callback, following the card charge
            ' path. If this field is set back to Nothing, the next call simply creates the
            ' delegate again.
            If (Me.ChargeECheckManualStrOperationCompleted Is Nothing) Then
                Me.ChargeECheckManualStrOperationCompleted = AddressOf Me.OnChargeECheckManualStrOperationCompleted
            End If
            ' The argument array is built exactly as in the blocking form, so both paths send the
            ' same request for the same inputs.
            Me.InvokeAsync("ChargeECheckManualStr", New Object() {Token, Acct, CardName, Amount, EMail, Testing}, Me.ChargeECheckManualStrOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ChargeECheckManualStrCompleted with typed args once the async reply or error is
        ''' in.
        ''' </summary>
        Private Sub OnChargeECheckManualStrOperationCompleted(ByVal arg As Object)
            ' Testing the backing event field first avoids building event args that no subscriber
            ' would receive.
            If (Not (Me.ChargeECheckManualStrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ChargeECheckManualStrCompleted(Me, New ChargeECheckManualStrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/DisconnectApp", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DisconnectApp(ByVal Token As String, ByVal MacAddress As String, ByVal UserID As String, ByVal Application As String)
            ' The remote operation returns no value, so the array Invoke gives back is ignored.
            ' Finishing without an exception is the only sign of success.
            Me.Invoke("DisconnectApp", New Object() {Token, MacAddress, UserID, Application})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DisconnectAppAsync(ByVal Token As String, ByVal MacAddress As String, ByVal UserID As String, ByVal Application As String)
            ' Starts DisconnectApp asynchronously with no user state attached.
            Me.DisconnectAppAsync(Token, MacAddress, UserID, Application, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DisconnectAppAsync(ByVal Token As String, ByVal MacAddress As String, ByVal UserID As String, ByVal Application As String, ByVal userState As Object)
            ' Stores the DisconnectApp callback once per instance, and later calls reuse it.
            If (Me.DisconnectAppOperationCompleted Is Nothing) Then
                Me.DisconnectAppOperationCompleted = AddressOf Me.OnDisconnectAppOperationCompleted
            End If
            ' Sends the same four values as the blocking form, in the order Token, MacAddress,
            ' UserID, Application.
            Me.InvokeAsync("DisconnectApp", New Object() {Token, MacAddress, UserID, Application}, Me.DisconnectAppOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for DisconnectAppAsync, which has no result to deliver.
        ''' </summary>
        Private Sub OnDisconnectAppOperationCompleted(ByVal arg As Object)
            If (Not (Me.DisconnectAppCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With nothing to return, the plain AsyncCompletedEventArgs is used and carries
                ' only Error, Cancelled and UserState. invokeArgs.Results is not forwarded.
                RaiseEvent DisconnectAppCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ConnectApp", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ConnectApp(ByVal Token As String, ByVal MacAddress As String, ByVal UserID As String, ByVal Application As String, ByVal AppVersion As String, ByVal DeviceName As String, ByVal Domain As String)
            ' Seven values go out in signature order: Token, MacAddress, UserID, Application,
            ' AppVersion, DeviceName, Domain. Like DisconnectApp this is a Sub, so success means
            ' only that no exception was thrown.
            Me.Invoke("ConnectApp", New Object() {Token, MacAddress, UserID, Application, AppVersion, DeviceName, Domain})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConnectAppAsync(ByVal Token As String, ByVal MacAddress As String, ByVal UserID As String, ByVal Application As String, ByVal AppVersion As String, ByVal DeviceName As String, ByVal Domain As String)
            ' Passes userState Nothing through to the full ConnectAppAsync overload.
            Me.ConnectAppAsync(Token, MacAddress, UserID, Application, AppVersion, DeviceName, Domain, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConnectAppAsync(ByVal Token As String, ByVal MacAddress As String, ByVal UserID As String, ByVal Application As String, ByVal AppVersion As String, ByVal DeviceName As String, ByVal Domain As String, ByVal userState As Object)
            ' Sets up the ConnectApp callback delegate on first use only.
            If (Me.ConnectAppOperationCompleted Is Nothing) Then
                Me.ConnectAppOperationCompleted = AddressOf Me.OnConnectAppOperationCompleted
            End If
            ' The array order here must match the blocking form and the signature, or the server
            ' receives values under the wrong element names.
            Me.InvokeAsync("ConnectApp", New Object() {Token, MacAddress, UserID, Application, AppVersion, DeviceName, Domain}, Me.ConnectAppOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ConnectAppCompleted when the async ConnectApp call finishes, whether it
        ''' succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnConnectAppOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConnectAppCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The generic AsyncCompletedEventArgs is enough because ConnectApp returns
                ' nothing. Subscribers should check Error and Cancelled to learn the outcome.
                RaiseEvent ConnectAppCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/PulseApp", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub PulseApp(ByVal Token As String, ByVal MacAddress As String, ByVal UserID As String, ByVal Application As String, ByVal AppVersion As String, ByVal DeviceName As String, ByVal Domain As String, ByVal PhoneNumber As String)
            ' PulseApp sends the ConnectApp values plus PhoneNumber as an eighth element. Any new
            ' parameter must take the same position in the array as in the signature.
            Me.Invoke("PulseApp", New Object() {Token, MacAddress, UserID, Application, AppVersion, DeviceName, Domain, PhoneNumber})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PulseAppAsync(ByVal Token As String, ByVal MacAddress As String, ByVal UserID As String, ByVal Application As String, ByVal AppVersion As String, ByVal DeviceName As String, ByVal Domain As String, ByVal PhoneNumber As String)
            ' Delegates to the full PulseAppAsync overload with no state object.
            Me.PulseAppAsync(Token, MacAddress, UserID, Application, AppVersion, DeviceName, Domain, PhoneNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PulseAppAsync(ByVal Token As String, ByVal MacAddress As String, ByVal UserID As String, ByVal Application As String, ByVal AppVersion As String, ByVal DeviceName As String, ByVal Domain As String, ByVal PhoneNumber As String, ByVal userState As Object)
            ' Creates the PulseApp callback once and keeps it for later calls on this instance.
            If (Me.PulseAppOperationCompleted Is Nothing) Then
                Me.PulseAppOperationCompleted = AddressOf Me.OnPulseAppOperationCompleted
            End If
            ' Eight values are queued in the same order as the blocking PulseApp call.
            Me.InvokeAsync("PulseApp", New Object() {Token, MacAddress, UserID, Application, AppVersion, DeviceName, Domain, PhoneNumber}, Me.PulseAppOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for PulseAppAsync, raising PulseAppCompleted when someone is listening.
        ''' </summary>
        Private Sub OnPulseAppOperationCompleted(ByVal arg As Object)
            If (Not (Me.PulseAppCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result is carried, only the error, cancellation flag and caller state.
                RaiseEvent PulseAppCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/PulseAppV2", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub PulseAppV2(ByVal Token As String, ByVal MacAddress As String, ByVal UserID As String, ByVal Application As String, ByVal AppVersion As String, ByVal DeviceName As String, ByVal Domain As String, ByVal PhoneNumber As String, ByVal LicenseVerificationVersion As String)
            ' PulseAppV2 sends the eight PulseApp values plus LicenseVerificationVersion as a
            ' ninth. It is a separate remote operation with its own SOAP action, not an overload,
            ' so the server tells the two apart by action name.
            Me.Invoke("PulseAppV2", New Object() {Token, MacAddress, UserID, Application, AppVersion, DeviceName, Domain, PhoneNumber, LicenseVerificationVersion})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PulseAppV2Async(ByVal Token As String, ByVal MacAddress As String, ByVal UserID As String, ByVal Application As String, ByVal AppVersion As String, ByVal DeviceName As String, ByVal Domain As String, ByVal PhoneNumber As String, ByVal LicenseVerificationVersion As String)
            ' Forwards with userState Nothing, like the other short Async overloads.
            Me.PulseAppV2Async(Token, MacAddress, UserID, Application, AppVersion, DeviceName, Domain, PhoneNumber, LicenseVerificationVersion, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PulseAppV2Async(ByVal Token As String, ByVal MacAddress As String, ByVal UserID As String, ByVal Application As String, ByVal AppVersion As String, ByVal DeviceName As String, ByVal Domain As String, ByVal PhoneNumber As String, ByVal LicenseVerificationVersion As String, ByVal userState As Object)
            ' Fills the PulseAppV2 callback field on first call only.
            If (Me.PulseAppV2OperationCompleted Is Nothing) Then
                Me.PulseAppV2OperationCompleted = AddressOf Me.OnPulseAppV2OperationCompleted
            End If
            ' Nine values in signature order. LicenseVerificationVersion is last, matching the
            ' blocking form.
            Me.InvokeAsync("PulseAppV2", New Object() {Token, MacAddress, UserID, Application, AppVersion, DeviceName, Domain, PhoneNumber, LicenseVerificationVersion}, Me.PulseAppV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for PulseAppV2Async, which delivers no result value.
        ''' </summary>
        Private Sub OnPulseAppV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.PulseAppV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps only Error, Cancelled and UserState, as for the other operations that
                ' return nothing.
                RaiseEvent PulseAppV2Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/VerifyApp", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifyApp(ByVal Token As String, ByVal MacAddress As String, ByVal UserID As String, ByVal Application As String, ByVal AppVersion As String, ByVal DeviceName As String, ByVal Domain As String, ByVal PhoneNumber As String) As Object
            ' VerifyApp is declared As Object, so the reply is not read into a fixed .NET type and
            ' comes back as whatever the serializer produced. Callers must inspect or cast it
            ' themselves.
            Dim results() As Object = Me.Invoke("VerifyApp", New Object() {Token, MacAddress, UserID, Application, AppVersion, DeviceName, Domain, PhoneNumber})
            ' No CType is applied: results(0) is returned as is, which can be Nothing.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VerifyAppAsync(ByVal Token As String, ByVal MacAddress As String, ByVal UserID As String, ByVal Application As String, ByVal AppVersion As String, ByVal DeviceName As String, ByVal Domain As String, ByVal PhoneNumber As String)
            ' Starts VerifyApp asynchronously with no user state.
            Me.VerifyAppAsync(Token, MacAddress, UserID, Application, AppVersion, DeviceName, Domain, PhoneNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VerifyAppAsync(ByVal Token As String, ByVal MacAddress As String, ByVal UserID As String, ByVal Application As String, ByVal AppVersion As String, ByVal DeviceName As String, ByVal Domain As String, ByVal PhoneNumber As String, ByVal userState As Object)
            ' The VerifyApp callback delegate is created once and reused.
            If (Me.VerifyAppOperationCompleted Is Nothing) Then
                Me.VerifyAppOperationCompleted = AddressOf Me.OnVerifyAppOperationCompleted
            End If
            ' Queues the same eight values that the blocking VerifyApp sends.
            Me.InvokeAsync("VerifyApp", New Object() {Token, MacAddress, UserID, Application, AppVersion, DeviceName, Domain, PhoneNumber}, Me.VerifyAppOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for VerifyAppAsync, which carries a result, unlike the connect and pulse
        ''' calls.
        ''' </summary>
        Private Sub OnVerifyAppOperationCompleted(ByVal arg As Object)
            If (Not (Me.VerifyAppCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' VerifyAppCompletedEventArgs receives the full Results array, so the untyped
                ' reply reaches subscribers in the same form the blocking call returns it.
                RaiseEvent VerifyAppCompleted(Me, New VerifyAppCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/SyncCategory", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SyncCategory(ByVal Token As String, ByVal Category As String) As String
            ' SyncCategory, SyncInventory, SyncVendor and SyncPromocode all have one shape: Token
            ' plus a single key string go in, and one string comes out. Only the action name and
            ' the second parameter's element name differ.
            Dim results() As Object = Me.Invoke("SyncCategory", New Object() {Token, Category})
            ' The string reply is element 0, and it is Nothing if the reply carried no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SyncCategoryAsync(ByVal Token As String, ByVal Category As String)
            ' Convenience overload that supplies no user state.
            Me.SyncCategoryAsync(Token, Category, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SyncCategoryAsync(ByVal Token As String, ByVal Category As String, ByVal userState As Object)
            ' Creates the SyncCategory callback on first use.
            If (Me.SyncCategoryOperationCompleted Is Nothing) Then
                Me.SyncCategoryOperationCompleted = AddressOf Me.OnSyncCategoryOperationCompleted
            End If
            ' Sends Token and Category in that order.
            Me.InvokeAsync("SyncCategory", New Object() {Token, Category}, Me.SyncCategoryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SyncCategoryCompleted with a typed wrapper around the async result.
        ''' </summary>
        Private Sub OnSyncCategoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.SyncCategoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results goes through whole, so the string sits at index 0 of what the event args
                ' receive.
                RaiseEvent SyncCategoryCompleted(Me, New SyncCategoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/SyncInventory", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SyncInventory(ByVal Token As String, ByVal ItemNumber As String) As String
            ' Same two-element pattern as SyncCategory, with ItemNumber as the key value.
            Dim results() As Object = Me.Invoke("SyncInventory", New Object() {Token, ItemNumber})
            ' Returns the reply string from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SyncInventoryAsync(ByVal Token As String, ByVal ItemNumber As String)
            ' Starts SyncInventory with userState Nothing.
            Me.SyncInventoryAsync(Token, ItemNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SyncInventoryAsync(ByVal Token As String, ByVal ItemNumber As String, ByVal userState As Object)
            ' Lazily stores the SyncInventory callback delegate.
            If (Me.SyncInventoryOperationCompleted Is Nothing) Then
                Me.SyncInventoryOperationCompleted = AddressOf Me.OnSyncInventoryOperationCompleted
            End If
            ' Token first, then ItemNumber, matching the signature.
            Me.InvokeAsync("SyncInventory", New Object() {Token, ItemNumber}, Me.SyncInventoryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for SyncInventoryAsync.
        ''' </summary>
        Private Sub OnSyncInventoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.SyncInventoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards results, error, cancellation and caller state as
                ' SyncInventoryCompletedEventArgs.
                RaiseEvent SyncInventoryCompleted(Me, New SyncInventoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/SyncVendor", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SyncVendor(ByVal Token As String, ByVal NameID As String) As String
            ' Same pattern again, with NameID as the key value sent after Token.
            Dim results() As Object = Me.Invoke("SyncVendor", New Object() {Token, NameID})
            ' Element 0 holds the string reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SyncVendorAsync(ByVal Token As String, ByVal NameID As String)
            ' Passes no user state to the full overload.
            Me.SyncVendorAsync(Token, NameID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SyncVendorAsync(ByVal Token As String, ByVal NameID As String, ByVal userState As Object)
            ' The SyncVendor callback is set once per instance.
            If (Me.SyncVendorOperationCompleted Is Nothing) Then
                Me.SyncVendorOperationCompleted = AddressOf Me.OnSyncVendorOperationCompleted
            End If
            ' Queues Token and NameID in signature order.
            Me.InvokeAsync("SyncVendor", New Object() {Token, NameID}, Me.SyncVendorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for SyncVendorAsync.
        ''' </summary>
        Private Sub OnSyncVendorOperationCompleted(ByVal arg As Object)
            If (Not (Me.SyncVendorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds SyncVendorCompletedEventArgs from the raw completion data.
                RaiseEvent SyncVendorCompleted(Me, New SyncVendorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/SyncPromocode", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SyncPromocode(ByVal Token As String, ByVal PromoCode As String) As String
            ' Same pattern, with PromoCode as the key value. The action name spells it
            ' SyncPromocode, and this string must keep matching the method name.
            Dim results() As Object = Me.Invoke("SyncPromocode", New Object() {Token, PromoCode})
            ' Returns the string from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SyncPromocodeAsync(ByVal Token As String, ByVal PromoCode As String)
            ' Forwards with userState Nothing.
            Me.SyncPromocodeAsync(Token, PromoCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SyncPromocodeAsync(ByVal Token As String, ByVal PromoCode As String, ByVal userState As Object)
            ' Creates the SyncPromocode callback on first use.
            If (Me.SyncPromocodeOperationCompleted Is Nothing) Then
                Me.SyncPromocodeOperationCompleted = AddressOf Me.OnSyncPromocodeOperationCompleted
            End If
            ' Sends Token then PromoCode.
            Me.InvokeAsync("SyncPromocode", New Object() {Token, PromoCode}, Me.SyncPromocodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for SyncPromocodeAsync.
        ''' </summary>
        Private Sub OnSyncPromocodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.SyncPromocodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw completion data in SyncPromocodeCompletedEventArgs.
                RaiseEvent SyncPromocodeCompleted(Me, New SyncPromocodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ValidateEMail", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidateEMail(ByVal Token As String, ByVal EMailAddress As String) As System.Data.DataSet
            ' ValidateEMail returns a DataSet. The serializer rebuilds it from the schema and rows
            ' embedded in the reply, so its tables and columns are whatever the server sent, not a
            ' fixed local layout.
            Dim results() As Object = Me.Invoke("ValidateEMail", New Object() {Token, EMailAddress})
            ' The cast succeeds for a DataSet or Nothing. Callers should expect either and check
            ' table presence before reading rows.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ValidateEMailAsync(ByVal Token As String, ByVal EMailAddress As String)
            ' Starts ValidateEMail with no user state.
            Me.ValidateEMailAsync(Token, EMailAddress, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ValidateEMailAsync(ByVal Token As String, ByVal EMailAddress As String, ByVal userState As Object)
            ' Stores the ValidateEMail callback on first use.
            If (Me.ValidateEMailOperationCompleted Is Nothing) Then
                Me.ValidateEMailOperationCompleted = AddressOf Me.OnValidateEMailOperationCompleted
            End If
            ' Sends Token and EMailAddress in that order.
            Me.InvokeAsync("ValidateEMail", New Object() {Token, EMailAddress}, Me.ValidateEMailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for ValidateEMailAsync, which carries a DataSet result.
        ''' </summary>
        Private Sub OnValidateEMailOperationCompleted(ByVal arg As Object)
            If (Not (Me.ValidateEMailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet stays inside Results and is handed to
                ' ValidateEMailCompletedEventArgs without being read here.
                RaiseEvent ValidateEMailCompleted(Me, New ValidateEMailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/GetTracking", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub GetTracking(ByVal Token As String, ByVal Carrier As String, ByVal TrackingNumber As String)
            ' GetTracking, GetTrackingString and GetTrackingDataset take the same three inputs in
            ' the same order, Token, Carrier, TrackingNumber, and differ only in reply shape. This
            ' one returns nothing, so only an exception signals failure.
            Me.Invoke("GetTracking", New Object() {Token, Carrier, TrackingNumber})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTrackingAsync(ByVal Token As String, ByVal Carrier As String, ByVal TrackingNumber As String)
            ' Passes userState Nothing to the full GetTrackingAsync overload.
            Me.GetTrackingAsync(Token, Carrier, TrackingNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTrackingAsync(ByVal Token As String, ByVal Carrier As String, ByVal TrackingNumber As String, ByVal userState As Object)
            ' The GetTracking callback is created once per instance.
            If (Me.GetTrackingOperationCompleted Is Nothing) Then
                Me.GetTrackingOperationCompleted = AddressOf Me.OnGetTrackingOperationCompleted
            End If
            ' Queues the same three values as the blocking call.
            Me.InvokeAsync("GetTracking", New Object() {Token, Carrier, TrackingNumber}, Me.GetTrackingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for GetTrackingAsync, with no result to carry.
        ''' </summary>
        Private Sub OnGetTrackingOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTrackingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses plain AsyncCompletedEventArgs because the operation returns nothing.
                RaiseEvent GetTrackingCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/GetTrackingString", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTrackingString(ByVal Token As String, ByVal Carrier As String, ByVal TrackingNumber As String) As String
            ' String-returning tracking variant, with its own action name and the same three
            ' inputs.
            Dim results() As Object = Me.Invoke("GetTrackingString", New Object() {Token, Carrier, TrackingNumber})
            ' Element 0 is the reply string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTrackingStringAsync(ByVal Token As String, ByVal Carrier As String, ByVal TrackingNumber As String)
            ' Starts GetTrackingString with no user state.
            Me.GetTrackingStringAsync(Token, Carrier, TrackingNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTrackingStringAsync(ByVal Token As String, ByVal Carrier As String, ByVal TrackingNumber As String, ByVal userState As Object)
            ' Sets up the GetTrackingString callback on first use.
            If (Me.GetTrackingStringOperationCompleted Is Nothing) Then
                Me.GetTrackingStringOperationCompleted = AddressOf Me.OnGetTrackingStringOperationCompleted
            End If
            ' Sends Token, Carrier, TrackingNumber in order.
            Me.InvokeAsync("GetTrackingString", New Object() {Token, Carrier, TrackingNumber}, Me.GetTrackingStringOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for GetTrackingStringAsync.
        ''' </summary>
        Private Sub OnGetTrackingStringOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTrackingStringCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw results in GetTrackingStringCompletedEventArgs.
                RaiseEvent GetTrackingStringCompleted(Me, New GetTrackingStringCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/GetTrackingDataset", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTrackingDataset(ByVal Token As String, ByVal Carrier As String, ByVal TrackingNumber As String) As System.Data.DataSet
            ' DataSet-returning tracking variant. Like ValidateEMail, the table layout comes from
            ' the schema in the reply.
            Dim results() As Object = Me.Invoke("GetTrackingDataset", New Object() {Token, Carrier, TrackingNumber})
            ' Casts element 0 to DataSet, which is Nothing if the reply carried no data set.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTrackingDatasetAsync(ByVal Token As String, ByVal Carrier As String, ByVal TrackingNumber As String)
            ' Forwards with userState Nothing.
            Me.GetTrackingDatasetAsync(Token, Carrier, TrackingNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTrackingDatasetAsync(ByVal Token As String, ByVal Carrier As String, ByVal TrackingNumber As String, ByVal userState As Object)
            ' Creates the GetTrackingDataset callback once and reuses it.
            If (Me.GetTrackingDatasetOperationCompleted Is Nothing) Then
                Me.GetTrackingDatasetOperationCompleted = AddressOf Me.OnGetTrackingDatasetOperationCompleted
            End If
            ' Queues the same three tracking inputs.
            Me.InvokeAsync("GetTrackingDataset", New Object() {Token, Carrier, TrackingNumber}, Me.GetTrackingDatasetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for GetTrackingDatasetAsync.
        ''' </summary>
        Private Sub OnGetTrackingDatasetOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTrackingDatasetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the DataSet result unread inside GetTrackingDatasetCompletedEventArgs.
                RaiseEvent GetTrackingDatasetCompleted(Me, New GetTrackingDatasetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/BlobUpdate", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BlobUpdate(ByVal ID As String, ByVal BlobHeight As String, ByVal BlobWidth As String, ByVal BlobTop As String, ByVal BlobLeft As String, ByVal BlobMinimized As String) As Boolean
            ' Unlike the other calls here, BlobUpdate sends no Token. Its six values, including
            ' the sizes and positions, all travel as strings in the order ID, BlobHeight,
            ' BlobWidth, BlobTop, BlobLeft, BlobMinimized.
            Dim results() As Object = Me.Invoke("BlobUpdate", New Object() {ID, BlobHeight, BlobWidth, BlobTop, BlobLeft, BlobMinimized})
            ' The reply is converted to Boolean. If results(0) were Nothing, CType would give
            ' False rather than throw, so a False result does not by itself tell an empty reply
            ' from a negative one.
            Return CType(results(0),Boolean)
        End Function
        
    End Class
    
End Namespace
