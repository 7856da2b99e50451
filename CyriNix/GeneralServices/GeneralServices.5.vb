Namespace GeneralServices
    
    Partial Public Class GeneralServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Returns as soon as the request is queued. The reply comes back later through
        ''' OnGetMagentoProductVisibilityOperationCompleted and reaches callers only through the
        ''' GetMagentoProductVisibilityCompleted event, so nothing comes back from this method
        ''' itself.
        ''' </summary>
        Public Overloads Sub GetMagentoProductVisibilityAsync(ByVal ItemNumber As String, ByVal WebSiteID As String, ByVal userState As Object)
            ' The completion delegate is created on the first asynchronous call and reused for
            ' every later call of this operation. It is never cleared.
            If (Me.GetMagentoProductVisibilityOperationCompleted Is Nothing) Then
                Me.GetMagentoProductVisibilityOperationCompleted = AddressOf Me.OnGetMagentoProductVisibilityOperationCompleted
            End If
            ' The operation name must match the synchronous method carrying the SOAP attribute,
            ' because InvokeAsync serializes the request from that method. userState identifies
            ' this call in the completed event and in CancelAsync. Calls still pending at the same
            ' time that pass a userState each need a different one.
            Me.InvokeAsync("GetMagentoProductVisibility", New Object() {ItemNumber, WebSiteID}, Me.GetMagentoProductVisibilityOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This runs when the asynchronous call ends, whether it succeeded, failed or was
        ''' cancelled. If no handler is attached to the event, the result and any error are dropped
        ''' without notice.
        ''' </summary>
        Private Sub OnGetMagentoProductVisibilityOperationCompleted(ByVal arg As Object)
            ' GetMagentoProductVisibilityCompletedEvent is the hidden backing field VB creates for
            ' the event. It is Nothing while no handler is attached.
            If (Not (Me.GetMagentoProductVisibilityCompletedEvent) Is Nothing) Then
                ' This method is only handed to InvokeAsync, which passes an
                ' InvokeCompletedEventArgs, so the cast holds.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors and cancellation travel inside the event args instead of being thrown, so
                ' handlers check Error and Cancelled before using the result. The event is raised
                ' through the synchronization context captured when the call started. In a
                ' WinForms app, handlers therefore run on the thread that called the Async method.
                RaiseEvent GetMagentoProductVisibilityCompleted(Me, New GetMagentoProductVisibilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' With Literal use and Wrapped style, the request body is one element named after the
        ''' method in RequestNamespace. Each VB parameter name becomes a child element name.
        ''' Renaming a parameter or reordering the argument array changes what the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/SetMagentoProductVisibility", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetMagentoProductVisibility(ByVal ItemNumber As String, ByVal WebsiteID As String, ByVal Visibility As Boolean) As String
            ' Invoke looks up this method's metadata by the name string, so the string must equal
            ' the method name exactly. The array must list the arguments in declared parameter
            ' order. A SOAP fault or transport failure surfaces as an exception thrown from
            ' Invoke, not as a return value.
            Dim results() As Object = Me.Invoke("SetMagentoProductVisibility", New Object() {ItemNumber, WebsiteID, Visibility})
            ' The reply value is the first element of results. If the reply carries no value, the
            ' cast yields Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the four-argument overload, so the delegate setup and the InvokeAsync call
        ''' live in one place. A change to the argument list must be made in both overloads and in
        ''' the synchronous SetMagentoProductVisibility.
        ''' </summary>
        Public Overloads Sub SetMagentoProductVisibilityAsync(ByVal ItemNumber As String, ByVal WebsiteID As String, ByVal Visibility As Boolean)
            ' This passes Nothing as userState, so the call cannot be told apart from others in
            ' the completed event or cancelled on its own.
            Me.SetMagentoProductVisibilityAsync(ItemNumber, WebsiteID, Visibility, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues SetMagentoProductVisibility without blocking. The caller learns the outcome only
        ''' from SetMagentoProductVisibilityCompleted, raised by
        ''' OnSetMagentoProductVisibilityOperationCompleted once the reply, fault or cancellation
        ''' arrives.
        ''' </summary>
        Public Overloads Sub SetMagentoProductVisibilityAsync(ByVal ItemNumber As String, ByVal WebsiteID As String, ByVal Visibility As Boolean, ByVal userState As Object)
            ' The delegate is kept in a field, so repeated calls reuse one instance instead of
            ' binding a new one each time.
            If (Me.SetMagentoProductVisibilityOperationCompleted Is Nothing) Then
                Me.SetMagentoProductVisibilityOperationCompleted = AddressOf Me.OnSetMagentoProductVisibilityOperationCompleted
            End If
            ' The array order ItemNumber, WebsiteID, Visibility matches the synchronous method's
            ' parameters. Visibility is boxed here, and the serializer writes it as the text true
            ' or false in the request.
            Me.InvokeAsync("SetMagentoProductVisibility", New Object() {ItemNumber, WebsiteID, Visibility}, Me.SetMagentoProductVisibilityOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync takes a SendOrPostCallback, whose single parameter is Object. That is why
        ''' arg arrives untyped and is cast below.
        ''' </summary>
        Private Sub OnSetMagentoProductVisibilityOperationCompleted(ByVal arg As Object)
            ' With no handler attached, a finished call leaves no trace, including any fault.
            If (Not (Me.SetMagentoProductVisibilityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array goes to SetMagentoProductVisibilityCompletedEventArgs together
                ' with the error, cancelled flag and userState. The caller's userState is handed
                ' back unchanged so handlers can match replies to calls.
                RaiseEvent SetMagentoProductVisibilityCompleted(Me, New SetMagentoProductVisibilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action string and the namespaces must match what the service publishes. The
        ''' request is built from this attribute, so a mismatch makes the service reject or misroute
        ''' the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/GetMagentoInStockStatus", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMagentoInStockStatus(ByVal ItemNumber As String) As String
            ' The request has a single child element, ItemNumber. A Nothing ItemNumber is passed
            ' straight through to the serializer.
            Dim results() As Object = Me.Invoke("GetMagentoInStockStatus", New Object() {ItemNumber})
            ' The status comes back as raw text. No parsing or mapping to a Boolean happens here,
            ' so callers interpret the string themselves.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This overload sends Nothing as userState, so replies from overlapping calls cannot be
        ''' told apart in GetMagentoInStockStatusCompleted.
        ''' </summary>
        Public Overloads Sub GetMagentoInStockStatusAsync(ByVal ItemNumber As String)
            Me.GetMagentoInStockStatusAsync(ItemNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' The operation name string must stay equal to GetMagentoInStockStatus, because the
        ''' serialization rules are read from that synchronous method.
        ''' </summary>
        Public Overloads Sub GetMagentoInStockStatusAsync(ByVal ItemNumber As String, ByVal userState As Object)
            ' The delegate is created once and then reused by every later asynchronous call of
            ' this operation.
            If (Me.GetMagentoInStockStatusOperationCompleted Is Nothing) Then
                Me.GetMagentoInStockStatusOperationCompleted = AddressOf Me.OnGetMagentoInStockStatusOperationCompleted
            End If
            ' ItemNumber is the only argument, matching the one parameter of the synchronous
            ' method.
            Me.InvokeAsync("GetMagentoInStockStatus", New Object() {ItemNumber}, Me.GetMagentoInStockStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the call finishes, on the context captured when GetMagentoInStockStatusAsync
        ''' started.
        ''' </summary>
        Private Sub OnGetMagentoInStockStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMagentoInStockStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The caller's userState comes back unchanged in the event args, so handlers can
                ' match each reply to its request.
                RaiseEvent GetMagentoInStockStatusCompleted(Me, New GetMagentoInStockStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The reply element is read as a Boolean because the synchronous method's return type is
        ''' Boolean. Changing that type changes how the reply is deserialized.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/SetMagentoInStockStatus", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetMagentoInStockStatus(ByVal ItemNumber As String, ByVal InStockStatus As Boolean) As Boolean
            ' InStockStatus is boxed and serialized as true or false. Its position after
            ' ItemNumber follows the parameter order.
            Dim results() As Object = Me.Invoke("SetMagentoInStockStatus", New Object() {ItemNumber, InStockStatus})
            ' CType of Nothing to Boolean yields False, so a reply without a value reads the same
            ' as an explicit False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState. A pending call started this way can only be stopped
        ''' by cancelling with that same Nothing state.
        ''' </summary>
        Public Overloads Sub SetMagentoInStockStatusAsync(ByVal ItemNumber As String, ByVal InStockStatus As Boolean)
            Me.SetMagentoInStockStatusAsync(ItemNumber, InStockStatus, Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares the lazily created SetMagentoInStockStatusOperationCompleted delegate with every
        ''' other asynchronous call of this operation.
        ''' </summary>
        Public Overloads Sub SetMagentoInStockStatusAsync(ByVal ItemNumber As String, ByVal InStockStatus As Boolean, ByVal userState As Object)
            If (Me.SetMagentoInStockStatusOperationCompleted Is Nothing) Then
                Me.SetMagentoInStockStatusOperationCompleted = AddressOf Me.OnSetMagentoInStockStatusOperationCompleted
            End If
            ' The two-element array must keep the same order as the synchronous method, ItemNumber
            ' first and then InStockStatus.
            Me.InvokeAsync("SetMagentoInStockStatus", New Object() {ItemNumber, InStockStatus}, Me.SetMagentoInStockStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The arg cast holds because this method is only ever handed to InvokeAsync as its
        ''' completion callback.
        ''' </summary>
        Private Sub OnSetMagentoInStockStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetMagentoInStockStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean reply reaches handlers inside Results, wrapped by
                ' SetMagentoInStockStatusCompletedEventArgs. No conversion happens in this
                ' handler.
                RaiseEvent SetMagentoInStockStatusCompleted(Me, New SetMagentoInStockStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' MaxSaleQty is declared Long, so it is sent as a 64-bit integer. For example, 12 goes out
        ''' as the element text 12, and values beyond the 32-bit range still fit.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/SetMagentoMaxSale", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetMagentoMaxSale(ByVal ItemNumber As String, ByVal WebsiteID As String, ByVal MaxSaleQty As Long) As String
            ' The reply is read as a string even though the input is numeric. Any success flag is
            ' encoded in that text.
            Dim results() As Object = Me.Invoke("SetMagentoMaxSale", New Object() {ItemNumber, WebsiteID, MaxSaleQty})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState, so the completed event cannot tell this call from
        ''' another pending SetMagentoMaxSale call.
        ''' </summary>
        Public Overloads Sub SetMagentoMaxSaleAsync(ByVal ItemNumber As String, ByVal WebsiteID As String, ByVal MaxSaleQty As Long)
            Me.SetMagentoMaxSaleAsync(ItemNumber, WebsiteID, MaxSaleQty, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking. The outcome reaches handlers only through
        ''' SetMagentoMaxSaleCompleted.
        ''' </summary>
        Public Overloads Sub SetMagentoMaxSaleAsync(ByVal ItemNumber As String, ByVal WebsiteID As String, ByVal MaxSaleQty As Long, ByVal userState As Object)
            ' The delegate field starts as Nothing and is filled on the first asynchronous call
            ' only.
            If (Me.SetMagentoMaxSaleOperationCompleted Is Nothing) Then
                Me.SetMagentoMaxSaleOperationCompleted = AddressOf Me.OnSetMagentoMaxSaleOperationCompleted
            End If
            ' MaxSaleQty is boxed as a Long here. Passing an Integer variable still works, because
            ' VB widens it to Long at the call site.
            Me.InvokeAsync("SetMagentoMaxSale", New Object() {ItemNumber, WebsiteID, MaxSaleQty}, Me.SetMagentoMaxSaleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' As with the other completion handlers, this runs for success, fault and cancellation
        ''' alike.
        ''' </summary>
        Private Sub OnSetMagentoMaxSaleOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetMagentoMaxSaleCompletedEvent) Is Nothing) Then
                ' The Results array is passed unchanged. The event args class decides how the
                ' first element is exposed.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetMagentoMaxSaleCompleted(Me, New SetMagentoMaxSaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request carries only ItemNumber and WebsiteID. Whatever tax code gets applied is
        ''' decided by the service, since no code value is sent from here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/SetMagentoTaxCode", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetMagentoTaxCode(ByVal ItemNumber As String, ByVal WebsiteID As String) As String
            ' Arguments follow the declared parameter order, ItemNumber then WebsiteID.
            Dim results() As Object = Me.Invoke("SetMagentoTaxCode", New Object() {ItemNumber, WebsiteID})
            ' The reply text is returned as is. Any success or failure meaning inside it is left
            ' to the caller.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState to the three-argument overload.
        ''' </summary>
        Public Overloads Sub SetMagentoTaxCodeAsync(ByVal ItemNumber As String, ByVal WebsiteID As String)
            Me.SetMagentoTaxCodeAsync(ItemNumber, WebsiteID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completion delegate is bound on the first use and kept for every later
        ''' SetMagentoTaxCode call.
        ''' </summary>
        Public Overloads Sub SetMagentoTaxCodeAsync(ByVal ItemNumber As String, ByVal WebsiteID As String, ByVal userState As Object)
            If (Me.SetMagentoTaxCodeOperationCompleted Is Nothing) Then
                Me.SetMagentoTaxCodeOperationCompleted = AddressOf Me.OnSetMagentoTaxCodeOperationCompleted
            End If
            ' The operation name string must match the synchronous SetMagentoTaxCode method, or
            ' InvokeAsync cannot find its SOAP metadata.
            Me.InvokeAsync("SetMagentoTaxCode", New Object() {ItemNumber, WebsiteID}, Me.SetMagentoTaxCodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the untyped callback argument back to InvokeCompletedEventArgs before raising
        ''' the typed event.
        ''' </summary>
        Private Sub OnSetMagentoTaxCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetMagentoTaxCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' SetMagentoTaxCodeCompletedEventArgs receives the whole Results array, so the
                ' first element holds the reply string.
                RaiseEvent SetMagentoTaxCodeCompleted(Me, New SetMagentoTaxCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one string, ShippingDocPackagesID, and expects a Boolean element in the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ShipShopify", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ShipShopify(ByVal ShippingDocPackagesID As String) As Boolean
            ' The ID is passed as a string. No format check happens before it is sent.
            Dim results() As Object = Me.Invoke("ShipShopify", New Object() {ShippingDocPackagesID})
            ' As in SetMagentoInStockStatus, a reply without a value becomes False, which looks
            ' the same as a refused shipment update.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState, so overlapping calls cannot be told apart in
        ''' ShipShopifyCompleted.
        ''' </summary>
        Public Overloads Sub ShipShopifyAsync(ByVal ShippingDocPackagesID As String)
            Me.ShipShopifyAsync(ShippingDocPackagesID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the ShipShopify request and returns at once. The Boolean result arrives later in
        ''' ShipShopifyCompleted.
        ''' </summary>
        Public Overloads Sub ShipShopifyAsync(ByVal ShippingDocPackagesID As String, ByVal userState As Object)
            If (Me.ShipShopifyOperationCompleted Is Nothing) Then
                Me.ShipShopifyOperationCompleted = AddressOf Me.OnShipShopifyOperationCompleted
            End If
            ' The single-element array mirrors the synchronous method's one parameter.
            Me.InvokeAsync("ShipShopify", New Object() {ShippingDocPackagesID}, Me.ShipShopifyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Only raises ShipShopifyCompleted when a handler is attached. Otherwise the Boolean
        ''' result is discarded.
        ''' </summary>
        Private Sub OnShipShopifyOperationCompleted(ByVal arg As Object)
            If (Not (Me.ShipShopifyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The wrapped Results still hold the raw reply value. Any Nothing-to-False
                ' conversion depends on the event args class, not on this handler.
                RaiseEvent ShipShopifyCompleted(Me, New ShipShopifyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' All three parameters are strings, so swapping ResetLink and SendTo in the array below
        ''' would still compile but would send each value under the wrong element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/SendPasswordResetEmail", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendPasswordResetEmail(ByVal Token As String, ByVal ResetLink As String, ByVal SendTo As String) As Boolean
            ' The order Token, ResetLink, SendTo must match the parameter list exactly, because
            ' elements are named by position.
            Dim results() As Object = Me.Invoke("SendPasswordResetEmail", New Object() {Token, ResetLink, SendTo})
            ' A reply without a value becomes False here, so False does not by itself show whether
            ' the service rejected the request or sent nothing.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState to the four-argument overload.
        ''' </summary>
        Public Overloads Sub SendPasswordResetEmailAsync(ByVal Token As String, ByVal ResetLink As String, ByVal SendTo As String)
            Me.SendPasswordResetEmailAsync(Token, ResetLink, SendTo, Nothing)
        End Sub
        
        ''' <summary>
        ''' The caller supplies userState to tell this reset request apart from others in
        ''' SendPasswordResetEmailCompleted, or to cancel it alone.
        ''' </summary>
        Public Overloads Sub SendPasswordResetEmailAsync(ByVal Token As String, ByVal ResetLink As String, ByVal SendTo As String, ByVal userState As Object)
            If (Me.SendPasswordResetEmailOperationCompleted Is Nothing) Then
                Me.SendPasswordResetEmailOperationCompleted = AddressOf Me.OnSendPasswordResetEmailOperationCompleted
            End If
            ' The argument order must match the synchronous method. The compiler cannot catch a
            ' swap between these three strings.
            Me.InvokeAsync("SendPasswordResetEmail", New Object() {Token, ResetLink, SendTo}, Me.SendPasswordResetEmailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The cast holds because this method is only handed to InvokeAsync as its completion
        ''' callback.
        ''' </summary>
        Private Sub OnSendPasswordResetEmailOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendPasswordResetEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors come back in invokeArgs.Error rather than as a thrown exception, so a
                ' failed send is visible only to handlers that inspect it.
                RaiseEvent SendPasswordResetEmailCompleted(Me, New SendPasswordResetEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shares the three-string shape of SendPasswordResetEmail, with EmailBody in the second
        ''' position. The body text is escaped by the XML serializer, so markup in it travels as
        ''' character data.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/SendEMail", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEMail(ByVal Token As String, ByVal EmailBody As String, ByVal SendTo As String) As Boolean
            ' The array order Token, EmailBody, SendTo fixes which element each string is sent
            ' under.
            Dim results() As Object = Me.Invoke("SendEMail", New Object() {Token, EmailBody, SendTo})
            ' A reply without a value becomes False here too.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub SendEMailAsync(ByVal Token As String, ByVal EmailBody As String, ByVal SendTo As String)
            Me.SendEMailAsync(Token, EmailBody, SendTo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the SendEMail request. Completion is reported only through SendEMailCompleted.
        ''' </summary>
        Public Overloads Sub SendEMailAsync(ByVal Token As String, ByVal EmailBody As String, ByVal SendTo As String, ByVal userState As Object)
            If (Me.SendEMailOperationCompleted Is Nothing) Then
                Me.SendEMailOperationCompleted = AddressOf Me.OnSendEMailOperationCompleted
            End If
            ' The operation name string ties this call to the synchronous SendEMail method's SOAP
            ' attribute.
            Me.InvokeAsync("SendEMail", New Object() {Token, EmailBody, SendTo}, Me.SendEMailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' When no handler is attached, the Boolean result and any fault are both dropped.
        ''' </summary>
        Private Sub OnSendEMailOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEMailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the Results array, error, cancelled flag and the caller's userState
                ' into SendEMailCompletedEventArgs.
                RaiseEvent SendEMailCompleted(Me, New SendEMailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends Token, TrackingNumber and Carrier as three strings and returns the reply as raw
        ''' text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/EasyPostStartTracking", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EasyPostStartTracking(ByVal Token As String, ByVal TrackingNumber As String, ByVal Carrier As String) As String
            ' The positional order must match the parameter list, since all three values are
            ' strings and a swap would go unnoticed.
            Dim results() As Object = Me.Invoke("EasyPostStartTracking", New Object() {Token, TrackingNumber, Carrier})
            ' No parsing happens here. The caller reads whatever the service put in the reply
            ' text.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub EasyPostStartTrackingAsync(ByVal Token As String, ByVal TrackingNumber As String, ByVal Carrier As String)
            Me.EasyPostStartTrackingAsync(Token, TrackingNumber, Carrier, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completion delegate is created on first use and reused after that.
        ''' </summary>
        Public Overloads Sub EasyPostStartTrackingAsync(ByVal Token As String, ByVal TrackingNumber As String, ByVal Carrier As String, ByVal userState As Object)
            If (Me.EasyPostStartTrackingOperationCompleted Is Nothing) Then
                Me.EasyPostStartTrackingOperationCompleted = AddressOf Me.OnEasyPostStartTrackingOperationCompleted
            End If
            ' The argument array mirrors the synchronous EasyPostStartTracking parameters in
            ' order.
            Me.InvokeAsync("EasyPostStartTracking", New Object() {Token, TrackingNumber, Carrier}, Me.EasyPostStartTrackingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished call, whatever its outcome.
        ''' </summary>
        Private Sub OnEasyPostStartTrackingOperationCompleted(ByVal arg As Object)
            If (Not (Me.EasyPostStartTrackingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results pass unchanged into EasyPostStartTrackingCompletedEventArgs, which
                ' exposes the reply.
                RaiseEvent EasyPostStartTrackingCompleted(Me, New EasyPostStartTrackingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four string parameters: Token, ShippingDocID, PackageNumber and LabelFormat.
        ''' PackageNumber is sent as text, so leading zeros or other formatting go out exactly as
        ''' given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/EasyPostShipmentID", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EasyPostShipmentID(ByVal Token As String, ByVal ShippingDocID As String, ByVal PackageNumber As String, ByVal LabelFormat As String) As String
            ' Reordering this array would send values under the wrong element names without any
            ' compile error.
            Dim results() As Object = Me.Invoke("EasyPostShipmentID", New Object() {Token, ShippingDocID, PackageNumber, LabelFormat})
            ' The reply string is returned as is, with no parsing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState to the five-argument overload.
        ''' </summary>
        Public Overloads Sub EasyPostShipmentIDAsync(ByVal Token As String, ByVal ShippingDocID As String, ByVal PackageNumber As String, ByVal LabelFormat As String)
            Me.EasyPostShipmentIDAsync(Token, ShippingDocID, PackageNumber, LabelFormat, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the EasyPostShipmentID call without blocking. Handlers of
        ''' EasyPostShipmentIDCompleted receive the reply string.
        ''' </summary>
        Public Overloads Sub EasyPostShipmentIDAsync(ByVal Token As String, ByVal ShippingDocID As String, ByVal PackageNumber As String, ByVal LabelFormat As String, ByVal userState As Object)
            If (Me.EasyPostShipmentIDOperationCompleted Is Nothing) Then
                Me.EasyPostShipmentIDOperationCompleted = AddressOf Me.OnEasyPostShipmentIDOperationCompleted
            End If
            ' The four values must stay in the same order as the synchronous method's parameters.
            Me.InvokeAsync("EasyPostShipmentID", New Object() {Token, ShippingDocID, PackageNumber, LabelFormat}, Me.EasyPostShipmentIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the untyped callback argument and raises the typed event only when someone is
        ''' listening.
        ''' </summary>
        Private Sub OnEasyPostShipmentIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.EasyPostShipmentIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' userState is carried back so a handler can match this reply to the package it
                ' was requested for.
                RaiseEvent EasyPostShipmentIDCompleted(Me, New EasyPostShipmentIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes one string, InvoiceNbr, and returns the reply as a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/TrackingWav", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrackingWav(ByVal InvoiceNbr As String) As String
            ' The single-element array holds InvoiceNbr, matching the one parameter.
            Dim results() As Object = Me.Invoke("TrackingWav", New Object() {InvoiceNbr})
            ' Whatever content the reply string carries is returned unchanged, with no decoding
            ' here.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub TrackingWavAsync(ByVal InvoiceNbr As String)
            Me.TrackingWavAsync(InvoiceNbr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the request. The reply reaches callers through TrackingWavCompleted.
        ''' </summary>
        Public Overloads Sub TrackingWavAsync(ByVal InvoiceNbr As String, ByVal userState As Object)
            If (Me.TrackingWavOperationCompleted Is Nothing) Then
                Me.TrackingWavOperationCompleted = AddressOf Me.OnTrackingWavOperationCompleted
            End If
            ' The operation name must equal the synchronous TrackingWav method.
            Me.InvokeAsync("TrackingWav", New Object() {InvoiceNbr}, Me.TrackingWavOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the call ends, on the context captured at the start.
        ''' </summary>
        Private Sub OnTrackingWavOperationCompleted(ByVal arg As Object)
            If (Not (Me.TrackingWavCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' TrackingWavCompletedEventArgs receives the raw Results array.
                RaiseEvent TrackingWavCompleted(Me, New TrackingWavCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A Sub with no parameters, so the request body is just the empty wrapper element for
        ''' CreatePrintJob.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/CreatePrintJob", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CreatePrintJob()
            ' New Object(-1) {} has upper bound -1, so its length is 0 and the request carries no
            ' parameters. Nothing comes back to read, but a fault is still thrown as an exception.
            Me.Invoke("CreatePrintJob", New Object(-1) {})
        End Sub
        
        ''' <summary>
        ''' Forwards with Nothing as userState, so only one such pending call can be told apart.
        ''' </summary>
        Public Overloads Sub CreatePrintJobAsync()
            Me.CreatePrintJobAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The caller's userState is the only way to match or cancel a particular CreatePrintJob
        ''' call, because the request itself carries no data.
        ''' </summary>
        Public Overloads Sub CreatePrintJobAsync(ByVal userState As Object)
            ' The delegate is stored on first use and reused by every later call.
            If (Me.CreatePrintJobOperationCompleted Is Nothing) Then
                Me.CreatePrintJobOperationCompleted = AddressOf Me.OnCreatePrintJobOperationCompleted
            End If
            ' This sends the same empty argument list as the synchronous call.
            Me.InvokeAsync("CreatePrintJob", New Object(-1) {}, Me.CreatePrintJobOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the callback argument before checking the error and cancelled state.
        ''' </summary>
        Private Sub OnCreatePrintJobOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreatePrintJobCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The operation returns no value, so plain AsyncCompletedEventArgs is raised.
                ' Handlers can only check Error and Cancelled.
                RaiseEvent CreatePrintJobCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Seven strings go out in the order Token, Street1, Street2, City, State, Zip, Country,
        ''' and a DataSet comes back. The XML serializer rebuilds the DataSet from the schema and
        ''' data in the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/AddressValidation", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddressValidation(ByVal Token As String, ByVal Street1 As String, ByVal Street2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String) As System.Data.DataSet
            ' The seven strings are positional. Swapping City and State, for instance, compiles
            ' but sends each value under the other's element name.
            Dim results() As Object = Me.Invoke("AddressValidation", New Object() {Token, Street1, Street2, City, State, Zip, Country})
            ' The tables and columns in the returned DataSet come from the service's reply, and
            ' nothing here fixes their layout. Callers must check for the tables they read. If the
            ' reply holds no DataSet, the cast yields Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState to the eight-argument overload.
        ''' </summary>
        Public Overloads Sub AddressValidationAsync(ByVal Token As String, ByVal Street1 As String, ByVal Street2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String)
            Me.AddressValidationAsync(Token, Street1, Street2, City, State, Zip, Country, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking. The DataSet arrives later through
        ''' AddressValidationCompleted.
        ''' </summary>
        Public Overloads Sub AddressValidationAsync(ByVal Token As String, ByVal Street1 As String, ByVal Street2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String, ByVal userState As Object)
            ' The delegate field is filled only on the first asynchronous call.
            If (Me.AddressValidationOperationCompleted Is Nothing) Then
                Me.AddressValidationOperationCompleted = AddressOf Me.OnAddressValidationOperationCompleted
            End If
            ' The array order must match the synchronous AddressValidation parameters exactly.
            Me.InvokeAsync("AddressValidation", New Object() {Token, Street1, Street2, City, State, Zip, Country}, Me.AddressValidationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Only raises AddressValidationCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnAddressValidationOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddressValidationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet stays inside Results, and AddressValidationCompletedEventArgs
                ' decides how it is exposed.
                RaiseEvent AddressValidationCompleted(Me, New AddressValidationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends Token and ShippingDocID and returns the reply text. The address itself is not sent
        ''' from here, only the ID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/CorrectAddress", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CorrectAddress(ByVal Token As String, ByVal ShippingDocID As String) As String
            ' The order is Token first, then ShippingDocID.
            Dim results() As Object = Me.Invoke("CorrectAddress", New Object() {Token, ShippingDocID})
            ' The reply string is returned unparsed.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CorrectAddressAsync(ByVal Token As String, ByVal ShippingDocID As String)
            Me.CorrectAddressAsync(Token, ShippingDocID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the CorrectAddress request. The outcome arrives through CorrectAddressCompleted.
        ''' </summary>
        Public Overloads Sub CorrectAddressAsync(ByVal Token As String, ByVal ShippingDocID As String, ByVal userState As Object)
            If (Me.CorrectAddressOperationCompleted Is Nothing) Then
                Me.CorrectAddressOperationCompleted = AddressOf Me.OnCorrectAddressOperationCompleted
            End If
            ' The two-element array mirrors the synchronous method's parameters.
            Me.InvokeAsync("CorrectAddress", New Object() {Token, ShippingDocID}, Me.CorrectAddressOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The cast below holds because only InvokeAsync calls this method.
        ''' </summary>
        Private Sub OnCorrectAddressOperationCompleted(ByVal arg As Object)
            If (Not (Me.CorrectAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The caller's userState is handed back so a handler can tell which shipping
                ' document the reply belongs to.
                RaiseEvent CorrectAddressCompleted(Me, New CorrectAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The XmlElementAttribute sends the second argument under the element name
        ''' EasyPostShipmentID, even though its VB name is EasyPostShipmentID1. Renaming the VB
        ''' parameter leaves the wire name unchanged, while removing the attribute would send
        ''' EasyPostShipmentID1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/GetEasyPostShipment", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEasyPostShipment(ByVal Token As String, <System.Xml.Serialization.XmlElementAttribute("EasyPostShipmentID")> ByVal EasyPostShipmentID1 As String) As String
            ' The array holds Token then EasyPostShipmentID1, and the serializer applies the
            ' element name from the attribute on the second parameter.
            Dim results() As Object = Me.Invoke("GetEasyPostShipment", New Object() {Token, EasyPostShipmentID1})
            ' The reply text is returned as is.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This overload carries no XmlElementAttribute, yet the request still uses the
        ''' EasyPostShipmentID element name. InvokeAsync takes its serialization rules from the
        ''' synchronous GetEasyPostShipment method named in the string, not from this overload.
        ''' </summary>
        Public Overloads Sub GetEasyPostShipmentAsync(ByVal Token As String, ByVal EasyPostShipmentID1 As String)
            Me.GetEasyPostShipmentAsync(Token, EasyPostShipmentID1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the call. The element renaming set on the synchronous method also applies here.
        ''' </summary>
        Public Overloads Sub GetEasyPostShipmentAsync(ByVal Token As String, ByVal EasyPostShipmentID1 As String, ByVal userState As Object)
            ' The completion delegate is created once and then reused.
            If (Me.GetEasyPostShipmentOperationCompleted Is Nothing) Then
                Me.GetEasyPostShipmentOperationCompleted = AddressOf Me.OnGetEasyPostShipmentOperationCompleted
            End If
            ' The operation name string is what links this call to the attribute-bearing
            ' synchronous method, and so to the EasyPostShipmentID element name.
            Me.InvokeAsync("GetEasyPostShipment", New Object() {Token, EasyPostShipmentID1}, Me.GetEasyPostShipmentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once the call succeeds, fails or is cancelled.
        ''' </summary>
        Private Sub OnGetEasyPostShipmentOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEasyPostShipmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetEasyPostShipmentCompletedEventArgs receives the Results array, error,
                ' cancelled flag and userState unchanged.
                RaiseEvent GetEasyPostShipmentCompleted(Me, New GetEasyPostShipmentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
