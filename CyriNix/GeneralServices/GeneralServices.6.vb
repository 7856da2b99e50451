' Exposes a set of remote SOAP operations as ordinary methods on a client class, each in a
' blocking form and an event-based asynchronous form. The blocking form hands its arguments, in
' declared order, to the base protocol's Invoke, which serializes them into a document/literal
' wrapped request, sends it and decodes the response into an object array whose element zero is
' the operation's return value. The asynchronous form lazily creates one callback delegate per
' operation, caches it in a per-instance field, and passes it to InvokeAsync with an optional
' caller state object. When the call ends, that callback wraps the outcome in a completed-event
' argument and raises the matching Completed event, but only if a handler is attached. The
' operation name string is what ties each async overload to its blocking method's SOAP metadata,
' so the two must stay in step.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace GeneralServices
    
    Partial Public Class GeneralServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The first argument is the SOAPAction header value sent with the request; with Literal
        ''' use and Wrapped style the three parameters travel as child elements of one element named
        ''' after the operation in the request namespace, so renaming a parameter changes the
        ''' element name the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ReturnLabel", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnLabel(ByVal Token As String, ByVal InvoiceNbr As String, ByVal Carrier As String) As String
            ' Invoke looks up the operation's serialization metadata by this name string, so it
            ' must equal the method name exactly, and the array must list values in parameter
            ' order; a SOAP fault from the server surfaces here as a SoapException and a transport
            ' failure as a WebException.
            Dim results() As Object = Me.Invoke("ReturnLabel", New Object() {Token, InvoiceNbr, Carrier})
            ' The response carries a single return value, so results has one element; a Nothing
            ' value passes through CType unchanged, so callers may receive Nothing rather than an
            ' empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as the state, so the completed event's
        ''' UserState is Nothing and the call cannot be singled out later with CancelAsync by a
        ''' distinct state object.
        ''' </summary>
        Public Overloads Sub ReturnLabelAsync(ByVal Token As String, ByVal InvoiceNbr As String, ByVal Carrier As String)
            Me.ReturnLabelAsync(Token, InvoiceNbr, Carrier, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState is the key the base protocol uses to track this pending call and to cancel
        ''' it through CancelAsync; it is handed back untouched in the completed event so a handler
        ''' can match a response to its request.
        ''' </summary>
        Public Overloads Sub ReturnLabelAsync(ByVal Token As String, ByVal InvoiceNbr As String, ByVal Carrier As String, ByVal userState As Object)
            ' The callback delegate is built on the first async call and cached in the field, so
            ' every later ReturnLabelAsync call on this instance reuses the same delegate.
            If (Me.ReturnLabelOperationCompleted Is Nothing) Then
                Me.ReturnLabelOperationCompleted = AddressOf Me.OnReturnLabelOperationCompleted
            End If
            ' InvokeAsync returns at once; the callback runs after the response arrives and is
            ' posted through the synchronization context captured when the call was started, so in
            ' a UI application handlers run on the thread that made the call.
            Me.InvokeAsync("ReturnLabel", New Object() {Token, InvoiceNbr, Carrier}, Me.ReturnLabelOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the outcome of every ReturnLabelAsync call on this instance and turns it into
        ''' the public ReturnLabelCompleted event.
        ''' </summary>
        Private Sub OnReturnLabelOperationCompleted(ByVal arg As Object)
            ' ReturnLabelCompletedEvent is the backing delegate Visual Basic creates for the
            ' event; it is Nothing when no handler is attached, and in that case the result,
            ' including any error, is dropped without notice.
            If (Not (Me.ReturnLabelCompletedEvent) Is Nothing) Then
                ' The base protocol always delivers an InvokeCompletedEventArgs to callbacks
                ' passed to InvokeAsync, so this cast succeeds for calls started here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the decoded response values, Error holds any fault or transport
                ' exception, and Cancelled is set when CancelAsync was called with this call's
                ' state; all three are forwarded so the handler can decide which applies.
                RaiseEvent ReturnLabelCompleted(Me, New ReturnLabelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same document/literal wrapped shape as ReturnLabel, but the request wrapper holds only a
        ''' Token child element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/EasyPostGetManifest", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EasyPostGetManifest(ByVal Token As String) As String
            ' A one-element array maps to the single Token parameter; the name string must match
            ' this method's name for Invoke to find its metadata.
            Dim results() As Object = Me.Invoke("EasyPostGetManifest", New Object() {Token})
            ' The single return element comes back as results(0) and is cast to String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the state-taking overload with Nothing as the state.
        ''' </summary>
        Public Overloads Sub EasyPostGetManifestAsync(ByVal Token As String)
            Me.EasyPostGetManifestAsync(Token, Nothing)
        End Sub
        
        Public Overloads Sub EasyPostGetManifestAsync(ByVal Token As String, ByVal userState As Object)
            ' Creates and caches the EasyPostGetManifest callback once per instance, as the other
            ' async methods do for their own fields.
            If (Me.EasyPostGetManifestOperationCompleted Is Nothing) Then
                Me.EasyPostGetManifestOperationCompleted = AddressOf Me.OnEasyPostGetManifestOperationCompleted
            End If
            ' Uses the same operation name as the blocking method, which is how the async call
            ' reuses that method's SOAP action and namespaces.
            Me.InvokeAsync("EasyPostGetManifest", New Object() {Token}, Me.EasyPostGetManifestOperationCompleted, userState)
        End Sub
        
        Private Sub OnEasyPostGetManifestOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no handler is attached to EasyPostGetManifestCompleted.
            If (Not (Me.EasyPostGetManifestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw outcome in EasyPostGetManifestCompletedEventArgs, passing Results,
                ' Error, Cancelled and UserState unchanged.
                RaiseEvent EasyPostGetManifestCompleted(Me, New EasyPostGetManifestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Request shape is a wrapper element with one Token child, matching EasyPostGetManifest.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/EasyPostGetCarriers", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EasyPostGetCarriers(ByVal Token As String) As String
            ' Sends only the token; the array length of one must match the parameter count.
            Dim results() As Object = Me.Invoke("EasyPostGetCarriers", New Object() {Token})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Shorthand overload that starts the call with a Nothing state.
        ''' </summary>
        Public Overloads Sub EasyPostGetCarriersAsync(ByVal Token As String)
            Me.EasyPostGetCarriersAsync(Token, Nothing)
        End Sub
        
        ''' <summary>
        ''' The cached EasyPostGetCarriersOperationCompleted delegate is shared by all calls, so
        ''' distinct userState values are the only way to tell overlapping calls apart.
        ''' </summary>
        Public Overloads Sub EasyPostGetCarriersAsync(ByVal Token As String, ByVal userState As Object)
            If (Me.EasyPostGetCarriersOperationCompleted Is Nothing) Then
                Me.EasyPostGetCarriersOperationCompleted = AddressOf Me.OnEasyPostGetCarriersOperationCompleted
            End If
            ' Starts the request without blocking; the result arrives later through
            ' OnEasyPostGetCarriersOperationCompleted.
            Me.InvokeAsync("EasyPostGetCarriers", New Object() {Token}, Me.EasyPostGetCarriersOperationCompleted, userState)
        End Sub
        
        Private Sub OnEasyPostGetCarriersOperationCompleted(ByVal arg As Object)
            ' No handler attached means the finished call's outcome is discarded.
            If (Not (Me.EasyPostGetCarriersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the results array and any error exactly as the base
                ' protocol reported them.
                RaiseEvent EasyPostGetCarriersCompleted(Me, New EasyPostGetCarriersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two string parameters, Token then EasyPostID, become two child elements of the request
        ''' wrapper in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/EasyPostRefund", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EasyPostRefund(ByVal Token As String, ByVal EasyPostID As String) As String
            ' Array order must follow the parameter order Token, EasyPostID, because Invoke pairs
            ' values with parameters by position.
            Dim results() As Object = Me.Invoke("EasyPostRefund", New Object() {Token, EasyPostID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing state.
        ''' </summary>
        Public Overloads Sub EasyPostRefundAsync(ByVal Token As String, ByVal EasyPostID As String)
            Me.EasyPostRefundAsync(Token, EasyPostID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The async form sends the same two values in the same order as the blocking
        ''' EasyPostRefund.
        ''' </summary>
        Public Overloads Sub EasyPostRefundAsync(ByVal Token As String, ByVal EasyPostID As String, ByVal userState As Object)
            ' Lazily binds OnEasyPostRefundOperationCompleted the first time an async refund is
            ' started on this instance.
            If (Me.EasyPostRefundOperationCompleted Is Nothing) Then
                Me.EasyPostRefundOperationCompleted = AddressOf Me.OnEasyPostRefundOperationCompleted
            End If
            Me.InvokeAsync("EasyPostRefund", New Object() {Token, EasyPostID}, Me.EasyPostRefundOperationCompleted, userState)
        End Sub
        
        Private Sub OnEasyPostRefundOperationCompleted(ByVal arg As Object)
            ' Outcome is dropped unless EasyPostRefundCompleted has a handler.
            If (Not (Me.EasyPostRefundCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Carries the response values and any exception to the handler in
                ' EasyPostRefundCompletedEventArgs.
                RaiseEvent EasyPostRefundCompleted(Me, New EasyPostRefundCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Request wrapper holds Token and Carrier child elements in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/EasyPostCreateBatch", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EasyPostCreateBatch(ByVal Token As String, ByVal Carrier As String) As String
            ' Values are passed as given; no check on Carrier is made before the request is sent.
            Dim results() As Object = Me.Invoke("EasyPostCreateBatch", New Object() {Token, Carrier})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing state.
        ''' </summary>
        Public Overloads Sub EasyPostCreateBatchAsync(ByVal Token As String, ByVal Carrier As String)
            Me.EasyPostCreateBatchAsync(Token, Carrier, Nothing)
        End Sub
        
        ''' <summary>
        ''' Identical flow to the other async methods: cache the callback, then start
        ''' EasyPostCreateBatch with the caller's state.
        ''' </summary>
        Public Overloads Sub EasyPostCreateBatchAsync(ByVal Token As String, ByVal Carrier As String, ByVal userState As Object)
            If (Me.EasyPostCreateBatchOperationCompleted Is Nothing) Then
                Me.EasyPostCreateBatchOperationCompleted = AddressOf Me.OnEasyPostCreateBatchOperationCompleted
            End If
            Me.InvokeAsync("EasyPostCreateBatch", New Object() {Token, Carrier}, Me.EasyPostCreateBatchOperationCompleted, userState)
        End Sub
        
        Private Sub OnEasyPostCreateBatchOperationCompleted(ByVal arg As Object)
            ' Only raises EasyPostCreateBatchCompleted when a handler exists.
            If (Not (Me.EasyPostCreateBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EasyPostCreateBatchCompleted(Me, New EasyPostCreateBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Request wrapper holds Token and BatchID child elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/EasyPostCreateManifest", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EasyPostCreateManifest(ByVal Token As String, ByVal BatchID As String) As String
            ' BatchID is sent as a plain string element, so whatever text the caller passes
            ' reaches the server verbatim.
            Dim results() As Object = Me.Invoke("EasyPostCreateManifest", New Object() {Token, BatchID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing state.
        ''' </summary>
        Public Overloads Sub EasyPostCreateManifestAsync(ByVal Token As String, ByVal BatchID As String)
            Me.EasyPostCreateManifestAsync(Token, BatchID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts EasyPostCreateManifest asynchronously with the caller's state for later matching
        ''' or cancellation.
        ''' </summary>
        Public Overloads Sub EasyPostCreateManifestAsync(ByVal Token As String, ByVal BatchID As String, ByVal userState As Object)
            If (Me.EasyPostCreateManifestOperationCompleted Is Nothing) Then
                Me.EasyPostCreateManifestOperationCompleted = AddressOf Me.OnEasyPostCreateManifestOperationCompleted
            End If
            Me.InvokeAsync("EasyPostCreateManifest", New Object() {Token, BatchID}, Me.EasyPostCreateManifestOperationCompleted, userState)
        End Sub
        
        Private Sub OnEasyPostCreateManifestOperationCompleted(ByVal arg As Object)
            ' Outcome is discarded when EasyPostCreateManifestCompleted has no handler.
            If (Not (Me.EasyPostCreateManifestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EasyPostCreateManifestCompleted(Me, New EasyPostCreateManifestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sixteen parameters become sixteen child elements of the request wrapper; the parameter
        ''' names, Residentail included, are the element names the server receives, so renaming any
        ''' of them changes the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ManualRatesV3", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ManualRatesV3(ByVal Token As String, ByVal FromWarehouse As String, ByVal ShipName As String, ByVal ShipAddress1 As String, ByVal ShipAddress2 As String, ByVal ShipCity As String, ByVal ShipState As String, ByVal ShipZip As String, ByVal ShipCountry As String, ByVal Residentail As String, ByVal BoxWidth As String, ByVal BoxHeight As String, ByVal BoxLength As String, ByVal Weight As String, ByVal SignatureRequired As Integer, ByVal SaturdayDelivery As Integer) As String
            ' Array positions follow the signature: Token is index 0, Residentail index 9, the
            ' four box and weight strings indices 10 to 13, and the two Integer flags indices 14
            ' and 15, giving 16 entries; dimensions and weight are strings, so no numeric check
            ' happens before sending.
            Dim results() As Object = Me.Invoke("ManualRatesV3", New Object() {Token, FromWarehouse, ShipName, ShipAddress1, ShipAddress2, ShipCity, ShipState, ShipZip, ShipCountry, Residentail, BoxWidth, BoxHeight, BoxLength, Weight, SignatureRequired, SaturdayDelivery})
            ' The single string return value is read from results(0).
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all sixteen values unchanged, adding Nothing as the state.
        ''' </summary>
        Public Overloads Sub ManualRatesV3Async(ByVal Token As String, ByVal FromWarehouse As String, ByVal ShipName As String, ByVal ShipAddress1 As String, ByVal ShipAddress2 As String, ByVal ShipCity As String, ByVal ShipState As String, ByVal ShipZip As String, ByVal ShipCountry As String, ByVal Residentail As String, ByVal BoxWidth As String, ByVal BoxHeight As String, ByVal BoxLength As String, ByVal Weight As String, ByVal SignatureRequired As Integer, ByVal SaturdayDelivery As Integer)
            Me.ManualRatesV3Async(Token, FromWarehouse, ShipName, ShipAddress1, ShipAddress2, ShipCity, ShipState, ShipZip, ShipCountry, Residentail, BoxWidth, BoxHeight, BoxLength, Weight, SignatureRequired, SaturdayDelivery, Nothing)
        End Sub
        
        ''' <summary>
        ''' The async argument array must stay in exactly the same order as the blocking
        ''' ManualRatesV3 array, since both are serialized against the same parameter metadata.
        ''' </summary>
        Public Overloads Sub ManualRatesV3Async(ByVal Token As String, ByVal FromWarehouse As String, ByVal ShipName As String, ByVal ShipAddress1 As String, ByVal ShipAddress2 As String, ByVal ShipCity As String, ByVal ShipState As String, ByVal ShipZip As String, ByVal ShipCountry As String, ByVal Residentail As String, ByVal BoxWidth As String, ByVal BoxHeight As String, ByVal BoxLength As String, ByVal Weight As String, ByVal SignatureRequired As Integer, ByVal SaturdayDelivery As Integer, ByVal userState As Object)
            If (Me.ManualRatesV3OperationCompleted Is Nothing) Then
                Me.ManualRatesV3OperationCompleted = AddressOf Me.OnManualRatesV3OperationCompleted
            End If
            ' Begins the call without blocking; SignatureRequired and SaturdayDelivery are boxed
            ' Integers in the array and serialize as integer elements.
            Me.InvokeAsync("ManualRatesV3", New Object() {Token, FromWarehouse, ShipName, ShipAddress1, ShipAddress2, ShipCity, ShipState, ShipZip, ShipCountry, Residentail, BoxWidth, BoxHeight, BoxLength, Weight, SignatureRequired, SaturdayDelivery}, Me.ManualRatesV3OperationCompleted, userState)
        End Sub
        
        Private Sub OnManualRatesV3OperationCompleted(ByVal arg As Object)
            ' Skips the event when no handler is attached.
            If (Not (Me.ManualRatesV3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the response values and any error through to ManualRatesV3Completed
                ' handlers.
                RaiseEvent ManualRatesV3Completed(Me, New ManualRatesV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Thirty parameters form the request wrapper's children; addresses, dimensions and weight
        ''' are strings, while only SignatureRequired and SaturdayDelivery are typed Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ManualRatesV8", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ManualRatesV8(ByVal Token As String, ByVal FromWarehouse As String, ByVal ShipName As String, ByVal ShipCompany As String, ByVal ShipAddress1 As String, ByVal ShipAddress2 As String, ByVal ShipCity As String, ByVal ShipState As String, ByVal ShipZip As String, ByVal ShipCountry As String, ByVal ShipFromName As String, ByVal ShipFromCompany As String, ByVal ShipFromAddress1 As String, ByVal ShipFromAddress2 As String, ByVal ShipFromCity As String, ByVal ShipFromState As String, ByVal ShipFromZip As String, ByVal ShipFromCountry As String, ByVal PONumber As String, ByVal InvoiceNbr As String, ByVal BoxWidth As String, ByVal BoxHeight As String, ByVal BoxLength As String, ByVal Weight As String, ByVal SignatureRequired As Integer, ByVal SaturdayDelivery As Integer, ByVal BillMethod As String, ByVal CustomerAccount As String, ByVal CustomerAccountZip As String, ByVal CustomsInfo As String) As String
            ' Thirty entries in signature order: Token at 0, ship-to fields at 1 to 9, ship-from
            ' fields at 10 to 17, PONumber 18, InvoiceNbr 19, box dimensions and weight 20 to 23,
            ' the two Integer flags 24 and 25, and BillMethod through CustomsInfo at 26 to 29; a
            ' swap here silently sends values under the wrong element names.
            Dim results() As Object = Me.Invoke("ManualRatesV8", New Object() {Token, FromWarehouse, ShipName, ShipCompany, ShipAddress1, ShipAddress2, ShipCity, ShipState, ShipZip, ShipCountry, ShipFromName, ShipFromCompany, ShipFromAddress1, ShipFromAddress2, ShipFromCity, ShipFromState, ShipFromZip, ShipFromCountry, PONumber, InvoiceNbr, BoxWidth, BoxHeight, BoxLength, Weight, SignatureRequired, SaturdayDelivery, BillMethod, CustomerAccount, CustomerAccountZip, CustomsInfo})
            ' The rate response arrives as one string in results(0).
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all thirty values with a Nothing state.
        ''' </summary>
        Public Overloads Sub ManualRatesV8Async(ByVal Token As String, ByVal FromWarehouse As String, ByVal ShipName As String, ByVal ShipCompany As String, ByVal ShipAddress1 As String, ByVal ShipAddress2 As String, ByVal ShipCity As String, ByVal ShipState As String, ByVal ShipZip As String, ByVal ShipCountry As String, ByVal ShipFromName As String, ByVal ShipFromCompany As String, ByVal ShipFromAddress1 As String, ByVal ShipFromAddress2 As String, ByVal ShipFromCity As String, ByVal ShipFromState As String, ByVal ShipFromZip As String, ByVal ShipFromCountry As String, ByVal PONumber As String, ByVal InvoiceNbr As String, ByVal BoxWidth As String, ByVal BoxHeight As String, ByVal BoxLength As String, ByVal Weight As String, ByVal SignatureRequired As Integer, ByVal SaturdayDelivery As Integer, ByVal BillMethod As String, ByVal CustomerAccount As String, ByVal CustomerAccountZip As String, ByVal CustomsInfo As String)
            Me.ManualRatesV8Async(Token, FromWarehouse, ShipName, ShipCompany, ShipAddress1, ShipAddress2, ShipCity, ShipState, ShipZip, ShipCountry, ShipFromName, ShipFromCompany, ShipFromAddress1, ShipFromAddress2, ShipFromCity, ShipFromState, ShipFromZip, ShipFromCountry, PONumber, InvoiceNbr, BoxWidth, BoxHeight, BoxLength, Weight, SignatureRequired, SaturdayDelivery, BillMethod, CustomerAccount, CustomerAccountZip, CustomsInfo, Nothing)
        End Sub
        
        ''' <summary>
        ''' The same thirty values in the same order as the blocking ManualRatesV8, followed by the
        ''' caller's state.
        ''' </summary>
        Public Overloads Sub ManualRatesV8Async(ByVal Token As String, ByVal FromWarehouse As String, ByVal ShipName As String, ByVal ShipCompany As String, ByVal ShipAddress1 As String, ByVal ShipAddress2 As String, ByVal ShipCity As String, ByVal ShipState As String, ByVal ShipZip As String, ByVal ShipCountry As String, ByVal ShipFromName As String, ByVal ShipFromCompany As String, ByVal ShipFromAddress1 As String, ByVal ShipFromAddress2 As String, ByVal ShipFromCity As String, ByVal ShipFromState As String, ByVal ShipFromZip As String, ByVal ShipFromCountry As String, ByVal PONumber As String, ByVal InvoiceNbr As String, ByVal BoxWidth As String, ByVal BoxHeight As String, ByVal BoxLength As String, ByVal Weight As String, ByVal SignatureRequired As Integer, ByVal SaturdayDelivery As Integer, ByVal BillMethod As String, ByVal CustomerAccount As String, ByVal CustomerAccountZip As String, ByVal CustomsInfo As String, ByVal userState As Object)
            ' Binds OnManualRatesV8OperationCompleted once per instance and reuses it for later
            ' calls.
            If (Me.ManualRatesV8OperationCompleted Is Nothing) Then
                Me.ManualRatesV8OperationCompleted = AddressOf Me.OnManualRatesV8OperationCompleted
            End If
            Me.InvokeAsync("ManualRatesV8", New Object() {Token, FromWarehouse, ShipName, ShipCompany, ShipAddress1, ShipAddress2, ShipCity, ShipState, ShipZip, ShipCountry, ShipFromName, ShipFromCompany, ShipFromAddress1, ShipFromAddress2, ShipFromCity, ShipFromState, ShipFromZip, ShipFromCountry, PONumber, InvoiceNbr, BoxWidth, BoxHeight, BoxLength, Weight, SignatureRequired, SaturdayDelivery, BillMethod, CustomerAccount, CustomerAccountZip, CustomsInfo}, Me.ManualRatesV8OperationCompleted, userState)
        End Sub
        
        Private Sub OnManualRatesV8OperationCompleted(ByVal arg As Object)
            ' Outcome is dropped unless ManualRatesV8Completed has a handler.
            If (Not (Me.ManualRatesV8CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the response values and any exception in
                ' ManualRatesV8CompletedEventArgs.
                RaiseEvent ManualRatesV8Completed(Me, New ManualRatesV8CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Request wrapper holds Token and InvoiceNbr as string elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/GetEasyPostRateEstimate", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEasyPostRateEstimate(ByVal Token As String, ByVal InvoiceNbr As String) As String
            ' Two-element array in parameter order; InvoiceNbr is passed as text, so leading zeros
            ' or spaces reach the server as given.
            Dim results() As Object = Me.Invoke("GetEasyPostRateEstimate", New Object() {Token, InvoiceNbr})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing state.
        ''' </summary>
        Public Overloads Sub GetEasyPostRateEstimateAsync(ByVal Token As String, ByVal InvoiceNbr As String)
            Me.GetEasyPostRateEstimateAsync(Token, InvoiceNbr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GetEasyPostRateEstimate without blocking; completion flows to
        ''' OnGetEasyPostRateEstimateOperationCompleted.
        ''' </summary>
        Public Overloads Sub GetEasyPostRateEstimateAsync(ByVal Token As String, ByVal InvoiceNbr As String, ByVal userState As Object)
            If (Me.GetEasyPostRateEstimateOperationCompleted Is Nothing) Then
                Me.GetEasyPostRateEstimateOperationCompleted = AddressOf Me.OnGetEasyPostRateEstimateOperationCompleted
            End If
            Me.InvokeAsync("GetEasyPostRateEstimate", New Object() {Token, InvoiceNbr}, Me.GetEasyPostRateEstimateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEasyPostRateEstimateOperationCompleted(ByVal arg As Object)
            ' No handler means the finished call's result is discarded.
            If (Not (Me.GetEasyPostRateEstimateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEasyPostRateEstimateCompleted(Me, New GetEasyPostRateEstimateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ShippingDocID and PackageNumber are Long here, so they serialize as integer text; for
        ''' example ShippingDocID 1234 and PackageNumber 2 are sent as elements containing 1234 and
        ''' 2.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/EasyPostConvertLabelToZPL", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EasyPostConvertLabelToZPL(ByVal Token As String, ByVal ShippingDocID As Long, ByVal PackageNumber As Long) As String
            ' The boxed Long values go into the array in parameter order after Token.
            Dim results() As Object = Me.Invoke("EasyPostConvertLabelToZPL", New Object() {Token, ShippingDocID, PackageNumber})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing state.
        ''' </summary>
        Public Overloads Sub EasyPostConvertLabelToZPLAsync(ByVal Token As String, ByVal ShippingDocID As Long, ByVal PackageNumber As Long)
            Me.EasyPostConvertLabelToZPLAsync(Token, ShippingDocID, PackageNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of EasyPostConvertLabelToZPL using the same three values and order as the
        ''' blocking call.
        ''' </summary>
        Public Overloads Sub EasyPostConvertLabelToZPLAsync(ByVal Token As String, ByVal ShippingDocID As Long, ByVal PackageNumber As Long, ByVal userState As Object)
            If (Me.EasyPostConvertLabelToZPLOperationCompleted Is Nothing) Then
                Me.EasyPostConvertLabelToZPLOperationCompleted = AddressOf Me.OnEasyPostConvertLabelToZPLOperationCompleted
            End If
            Me.InvokeAsync("EasyPostConvertLabelToZPL", New Object() {Token, ShippingDocID, PackageNumber}, Me.EasyPostConvertLabelToZPLOperationCompleted, userState)
        End Sub
        
        Private Sub OnEasyPostConvertLabelToZPLOperationCompleted(ByVal arg As Object)
            ' Skips the event when no handler is attached.
            If (Not (Me.EasyPostConvertLabelToZPLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the converted-label result or error to
                ' EasyPostConvertLabelToZPLCompleted handlers.
                RaiseEvent EasyPostConvertLabelToZPLCompleted(Me, New EasyPostConvertLabelToZPLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike EasyPostConvertLabelToZPL, ShippingDocID and PackageNumber are strings here, so
        ''' the caller formats them; a Long 12 would be sent as 12, while the string "0012" is sent
        ''' as 0012.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ShippingLabel", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ShippingLabel(ByVal Token As String, ByVal ShippingDocID As String, ByVal PackageNumber As String, ByVal Carrier As String) As String
            ' Four values in parameter order: Token, ShippingDocID, PackageNumber, Carrier.
            Dim results() As Object = Me.Invoke("ShippingLabel", New Object() {Token, ShippingDocID, PackageNumber, Carrier})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing state.
        ''' </summary>
        Public Overloads Sub ShippingLabelAsync(ByVal Token As String, ByVal ShippingDocID As String, ByVal PackageNumber As String, ByVal Carrier As String)
            Me.ShippingLabelAsync(Token, ShippingDocID, PackageNumber, Carrier, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts ShippingLabel asynchronously; the cached delegate routes the result to
        ''' OnShippingLabelOperationCompleted.
        ''' </summary>
        Public Overloads Sub ShippingLabelAsync(ByVal Token As String, ByVal ShippingDocID As String, ByVal PackageNumber As String, ByVal Carrier As String, ByVal userState As Object)
            If (Me.ShippingLabelOperationCompleted Is Nothing) Then
                Me.ShippingLabelOperationCompleted = AddressOf Me.OnShippingLabelOperationCompleted
            End If
            Me.InvokeAsync("ShippingLabel", New Object() {Token, ShippingDocID, PackageNumber, Carrier}, Me.ShippingLabelOperationCompleted, userState)
        End Sub
        
        Private Sub OnShippingLabelOperationCompleted(ByVal arg As Object)
            ' Result is discarded when ShippingLabelCompleted has no handler.
            If (Not (Me.ShippingLabelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ShippingLabelCompleted(Me, New ShippingLabelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mixes types: the first four parameters serialize as string elements and ShippingDocID
        ''' and PackageNumber as integer elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ManualShippingLabel", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ManualShippingLabel(ByVal Token As String, ByVal EasyPostShipment As String, ByVal Carrier As String, ByVal Service As String, ByVal ShippingDocID As Long, ByVal PackageNumber As Long) As String
            ' Six values in signature order; EasyPostShipment is a single string and is sent
            ' unchanged.
            Dim results() As Object = Me.Invoke("ManualShippingLabel", New Object() {Token, EasyPostShipment, Carrier, Service, ShippingDocID, PackageNumber})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing state.
        ''' </summary>
        Public Overloads Sub ManualShippingLabelAsync(ByVal Token As String, ByVal EasyPostShipment As String, ByVal Carrier As String, ByVal Service As String, ByVal ShippingDocID As Long, ByVal PackageNumber As Long)
            Me.ManualShippingLabelAsync(Token, EasyPostShipment, Carrier, Service, ShippingDocID, PackageNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form carrying the same six values in the same order as ManualShippingLabel.
        ''' </summary>
        Public Overloads Sub ManualShippingLabelAsync(ByVal Token As String, ByVal EasyPostShipment As String, ByVal Carrier As String, ByVal Service As String, ByVal ShippingDocID As Long, ByVal PackageNumber As Long, ByVal userState As Object)
            If (Me.ManualShippingLabelOperationCompleted Is Nothing) Then
                Me.ManualShippingLabelOperationCompleted = AddressOf Me.OnManualShippingLabelOperationCompleted
            End If
            Me.InvokeAsync("ManualShippingLabel", New Object() {Token, EasyPostShipment, Carrier, Service, ShippingDocID, PackageNumber}, Me.ManualShippingLabelOperationCompleted, userState)
        End Sub
        
        Private Sub OnManualShippingLabelOperationCompleted(ByVal arg As Object)
            ' Outcome is dropped unless ManualShippingLabelCompleted has a handler.
            If (Not (Me.ManualShippingLabelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ManualShippingLabelCompleted(Me, New ManualShippingLabelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A Sub, so the response has no return element; the request wrapper holds only ItemNumber.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/DeleteSellBriteItem", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DeleteSellBriteItem(ByVal ItemNumber As String)
            ' The array returned by Invoke is ignored since there is no return value, but a server
            ' fault still throws here, so a normal return means the server reported no fault.
            Me.Invoke("DeleteSellBriteItem", New Object() {ItemNumber})
        End Sub
        
        ''' <summary>
        ''' Forwards with a Nothing state.
        ''' </summary>
        Public Overloads Sub DeleteSellBriteItemAsync(ByVal ItemNumber As String)
            Me.DeleteSellBriteItemAsync(ItemNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts DeleteSellBriteItem asynchronously; completion carries only success, error or
        ''' cancellation.
        ''' </summary>
        Public Overloads Sub DeleteSellBriteItemAsync(ByVal ItemNumber As String, ByVal userState As Object)
            If (Me.DeleteSellBriteItemOperationCompleted Is Nothing) Then
                Me.DeleteSellBriteItemOperationCompleted = AddressOf Me.OnDeleteSellBriteItemOperationCompleted
            End If
            Me.InvokeAsync("DeleteSellBriteItem", New Object() {ItemNumber}, Me.DeleteSellBriteItemOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteSellBriteItemOperationCompleted(ByVal arg As Object)
            ' Without a handler, even a failed delete goes unnoticed on the async path.
            If (Not (Me.DeleteSellBriteItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no return value there are no Results to pass, so the plain
                ' AsyncCompletedEventArgs carries only Error, Cancelled and UserState, and
                ' handlers must check Error to learn whether the call failed.
                RaiseEvent DeleteSellBriteItemCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The response element is deserialized as a DataSet, so the server's reply must carry a
        ''' schema plus data that the DataSet serializer can read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/SKUVaultInventory", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SKUVaultInventory(ByVal Token As String, ByVal ItemNumber As String) As System.Data.DataSet
            ' Token and ItemNumber are sent in that order.
            Dim results() As Object = Me.Invoke("SKUVaultInventory", New Object() {Token, ItemNumber})
            ' results(0) is cast to DataSet; a Nothing response value stays Nothing, so callers
            ' should check before reading its tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards to the state-taking SKUVaultInventoryAsync overload with Nothing as the state.
        ''' </summary>
        Public Overloads Sub SKUVaultInventoryAsync(ByVal Token As String, ByVal ItemNumber As String)
            Me.SKUVaultInventoryAsync(Token, ItemNumber, Nothing)
        End Sub
        
    End Class
    
End Namespace
