' Client proxy methods that turn calls into SOAP requests to a remote web service, built on
' SoapHttpClientProtocol, which sends the request and parses the reply. Most operations come in
' three forms. A blocking function passes its arguments to Invoke and returns the first result as
' a String. A short Async overload forwards with a Nothing userState to a full overload, which
' caches a completion callback in a per-operation field and calls InvokeAsync. A private handler
' later turns the base class's InvokeCompletedEventArgs into a typed Completed event. The cached
' callback fields and the inherited connection settings are the only state shared between calls.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace GeneralServices
    
    Partial Public Class GeneralServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts GetEasyPostShipment without blocking; the reply arrives later through
        ''' OnGetEasyPostShipmentOperationCompleted and the GetEasyPostShipmentCompleted event,
        ''' tagged with userState.
        ''' </summary>
        Public Overloads Sub GetEasyPostShipmentAsync(ByVal Token As String, ByVal EasyPostShipmentID1 As String, ByVal userState As Object)
            ' The callback delegate is created on first use and then reused by every later async
            ' call on this proxy instance, so repeated calls allocate no new delegate.
            If (Me.GetEasyPostShipmentOperationCompleted Is Nothing) Then
                Me.GetEasyPostShipmentOperationCompleted = AddressOf Me.OnGetEasyPostShipmentOperationCompleted
            End If
            ' The callback must be assigned before this line because InvokeAsync stores it and
            ' calls it when the response or an error arrives; the array order must match the
            ' parameter order of the matching synchronous method.
            Me.InvokeAsync("GetEasyPostShipment", New Object() {Token, EasyPostShipmentID1}, Me.GetEasyPostShipmentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the base class finishes the async request; arg is the InvokeCompletedEventArgs
        ''' built by InvokeAsync, so the cast below always matches for callbacks passed here.
        ''' </summary>
        Private Sub OnGetEasyPostShipmentOperationCompleted(ByVal arg As Object)
            ' GetEasyPostShipmentCompletedEvent is the backing delegate of the event; when nobody
            ' has subscribed, the result, any error and the cancel flag are silently dropped.
            If (Not (Me.GetEasyPostShipmentCompletedEvent) Is Nothing) Then
                ' Results holds the reply values, Error holds any exception from the request, and
                ' Cancelled is set when CancelAsync was called with this call's userState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw fields are copied into a typed args object so subscribers can tell
                ' concurrent calls apart by UserState and read the outcome without casting.
                RaiseEvent GetEasyPostShipmentCompleted(Me, New GetEasyPostShipmentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal, wrapped: the request body is an element named after the operation,
        ''' with one child element per parameter named after that parameter, so renaming a parameter
        ''' changes the XML sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ReturnLabel", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnLabel(ByVal Token As String, ByVal InvoiceNbr As String, ByVal Carrier As String) As String
            ' Invoke finds this method by the name string through reflection, serializes the array
            ' in parameter order, blocks until the reply arrives, and throws a SoapException if
            ' the server returns a fault.
            Dim results() As Object = Me.Invoke("ReturnLabel", New Object() {Token, InvoiceNbr, Carrier})
            ' Element 0 of the result array is the return value; CType turns a Nothing reply
            ' element into a Nothing String rather than throwing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload: the Nothing userState means the completion event cannot tell this
        ''' call apart from other concurrent ReturnLabel calls.
        ''' </summary>
        Public Overloads Sub ReturnLabelAsync(ByVal Token As String, ByVal InvoiceNbr As String, ByVal Carrier As String)
            Me.ReturnLabelAsync(Token, InvoiceNbr, Carrier, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues ReturnLabel in the background and returns at once; the String result reaches
        ''' ReturnLabelCompleted subscribers through OnReturnLabelOperationCompleted.
        ''' </summary>
        Public Overloads Sub ReturnLabelAsync(ByVal Token As String, ByVal InvoiceNbr As String, ByVal Carrier As String, ByVal userState As Object)
            ' Lazy, once-per-instance creation of the delegate handed to InvokeAsync below.
            If (Me.ReturnLabelOperationCompleted Is Nothing) Then
                Me.ReturnLabelOperationCompleted = AddressOf Me.OnReturnLabelOperationCompleted
            End If
            ' The three values are sent in the same order as the synchronous ReturnLabel
            ' parameters; the userState is also the key that CancelAsync uses to find this call.
            Me.InvokeAsync("ReturnLabel", New Object() {Token, InvoiceNbr, Carrier}, Me.ReturnLabelOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the base class's untyped callback to the ReturnLabelCompleted event.
        ''' </summary>
        Private Sub OnReturnLabelOperationCompleted(ByVal arg As Object)
            ' When ReturnLabelCompleted has no subscriber, the reply is dropped, including any
            ' error.
            If (Not (Me.ReturnLabelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnLabelCompleted(Me, New ReturnLabelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped literal binding as the other operations; the only parameter is serialized
        ''' as a Token child element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/EasyPostGetManifest", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EasyPostGetManifest(ByVal Token As String) As String
            ' With a single argument the array holds just the token; an empty or Nothing token is
            ' still sent, and whether it is accepted is up to the server.
            Dim results() As Object = Me.Invoke("EasyPostGetManifest", New Object() {Token})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState. For example, EasyPostGetManifestAsync(t) ends in
        ''' InvokeAsync("EasyPostGetManifest", {t}, callback, Nothing), and the completed event then
        ''' reports UserState as Nothing.
        ''' </summary>
        Public Overloads Sub EasyPostGetManifestAsync(ByVal Token As String)
            Me.EasyPostGetManifestAsync(Token, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking form of EasyPostGetManifest; the result is delivered only through the
        ''' EasyPostGetManifestCompleted event.
        ''' </summary>
        Public Overloads Sub EasyPostGetManifestAsync(ByVal Token As String, ByVal userState As Object)
            If (Me.EasyPostGetManifestOperationCompleted Is Nothing) Then
                Me.EasyPostGetManifestOperationCompleted = AddressOf Me.OnEasyPostGetManifestOperationCompleted
            End If
            ' The method name string must match the synchronous method's name, because the base
            ' class looks up its SOAP attribute by that name.
            Me.InvokeAsync("EasyPostGetManifest", New Object() {Token}, Me.EasyPostGetManifestOperationCompleted, userState)
        End Sub
        
        Private Sub OnEasyPostGetManifestOperationCompleted(ByVal arg As Object)
            ' Raises EasyPostGetManifestCompleted only when a handler is attached.
            If (Not (Me.EasyPostGetManifestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EasyPostGetManifestCompleted(Me, New EasyPostGetManifestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only a token and returns the server's reply as a single String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/EasyPostGetCarriers", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EasyPostGetCarriers(ByVal Token As String) As String
            ' Blocks the calling thread until the reply or a fault arrives, subject to the Timeout
            ' property inherited from the base class.
            Dim results() As Object = Me.Invoke("EasyPostGetCarriers", New Object() {Token})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Nothing userState variant of the call below.
        ''' </summary>
        Public Overloads Sub EasyPostGetCarriersAsync(ByVal Token As String)
            Me.EasyPostGetCarriersAsync(Token, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts EasyPostGetCarriers in the background; completion comes back through
        ''' OnEasyPostGetCarriersOperationCompleted.
        ''' </summary>
        Public Overloads Sub EasyPostGetCarriersAsync(ByVal Token As String, ByVal userState As Object)
            If (Me.EasyPostGetCarriersOperationCompleted Is Nothing) Then
                Me.EasyPostGetCarriersOperationCompleted = AddressOf Me.OnEasyPostGetCarriersOperationCompleted
            End If
            ' The cached callback and the caller's userState travel with the request so the
            ' handler can report which call finished.
            Me.InvokeAsync("EasyPostGetCarriers", New Object() {Token}, Me.EasyPostGetCarriersOperationCompleted, userState)
        End Sub
        
        Private Sub OnEasyPostGetCarriersOperationCompleted(ByVal arg As Object)
            ' Skips building event args when no one listens to EasyPostGetCarriersCompleted.
            If (Not (Me.EasyPostGetCarriersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EasyPostGetCarriersCompleted(Me, New EasyPostGetCarriersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The two String arguments become Token and EasyPostID child elements of the request body.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/EasyPostRefund", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EasyPostRefund(ByVal Token As String, ByVal EasyPostID As String) As String
            ' Argument order {Token, EasyPostID} has to match the method signature, since the
            ' values are serialized by position.
            Dim results() As Object = Me.Invoke("EasyPostRefund", New Object() {Token, EasyPostID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState, so concurrent refunds cannot be told apart in the
        ''' completion event.
        ''' </summary>
        Public Overloads Sub EasyPostRefundAsync(ByVal Token As String, ByVal EasyPostID As String)
            Me.EasyPostRefundAsync(Token, EasyPostID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking EasyPostRefund; the String reply arrives with EasyPostRefundCompleted.
        ''' </summary>
        Public Overloads Sub EasyPostRefundAsync(ByVal Token As String, ByVal EasyPostID As String, ByVal userState As Object)
            If (Me.EasyPostRefundOperationCompleted Is Nothing) Then
                Me.EasyPostRefundOperationCompleted = AddressOf Me.OnEasyPostRefundOperationCompleted
            End If
            ' InvokeAsync returns at once; the outcome, including any exception, is carried in the
            ' args passed to the callback instead of being thrown here.
            Me.InvokeAsync("EasyPostRefund", New Object() {Token, EasyPostID}, Me.EasyPostRefundOperationCompleted, userState)
        End Sub
        
        Private Sub OnEasyPostRefundOperationCompleted(ByVal arg As Object)
            ' When EasyPostRefundCompleted has no subscriber, a failed refund call produces no
            ' visible error.
            If (Not (Me.EasyPostRefundCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EasyPostRefundCompleted(Me, New EasyPostRefundCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a token and a carrier string and returns the reply String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/EasyPostCreateBatch", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EasyPostCreateBatch(ByVal Token As String, ByVal Carrier As String) As String
            ' A Nothing Carrier is still placed in the array and serialized; how an absent or nil
            ' element is treated is up to the server.
            Dim results() As Object = Me.Invoke("EasyPostCreateBatch", New Object() {Token, Carrier})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Nothing userState overload of EasyPostCreateBatchAsync.
        ''' </summary>
        Public Overloads Sub EasyPostCreateBatchAsync(ByVal Token As String, ByVal Carrier As String)
            Me.EasyPostCreateBatchAsync(Token, Carrier, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of EasyPostCreateBatch, reporting through EasyPostCreateBatchCompleted.
        ''' </summary>
        Public Overloads Sub EasyPostCreateBatchAsync(ByVal Token As String, ByVal Carrier As String, ByVal userState As Object)
            If (Me.EasyPostCreateBatchOperationCompleted Is Nothing) Then
                Me.EasyPostCreateBatchOperationCompleted = AddressOf Me.OnEasyPostCreateBatchOperationCompleted
            End If
            ' Uses the same single cached delegate as every earlier EasyPostCreateBatch async call
            ' on this instance.
            Me.InvokeAsync("EasyPostCreateBatch", New Object() {Token, Carrier}, Me.EasyPostCreateBatchOperationCompleted, userState)
        End Sub
        
        Private Sub OnEasyPostCreateBatchOperationCompleted(ByVal arg As Object)
            ' Event raised only for subscribers; otherwise the reply is discarded.
            If (Not (Me.EasyPostCreateBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EasyPostCreateBatchCompleted(Me, New EasyPostCreateBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a BatchID String alongside the token; the reply is returned as a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/EasyPostCreateManifest", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EasyPostCreateManifest(ByVal Token As String, ByVal BatchID As String) As String
            ' Serializes {Token, BatchID} in that order and blocks for the reply.
            Dim results() As Object = Me.Invoke("EasyPostCreateManifest", New Object() {Token, BatchID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with no userState, so the completion event reports UserState as Nothing.
        ''' </summary>
        Public Overloads Sub EasyPostCreateManifestAsync(ByVal Token As String, ByVal BatchID As String)
            Me.EasyPostCreateManifestAsync(Token, BatchID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking EasyPostCreateManifest; the result comes through
        ''' EasyPostCreateManifestCompleted.
        ''' </summary>
        Public Overloads Sub EasyPostCreateManifestAsync(ByVal Token As String, ByVal BatchID As String, ByVal userState As Object)
            If (Me.EasyPostCreateManifestOperationCompleted Is Nothing) Then
                Me.EasyPostCreateManifestOperationCompleted = AddressOf Me.OnEasyPostCreateManifestOperationCompleted
            End If
            ' The callback field was filled just above, so InvokeAsync never receives a Nothing
            ' callback from this path.
            Me.InvokeAsync("EasyPostCreateManifest", New Object() {Token, BatchID}, Me.EasyPostCreateManifestOperationCompleted, userState)
        End Sub
        
        Private Sub OnEasyPostCreateManifestOperationCompleted(ByVal arg As Object)
            ' Raises EasyPostCreateManifestCompleted only when the backing delegate is set.
            If (Not (Me.EasyPostCreateManifestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EasyPostCreateManifestCompleted(Me, New EasyPostCreateManifestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sixteen parameters: fourteen Strings (the measurements and weight included, so no
        ''' numeric checks happen on this side) and two Integers, each sent as its own child element
        ''' named exactly as declared.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ManualRatesV3", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ManualRatesV3(ByVal Token As String, ByVal FromWarehouse As String, ByVal ShipName As String, ByVal ShipAddress1 As String, ByVal ShipAddress2 As String, ByVal ShipCity As String, ByVal ShipState As String, ByVal ShipZip As String, ByVal ShipCountry As String, ByVal Residentail As String, ByVal BoxWidth As String, ByVal BoxHeight As String, ByVal BoxLength As String, ByVal Weight As String, ByVal SignatureRequired As Integer, ByVal SaturdayDelivery As Integer) As String
            ' Worked example: with SignatureRequired = 1 and SaturdayDelivery = 0, the last two
            ' array slots hold boxed Integers that serialize as 1 and 0; moving any slot shifts
            ' every later value into the wrong element.
            Dim results() As Object = Me.Invoke("ManualRatesV3", New Object() {Token, FromWarehouse, ShipName, ShipAddress1, ShipAddress2, ShipCity, ShipState, ShipZip, ShipCountry, Residentail, BoxWidth, BoxHeight, BoxLength, Weight, SignatureRequired, SaturdayDelivery})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that appends a Nothing userState to the sixteen rate arguments.
        ''' </summary>
        Public Overloads Sub ManualRatesV3Async(ByVal Token As String, ByVal FromWarehouse As String, ByVal ShipName As String, ByVal ShipAddress1 As String, ByVal ShipAddress2 As String, ByVal ShipCity As String, ByVal ShipState As String, ByVal ShipZip As String, ByVal ShipCountry As String, ByVal Residentail As String, ByVal BoxWidth As String, ByVal BoxHeight As String, ByVal BoxLength As String, ByVal Weight As String, ByVal SignatureRequired As Integer, ByVal SaturdayDelivery As Integer)
            Me.ManualRatesV3Async(Token, FromWarehouse, ShipName, ShipAddress1, ShipAddress2, ShipCity, ShipState, ShipZip, ShipCountry, Residentail, BoxWidth, BoxHeight, BoxLength, Weight, SignatureRequired, SaturdayDelivery, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full async form; the argument list must stay identical to ManualRatesV3 because the base
        ''' class serializes by that method's signature.
        ''' </summary>
        Public Overloads Sub ManualRatesV3Async(ByVal Token As String, ByVal FromWarehouse As String, ByVal ShipName As String, ByVal ShipAddress1 As String, ByVal ShipAddress2 As String, ByVal ShipCity As String, ByVal ShipState As String, ByVal ShipZip As String, ByVal ShipCountry As String, ByVal Residentail As String, ByVal BoxWidth As String, ByVal BoxHeight As String, ByVal BoxLength As String, ByVal Weight As String, ByVal SignatureRequired As Integer, ByVal SaturdayDelivery As Integer, ByVal userState As Object)
            ' The delegate is cached per proxy instance, so rate requests fired one after another
            ' share one callback object.
            If (Me.ManualRatesV3OperationCompleted Is Nothing) Then
                Me.ManualRatesV3OperationCompleted = AddressOf Me.OnManualRatesV3OperationCompleted
            End If
            ' The array literal must list the same sixteen values in the same order as the
            ' synchronous call.
            Me.InvokeAsync("ManualRatesV3", New Object() {Token, FromWarehouse, ShipName, ShipAddress1, ShipAddress2, ShipCity, ShipState, ShipZip, ShipCountry, Residentail, BoxWidth, BoxHeight, BoxLength, Weight, SignatureRequired, SaturdayDelivery}, Me.ManualRatesV3OperationCompleted, userState)
        End Sub
        
        Private Sub OnManualRatesV3OperationCompleted(ByVal arg As Object)
            ' Raises ManualRatesV3Completed only when the event has a handler.
            If (Not (Me.ManualRatesV3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ManualRatesV3Completed(Me, New ManualRatesV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Thirty parameters, covering both addresses, order references, box size and weight as
        ''' Strings, two Integer flags, billing fields and a CustomsInfo String, all sent as wrapped
        ''' literal child elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ManualRatesV8", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ManualRatesV8(ByVal Token As String, ByVal FromWarehouse As String, ByVal ShipName As String, ByVal ShipCompany As String, ByVal ShipAddress1 As String, ByVal ShipAddress2 As String, ByVal ShipCity As String, ByVal ShipState As String, ByVal ShipZip As String, ByVal ShipCountry As String, ByVal ShipFromName As String, ByVal ShipFromCompany As String, ByVal ShipFromAddress1 As String, ByVal ShipFromAddress2 As String, ByVal ShipFromCity As String, ByVal ShipFromState As String, ByVal ShipFromZip As String, ByVal ShipFromCountry As String, ByVal PONumber As String, ByVal InvoiceNbr As String, ByVal BoxWidth As String, ByVal BoxHeight As String, ByVal BoxLength As String, ByVal Weight As String, ByVal SignatureRequired As Integer, ByVal SaturdayDelivery As Integer, ByVal BillMethod As String, ByVal CustomerAccount As String, ByVal CustomerAccountZip As String, ByVal CustomsInfo As String) As String
            ' Worked count: thirty values, so SignatureRequired and SaturdayDelivery sit at
            ' zero-based positions 24 and 25 and CustomsInfo last at 29; a missing or extra slot
            ' misaligns every value after it.
            Dim results() As Object = Me.Invoke("ManualRatesV8", New Object() {Token, FromWarehouse, ShipName, ShipCompany, ShipAddress1, ShipAddress2, ShipCity, ShipState, ShipZip, ShipCountry, ShipFromName, ShipFromCompany, ShipFromAddress1, ShipFromAddress2, ShipFromCity, ShipFromState, ShipFromZip, ShipFromCountry, PONumber, InvoiceNbr, BoxWidth, BoxHeight, BoxLength, Weight, SignatureRequired, SaturdayDelivery, BillMethod, CustomerAccount, CustomerAccountZip, CustomsInfo})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all thirty arguments plus a Nothing userState.
        ''' </summary>
        Public Overloads Sub ManualRatesV8Async(ByVal Token As String, ByVal FromWarehouse As String, ByVal ShipName As String, ByVal ShipCompany As String, ByVal ShipAddress1 As String, ByVal ShipAddress2 As String, ByVal ShipCity As String, ByVal ShipState As String, ByVal ShipZip As String, ByVal ShipCountry As String, ByVal ShipFromName As String, ByVal ShipFromCompany As String, ByVal ShipFromAddress1 As String, ByVal ShipFromAddress2 As String, ByVal ShipFromCity As String, ByVal ShipFromState As String, ByVal ShipFromZip As String, ByVal ShipFromCountry As String, ByVal PONumber As String, ByVal InvoiceNbr As String, ByVal BoxWidth As String, ByVal BoxHeight As String, ByVal BoxLength As String, ByVal Weight As String, ByVal SignatureRequired As Integer, ByVal SaturdayDelivery As Integer, ByVal BillMethod As String, ByVal CustomerAccount As String, ByVal CustomerAccountZip As String, ByVal CustomsInfo As String)
            Me.ManualRatesV8Async(Token, FromWarehouse, ShipName, ShipCompany, ShipAddress1, ShipAddress2, ShipCity, ShipState, ShipZip, ShipCountry, ShipFromName, ShipFromCompany, ShipFromAddress1, ShipFromAddress2, ShipFromCity, ShipFromState, ShipFromZip, ShipFromCountry, PONumber, InvoiceNbr, BoxWidth, BoxHeight, BoxLength, Weight, SignatureRequired, SaturdayDelivery, BillMethod, CustomerAccount, CustomerAccountZip, CustomsInfo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of ManualRatesV8; the parameter list must mirror the synchronous method
        ''' exactly.
        ''' </summary>
        Public Overloads Sub ManualRatesV8Async(ByVal Token As String, ByVal FromWarehouse As String, ByVal ShipName As String, ByVal ShipCompany As String, ByVal ShipAddress1 As String, ByVal ShipAddress2 As String, ByVal ShipCity As String, ByVal ShipState As String, ByVal ShipZip As String, ByVal ShipCountry As String, ByVal ShipFromName As String, ByVal ShipFromCompany As String, ByVal ShipFromAddress1 As String, ByVal ShipFromAddress2 As String, ByVal ShipFromCity As String, ByVal ShipFromState As String, ByVal ShipFromZip As String, ByVal ShipFromCountry As String, ByVal PONumber As String, ByVal InvoiceNbr As String, ByVal BoxWidth As String, ByVal BoxHeight As String, ByVal BoxLength As String, ByVal Weight As String, ByVal SignatureRequired As Integer, ByVal SaturdayDelivery As Integer, ByVal BillMethod As String, ByVal CustomerAccount As String, ByVal CustomerAccountZip As String, ByVal CustomsInfo As String, ByVal userState As Object)
            ' Lazy creation keeps a single callback instance for all ManualRatesV8 async calls on
            ' this proxy.
            If (Me.ManualRatesV8OperationCompleted Is Nothing) Then
                Me.ManualRatesV8OperationCompleted = AddressOf Me.OnManualRatesV8OperationCompleted
            End If
            ' Same thirty-element array as the synchronous call; any change to one must be made to
            ' the other.
            Me.InvokeAsync("ManualRatesV8", New Object() {Token, FromWarehouse, ShipName, ShipCompany, ShipAddress1, ShipAddress2, ShipCity, ShipState, ShipZip, ShipCountry, ShipFromName, ShipFromCompany, ShipFromAddress1, ShipFromAddress2, ShipFromCity, ShipFromState, ShipFromZip, ShipFromCountry, PONumber, InvoiceNbr, BoxWidth, BoxHeight, BoxLength, Weight, SignatureRequired, SaturdayDelivery, BillMethod, CustomerAccount, CustomerAccountZip, CustomsInfo}, Me.ManualRatesV8OperationCompleted, userState)
        End Sub
        
        Private Sub OnManualRatesV8OperationCompleted(ByVal arg As Object)
            ' The ManualRatesV8Completed handler receives the wrapped Results, Error, Cancelled
            ' and UserState.
            If (Not (Me.ManualRatesV8CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ManualRatesV8Completed(Me, New ManualRatesV8CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a token and InvoiceNbr as Strings and returns the reply String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/GetEasyPostRateEstimate", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEasyPostRateEstimate(ByVal Token As String, ByVal InvoiceNbr As String) As String
            ' Blocks until the reply arrives; a SOAP fault surfaces here as an exception.
            Dim results() As Object = Me.Invoke("GetEasyPostRateEstimate", New Object() {Token, InvoiceNbr})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Nothing userState variant.
        ''' </summary>
        Public Overloads Sub GetEasyPostRateEstimateAsync(ByVal Token As String, ByVal InvoiceNbr As String)
            Me.GetEasyPostRateEstimateAsync(Token, InvoiceNbr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking GetEasyPostRateEstimate reporting through GetEasyPostRateEstimateCompleted.
        ''' </summary>
        Public Overloads Sub GetEasyPostRateEstimateAsync(ByVal Token As String, ByVal InvoiceNbr As String, ByVal userState As Object)
            If (Me.GetEasyPostRateEstimateOperationCompleted Is Nothing) Then
                Me.GetEasyPostRateEstimateOperationCompleted = AddressOf Me.OnGetEasyPostRateEstimateOperationCompleted
            End If
            ' The two arguments follow the synchronous method's parameter order.
            Me.InvokeAsync("GetEasyPostRateEstimate", New Object() {Token, InvoiceNbr}, Me.GetEasyPostRateEstimateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEasyPostRateEstimateOperationCompleted(ByVal arg As Object)
            ' No subscriber means the estimate result is dropped.
            If (Not (Me.GetEasyPostRateEstimateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEasyPostRateEstimateCompleted(Me, New GetEasyPostRateEstimateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike ShippingLabel, ShippingDocID and PackageNumber are Long here, so they are
        ''' serialized as 64-bit integers rather than strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/EasyPostConvertLabelToZPL", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EasyPostConvertLabelToZPL(ByVal Token As String, ByVal ShippingDocID As Long, ByVal PackageNumber As Long) As String
            ' The Long arguments are boxed into the Object array, keeping their type for
            ' serialization.
            Dim results() As Object = Me.Invoke("EasyPostConvertLabelToZPL", New Object() {Token, ShippingDocID, PackageNumber})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the two Long values with a Nothing userState.
        ''' </summary>
        Public Overloads Sub EasyPostConvertLabelToZPLAsync(ByVal Token As String, ByVal ShippingDocID As Long, ByVal PackageNumber As Long)
            Me.EasyPostConvertLabelToZPLAsync(Token, ShippingDocID, PackageNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking EasyPostConvertLabelToZPL; the converted String comes through
        ''' EasyPostConvertLabelToZPLCompleted.
        ''' </summary>
        Public Overloads Sub EasyPostConvertLabelToZPLAsync(ByVal Token As String, ByVal ShippingDocID As Long, ByVal PackageNumber As Long, ByVal userState As Object)
            If (Me.EasyPostConvertLabelToZPLOperationCompleted Is Nothing) Then
                Me.EasyPostConvertLabelToZPLOperationCompleted = AddressOf Me.OnEasyPostConvertLabelToZPLOperationCompleted
            End If
            ' The array order {Token, ShippingDocID, PackageNumber} matches the synchronous
            ' signature.
            Me.InvokeAsync("EasyPostConvertLabelToZPL", New Object() {Token, ShippingDocID, PackageNumber}, Me.EasyPostConvertLabelToZPLOperationCompleted, userState)
        End Sub
        
        Private Sub OnEasyPostConvertLabelToZPLOperationCompleted(ByVal arg As Object)
            ' Raises EasyPostConvertLabelToZPLCompleted only when a handler exists.
            If (Not (Me.EasyPostConvertLabelToZPLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EasyPostConvertLabelToZPLCompleted(Me, New EasyPostConvertLabelToZPLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here ShippingDocID and PackageNumber are Strings, so callers holding numeric IDs must
        ''' convert them before calling.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ShippingLabel", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ShippingLabel(ByVal Token As String, ByVal ShippingDocID As String, ByVal PackageNumber As String, ByVal Carrier As String) As String
            ' Four String arguments serialized in signature order; the reply's first element is
            ' returned.
            Dim results() As Object = Me.Invoke("ShippingLabel", New Object() {Token, ShippingDocID, PackageNumber, Carrier})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Nothing userState overload of ShippingLabelAsync.
        ''' </summary>
        Public Overloads Sub ShippingLabelAsync(ByVal Token As String, ByVal ShippingDocID As String, ByVal PackageNumber As String, ByVal Carrier As String)
            Me.ShippingLabelAsync(Token, ShippingDocID, PackageNumber, Carrier, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of ShippingLabel, reporting through ShippingLabelCompleted.
        ''' </summary>
        Public Overloads Sub ShippingLabelAsync(ByVal Token As String, ByVal ShippingDocID As String, ByVal PackageNumber As String, ByVal Carrier As String, ByVal userState As Object)
            If (Me.ShippingLabelOperationCompleted Is Nothing) Then
                Me.ShippingLabelOperationCompleted = AddressOf Me.OnShippingLabelOperationCompleted
            End If
            ' The callback cached above is passed with the caller's userState so the event can
            ' name the originating call.
            Me.InvokeAsync("ShippingLabel", New Object() {Token, ShippingDocID, PackageNumber, Carrier}, Me.ShippingLabelOperationCompleted, userState)
        End Sub
        
        Private Sub OnShippingLabelOperationCompleted(ByVal arg As Object)
            ' Event raised only for attached handlers.
            If (Not (Me.ShippingLabelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ShippingLabelCompleted(Me, New ShippingLabelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mixes String and Long parameters; the two IDs are Long here, matching
        ''' EasyPostConvertLabelToZPL rather than ShippingLabel.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ManualShippingLabel", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ManualShippingLabel(ByVal Token As String, ByVal EasyPostShipment As String, ByVal Carrier As String, ByVal Service As String, ByVal ShippingDocID As Long, ByVal PackageNumber As Long) As String
            ' Six values, in signature order, become six child elements of the wrapped request.
            Dim results() As Object = Me.Invoke("ManualShippingLabel", New Object() {Token, EasyPostShipment, Carrier, Service, ShippingDocID, PackageNumber})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards six arguments plus a Nothing userState.
        ''' </summary>
        Public Overloads Sub ManualShippingLabelAsync(ByVal Token As String, ByVal EasyPostShipment As String, ByVal Carrier As String, ByVal Service As String, ByVal ShippingDocID As Long, ByVal PackageNumber As Long)
            Me.ManualShippingLabelAsync(Token, EasyPostShipment, Carrier, Service, ShippingDocID, PackageNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking ManualShippingLabel; the result is delivered via
        ''' ManualShippingLabelCompleted.
        ''' </summary>
        Public Overloads Sub ManualShippingLabelAsync(ByVal Token As String, ByVal EasyPostShipment As String, ByVal Carrier As String, ByVal Service As String, ByVal ShippingDocID As Long, ByVal PackageNumber As Long, ByVal userState As Object)
            If (Me.ManualShippingLabelOperationCompleted Is Nothing) Then
                Me.ManualShippingLabelOperationCompleted = AddressOf Me.OnManualShippingLabelOperationCompleted
            End If
            ' The array order must stay aligned with the synchronous ManualShippingLabel
            ' parameters.
            Me.InvokeAsync("ManualShippingLabel", New Object() {Token, EasyPostShipment, Carrier, Service, ShippingDocID, PackageNumber}, Me.ManualShippingLabelOperationCompleted, userState)
        End Sub
        
        Private Sub OnManualShippingLabelOperationCompleted(ByVal arg As Object)
            ' Raises ManualShippingLabelCompleted only when subscribed.
            If (Not (Me.ManualShippingLabelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ManualShippingLabelCompleted(Me, New ManualShippingLabelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A Sub rather than a Function: the server sends back no value, only success or a fault.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/DeleteSellBriteItem", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DeleteSellBriteItem(ByVal ItemNumber As String)
            ' The result array from Invoke is ignored because there is no return value; a fault
            ' still throws here.
            Me.Invoke("DeleteSellBriteItem", New Object() {ItemNumber})
        End Sub
        
        ''' <summary>
        ''' Forwards with a Nothing userState to the full async overload.
        ''' </summary>
        Public Overloads Sub DeleteSellBriteItemAsync(ByVal ItemNumber As String)
            Me.DeleteSellBriteItemAsync(ItemNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking form of DeleteSellBriteItem; only completion, error and cancel state come
        ''' back, with no result value.
        ''' </summary>
        Public Overloads Sub DeleteSellBriteItemAsync(ByVal ItemNumber As String, ByVal userState As Object)
            If (Me.DeleteSellBriteItemOperationCompleted Is Nothing) Then
                Me.DeleteSellBriteItemOperationCompleted = AddressOf Me.OnDeleteSellBriteItemOperationCompleted
            End If
            ' Uses the same lazily cached callback pattern as the other operations, keyed to
            ' DeleteSellBriteItem.
            Me.InvokeAsync("DeleteSellBriteItem", New Object() {ItemNumber}, Me.DeleteSellBriteItemOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
