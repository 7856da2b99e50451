' Client-side SOAP proxy calls for a set of remote operations, built on the base
' SoapHttpClientProtocol, which serializes arguments into document/literal wrapped messages and
' sends them over HTTP. The operations follow one pattern: a blocking method passes the
' operation's name and an argument array to Invoke, a pair of Async overloads starts the same call
' through InvokeAsync, and a private callback turns the finished call's InvokeCompletedEventArgs
' into the matching Completed event. Callback delegates are kept in per-operation fields that are
' filled on first asynchronous use, and an event is raised only when a handler is attached. Most
' operations send no arguments and return nothing; GetItemQuantities sends three strings and
' returns a String, and UserLogin sends two strings.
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
        ''' Completion callback handed to InvokeAsync; it receives the finished call's
        ''' InvokeCompletedEventArgs as a plain Object, and the base class posts it through the
        ''' synchronization context captured when the call started.
        ''' </summary>
        Private Sub OnGetSchemaColumnsOperationCompleted(ByVal arg As Object)
            ' GetSchemaColumnsCompletedEvent is the hidden delegate field VB declares for the
            ' GetSchemaColumnsCompleted event; it is Nothing while no handler is attached, and
            ' then the outcome is dropped without building any event args.
            If (Not (Me.GetSchemaColumnsCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync passes its callback an
                ' InvokeCompletedEventArgs; any other object here would throw
                ' InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Unlike the void operations, Results is forwarded so the handler can read
                ' returned values; Error holds the exception from a failed or faulted call, and
                ' Cancelled is True after CancelAsync was called with this call's userState.
                RaiseEvent GetSchemaColumnsCompleted(Me, New GetSchemaColumnsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/MessageBox", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub MessageBox()
            ' Invoke finds the SoapDocumentMethodAttribute on the proxy method whose name matches
            ' the string, so "MessageBox" must stay equal to this method's name if either is
            ' renamed. New Object(-1) {} has upper bound -1, which gives a zero-length argument
            ' array for an operation with no parameters. A SOAP fault comes back as an exception,
            ' and the returned array is discarded because this operation has no result.
            Me.Invoke("MessageBox", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MessageBoxAsync()
            ' Forwards Nothing as userState, so the handler cannot tell this call apart from other
            ' calls that also passed Nothing.
            Me.MessageBoxAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MessageBoxAsync(ByVal userState As Object)
            ' The callback delegate is built on first asynchronous use and cached in the field, so
            ' later calls reuse the same SendOrPostCallback instead of creating a new one each
            ' time.
            If (Me.MessageBoxOperationCompleted Is Nothing) Then
                Me.MessageBoxOperationCompleted = AddressOf Me.OnMessageBoxOperationCompleted
            End If
            ' Returns at once; the request runs in the background and
            ' OnMessageBoxOperationCompleted runs when it ends. userState reaches the handler
            ' unchanged and is also the key CancelAsync uses to cancel this one call.
            Me.InvokeAsync("MessageBox", New Object(-1) {}, Me.MessageBoxOperationCompleted, userState)
        End Sub
        
        Private Sub OnMessageBoxOperationCompleted(ByVal arg As Object)
            ' With no subscriber to MessageBoxCompleted the finished call is ignored, including
            ' any Error it carried.
            If (Not (Me.MessageBoxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs is enough because the operation returns nothing,
                ' so invokeArgs.Results is not passed on; handlers should check Error before
                ' treating the call as successful.
                RaiseEvent MessageBoxCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ApplicationsSearch", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ApplicationsSearch()
            ' Same empty-argument call shape as MessageBox; the string must match this method's
            ' name for Invoke to find its SOAP attribute.
            Me.Invoke("ApplicationsSearch", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ApplicationsSearchAsync()
            ' Convenience overload that supplies Nothing for userState.
            Me.ApplicationsSearchAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ApplicationsSearchAsync(ByVal userState As Object)
            ' Lazy creation of the ApplicationsSearch callback; without it InvokeAsync would
            ' receive Nothing and no completion event could be raised.
            If (Me.ApplicationsSearchOperationCompleted Is Nothing) Then
                Me.ApplicationsSearchOperationCompleted = AddressOf Me.OnApplicationsSearchOperationCompleted
            End If
            ' Passing the cached delegate links the background call back to
            ' OnApplicationsSearchOperationCompleted below.
            Me.InvokeAsync("ApplicationsSearch", New Object(-1) {}, Me.ApplicationsSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnApplicationsSearchOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler listens to ApplicationsSearchCompleted.
            If (Not (Me.ApplicationsSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only error, cancellation and userState are reported, since there is no return
                ' value to carry.
                RaiseEvent ApplicationsSearchCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/Applications", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Applications()
            ' Blocks the calling thread until the reply or a fault arrives; nothing is returned to
            ' the caller.
            Me.Invoke("Applications", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ApplicationsAsync()
            ' Delegates to the overload below with no userState.
            Me.ApplicationsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ApplicationsAsync(ByVal userState As Object)
            ' The field is assigned only once; repeated ApplicationsAsync calls share this
            ' delegate.
            If (Me.ApplicationsOperationCompleted Is Nothing) Then
                Me.ApplicationsOperationCompleted = AddressOf Me.OnApplicationsOperationCompleted
            End If
            ' The operation name here must be the same string the synchronous Applications method
            ' uses, since both resolve the same method metadata.
            Me.InvokeAsync("Applications", New Object(-1) {}, Me.ApplicationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnApplicationsOperationCompleted(ByVal arg As Object)
            ' The event's backing field decides whether the outcome is reported at all.
            If (Not (Me.ApplicationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A cancelled or failed call still raises ApplicationsCompleted, with Cancelled or
                ' Error set, so handlers see every outcome once they subscribe.
                RaiseEvent ApplicationsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ApplicationFormsSearch", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ApplicationFormsSearch()
            ' Zero-length argument array; the wrapped request element carries no child parameters.
            Me.Invoke("ApplicationFormsSearch", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ApplicationFormsSearchAsync()
            ' Forwards with Nothing as userState.
            Me.ApplicationFormsSearchAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ApplicationFormsSearchAsync(ByVal userState As Object)
            ' Caches the ApplicationFormsSearch callback on first use.
            If (Me.ApplicationFormsSearchOperationCompleted Is Nothing) Then
                Me.ApplicationFormsSearchOperationCompleted = AddressOf Me.OnApplicationFormsSearchOperationCompleted
            End If
            ' Starts the call without waiting; its result is reported through
            ' ApplicationFormsSearchCompleted.
            Me.InvokeAsync("ApplicationFormsSearch", New Object(-1) {}, Me.ApplicationFormsSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnApplicationFormsSearchOperationCompleted(ByVal arg As Object)
            ' No handler attached means no event args are created.
            If (Not (Me.ApplicationFormsSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' userState is passed through so a handler serving several calls can match this
                ' completion to its request.
                RaiseEvent ApplicationFormsSearchCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ApplicationForm", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ApplicationForm()
            ' A SOAP fault from the server surfaces as an exception thrown out of this call.
            Me.Invoke("ApplicationForm", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ApplicationFormAsync()
            ' Supplies Nothing as userState.
            Me.ApplicationFormAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ApplicationFormAsync(ByVal userState As Object)
            ' One shared callback delegate per operation, created when first needed.
            If (Me.ApplicationFormOperationCompleted Is Nothing) Then
                Me.ApplicationFormOperationCompleted = AddressOf Me.OnApplicationFormOperationCompleted
            End If
            ' Begins ApplicationForm in the background with an empty argument array.
            Me.InvokeAsync("ApplicationForm", New Object(-1) {}, Me.ApplicationFormOperationCompleted, userState)
        End Sub
        
        Private Sub OnApplicationFormOperationCompleted(ByVal arg As Object)
            ' Checks for subscribers before casting arg.
            If (Not (Me.ApplicationFormCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Reports completion without results because the operation returns none.
                RaiseEvent ApplicationFormCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/GetItemQuantities", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetItemQuantities(ByVal Token As String, ByVal WarehouseNumber As String, ByVal ItemNumber As String) As String
            ' The array is serialized by position against this method's parameters, so the order
            ' must stay Token, WarehouseNumber, ItemNumber; for example Token "t", WarehouseNumber
            ' "W1" and ItemNumber "42" go out as the first, second and third request elements.
            Dim results() As Object = Me.Invoke("GetItemQuantities", New Object() {Token, WarehouseNumber, ItemNumber})
            ' Invoke returns the reply values with the return value first, so index 0 holds the
            ' quantities string; an absent or nil value gives Nothing rather than an exception.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetItemQuantitiesAsync(ByVal Token As String, ByVal WarehouseNumber As String, ByVal ItemNumber As String)
            ' Adds Nothing as userState and keeps the three request strings in the same order.
            Me.GetItemQuantitiesAsync(Token, WarehouseNumber, ItemNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetItemQuantitiesAsync(ByVal Token As String, ByVal WarehouseNumber As String, ByVal ItemNumber As String, ByVal userState As Object)
            ' Caches the callback that will build GetItemQuantitiesCompletedEventArgs.
            If (Me.GetItemQuantitiesOperationCompleted Is Nothing) Then
                Me.GetItemQuantitiesOperationCompleted = AddressOf Me.OnGetItemQuantitiesOperationCompleted
            End If
            ' Same positional array as the blocking call; the string reply arrives later through
            ' the completion event rather than as a return value.
            Me.InvokeAsync("GetItemQuantities", New Object() {Token, WarehouseNumber, ItemNumber}, Me.GetItemQuantitiesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for GetItemQuantities; unlike the void operations it keeps the reply
        ''' data.
        ''' </summary>
        Private Sub OnGetItemQuantitiesOperationCompleted(ByVal arg As Object)
            ' Nothing is raised while GetItemQuantitiesCompleted has no handler.
            If (Not (Me.GetItemQuantitiesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' invokeArgs.Results is handed to the result-bearing args type so the handler can
                ' reach the returned string, which Results holds at index 0 as in the blocking
                ' call.
                RaiseEvent GetItemQuantitiesCompleted(Me, New GetItemQuantitiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ProductsSearch", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ProductsSearch()
            ' No arguments and no result; only success or an exception tells the caller how the
            ' call went.
            Me.Invoke("ProductsSearch", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ProductsSearchAsync()
            ' Supplies Nothing as userState.
            Me.ProductsSearchAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ProductsSearchAsync(ByVal userState As Object)
            ' Lazily creates and stores the ProductsSearch callback.
            If (Me.ProductsSearchOperationCompleted Is Nothing) Then
                Me.ProductsSearchOperationCompleted = AddressOf Me.OnProductsSearchOperationCompleted
            End If
            ' Starts ProductsSearch asynchronously with no parameters.
            Me.InvokeAsync("ProductsSearch", New Object(-1) {}, Me.ProductsSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnProductsSearchOperationCompleted(ByVal arg As Object)
            ' Only proceeds when ProductsSearchCompleted has a subscriber.
            If (Not (Me.ProductsSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is not forwarded; there is no return value to read.
                RaiseEvent ProductsSearchCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/Products", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Products()
            ' Must keep the string equal to the method name so Invoke finds this method's SOAP
            ' attribute.
            Me.Invoke("Products", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ProductsAsync()
            ' Forwards with Nothing as userState.
            Me.ProductsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ProductsAsync(ByVal userState As Object)
            ' Builds the Products callback only on the first asynchronous call.
            If (Me.ProductsOperationCompleted Is Nothing) Then
                Me.ProductsOperationCompleted = AddressOf Me.OnProductsOperationCompleted
            End If
            ' userState also lets a later CancelAsync target this call.
            Me.InvokeAsync("Products", New Object(-1) {}, Me.ProductsOperationCompleted, userState)
        End Sub
        
        Private Sub OnProductsOperationCompleted(ByVal arg As Object)
            ' Unsubscribed completions are discarded silently.
            If (Not (Me.ProductsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the context the call was started from, with error and cancellation
                ' flags set by the base class.
                RaiseEvent ProductsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ContactsSearch", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ContactsSearch()
            ' Parameterless blocking search; its reply content is not returned to the caller.
            Me.Invoke("ContactsSearch", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ContactsSearchAsync()
            ' Supplies Nothing as userState.
            Me.ContactsSearchAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ContactsSearchAsync(ByVal userState As Object)
            ' Creates the ContactsSearch callback once and keeps it for reuse.
            If (Me.ContactsSearchOperationCompleted Is Nothing) Then
                Me.ContactsSearchOperationCompleted = AddressOf Me.OnContactsSearchOperationCompleted
            End If
            ' Starts ContactsSearch asynchronously with an empty argument array.
            Me.InvokeAsync("ContactsSearch", New Object(-1) {}, Me.ContactsSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnContactsSearchOperationCompleted(ByVal arg As Object)
            ' Requires an attached ContactsSearchCompleted handler before doing any work.
            If (Not (Me.ContactsSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion carries only error, cancellation and userState.
                RaiseEvent ContactsSearchCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/Contacts", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Contacts()
            ' Blocks until the Contacts call returns or throws.
            Me.Invoke("Contacts", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ContactsAsync()
            ' Supplies Nothing as userState.
            Me.ContactsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ContactsAsync(ByVal userState As Object)
            ' The field stays set after first use, so the check is true only once per instance.
            If (Me.ContactsOperationCompleted Is Nothing) Then
                Me.ContactsOperationCompleted = AddressOf Me.OnContactsOperationCompleted
            End If
            ' Sends the Contacts request without blocking the caller.
            Me.InvokeAsync("Contacts", New Object(-1) {}, Me.ContactsOperationCompleted, userState)
        End Sub
        
        Private Sub OnContactsOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is attached.
            If (Not (Me.ContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result payload is forwarded, since the operation returns nothing.
                RaiseEvent ContactsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/NewContacts", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub NewContacts()
            ' Zero-length argument array for an operation with no parameters.
            Me.Invoke("NewContacts", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NewContactsAsync()
            ' Supplies Nothing as userState.
            Me.NewContactsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NewContactsAsync(ByVal userState As Object)
            ' Caches the NewContacts callback delegate.
            If (Me.NewContactsOperationCompleted Is Nothing) Then
                Me.NewContactsOperationCompleted = AddressOf Me.OnNewContactsOperationCompleted
            End If
            ' Starts NewContacts asynchronously; completion arrives through NewContactsCompleted.
            Me.InvokeAsync("NewContacts", New Object(-1) {}, Me.NewContactsOperationCompleted, userState)
        End Sub
        
        Private Sub OnNewContactsOperationCompleted(ByVal arg As Object)
            ' Does nothing when NewContactsCompleted has no subscriber.
            If (Not (Me.NewContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should check Error first; a failed call still raises this event.
                RaiseEvent NewContactsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/Companies", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Companies()
            ' A fault or transport error is thrown here, since there is no result to signal
            ' failure.
            Me.Invoke("Companies", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CompaniesAsync()
            ' Supplies Nothing as userState.
            Me.CompaniesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CompaniesAsync(ByVal userState As Object)
            ' First asynchronous call stores the Companies callback for later reuse.
            If (Me.CompaniesOperationCompleted Is Nothing) Then
                Me.CompaniesOperationCompleted = AddressOf Me.OnCompaniesOperationCompleted
            End If
            ' Starts Companies without waiting and with no arguments.
            Me.InvokeAsync("Companies", New Object(-1) {}, Me.CompaniesOperationCompleted, userState)
        End Sub
        
        Private Sub OnCompaniesOperationCompleted(ByVal arg As Object)
            ' Checks the backing delegate before casting arg.
            If (Not (Me.CompaniesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Reports completion without results.
                RaiseEvent CompaniesCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/CCMerchants", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CCMerchants()
            ' Name string and method name must stay identical for Invoke's attribute lookup.
            Me.Invoke("CCMerchants", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CCMerchantsAsync()
            ' Supplies Nothing as userState.
            Me.CCMerchantsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CCMerchantsAsync(ByVal userState As Object)
            ' Lazily creates the CCMerchants callback delegate.
            If (Me.CCMerchantsOperationCompleted Is Nothing) Then
                Me.CCMerchantsOperationCompleted = AddressOf Me.OnCCMerchantsOperationCompleted
            End If
            ' Starts CCMerchants in the background with an empty argument array.
            Me.InvokeAsync("CCMerchants", New Object(-1) {}, Me.CCMerchantsOperationCompleted, userState)
        End Sub
        
        Private Sub OnCCMerchantsOperationCompleted(ByVal arg As Object)
            ' Unsubscribed completions are dropped.
            If (Not (Me.CCMerchantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are copied straight from the base class
                ' arguments.
                RaiseEvent CCMerchantsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/Countries", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Countries()
            ' Blocking call with no parameters and no return value.
            Me.Invoke("Countries", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CountriesAsync()
            ' Supplies Nothing as userState.
            Me.CountriesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CountriesAsync(ByVal userState As Object)
            ' Creates the Countries callback once per proxy instance.
            If (Me.CountriesOperationCompleted Is Nothing) Then
                Me.CountriesOperationCompleted = AddressOf Me.OnCountriesOperationCompleted
            End If
            ' Sends Countries asynchronously; the outcome comes through CountriesCompleted.
            Me.InvokeAsync("Countries", New Object(-1) {}, Me.CountriesOperationCompleted, userState)
        End Sub
        
        Private Sub OnCountriesOperationCompleted(ByVal arg As Object)
            ' Only raises when a handler is attached.
            If (Not (Me.CountriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The operation returns nothing, so only status is passed on.
                RaiseEvent CountriesCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/CategoriesSearch", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CategoriesSearch()
            ' Zero-length arguments; faults surface as exceptions.
            Me.Invoke("CategoriesSearch", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CategoriesSearchAsync()
            ' Supplies Nothing as userState.
            Me.CategoriesSearchAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CategoriesSearchAsync(ByVal userState As Object)
            ' Caches the CategoriesSearch callback on first use.
            If (Me.CategoriesSearchOperationCompleted Is Nothing) Then
                Me.CategoriesSearchOperationCompleted = AddressOf Me.OnCategoriesSearchOperationCompleted
            End If
            ' Starts CategoriesSearch without blocking.
            Me.InvokeAsync("CategoriesSearch", New Object(-1) {}, Me.CategoriesSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnCategoriesSearchOperationCompleted(ByVal arg As Object)
            ' Skips work when CategoriesSearchCompleted has no subscriber.
            If (Not (Me.CategoriesSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion carries status only, no data.
                RaiseEvent CategoriesSearchCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/Categories", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Categories()
            ' Blocks until the reply or a fault arrives; nothing is returned.
            Me.Invoke("Categories", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CategoriesAsync()
            ' Supplies Nothing as userState.
            Me.CategoriesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CategoriesAsync(ByVal userState As Object)
            ' Builds the Categories callback once and keeps it in the field.
            If (Me.CategoriesOperationCompleted Is Nothing) Then
                Me.CategoriesOperationCompleted = AddressOf Me.OnCategoriesOperationCompleted
            End If
            ' Starts Categories in the background with an empty argument array.
            Me.InvokeAsync("Categories", New Object(-1) {}, Me.CategoriesOperationCompleted, userState)
        End Sub
        
        Private Sub OnCategoriesOperationCompleted(ByVal arg As Object)
            ' Checks for an attached Categories handler first.
            If (Not (Me.CategoriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed or cancelled call is still reported, with Error or Cancelled set.
                RaiseEvent CategoriesCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/EbayItems", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub EbayItems()
            ' Parameterless blocking call; the result is discarded because the operation returns
            ' none.
            Me.Invoke("EbayItems", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EbayItemsAsync()
            ' Supplies Nothing as userState.
            Me.EbayItemsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EbayItemsAsync(ByVal userState As Object)
            ' Lazily creates the callback for this operation.
            If (Me.EbayItemsOperationCompleted Is Nothing) Then
                Me.EbayItemsOperationCompleted = AddressOf Me.OnEbayItemsOperationCompleted
            End If
            ' Starts the call asynchronously with no arguments.
            Me.InvokeAsync("EbayItems", New Object(-1) {}, Me.EbayItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnEbayItemsOperationCompleted(ByVal arg As Object)
            ' Nothing is raised without a subscriber.
            If (Not (Me.EbayItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only status fields reach the handler.
                RaiseEvent EbayItemsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/UserLogin", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UserLogin(ByVal LoginName As String, ByVal Password As String)
            ' LoginName and Password go into the request body as ordinary string parameters, in
            ' that order; the operation returns no value, so nothing here reports whether the
            ' login was accepted unless Invoke throws.
            Me.Invoke("UserLogin", New Object() {LoginName, Password})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UserLoginAsync(ByVal LoginName As String, ByVal Password As String)
            ' Keeps LoginName and Password in the same order and adds Nothing as userState.
            Me.UserLoginAsync(LoginName, Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UserLoginAsync(ByVal LoginName As String, ByVal Password As String, ByVal userState As Object)
            ' Caches the UserLogin callback on the first asynchronous login.
            If (Me.UserLoginOperationCompleted Is Nothing) Then
                Me.UserLoginOperationCompleted = AddressOf Me.OnUserLoginOperationCompleted
            End If
            ' Sends the same two-element array as the blocking call; the outcome arrives through
            ' UserLoginCompleted.
            Me.InvokeAsync("UserLogin", New Object() {LoginName, Password}, Me.UserLoginOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for an asynchronous login.
        ''' </summary>
        Private Sub OnUserLoginOperationCompleted(ByVal arg As Object)
            ' With no UserLoginCompleted handler the outcome, including any error, is ignored.
            If (Not (Me.UserLoginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler gets no reply data and neither credential; a caller that needs to
                ' know which login finished must pass that in userState.
                RaiseEvent UserLoginCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/UsersSearch", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UsersSearch()
            ' Blocking parameterless search with no return value.
            Me.Invoke("UsersSearch", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UsersSearchAsync()
            ' Supplies Nothing as userState.
            Me.UsersSearchAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UsersSearchAsync(ByVal userState As Object)
            ' Creates and stores the UsersSearch callback on first use.
            If (Me.UsersSearchOperationCompleted Is Nothing) Then
                Me.UsersSearchOperationCompleted = AddressOf Me.OnUsersSearchOperationCompleted
            End If
            ' Starts UsersSearch asynchronously with an empty argument array.
            Me.InvokeAsync("UsersSearch", New Object(-1) {}, Me.UsersSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnUsersSearchOperationCompleted(ByVal arg As Object)
            ' Skips raising when UsersSearchCompleted has no handler.
            If (Not (Me.UsersSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Status-only completion, since the operation returns nothing.
                RaiseEvent UsersSearchCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/Users", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Users()
            ' Blocks until the Users call completes or throws; no result is returned.
            Me.Invoke("Users", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UsersAsync()
            ' Supplies Nothing as userState.
            Me.UsersAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UsersAsync(ByVal userState As Object)
            ' Lazily creates the Users callback, which InvokeAsync needs so it can report
            ' completion.
            If (Me.UsersOperationCompleted Is Nothing) Then
                Me.UsersOperationCompleted = AddressOf Me.OnUsersOperationCompleted
            End If
            ' Starts Users without waiting; userState is the handle for matching or cancelling
            ' this call.
            Me.InvokeAsync("Users", New Object(-1) {}, Me.UsersOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
