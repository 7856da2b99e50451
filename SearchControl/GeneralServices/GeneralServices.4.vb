' Client-side SOAP proxy methods that call a remote web service to read and update catalog item
' data, stock and sale settings, shipping and tracking steps, e-mail sending and address checks.
' Each operation has a blocking function that passes the operation name and an ordered argument
' array to the inherited Invoke and casts the first returned object. Each also has a pair of Async
' overloads that pass the same array to InvokeAsync along with a completion callback that is
' created once and then cached. When a queued request finishes, the matching private callback
' turns the library's InvokeCompletedEventArgs into an operation-specific event args object and
' raises that operation's Completed event, but only if a handler is attached. The cached callback
' fields and the event handlers are the state these methods share. The only order the code needs
' is that a handler be attached before the async call whose result it wants.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace GeneralServices
    
    Partial Public Class GeneralServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The first string is sent as the SOAPAction header. With Literal use and Wrapped style,
        ''' the body is a single GetMagentoProduct element in the request namespace, whose children
        ''' are named exactly as the parameters below. For example, item "A100" on site "1" travels
        ''' as ItemNumber=A100 and WebSiteID=1. Renaming a parameter renames its XML element, so the
        ''' service would no longer find the value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/GetMagentoProduct", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMagentoProduct(ByVal ItemNumber As String, ByVal WebSiteID As String) As String
            ' Invoke finds this method's serialization metadata by the string name, so the string
            ' must stay equal to the function name. The array must list the arguments in declared
            ' parameter order. The call blocks until the response arrives; a SOAP fault comes back
            ' as a SoapException and a transport failure as a WebException.
            Dim results() As Object = Me.Invoke("GetMagentoProduct", New Object() {ItemNumber, WebSiteID})
            ' results(0) is the deserialized return value, and any out values would follow it.
            ' With Option Strict Off the CType runs at run time, so a reply of another type fails
            ' here with an InvalidCastException rather than at compile time.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state, so the completed event's UserState is Nothing. Several
        ''' calls made through this overload cannot be told apart by their state.
        ''' </summary>
        Public Overloads Sub GetMagentoProductAsync(ByVal ItemNumber As String, ByVal WebSiteID As String)
            Me.GetMagentoProductAsync(ItemNumber, WebSiteID, Nothing)
        End Sub
        
        Public Overloads Sub GetMagentoProductAsync(ByVal ItemNumber As String, ByVal WebSiteID As String, ByVal userState As Object)
            ' The callback delegate is built on the first async call only and then reused by every
            ' later call for this operation.
            If (Me.GetMagentoProductOperationCompleted Is Nothing) Then
                Me.GetMagentoProductOperationCompleted = AddressOf Me.OnGetMagentoProductOperationCompleted
            End If
            ' InvokeAsync returns at once. The library captures the SynchronizationContext current
            ' at this point and posts the callback through it, so on a UI or ASP.NET context the
            ' event is raised on that context. The userState comes back in the event args and is
            ' the key CancelAsync takes to cancel this call.
            Me.InvokeAsync("GetMagentoProduct", New Object() {ItemNumber, WebSiteID}, Me.GetMagentoProductOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs the library builds when the request ends, whether it
        ''' succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnGetMagentoProductOperationCompleted(ByVal arg As Object)
            ' GetMagentoProductCompletedEvent is the hidden delegate field Visual Basic creates
            ' for the GetMagentoProductCompleted event. When no handler is attached, the results,
            ' any error and the cancelled flag are dropped without being read.
            If (Not (Me.GetMagentoProductCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is handed over rather than a cast value, so nothing is
                ' converted here. A failed call therefore reaches handlers through Error instead
                ' of throwing on this callback's thread.
                RaiseEvent GetMagentoProductCompleted(Me, New GetMagentoProductCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetMagentoProductVisibility differs from GetMagentoProduct only in its SOAPAction and
        ''' wrapper element name. Both send the same two child elements, ItemNumber and WebSiteID,
        ''' with that casing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/GetMagentoProductVisibility", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMagentoProductVisibility(ByVal ItemNumber As String, ByVal WebSiteID As String) As String
            Dim results() As Object = Me.Invoke("GetMagentoProductVisibility", New Object() {ItemNumber, WebSiteID})
            ' The visibility comes back as text, not as a Boolean. Any parsing into a flag is left
            ' to the caller.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMagentoProductVisibilityAsync(ByVal ItemNumber As String, ByVal WebSiteID As String)
            ' Forwards with Nothing as the user state, like the other short overloads.
            Me.GetMagentoProductVisibilityAsync(ItemNumber, WebSiteID, Nothing)
        End Sub
        
        Public Overloads Sub GetMagentoProductVisibilityAsync(ByVal ItemNumber As String, ByVal WebSiteID As String, ByVal userState As Object)
            If (Me.GetMagentoProductVisibilityOperationCompleted Is Nothing) Then
                Me.GetMagentoProductVisibilityOperationCompleted = AddressOf Me.OnGetMagentoProductVisibilityOperationCompleted
            End If
            ' The argument array is built when this call is made. Strings are immutable and value
            ' types are boxed, so changing the caller's variables afterwards does not change the
            ' queued request.
            Me.InvokeAsync("GetMagentoProductVisibility", New Object() {ItemNumber, WebSiteID}, Me.GetMagentoProductVisibilityOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMagentoProductVisibilityOperationCompleted(ByVal arg As Object)
            ' The handler check happens when the request completes, not when it starts. A handler
            ' attached while the request is in flight still receives the result.
            If (Not (Me.GetMagentoProductVisibilityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMagentoProductVisibilityCompleted(Me, New GetMagentoProductVisibilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation spells its parameter WebsiteID with a lower-case s, while the two Get
        ''' methods above use WebSiteID. XML element names are case-sensitive, so each method must
        ''' keep its own casing to match the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/SetMagentoProductVisibility", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetMagentoProductVisibility(ByVal ItemNumber As String, ByVal WebsiteID As String, ByVal Visibility As Boolean) As String
            ' Visibility is written as an xs:boolean, so True travels as "true" and False as
            ' "false".
            Dim results() As Object = Me.Invoke("SetMagentoProductVisibility", New Object() {ItemNumber, WebsiteID, Visibility})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SetMagentoProductVisibilityAsync(ByVal ItemNumber As String, ByVal WebsiteID As String, ByVal Visibility As Boolean)
            ' Forwards with Nothing as the user state, so handlers see Nothing in UserState.
            Me.SetMagentoProductVisibilityAsync(ItemNumber, WebsiteID, Visibility, Nothing)
        End Sub
        
        Public Overloads Sub SetMagentoProductVisibilityAsync(ByVal ItemNumber As String, ByVal WebsiteID As String, ByVal Visibility As Boolean, ByVal userState As Object)
            If (Me.SetMagentoProductVisibilityOperationCompleted Is Nothing) Then
                Me.SetMagentoProductVisibilityOperationCompleted = AddressOf Me.OnSetMagentoProductVisibilityOperationCompleted
            End If
            ' The argument array keeps the order ItemNumber, WebsiteID, Visibility, the same order
            ' as the blocking SetMagentoProductVisibility call. The two paths must stay aligned.
            Me.InvokeAsync("SetMagentoProductVisibility", New Object() {ItemNumber, WebsiteID, Visibility}, Me.SetMagentoProductVisibilityOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetMagentoProductVisibilityOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetMagentoProductVisibilityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the reply string through
                ' SetMagentoProductVisibilityCompletedEventArgs and see a failure through its
                ' Error.
                RaiseEvent SetMagentoProductVisibilityCompleted(Me, New SetMagentoProductVisibilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetMagentoInStockStatus sends only ItemNumber. No site identifier is part of this
        ''' request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/GetMagentoInStockStatus", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMagentoInStockStatus(ByVal ItemNumber As String) As String
            ' A one-element array, because the operation takes a single parameter.
            Dim results() As Object = Me.Invoke("GetMagentoInStockStatus", New Object() {ItemNumber})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMagentoInStockStatusAsync(ByVal ItemNumber As String)
            Me.GetMagentoInStockStatusAsync(ItemNumber, Nothing)
        End Sub
        
        Public Overloads Sub GetMagentoInStockStatusAsync(ByVal ItemNumber As String, ByVal userState As Object)
            If (Me.GetMagentoInStockStatusOperationCompleted Is Nothing) Then
                Me.GetMagentoInStockStatusOperationCompleted = AddressOf Me.OnGetMagentoInStockStatusOperationCompleted
            End If
            Me.InvokeAsync("GetMagentoInStockStatus", New Object() {ItemNumber}, Me.GetMagentoInStockStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMagentoInStockStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMagentoInStockStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMagentoInStockStatusCompleted(Me, New GetMagentoInStockStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SetMagentoInStockStatus sends the status as an xs:boolean and, unlike most setters here,
        ''' returns a Boolean rather than a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/SetMagentoInStockStatus", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetMagentoInStockStatus(ByVal ItemNumber As String, ByVal InStockStatus As Boolean) As Boolean
            Dim results() As Object = Me.Invoke("SetMagentoInStockStatus", New Object() {ItemNumber, InStockStatus})
            ' In Visual Basic, CType of a Nothing object to Boolean gives False. If results(0)
            ' were Nothing, it could not be told apart from a false reply.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub SetMagentoInStockStatusAsync(ByVal ItemNumber As String, ByVal InStockStatus As Boolean)
            Me.SetMagentoInStockStatusAsync(ItemNumber, InStockStatus, Nothing)
        End Sub
        
        Public Overloads Sub SetMagentoInStockStatusAsync(ByVal ItemNumber As String, ByVal InStockStatus As Boolean, ByVal userState As Object)
            If (Me.SetMagentoInStockStatusOperationCompleted Is Nothing) Then
                Me.SetMagentoInStockStatusOperationCompleted = AddressOf Me.OnSetMagentoInStockStatusOperationCompleted
            End If
            ' The InStockStatus value is boxed into the array, so the queued request keeps the
            ' value it had at this call.
            Me.InvokeAsync("SetMagentoInStockStatus", New Object() {ItemNumber, InStockStatus}, Me.SetMagentoInStockStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetMagentoInStockStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetMagentoInStockStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetMagentoInStockStatusCompleted(Me, New SetMagentoInStockStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' MaxSaleQty is a Long and is written as an xs:long. For example, 25 travels as the
        ''' element MaxSaleQty with text 25, and the full 64-bit range is accepted on this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/SetMagentoMaxSale", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetMagentoMaxSale(ByVal ItemNumber As String, ByVal WebsiteID As String, ByVal MaxSaleQty As Long) As String
            ' The argument order ItemNumber, WebsiteID, MaxSaleQty must match the parameter order
            ' of SetMagentoMaxSale.
            Dim results() As Object = Me.Invoke("SetMagentoMaxSale", New Object() {ItemNumber, WebsiteID, MaxSaleQty})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SetMagentoMaxSaleAsync(ByVal ItemNumber As String, ByVal WebsiteID As String, ByVal MaxSaleQty As Long)
            Me.SetMagentoMaxSaleAsync(ItemNumber, WebsiteID, MaxSaleQty, Nothing)
        End Sub
        
        Public Overloads Sub SetMagentoMaxSaleAsync(ByVal ItemNumber As String, ByVal WebsiteID As String, ByVal MaxSaleQty As Long, ByVal userState As Object)
            If (Me.SetMagentoMaxSaleOperationCompleted Is Nothing) Then
                Me.SetMagentoMaxSaleOperationCompleted = AddressOf Me.OnSetMagentoMaxSaleOperationCompleted
            End If
            ' The async path sends the same three values in the same order as the blocking call.
            Me.InvokeAsync("SetMagentoMaxSale", New Object() {ItemNumber, WebsiteID, MaxSaleQty}, Me.SetMagentoMaxSaleOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetMagentoMaxSaleOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetMagentoMaxSaleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetMagentoMaxSaleCompleted(Me, New SetMagentoMaxSaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SetMagentoTaxCode sends only ItemNumber and WebsiteID; no code value is part of the
        ''' request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/SetMagentoTaxCode", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetMagentoTaxCode(ByVal ItemNumber As String, ByVal WebsiteID As String) As String
            Dim results() As Object = Me.Invoke("SetMagentoTaxCode", New Object() {ItemNumber, WebsiteID})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SetMagentoTaxCodeAsync(ByVal ItemNumber As String, ByVal WebsiteID As String)
            Me.SetMagentoTaxCodeAsync(ItemNumber, WebsiteID, Nothing)
        End Sub
        
        Public Overloads Sub SetMagentoTaxCodeAsync(ByVal ItemNumber As String, ByVal WebsiteID As String, ByVal userState As Object)
            If (Me.SetMagentoTaxCodeOperationCompleted Is Nothing) Then
                Me.SetMagentoTaxCodeOperationCompleted = AddressOf Me.OnSetMagentoTaxCodeOperationCompleted
            End If
            ' Like the other async starters, this relies on SetMagentoTaxCodeOperationCompleted
            ' having been set just above. That assignment runs only while the field is still
            ' Nothing.
            Me.InvokeAsync("SetMagentoTaxCode", New Object() {ItemNumber, WebsiteID}, Me.SetMagentoTaxCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetMagentoTaxCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetMagentoTaxCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetMagentoTaxCodeCompleted(Me, New SetMagentoTaxCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ShipShopify takes a single identifier as a string and returns a Boolean reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ShipShopify", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ShipShopify(ByVal ShippingDocPackagesID As String) As Boolean
            ' The identifier is sent as given; there is no check of its format on this side.
            Dim results() As Object = Me.Invoke("ShipShopify", New Object() {ShippingDocPackagesID})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub ShipShopifyAsync(ByVal ShippingDocPackagesID As String)
            Me.ShipShopifyAsync(ShippingDocPackagesID, Nothing)
        End Sub
        
        Public Overloads Sub ShipShopifyAsync(ByVal ShippingDocPackagesID As String, ByVal userState As Object)
            If (Me.ShipShopifyOperationCompleted Is Nothing) Then
                Me.ShipShopifyOperationCompleted = AddressOf Me.OnShipShopifyOperationCompleted
            End If
            Me.InvokeAsync("ShipShopify", New Object() {ShippingDocPackagesID}, Me.ShipShopifyOperationCompleted, userState)
        End Sub
        
        Private Sub OnShipShopifyOperationCompleted(ByVal arg As Object)
            If (Not (Me.ShipShopifyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ShipShopifyCompleted(Me, New ShipShopifyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The three strings are passed on unchanged, in the order Token, ResetLink, SendTo, with
        ''' no checking on this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/SendPasswordResetEmail", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendPasswordResetEmail(ByVal Token As String, ByVal ResetLink As String, ByVal SendTo As String) As Boolean
            Dim results() As Object = Me.Invoke("SendPasswordResetEmail", New Object() {Token, ResetLink, SendTo})
            ' A Boolean reply; as with the other Boolean casts here, a Nothing result would read
            ' as False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub SendPasswordResetEmailAsync(ByVal Token As String, ByVal ResetLink As String, ByVal SendTo As String)
            Me.SendPasswordResetEmailAsync(Token, ResetLink, SendTo, Nothing)
        End Sub
        
        Public Overloads Sub SendPasswordResetEmailAsync(ByVal Token As String, ByVal ResetLink As String, ByVal SendTo As String, ByVal userState As Object)
            If (Me.SendPasswordResetEmailOperationCompleted Is Nothing) Then
                Me.SendPasswordResetEmailOperationCompleted = AddressOf Me.OnSendPasswordResetEmailOperationCompleted
            End If
            ' Separate async calls to this operation can run at the same time. Give each a
            ' distinct userState if handlers need to tell them apart.
            Me.InvokeAsync("SendPasswordResetEmail", New Object() {Token, ResetLink, SendTo}, Me.SendPasswordResetEmailOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendPasswordResetEmailOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendPasswordResetEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendPasswordResetEmailCompleted(Me, New SendPasswordResetEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The XML serializer escapes characters such as &lt; and &amp; in EmailBody, so an HTML
        ''' body reaches the service as plain element text and is not parsed as part of the
        ''' envelope.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/SendEMail", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEMail(ByVal Token As String, ByVal EmailBody As String, ByVal SendTo As String) As Boolean
            Dim results() As Object = Me.Invoke("SendEMail", New Object() {Token, EmailBody, SendTo})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub SendEMailAsync(ByVal Token As String, ByVal EmailBody As String, ByVal SendTo As String)
            Me.SendEMailAsync(Token, EmailBody, SendTo, Nothing)
        End Sub
        
        Public Overloads Sub SendEMailAsync(ByVal Token As String, ByVal EmailBody As String, ByVal SendTo As String, ByVal userState As Object)
            If (Me.SendEMailOperationCompleted Is Nothing) Then
                Me.SendEMailOperationCompleted = AddressOf Me.OnSendEMailOperationCompleted
            End If
            ' Handlers of SendEMailCompleted get the Boolean reply through the event args once the
            ' request ends.
            Me.InvokeAsync("SendEMail", New Object() {Token, EmailBody, SendTo}, Me.SendEMailOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendEMailOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEMailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendEMailCompleted(Me, New SendEMailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' EasyPostStartTracking sends Token, TrackingNumber and Carrier as strings and returns the
        ''' service's reply as a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/EasyPostStartTracking", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EasyPostStartTracking(ByVal Token As String, ByVal TrackingNumber As String, ByVal Carrier As String) As String
            Dim results() As Object = Me.Invoke("EasyPostStartTracking", New Object() {Token, TrackingNumber, Carrier})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EasyPostStartTrackingAsync(ByVal Token As String, ByVal TrackingNumber As String, ByVal Carrier As String)
            Me.EasyPostStartTrackingAsync(Token, TrackingNumber, Carrier, Nothing)
        End Sub
        
        Public Overloads Sub EasyPostStartTrackingAsync(ByVal Token As String, ByVal TrackingNumber As String, ByVal Carrier As String, ByVal userState As Object)
            If (Me.EasyPostStartTrackingOperationCompleted Is Nothing) Then
                Me.EasyPostStartTrackingOperationCompleted = AddressOf Me.OnEasyPostStartTrackingOperationCompleted
            End If
            ' Cancelling through CancelAsync with the same userState ends this request, and
            ' handlers then see Cancelled set to True.
            Me.InvokeAsync("EasyPostStartTracking", New Object() {Token, TrackingNumber, Carrier}, Me.EasyPostStartTrackingOperationCompleted, userState)
        End Sub
        
        Private Sub OnEasyPostStartTrackingOperationCompleted(ByVal arg As Object)
            If (Not (Me.EasyPostStartTrackingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EasyPostStartTrackingCompleted(Me, New EasyPostStartTrackingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' All four values, including PackageNumber, travel as strings. For example, "1" and "01"
        ''' are different values on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/EasyPostShipmentID", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EasyPostShipmentID(ByVal Token As String, ByVal ShippingDocID As String, ByVal PackageNumber As String, ByVal LabelFormat As String) As String
            ' The four-element array must keep the order Token, ShippingDocID, PackageNumber,
            ' LabelFormat.
            Dim results() As Object = Me.Invoke("EasyPostShipmentID", New Object() {Token, ShippingDocID, PackageNumber, LabelFormat})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EasyPostShipmentIDAsync(ByVal Token As String, ByVal ShippingDocID As String, ByVal PackageNumber As String, ByVal LabelFormat As String)
            Me.EasyPostShipmentIDAsync(Token, ShippingDocID, PackageNumber, LabelFormat, Nothing)
        End Sub
        
        Public Overloads Sub EasyPostShipmentIDAsync(ByVal Token As String, ByVal ShippingDocID As String, ByVal PackageNumber As String, ByVal LabelFormat As String, ByVal userState As Object)
            If (Me.EasyPostShipmentIDOperationCompleted Is Nothing) Then
                Me.EasyPostShipmentIDOperationCompleted = AddressOf Me.OnEasyPostShipmentIDOperationCompleted
            End If
            Me.InvokeAsync("EasyPostShipmentID", New Object() {Token, ShippingDocID, PackageNumber, LabelFormat}, Me.EasyPostShipmentIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnEasyPostShipmentIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.EasyPostShipmentIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' EasyPostShipmentIDCompletedEventArgs wraps the same Results, Error, Cancelled
                ' and UserState that the library reported.
                RaiseEvent EasyPostShipmentIDCompleted(Me, New EasyPostShipmentIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' TrackingWav takes one invoice number and returns the service's string reply unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/TrackingWav", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrackingWav(ByVal InvoiceNbr As String) As String
            Dim results() As Object = Me.Invoke("TrackingWav", New Object() {InvoiceNbr})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TrackingWavAsync(ByVal InvoiceNbr As String)
            Me.TrackingWavAsync(InvoiceNbr, Nothing)
        End Sub
        
        Public Overloads Sub TrackingWavAsync(ByVal InvoiceNbr As String, ByVal userState As Object)
            If (Me.TrackingWavOperationCompleted Is Nothing) Then
                Me.TrackingWavOperationCompleted = AddressOf Me.OnTrackingWavOperationCompleted
            End If
            ' The callback cached in TrackingWavOperationCompleted routes completion to
            ' OnTrackingWavOperationCompleted.
            Me.InvokeAsync("TrackingWav", New Object() {InvoiceNbr}, Me.TrackingWavOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrackingWavOperationCompleted(ByVal arg As Object)
            If (Not (Me.TrackingWavCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TrackingWavCompleted(Me, New TrackingWavCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' AddressValidation sends seven strings and returns a DataSet. A Nothing argument, such as
        ''' a blank Street2 passed as Nothing, is left out of the request. An empty string is sent
        ''' as an empty element instead, so the two can reach the service differently.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/AddressValidation", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddressValidation(ByVal Token As String, ByVal Street1 As String, ByVal Street2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("AddressValidation", New Object() {Token, Street1, Street2, City, State, Zip, Country})
            ' The DataSet is rebuilt from the schema and data carried in the response, so the
            ' tables and columns it holds are whatever the service described.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub AddressValidationAsync(ByVal Token As String, ByVal Street1 As String, ByVal Street2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String)
            Me.AddressValidationAsync(Token, Street1, Street2, City, State, Zip, Country, Nothing)
        End Sub
        
        Public Overloads Sub AddressValidationAsync(ByVal Token As String, ByVal Street1 As String, ByVal Street2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String, ByVal userState As Object)
            If (Me.AddressValidationOperationCompleted Is Nothing) Then
                Me.AddressValidationOperationCompleted = AddressOf Me.OnAddressValidationOperationCompleted
            End If
            ' The seven address values are followed by userState, which is kept out of the SOAP
            ' array and goes to InvokeAsync on its own.
            Me.InvokeAsync("AddressValidation", New Object() {Token, Street1, Street2, City, State, Zip, Country}, Me.AddressValidationOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddressValidationOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddressValidationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' AddressValidationCompletedEventArgs receives the raw Results array, and the
                ' DataSet sits at its first position.
                RaiseEvent AddressValidationCompleted(Me, New AddressValidationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CorrectAddress sends a token and a shipping document identifier and returns the
        ''' service's string reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/CorrectAddress", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CorrectAddress(ByVal Token As String, ByVal ShippingDocID As String) As String
            Dim results() As Object = Me.Invoke("CorrectAddress", New Object() {Token, ShippingDocID})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CorrectAddressAsync(ByVal Token As String, ByVal ShippingDocID As String)
            Me.CorrectAddressAsync(Token, ShippingDocID, Nothing)
        End Sub
        
        Public Overloads Sub CorrectAddressAsync(ByVal Token As String, ByVal ShippingDocID As String, ByVal userState As Object)
            If (Me.CorrectAddressOperationCompleted Is Nothing) Then
                Me.CorrectAddressOperationCompleted = AddressOf Me.OnCorrectAddressOperationCompleted
            End If
            ' The two-element array keeps the order Token, ShippingDocID, the same as the blocking
            ' CorrectAddress call.
            Me.InvokeAsync("CorrectAddress", New Object() {Token, ShippingDocID}, Me.CorrectAddressOperationCompleted, userState)
        End Sub
        
        Private Sub OnCorrectAddressOperationCompleted(ByVal arg As Object)
            If (Not (Me.CorrectAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CorrectAddressCompleted(Me, New CorrectAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter is named EasyPostShipmentID1 in code, but its XmlElementAttribute writes
        ''' it on the wire as the element EasyPostShipmentID. Changing the attribute text changes
        ''' the element name the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/GetEasyPostShipment", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEasyPostShipment(ByVal Token As String, <System.Xml.Serialization.XmlElementAttribute("EasyPostShipmentID")> ByVal EasyPostShipmentID1 As String) As String
            ' EasyPostShipmentID1 sits second in the array, and the attribute on that parameter
            ' controls how it is named in the request.
            Dim results() As Object = Me.Invoke("GetEasyPostShipment", New Object() {Token, EasyPostShipmentID1})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetEasyPostShipmentAsync(ByVal Token As String, ByVal EasyPostShipmentID1 As String)
            ' Forwards with Nothing as the user state, so handlers of this call see Nothing in
            ' UserState.
            Me.GetEasyPostShipmentAsync(Token, EasyPostShipmentID1, Nothing)
        End Sub
        
    End Class
    
End Namespace
