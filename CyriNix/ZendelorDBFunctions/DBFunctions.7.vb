Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ZendelorDBFunctions

    Partial Public Class DBFunctions
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' The action URI and both namespaces must match the service's WSDL exactly. With literal,
        ''' wrapped binding the request is one element named after the method, holding one child per
        ''' parameter. If a namespace differs, the service will not bind the arguments or the
        ''' response will not be read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/EMailSubscriptionDecline", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function EMailSubscriptionDecline(ByVal Token As String, ByVal SubscriptionID As Long, ByVal EMailAddress As String) As String
            ' The first argument must stay equal to this method's own name, because Invoke finds
            ' the SoapDocumentMethod attribute by that name. Renaming the function without
            ' changing the string breaks the call. The array order must match the parameter list,
            ' since that order sets the order of the request elements.
            Dim results() As Object = Me.Invoke("EMailSubscriptionDecline", New Object() {Token, SubscriptionID, EMailAddress})
            ' If the response element is empty or nil, results(0) is Nothing. The cast then
            ' returns Nothing rather than throwing, so callers must allow for a Nothing result as
            ' well as the service's own status text. A SOAP fault is raised from Invoke as an
            ' exception instead.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards to the four-argument overload below. The reply reaches the caller only through
        ''' the EMailSubscriptionDeclineCompleted event, never as a return value.
        ''' </summary>
        Public Overloads Sub EMailSubscriptionDeclineAsync(ByVal Token As String, ByVal SubscriptionID As Long, ByVal EMailAddress As String)
            ' This overload passes Nothing as userState, so handlers cannot tell apart two
            ' overlapping calls started through it.
            Me.EMailSubscriptionDeclineAsync(Token, SubscriptionID, EMailAddress, Nothing)
        End Sub

        ''' <summary>
        ''' The completion delegate is created only on the first async call and then cached in the
        ''' field, so later calls reuse it. Passing a distinct userState lets a handler tell
        ''' overlapping calls apart, because the same handler serves every call of this operation.
        ''' </summary>
        Public Overloads Sub EMailSubscriptionDeclineAsync(ByVal Token As String, ByVal SubscriptionID As Long, ByVal EMailAddress As String, ByVal userState As Object)
            ' The field belongs to this proxy instance, so each instance builds its own completion
            ' delegate on its first asynchronous decline call and keeps it for the instance's
            ' lifetime.
            If (Me.EMailSubscriptionDeclineOperationCompleted Is Nothing) Then
                ' InvokeAsync expects a SendOrPostCallback, so the delegate wraps the private
                ' handler below. That handler's single Object parameter receives the
                ' InvokeCompletedEventArgs the library builds when the call ends.
                Me.EMailSubscriptionDeclineOperationCompleted = AddressOf Me.OnEMailSubscriptionDeclineOperationCompleted
            End If
            ' The call returns at once. The cached delegate runs when the reply arrives, and the
            ' library routes it through the synchronization context captured when this call was
            ' made, so in Windows Forms it runs on the UI thread.
            Me.InvokeAsync("EMailSubscriptionDecline", New Object() {Token, SubscriptionID, EMailAddress}, Me.EMailSubscriptionDeclineOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' The parameter is typed Object because that is the callback signature InvokeAsync uses.
        ''' Its real type is InvokeCompletedEventArgs, which the cast below relies on.
        ''' </summary>
        Private Sub OnEMailSubscriptionDeclineOperationCompleted(ByVal arg As Object)
            ' This tests the hidden backing field that Visual Basic generates for the event. If no
            ' handler is attached when the reply arrives, nothing is raised and the result is
            ' dropped. A handler attached after the call started but before it finished still
            ' receives the result.
            If (Not (Me.EMailSubscriptionDeclineCompletedEvent) Is Nothing) Then
                ' CType here is a direct reference cast, so it would throw InvalidCastException
                ' for any other argument type. InvokeAsync always hands this callback an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error and Cancelled are passed through unchanged. A transport failure
                ' or SOAP fault arrives in Error, not as a thrown exception, so handlers must
                ' check it before using the result.
                RaiseEvent EMailSubscriptionDeclineCompleted(Me, New EMailSubscriptionDeclineCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Only the last segment of the action URI differs from the other operations. It must name
        ''' this exact service operation, or the server dispatches the request to the wrong method
        ''' or rejects it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/EMailSubscriptionExpiringCC", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function EMailSubscriptionExpiringCC(ByVal Token As String, ByVal SubscriptionID As Long, ByVal EMailAddress As String) As String
            ' Arguments go in the order Token, SubscriptionID, EMailAddress, the same order as the
            ' decline call. SubscriptionID is a Long, which the XML serializer writes as an
            ' xs:long element.
            Dim results() As Object = Me.Invoke("EMailSubscriptionExpiringCC", New Object() {Token, SubscriptionID, EMailAddress})
            ' Invoke puts the return value first in the results array, ahead of any out values.
            ' With one return and no out parameters, index 0 is the only entry.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the call with no user state. The result is delivered only through
        ''' EMailSubscriptionExpiringCCCompleted.
        ''' </summary>
        Public Overloads Sub EMailSubscriptionExpiringCCAsync(ByVal Token As String, ByVal SubscriptionID As Long, ByVal EMailAddress As String)
            ' Overlapping calls made through this overload share one handler and carry no state
            ' that tells them apart.
            Me.EMailSubscriptionExpiringCCAsync(Token, SubscriptionID, EMailAddress, Nothing)
        End Sub

        ''' <summary>
        ''' Each operation keeps its own completion field, handler and event. A handler attached to
        ''' this operation's event never sees replies from the other operations, even though all of
        ''' them go through the same proxy instance.
        ''' </summary>
        Public Overloads Sub EMailSubscriptionExpiringCCAsync(ByVal Token As String, ByVal SubscriptionID As Long, ByVal EMailAddress As String, ByVal userState As Object)
            ' The delegate is built lazily on the first call, and every later call reuses it.
            If (Me.EMailSubscriptionExpiringCCOperationCompleted Is Nothing) Then
                Me.EMailSubscriptionExpiringCCOperationCompleted = AddressOf Me.OnEMailSubscriptionExpiringCCOperationCompleted
            End If
            ' The call returns at once. A failure shows up later in the event arguments' Error
            ' property, not as an exception from this line.
            Me.InvokeAsync("EMailSubscriptionExpiringCC", New Object() {Token, SubscriptionID, EMailAddress}, Me.EMailSubscriptionExpiringCCOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs once for each completed asynchronous call of this operation, including calls that
        ''' failed or were cancelled.
        ''' </summary>
        Private Sub OnEMailSubscriptionExpiringCCOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing field directly, so no event arguments are built when
            ' nothing is listening.
            If (Not (Me.EMailSubscriptionExpiringCCCompletedEvent) Is Nothing) Then
                ' The cast cannot fail for arguments supplied by InvokeAsync, which always passes
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed on unchanged into this
                ' operation's own event-argument type.
                RaiseEvent EMailSubscriptionExpiringCCCompleted(Me, New EMailSubscriptionExpiringCCCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Uses the same request and response namespace as every other operation in this class. A
        ''' namespace mismatch leaves the arguments unbound on the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/EMailSubscriptionCancelPayment", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function EMailSubscriptionCancelPayment(ByVal Token As String, ByVal SubscriptionID As Long, ByVal EMailAddress As String) As String
            ' Same three-argument shape as the other subscription calls. Because the attribute
            ' sets the action, passing the wrong operation name string here would send the wrong
            ' action.
            Dim results() As Object = Me.Invoke("EMailSubscriptionCancelPayment", New Object() {Token, SubscriptionID, EMailAddress})
            ' A missing or nil return element gives Nothing. A SOAP fault throws from Invoke
            ' before this line runs.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Convenience form with no user state. Results arrive only through
        ''' EMailSubscriptionCancelPaymentCompleted.
        ''' </summary>
        Public Overloads Sub EMailSubscriptionCancelPaymentAsync(ByVal Token As String, ByVal SubscriptionID As Long, ByVal EMailAddress As String)
            ' Passes Nothing as userState, so the handler cannot match a reply to one particular
            ' call.
            Me.EMailSubscriptionCancelPaymentAsync(Token, SubscriptionID, EMailAddress, Nothing)
        End Sub

        ''' <summary>
        ''' The userState object is handed back unchanged in the completion arguments, so a handler
        ''' can use it to match a reply to its request.
        ''' </summary>
        Public Overloads Sub EMailSubscriptionCancelPaymentAsync(ByVal Token As String, ByVal SubscriptionID As Long, ByVal EMailAddress As String, ByVal userState As Object)
            ' The first call stores the delegate in the field, and later calls find it already
            ' set.
            If (Me.EMailSubscriptionCancelPaymentOperationCompleted Is Nothing) Then
                Me.EMailSubscriptionCancelPaymentOperationCompleted = AddressOf Me.OnEMailSubscriptionCancelPaymentOperationCompleted
            End If
            ' The argument array must keep the declared parameter order, because that order sets
            ' the order of the child elements inside the request.
            Me.InvokeAsync("EMailSubscriptionCancelPayment", New Object() {Token, SubscriptionID, EMailAddress}, Me.EMailSubscriptionCancelPaymentOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' The only path from a finished asynchronous cancel-payment call to the caller. If it
        ''' raises nothing, the result is lost.
        ''' </summary>
        Private Sub OnEMailSubscriptionCancelPaymentOperationCompleted(ByVal arg As Object)
            ' A handler attached after the call started still receives the result, because this
            ' test runs only when the reply comes back.
            If (Not (Me.EMailSubscriptionCancelPaymentCompletedEvent) Is Nothing) Then
                ' The arguments come from InvokeAsync, so the cast always succeeds.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should read Error and Cancelled before reading the result.
                RaiseEvent EMailSubscriptionCancelPaymentCompleted(Me, New EMailSubscriptionCancelPaymentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same binding settings as the other subscription operations. Only the action differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/EMailSubscriptionCancelCustomer", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function EMailSubscriptionCancelCustomer(ByVal Token As String, ByVal SubscriptionID As Long, ByVal EMailAddress As String) As String
            ' SubscriptionID is sent as a number and the other two arguments as text. No argument
            ' is checked by the proxy before it is sent.
            Dim results() As Object = Me.Invoke("EMailSubscriptionCancelCustomer", New Object() {Token, SubscriptionID, EMailAddress})
            ' Returns the service's reply text, or Nothing when the response element is empty or
            ' nil.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards with a Nothing user state. The reply is raised through
        ''' EMailSubscriptionCancelCustomerCompleted.
        ''' </summary>
        Public Overloads Sub EMailSubscriptionCancelCustomerAsync(ByVal Token As String, ByVal SubscriptionID As Long, ByVal EMailAddress As String)
            ' Use the four-argument overload when several of these calls can be outstanding at the
            ' same time.
            Me.EMailSubscriptionCancelCustomerAsync(Token, SubscriptionID, EMailAddress, Nothing)
        End Sub

        ''' <summary>
        ''' The completion field is shared by every asynchronous cancel-customer call made on this
        ''' proxy instance.
        ''' </summary>
        Public Overloads Sub EMailSubscriptionCancelCustomerAsync(ByVal Token As String, ByVal SubscriptionID As Long, ByVal EMailAddress As String, ByVal userState As Object)
            ' The delegate is created only when the field is still empty.
            If (Me.EMailSubscriptionCancelCustomerOperationCompleted Is Nothing) Then
                Me.EMailSubscriptionCancelCustomerOperationCompleted = AddressOf Me.OnEMailSubscriptionCancelCustomerOperationCompleted
            End If
            ' The call returns before the reply arrives. Its outcome appears only in the raised
            ' event.
            Me.InvokeAsync("EMailSubscriptionCancelCustomer", New Object() {Token, SubscriptionID, EMailAddress}, Me.EMailSubscriptionCancelCustomerOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Converts the library's completion arguments into this operation's event arguments.
        ''' </summary>
        Private Sub OnEMailSubscriptionCancelCustomerOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, nothing is raised and the reply is dropped.
            If (Not (Me.EMailSubscriptionCancelCustomerCompletedEvent) Is Nothing) Then
                ' The cast is valid because InvokeAsync supplies this argument type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A transport failure or SOAP fault arrives in Error instead of being thrown.
                RaiseEvent EMailSubscriptionCancelCustomerCompleted(Me, New EMailSubscriptionCancelCustomerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' A two-parameter operation. The request element carries only Token and GiftCardNumber.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/GetGiftCard", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetGiftCard(ByVal Token As String, ByVal GiftCardNumber As String) As String
            ' The array must have exactly two elements, in the order of the method's parameters.
            ' The element names come from the parameter names, so renaming a parameter changes the
            ' XML the service receives.
            Dim results() As Object = Me.Invoke("GetGiftCard", New Object() {Token, GiftCardNumber})
            ' The card number is sent as a string unchanged, and the reply is returned as text.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Calls the three-argument overload with a Nothing user state.
        ''' </summary>
        Public Overloads Sub GetGiftCardAsync(ByVal Token As String, ByVal GiftCardNumber As String)
            ' Results come back through GetGiftCardCompleted, on the context captured when the
            ' call started.
            Me.GetGiftCardAsync(Token, GiftCardNumber, Nothing)
        End Sub

        ''' <summary>
        ''' The user state goes last, after the two service arguments.
        ''' </summary>
        Public Overloads Sub GetGiftCardAsync(ByVal Token As String, ByVal GiftCardNumber As String, ByVal userState As Object)
            ' The delegate is cached in the field after the first call.
            If (Me.GetGiftCardOperationCompleted Is Nothing) Then
                Me.GetGiftCardOperationCompleted = AddressOf Me.OnGetGiftCardOperationCompleted
            End If
            ' The two-element argument array mirrors the synchronous call above.
            Me.InvokeAsync("GetGiftCard", New Object() {Token, GiftCardNumber}, Me.GetGiftCardOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs when an asynchronous gift card lookup finishes, whether it succeeded or not.
        ''' </summary>
        Private Sub OnGetGiftCardOperationCompleted(ByVal arg As Object)
            ' Skips the work of building the event arguments when nothing is listening.
            If (Not (Me.GetGiftCardCompletedEvent) Is Nothing) Then
                ' The argument is always InvokeCompletedEventArgs when it comes from InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read Error first, then the result.
                RaiseEvent GetGiftCardCompleted(Me, New GetGiftCardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes a session identifier and a line number, both as strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/CopyLineNbr", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function CopyLineNbr(ByVal Token As String, ByVal SessionID As String, ByVal LineNbr As String) As String
            ' LineNbr is sent as text, so any format rules are enforced by the service and not by
            ' the proxy.
            Dim results() As Object = Me.Invoke("CopyLineNbr", New Object() {Token, SessionID, LineNbr})
            ' The reply comes back as text, or Nothing when the response is empty.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards with no user state. The reply is raised through CopyLineNbrCompleted.
        ''' </summary>
        Public Overloads Sub CopyLineNbrAsync(ByVal Token As String, ByVal SessionID As String, ByVal LineNbr As String)
            ' Overlapping calls made through this overload cannot be told apart in the handler.
            Me.CopyLineNbrAsync(Token, SessionID, LineNbr, Nothing)
        End Sub

        ''' <summary>
        ''' The completion field is specific to CopyLineNbr.
        ''' </summary>
        Public Overloads Sub CopyLineNbrAsync(ByVal Token As String, ByVal SessionID As String, ByVal LineNbr As String, ByVal userState As Object)
            ' The delegate is built once, on the first call.
            If (Me.CopyLineNbrOperationCompleted Is Nothing) Then
                Me.CopyLineNbrOperationCompleted = AddressOf Me.OnCopyLineNbrOperationCompleted
            End If
            ' Argument order is Token, SessionID, LineNbr, matching the service's parameter order.
            Me.InvokeAsync("CopyLineNbr", New Object() {Token, SessionID, LineNbr}, Me.CopyLineNbrOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises CopyLineNbrCompleted when a reply arrives and a handler is attached.
        ''' </summary>
        Private Sub OnCopyLineNbrOperationCompleted(ByVal arg As Object)
            ' Without a handler attached, the reply is discarded.
            If (Not (Me.CopyLineNbrCompletedEvent) Is Nothing) Then
                ' The cast holds for every argument InvokeAsync supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error must be checked before the result is used.
                RaiseEvent CopyLineNbrCompleted(Me, New CopyLineNbrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The third parameter is named InvoiceNbr, and that name becomes the request element name.
        ''' Changing it would stop the service from binding the value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/PasteLineNbr", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function PasteLineNbr(ByVal Token As String, ByVal SessionID As String, ByVal InvoiceNbr As String) As String
            ' Same three-element argument layout as CopyLineNbr, but the third element is
            ' InvoiceNbr.
            Dim results() As Object = Me.Invoke("PasteLineNbr", New Object() {Token, SessionID, InvoiceNbr})
            ' A missing return element yields Nothing.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards with a Nothing user state. The reply is raised through PasteLineNbrCompleted.
        ''' </summary>
        Public Overloads Sub PasteLineNbrAsync(ByVal Token As String, ByVal SessionID As String, ByVal InvoiceNbr As String)
            ' Use the overload that takes userState when several paste calls can overlap.
            Me.PasteLineNbrAsync(Token, SessionID, InvoiceNbr, Nothing)
        End Sub

        ''' <summary>
        ''' The userState comes back unchanged in the completion arguments.
        ''' </summary>
        Public Overloads Sub PasteLineNbrAsync(ByVal Token As String, ByVal SessionID As String, ByVal InvoiceNbr As String, ByVal userState As Object)
            ' The delegate is created lazily and then reused for every later call.
            If (Me.PasteLineNbrOperationCompleted Is Nothing) Then
                Me.PasteLineNbrOperationCompleted = AddressOf Me.OnPasteLineNbrOperationCompleted
            End If
            ' Returns immediately. Failures appear later in Error.
            Me.InvokeAsync("PasteLineNbr", New Object() {Token, SessionID, InvoiceNbr}, Me.PasteLineNbrOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises PasteLineNbrCompleted for each finished asynchronous call while a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnPasteLineNbrOperationCompleted(ByVal arg As Object)
            ' A handler attached after the call started still receives the reply.
            If (Not (Me.PasteLineNbrCompletedEvent) Is Nothing) Then
                ' The argument is always InvokeCompletedEventArgs from InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled and Error are passed through unchanged for the handler to inspect.
                RaiseEvent PasteLineNbrCompleted(Me, New PasteLineNbrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Returns a string array, not a single string, so the response element holds a sequence of
        ''' strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/CreateGiftCard", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function CreateGiftCard(ByVal Token As String, ByVal Denomination As String, ByVal StoreCode As String) As String()
            ' Denomination is sent as text. Any check on the amount's format or range happens on
            ' the service, not here.
            Dim results() As Object = Me.Invoke("CreateGiftCard", New Object() {Token, Denomination, StoreCode})
            ' The reply is a string array whose element meanings are set by the service. The cast
            ' gives Nothing when the array element is absent.
            Return CType(results(0), String())
        End Function

        ''' <summary>
        ''' Forwards with no user state. The array reply arrives through CreateGiftCardCompleted.
        ''' </summary>
        Public Overloads Sub CreateGiftCardAsync(ByVal Token As String, ByVal Denomination As String, ByVal StoreCode As String)
            ' Calls with no user state cannot be told apart in the handler.
            Me.CreateGiftCardAsync(Token, Denomination, StoreCode, Nothing)
        End Sub

        ''' <summary>
        ''' The completion field is specific to CreateGiftCard.
        ''' </summary>
        Public Overloads Sub CreateGiftCardAsync(ByVal Token As String, ByVal Denomination As String, ByVal StoreCode As String, ByVal userState As Object)
            ' The delegate is set on the first call and reused afterwards.
            If (Me.CreateGiftCardOperationCompleted Is Nothing) Then
                Me.CreateGiftCardOperationCompleted = AddressOf Me.OnCreateGiftCardOperationCompleted
            End If
            ' Argument order is Token, Denomination, StoreCode.
            Me.InvokeAsync("CreateGiftCard", New Object() {Token, Denomination, StoreCode}, Me.CreateGiftCardOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Passes the library's Results array on, where the string-array reply sits at index 0.
        ''' </summary>
        Private Sub OnCreateGiftCardOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the card data in the reply is dropped.
            If (Not (Me.CreateGiftCardCompletedEvent) Is Nothing) Then
                ' The cast is valid for the arguments supplied by InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must check Error before reading the array.
                RaiseEvent CreateGiftCardCompleted(Me, New CreateGiftCardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Four parameters, all strings, including Amount. The service receives the amount exactly
        ''' as the text the caller passes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/CreditApplePay", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function CreditApplePay(ByVal Token As String, ByVal TransID As String, ByVal InvoiceNbr As String, ByVal Amount As String) As String()
            ' Argument order is Token, TransID, InvoiceNbr, Amount, and it must match the
            ' parameter list, which sets the order of the request elements.
            Dim results() As Object = Me.Invoke("CreditApplePay", New Object() {Token, TransID, InvoiceNbr, Amount})
            ' The reply is a string array as returned by the service. It is Nothing when the
            ' response carries no value.
            Return CType(results(0), String())
        End Function

        ''' <summary>
        ''' Forwards with no user state. The reply is raised through CreditApplePayCompleted.
        ''' </summary>
        Public Overloads Sub CreditApplePayAsync(ByVal Token As String, ByVal TransID As String, ByVal InvoiceNbr As String, ByVal Amount As String)
            ' Overlapping credits made through this overload share one handler and carry nothing
            ' that tells them apart.
            Me.CreditApplePayAsync(Token, TransID, InvoiceNbr, Amount, Nothing)
        End Sub

        ''' <summary>
        ''' Pass a distinct userState to match each reply to its credit request.
        ''' </summary>
        Public Overloads Sub CreditApplePayAsync(ByVal Token As String, ByVal TransID As String, ByVal InvoiceNbr As String, ByVal Amount As String, ByVal userState As Object)
            ' The delegate is cached in this operation's own field.
            If (Me.CreditApplePayOperationCompleted Is Nothing) Then
                Me.CreditApplePayOperationCompleted = AddressOf Me.OnCreditApplePayOperationCompleted
            End If
            ' Returns at once. A failed credit shows up in Error, not as an exception.
            Me.InvokeAsync("CreditApplePay", New Object() {Token, TransID, InvoiceNbr, Amount}, Me.CreditApplePayOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises CreditApplePayCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnCreditApplePayOperationCompleted(ByVal arg As Object)
            ' If nothing is listening, the outcome of the credit is dropped.
            If (Not (Me.CreditApplePayCompletedEvent) Is Nothing) Then
                ' The argument always arrives as InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled must be checked before the reply array is used.
                RaiseEvent CreditApplePayCompleted(Me, New CreditApplePayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same four-string shape and binding settings as CreditApplePay. Only the action differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/CreditGooglePay", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function CreditGooglePay(ByVal Token As String, ByVal TransID As String, ByVal InvoiceNbr As String, ByVal Amount As String) As String()
            ' Argument order is Token, TransID, InvoiceNbr, Amount.
            Dim results() As Object = Me.Invoke("CreditGooglePay", New Object() {Token, TransID, InvoiceNbr, Amount})
            ' The reply array, or Nothing when the response carries no value.
            Return CType(results(0), String())
        End Function

        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub CreditGooglePayAsync(ByVal Token As String, ByVal TransID As String, ByVal InvoiceNbr As String, ByVal Amount As String)
            ' Calls made this way cannot be told apart in a completion handler.
            Me.CreditGooglePayAsync(Token, TransID, InvoiceNbr, Amount, Nothing)
        End Sub

        ''' <summary>
        ''' The userState comes back unchanged with the completion arguments.
        ''' </summary>
        Public Overloads Sub CreditGooglePayAsync(ByVal Token As String, ByVal TransID As String, ByVal InvoiceNbr As String, ByVal Amount As String, ByVal userState As Object)
            ' Uses this operation's own completion field, separate from the one used by
            ' CreditApplePay.
            If (Me.CreditGooglePayOperationCompleted Is Nothing) Then
                ' The delegate is built on the first call and reused afterwards.
                Me.CreditGooglePayOperationCompleted = AddressOf Me.OnCreditGooglePayOperationCompleted
            End If
            ' Returns before the reply arrives. The result is delivered through the
            ' OnCreditGooglePayOperationCompleted callback.
            Me.InvokeAsync("CreditGooglePay", New Object() {Token, TransID, InvoiceNbr, Amount}, Me.CreditGooglePayOperationCompleted, userState)
        End Sub

    End Class

End Namespace
