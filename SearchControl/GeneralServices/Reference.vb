' Wraps a remote SOAP web service so callers can use it like local methods. Each remote operation
' has three parts: a blocking method that calls the base class Invoke, a pair of ...Async
' overloads that call InvokeAsync, and a private handler that turns the base class's completion
' notice into a public ...Completed event. Arguments go out as an Object array in parameter order,
' and the reply comes back as an Object array. GetItemQuantities is the only operation that
' returns a value, and it and UserLogin are the only ones that send arguments. Each async
' operation lazily creates and caches one callback delegate, and CancelAsync uses a
' caller-supplied userState to find a pending call.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace GeneralServices
    
    Partial Public Class GeneralServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The first argument becomes the SOAPAction header. Literal use with Wrapped style puts
        ''' one element named after the operation in the request namespace into the body, with one
        ''' child element per parameter, and reads the reply from a matching wrapper in the response
        ''' namespace. MessageBox has no parameters, so its wrapper element is empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/MessageBox", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub MessageBox()
            ' Invoke finds this method's SOAP attribute by the name string, so the string must
            ' match the method name exactly. New Object(-1) {} is a zero-length array, because -1
            ' is its upper bound. The returned array is ignored, but a SOAP fault or transport
            ' failure still surfaces here as an exception.
            Me.Invoke("MessageBox", New Object(-1) {})
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState, so this call carries no token that a later CancelAsync or
        ''' completion handler could match.
        ''' </summary>
        Public Overloads Sub MessageBoxAsync()
            Me.MessageBoxAsync(Nothing)
        End Sub
        
        Public Overloads Sub MessageBoxAsync(ByVal userState As Object)
            ' The completion delegate is built on the first async call and cached in a field, so
            ' later calls reuse the same delegate instead of creating a new one each time.
            If (Me.MessageBoxOperationCompleted Is Nothing) Then
                Me.MessageBoxOperationCompleted = AddressOf Me.OnMessageBoxOperationCompleted
            End If
            ' Returns at once; the request runs in the background and the cached delegate is
            ' called when it ends. Under the event-based async pattern the callback is posted
            ' through the SynchronizationContext captured at call time, so in a UI or page context
            ' the handler runs there.
            Me.InvokeAsync("MessageBox", New Object(-1) {}, Me.MessageBoxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Republishes the base class's completion as MessageBoxCompleted. Only Error, Cancelled
        ''' and UserState are passed on, because this operation returns nothing.
        ''' </summary>
        Private Sub OnMessageBoxOperationCompleted(ByVal arg As Object)
            ' MessageBoxCompletedEvent is the hidden backing field VB creates for the
            ' MessageBoxCompleted event. When no handler is attached, the outcome is dropped here,
            ' including any Error, and nothing is raised.
            If (Not (Me.MessageBoxCompletedEvent) Is Nothing) Then
                ' The base class hands an InvokeCompletedEventArgs to this callback; the cast
                ' exposes its Error, Cancelled, UserState and Results.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MessageBoxCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends three strings as Token, WarehouseNumber and ItemNumber child elements, and reads
        ''' one string back from the response wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/GetItemQuantities", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetItemQuantities(ByVal Token As String, ByVal WarehouseNumber As String, ByVal ItemNumber As String) As String
            ' The array order must match this method's parameter order, because Invoke maps
            ' elements to parameters by position when it writes the body. Swapping WarehouseNumber
            ' and ItemNumber here would send each value under the other's element name.
            Dim results() As Object = Me.Invoke("GetItemQuantities", New Object() {Token, WarehouseNumber, ItemNumber})
            ' Invoke puts the method's return value at index 0 of the results array. CType of
            ' Nothing gives Nothing, so a nil reply string reaches the caller as Nothing rather
            ' than raising an error.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same as the four-argument overload with no userState, so two such calls in flight cannot
        ''' be told apart in the completion event.
        ''' </summary>
        Public Overloads Sub GetItemQuantitiesAsync(ByVal Token As String, ByVal WarehouseNumber As String, ByVal ItemNumber As String)
            Me.GetItemQuantitiesAsync(Token, WarehouseNumber, ItemNumber, Nothing)
        End Sub
        
        Public Overloads Sub GetItemQuantitiesAsync(ByVal Token As String, ByVal WarehouseNumber As String, ByVal ItemNumber As String, ByVal userState As Object)
            If (Me.GetItemQuantitiesOperationCompleted Is Nothing) Then
                Me.GetItemQuantitiesOperationCompleted = AddressOf Me.OnGetItemQuantitiesOperationCompleted
            End If
            ' The argument array is built when the call is made, in the same order as the blocking
            ' GetItemQuantities, and is serialized by the background request.
            Me.InvokeAsync("GetItemQuantities", New Object() {Token, WarehouseNumber, ItemNumber}, Me.GetItemQuantitiesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the one handler that keeps the reply data, because GetItemQuantities is the only
        ''' operation with a return value.
        ''' </summary>
        Private Sub OnGetItemQuantitiesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetItemQuantitiesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the whole Results array into GetItemQuantitiesCompletedEventArgs, so
                ' subscribers can reach the returned string at index 0. Every other handler here
                ' builds a plain AsyncCompletedEventArgs and drops the results.
                RaiseEvent GetItemQuantitiesCompleted(Me, New GetItemQuantitiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation whose action string is the shared namespace followed by
        ''' ProductsSearch. Nothing is read from the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ProductsSearch", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ProductsSearch()
            ' Blocks the calling thread until the reply arrives or the Timeout inherited from the
            ' base class expires. An expired timeout surfaces as a WebException.
            Me.Invoke("ProductsSearch", New Object(-1) {})
        End Sub
        
        Public Overloads Sub ProductsSearchAsync()
            Me.ProductsSearchAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy-delegate pattern as MessageBoxAsync, with its own field, so each
        ''' operation's completions go only to its own handler.
        ''' </summary>
        Public Overloads Sub ProductsSearchAsync(ByVal userState As Object)
            If (Me.ProductsSearchOperationCompleted Is Nothing) Then
                Me.ProductsSearchOperationCompleted = AddressOf Me.OnProductsSearchOperationCompleted
            End If
            Me.InvokeAsync("ProductsSearch", New Object(-1) {}, Me.ProductsSearchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ProductsSearchCompleted only when a handler is attached; a subscriber must check
        ''' Error before treating the search as done.
        ''' </summary>
        Private Sub OnProductsSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.ProductsSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ProductsSearchCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Action string ends in Products. Like ProductsSearch, it sends an empty wrapper and
        ''' expects no value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/Products", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Products()
            Me.Invoke("Products", New Object(-1) {})
        End Sub
        
        Public Overloads Sub ProductsAsync()
            Me.ProductsAsync(Nothing)
        End Sub
        
        Public Overloads Sub ProductsAsync(ByVal userState As Object)
            If (Me.ProductsOperationCompleted Is Nothing) Then
                Me.ProductsOperationCompleted = AddressOf Me.OnProductsOperationCompleted
            End If
            ' A distinct non-null userState per in-flight call lets CancelAsync target this
            ' request without touching others started with different tokens.
            Me.InvokeAsync("Products", New Object(-1) {}, Me.ProductsOperationCompleted, userState)
        End Sub
        
        Private Sub OnProductsOperationCompleted(ByVal arg As Object)
            If (Not (Me.ProductsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is True when CancelAsync aborted the call, and in that case Error
                ' should not be taken as a server failure.
                RaiseEvent ProductsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Action string ends in ContactsSearch; it sends an empty request wrapper and expects no
        ''' return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ContactsSearch", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ContactsSearch()
            Me.Invoke("ContactsSearch", New Object(-1) {})
        End Sub
        
        Public Overloads Sub ContactsSearchAsync()
            Me.ContactsSearchAsync(Nothing)
        End Sub
        
        Public Overloads Sub ContactsSearchAsync(ByVal userState As Object)
            If (Me.ContactsSearchOperationCompleted Is Nothing) Then
                Me.ContactsSearchOperationCompleted = AddressOf Me.OnContactsSearchOperationCompleted
            End If
            ' The empty argument array matches the parameterless ContactsSearch method; adding a
            ' parameter to the blocking method would also require one here in the same position.
            Me.InvokeAsync("ContactsSearch", New Object(-1) {}, Me.ContactsSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnContactsSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.ContactsSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ContactsSearchCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Action string ends in Contacts, which is separate from ContactsSearch above even though
        ''' both have no parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/Contacts", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Contacts()
            Me.Invoke("Contacts", New Object(-1) {})
        End Sub
        
        Public Overloads Sub ContactsAsync()
            Me.ContactsAsync(Nothing)
        End Sub
        
        Public Overloads Sub ContactsAsync(ByVal userState As Object)
            ' If this field were cleared, the next ContactsAsync call would simply create a new
            ' delegate to OnContactsOperationCompleted.
            If (Me.ContactsOperationCompleted Is Nothing) Then
                Me.ContactsOperationCompleted = AddressOf Me.OnContactsOperationCompleted
            End If
            Me.InvokeAsync("Contacts", New Object(-1) {}, Me.ContactsOperationCompleted, userState)
        End Sub
        
        Private Sub OnContactsOperationCompleted(ByVal arg As Object)
            If (Not (Me.ContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ContactsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Action string ends in NewContacts; no arguments go out, so the operation works only on
        ''' server-side data.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/NewContacts", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub NewContacts()
            Me.Invoke("NewContacts", New Object(-1) {})
        End Sub
        
        Public Overloads Sub NewContactsAsync()
            Me.NewContactsAsync(Nothing)
        End Sub
        
        Public Overloads Sub NewContactsAsync(ByVal userState As Object)
            If (Me.NewContactsOperationCompleted Is Nothing) Then
                Me.NewContactsOperationCompleted = AddressOf Me.OnNewContactsOperationCompleted
            End If
            Me.InvokeAsync("NewContacts", New Object(-1) {}, Me.NewContactsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same republishing as the other void operations; the event carries no data beyond
        ''' success, failure or cancellation.
        ''' </summary>
        Private Sub OnNewContactsOperationCompleted(ByVal arg As Object)
            If (Not (Me.NewContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NewContactsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Action string ends in Companies; the request and reply bodies carry only the wrapper
        ''' elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/Companies", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Companies()
            Me.Invoke("Companies", New Object(-1) {})
        End Sub
        
        Public Overloads Sub CompaniesAsync()
            Me.CompaniesAsync(Nothing)
        End Sub
        
        Public Overloads Sub CompaniesAsync(ByVal userState As Object)
            If (Me.CompaniesOperationCompleted Is Nothing) Then
                Me.CompaniesOperationCompleted = AddressOf Me.OnCompaniesOperationCompleted
            End If
            Me.InvokeAsync("Companies", New Object(-1) {}, Me.CompaniesOperationCompleted, userState)
        End Sub
        
        Private Sub OnCompaniesOperationCompleted(ByVal arg As Object)
            If (Not (Me.CompaniesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState here is the object passed to CompaniesAsync, which lets one handler
                ' tell concurrent Companies calls apart.
                RaiseEvent CompaniesCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Action string ends in CCMerchants; the operation takes no arguments and returns nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/CCMerchants", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CCMerchants()
            Me.Invoke("CCMerchants", New Object(-1) {})
        End Sub
        
        Public Overloads Sub CCMerchantsAsync()
            Me.CCMerchantsAsync(Nothing)
        End Sub
        
        Public Overloads Sub CCMerchantsAsync(ByVal userState As Object)
            If (Me.CCMerchantsOperationCompleted Is Nothing) Then
                Me.CCMerchantsOperationCompleted = AddressOf Me.OnCCMerchantsOperationCompleted
            End If
            Me.InvokeAsync("CCMerchants", New Object(-1) {}, Me.CCMerchantsOperationCompleted, userState)
        End Sub
        
        Private Sub OnCCMerchantsOperationCompleted(ByVal arg As Object)
            If (Not (Me.CCMerchantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CCMerchantsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Action string ends in Countries; it is parameterless like most operations in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/Countries", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Countries()
            Me.Invoke("Countries", New Object(-1) {})
        End Sub
        
        Public Overloads Sub CountriesAsync()
            Me.CountriesAsync(Nothing)
        End Sub
        
        Public Overloads Sub CountriesAsync(ByVal userState As Object)
            If (Me.CountriesOperationCompleted Is Nothing) Then
                Me.CountriesOperationCompleted = AddressOf Me.OnCountriesOperationCompleted
            End If
            Me.InvokeAsync("Countries", New Object(-1) {}, Me.CountriesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raised through the SynchronizationContext captured by CountriesAsync, so handlers may
        ''' update state owned by that context.
        ''' </summary>
        Private Sub OnCountriesOperationCompleted(ByVal arg As Object)
            If (Not (Me.CountriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CountriesCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Action string ends in Categories; the empty wrapper still has to match the server's
        ''' expected element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/Categories", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Categories()
            Me.Invoke("Categories", New Object(-1) {})
        End Sub
        
        Public Overloads Sub CategoriesAsync()
            Me.CategoriesAsync(Nothing)
        End Sub
        
        Public Overloads Sub CategoriesAsync(ByVal userState As Object)
            If (Me.CategoriesOperationCompleted Is Nothing) Then
                Me.CategoriesOperationCompleted = AddressOf Me.OnCategoriesOperationCompleted
            End If
            Me.InvokeAsync("Categories", New Object(-1) {}, Me.CategoriesOperationCompleted, userState)
        End Sub
        
        Private Sub OnCategoriesOperationCompleted(ByVal arg As Object)
            If (Not (Me.CategoriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CategoriesCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation with no return value, following the same Invoke and InvokeAsync
        ''' pattern as the rest.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/EbayItems", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub EbayItems()
            Me.Invoke("EbayItems", New Object(-1) {})
        End Sub
        
        Public Overloads Sub EbayItemsAsync()
            Me.EbayItemsAsync(Nothing)
        End Sub
        
        Public Overloads Sub EbayItemsAsync(ByVal userState As Object)
            If (Me.EbayItemsOperationCompleted Is Nothing) Then
                Me.EbayItemsOperationCompleted = AddressOf Me.OnEbayItemsOperationCompleted
            End If
            Me.InvokeAsync("EbayItems", New Object(-1) {}, Me.EbayItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnEbayItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.EbayItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EbayItemsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends LoginName and then Password as string child elements of the UserLogin wrapper. The
        ''' method returns nothing, so the caller learns of a failure only through an exception from
        ''' Invoke, such as a SoapException raised for a server fault.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/UserLogin", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UserLogin(ByVal LoginName As String, ByVal Password As String)
            ' The array order must stay LoginName, Password to match the parameters, because the
            ' values are placed by position.
            Me.Invoke("UserLogin", New Object() {LoginName, Password})
        End Sub
        
        Public Overloads Sub UserLoginAsync(ByVal LoginName As String, ByVal Password As String)
            Me.UserLoginAsync(LoginName, Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' The credentials are held in the argument array until the background request serializes
        ''' them, and userState is returned untouched in UserLoginCompleted.
        ''' </summary>
        Public Overloads Sub UserLoginAsync(ByVal LoginName As String, ByVal Password As String, ByVal userState As Object)
            If (Me.UserLoginOperationCompleted Is Nothing) Then
                Me.UserLoginOperationCompleted = AddressOf Me.OnUserLoginOperationCompleted
            End If
            Me.InvokeAsync("UserLogin", New Object() {LoginName, Password}, Me.UserLoginOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserLoginOperationCompleted(ByVal arg As Object)
            If (Not (Me.UserLoginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No login result is passed on; subscribers see only Error, Cancelled and
                ' UserState.
                RaiseEvent UserLoginCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Action string ends in Users; no arguments are sent and no value is read back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/Users", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Users()
            Me.Invoke("Users", New Object(-1) {})
        End Sub
        
        Public Overloads Sub UsersAsync()
            Me.UsersAsync(Nothing)
        End Sub
        
        Public Overloads Sub UsersAsync(ByVal userState As Object)
            If (Me.UsersOperationCompleted Is Nothing) Then
                Me.UsersOperationCompleted = AddressOf Me.OnUsersOperationCompleted
            End If
            Me.InvokeAsync("Users", New Object(-1) {}, Me.UsersOperationCompleted, userState)
        End Sub
        
        Private Sub OnUsersOperationCompleted(ByVal arg As Object)
            If (Not (Me.UsersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UsersCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Action string ends in NewUsers; it has the same empty request shape as Users.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/NewUsers", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub NewUsers()
            Me.Invoke("NewUsers", New Object(-1) {})
        End Sub
        
        Public Overloads Sub NewUsersAsync()
            Me.NewUsersAsync(Nothing)
        End Sub
        
        Public Overloads Sub NewUsersAsync(ByVal userState As Object)
            If (Me.NewUsersOperationCompleted Is Nothing) Then
                Me.NewUsersOperationCompleted = AddressOf Me.OnNewUsersOperationCompleted
            End If
            Me.InvokeAsync("NewUsers", New Object(-1) {}, Me.NewUsersOperationCompleted, userState)
        End Sub
        
        Private Sub OnNewUsersOperationCompleted(ByVal arg As Object)
            If (Not (Me.NewUsersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NewUsersCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Action string ends in WarehouseBinLocations; it sends no warehouse or item argument,
        ''' unlike GetItemQuantities.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/WarehouseBinLocations", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub WarehouseBinLocations()
            Me.Invoke("WarehouseBinLocations", New Object(-1) {})
        End Sub
        
        Public Overloads Sub WarehouseBinLocationsAsync()
            Me.WarehouseBinLocationsAsync(Nothing)
        End Sub
        
        Public Overloads Sub WarehouseBinLocationsAsync(ByVal userState As Object)
            If (Me.WarehouseBinLocationsOperationCompleted Is Nothing) Then
                Me.WarehouseBinLocationsOperationCompleted = AddressOf Me.OnWarehouseBinLocationsOperationCompleted
            End If
            Me.InvokeAsync("WarehouseBinLocations", New Object(-1) {}, Me.WarehouseBinLocationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnWarehouseBinLocationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.WarehouseBinLocationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WarehouseBinLocationsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Action string ends in NewWarehouseBinLocations; it is parameterless with no return
        ''' value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/NewWarehouseBinLocations", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub NewWarehouseBinLocations()
            Me.Invoke("NewWarehouseBinLocations", New Object(-1) {})
        End Sub
        
        Public Overloads Sub NewWarehouseBinLocationsAsync()
            Me.NewWarehouseBinLocationsAsync(Nothing)
        End Sub
        
        Public Overloads Sub NewWarehouseBinLocationsAsync(ByVal userState As Object)
            If (Me.NewWarehouseBinLocationsOperationCompleted Is Nothing) Then
                Me.NewWarehouseBinLocationsOperationCompleted = AddressOf Me.OnNewWarehouseBinLocationsOperationCompleted
            End If
            Me.InvokeAsync("NewWarehouseBinLocations", New Object(-1) {}, Me.NewWarehouseBinLocationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnNewWarehouseBinLocationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.NewWarehouseBinLocationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NewWarehouseBinLocationsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Action string ends in PhysicalCounts; the empty wrapper is the whole request body.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/PhysicalCounts", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub PhysicalCounts()
            Me.Invoke("PhysicalCounts", New Object(-1) {})
        End Sub
        
        Public Overloads Sub PhysicalCountsAsync()
            Me.PhysicalCountsAsync(Nothing)
        End Sub
        
        Public Overloads Sub PhysicalCountsAsync(ByVal userState As Object)
            If (Me.PhysicalCountsOperationCompleted Is Nothing) Then
                Me.PhysicalCountsOperationCompleted = AddressOf Me.OnPhysicalCountsOperationCompleted
            End If
            Me.InvokeAsync("PhysicalCounts", New Object(-1) {}, Me.PhysicalCountsOperationCompleted, userState)
        End Sub
        
        Private Sub OnPhysicalCountsOperationCompleted(ByVal arg As Object)
            If (Not (Me.PhysicalCountsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PhysicalCountsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Action string ends in NewPhysicalCounts, the last remote operation in the class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/NewPhysicalCounts", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub NewPhysicalCounts()
            Me.Invoke("NewPhysicalCounts", New Object(-1) {})
        End Sub
        
        Public Overloads Sub NewPhysicalCountsAsync()
            Me.NewPhysicalCountsAsync(Nothing)
        End Sub
        
        Public Overloads Sub NewPhysicalCountsAsync(ByVal userState As Object)
            If (Me.NewPhysicalCountsOperationCompleted Is Nothing) Then
                Me.NewPhysicalCountsOperationCompleted = AddressOf Me.OnNewPhysicalCountsOperationCompleted
            End If
            Me.InvokeAsync("NewPhysicalCounts", New Object(-1) {}, Me.NewPhysicalCountsOperationCompleted, userState)
        End Sub
        
        Private Sub OnNewPhysicalCountsOperationCompleted(ByVal arg As Object)
            If (Not (Me.NewPhysicalCountsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with the other void operations, an unhandled Error is lost when no subscriber
                ' exists.
                RaiseEvent NewPhysicalCountsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base CancelAsync so that callers outside the class can cancel by token. The
        ''' pending call started with the same userState then completes with Cancelled set in its
        ''' Completed event.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for a URL whose host equals localhost, compared without regard to
        ''' case, and whose port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing url, or the String.Empty instance itself, short-circuits to False before
            ' any parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed string, so
            ' the caller must pass an absolute URL.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' The attributes make the debugger step over these members and make the designer open the
    ''' class as code rather than as a component surface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PasswordHashCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply values from the completed call, with the returned string expected at
        ''' index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can create the event args. The base constructor
        ''' records the error, the cancellation flag and userState for RaiseExceptionIfNecessary.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference as passed in; Result reads from it lazily.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws before any data is touched when the call failed, wrapping Error in a
                ' TargetInvocationException, or was cancelled, raising InvalidOperationException,
                ' so Result never returns a value from an unsuccessful call.
                Me.RaiseExceptionIfNecessary
                ' Index 0 is the method's return value. A Nothing or empty results array would
                ' throw here, so Result should be read only after a successful completion.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
