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
        ''' Starts the remote call without blocking and returns at once. The outcome arrives later
        ''' through the matching completed event, which carries userState back so a caller with
        ''' several calls in flight can tell which one finished. Token and ItemNumber go into the
        ''' argument array in that order, the order the server expects for this operation.
        ''' </summary>
        Public Overloads Sub SKUVaultInventoryAsync(ByVal Token As String, ByVal ItemNumber As String, ByVal userState As Object)
            ' The completion delegate is created on the first asynchronous call and kept in the
            ' field, so later calls reuse the same instance instead of building a new one.
            If (Me.SKUVaultInventoryOperationCompleted Is Nothing) Then
                Me.SKUVaultInventoryOperationCompleted = AddressOf Me.OnSKUVaultInventoryOperationCompleted
            End If
            ' The first argument names the synchronous method on this class whose SOAP attribute
            ' supplies the action and namespaces. The base class finds that metadata by name, so
            ' renaming the method without changing the string breaks the call. The callback is
            ' posted through the context captured when the call starts, so a call started on a UI
            ' thread gets its completed event on that thread.
            Me.InvokeAsync("SKUVaultInventory", New Object() {Token, ItemNumber}, Me.SKUVaultInventoryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the base class's untyped completion callback to this class's typed completed
        ''' event; the same shape repeats for each operation below.
        ''' </summary>
        Private Sub OnSKUVaultInventoryOperationCompleted(ByVal arg As Object)
            ' Visual Basic generates a hidden backing field for the event, named after it with an
            ' Event suffix. That field is Nothing while no handler is attached, and in that case
            ' the finished call's outcome is dropped.
            If (Not (Me.SKUVaultInventoryCompletedEvent) Is Nothing) Then
                ' The callback signature only allows Object, so the cast recovers the completion
                ' arguments that carry the Results array, Error, the Cancelled flag and the
                ' caller's user state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed or cancelled call still reaches this line. The fault is carried in
                ' Error rather than thrown, so handlers need to check Error and Cancelled before
                ' reading the result.
                RaiseEvent SKUVaultInventoryCompleted(Me, New SKUVaultInventoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses document/literal style with wrapped parameters. Token and SKU become child elements
        ''' of a single request element named after the operation in the request namespace, and the
        ''' reply is read from the response namespace. The action URI and element names have to
        ''' match what the server publishes, or the request is rejected or misrouted.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/SKUSKUVaultInventory", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SKUSKUVaultInventory(ByVal Token As String, ByVal SKU As String) As System.Data.DataSet
            ' Invoke blocks the calling thread until the reply is parsed. A SOAP fault returned by
            ' the server is raised here as a SoapException instead of coming back as a value.
            Dim results() As Object = Me.Invoke("SKUSKUVaultInventory", New Object() {Token, SKU})
            ' Element zero of the results array holds the operation's return value, already
            ' deserialized to the declared DataSet type.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passing Nothing as user state means this call's completed event arrives with a Nothing
        ''' UserState, so it cannot be told apart from other calls started through this overload.
        ''' </summary>
        Public Overloads Sub SKUSKUVaultInventoryAsync(ByVal Token As String, ByVal SKU As String)
            Me.SKUSKUVaultInventoryAsync(Token, SKU, Nothing)
        End Sub
        
        Public Overloads Sub SKUSKUVaultInventoryAsync(ByVal Token As String, ByVal SKU As String, ByVal userState As Object)
            ' The field is filled once with a delegate to this operation's own completion handler;
            ' each operation in this file keeps its own field and handler.
            If (Me.SKUSKUVaultInventoryOperationCompleted Is Nothing) Then
                Me.SKUSKUVaultInventoryOperationCompleted = AddressOf Me.OnSKUSKUVaultInventoryOperationCompleted
            End If
            ' This operation name has to equal the one the synchronous method uses, so both paths
            ' send the same SOAP action.
            Me.InvokeAsync("SKUSKUVaultInventory", New Object() {Token, SKU}, Me.SKUSKUVaultInventoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnSKUSKUVaultInventoryOperationCompleted(ByVal arg As Object)
            ' With no subscriber nothing further happens, whether the call succeeded or failed.
            If (Not (Me.SKUSKUVaultInventoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the same results array that Invoke would have returned,
                ' together with the error and cancellation state.
                RaiseEvent SKUSKUVaultInventoryCompleted(Me, New SKUSKUVaultInventoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' In wrapped literal style each parameter name becomes an XML element name. Renaming Token
        ''' or ItemNumber here therefore changes the request the server receives, not just the
        ''' client code.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/SKUVaultLocations", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SKUVaultLocations(ByVal Token As String, ByVal ItemNumber As String) As System.Data.DataSet
            ' Argument order in the array mirrors the method signature. Swapping the two entries
            ' would send each value under the other parameter's element.
            Dim results() As Object = Me.Invoke("SKUVaultLocations", New Object() {Token, ItemNumber})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub SKUVaultLocationsAsync(ByVal Token As String, ByVal ItemNumber As String)
            Me.SKUVaultLocationsAsync(Token, ItemNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' This three-argument overload does the work; the two-argument overload above only
        ''' supplies Nothing for userState.
        ''' </summary>
        Public Overloads Sub SKUVaultLocationsAsync(ByVal Token As String, ByVal ItemNumber As String, ByVal userState As Object)
            If (Me.SKUVaultLocationsOperationCompleted Is Nothing) Then
                Me.SKUVaultLocationsOperationCompleted = AddressOf Me.OnSKUVaultLocationsOperationCompleted
            End If
            ' Posts the request in the background. If a non-Nothing userState is reused while an
            ' earlier call with that same state is still pending, the base class rejects the new
            ' call with an exception, so concurrent calls need distinct state objects.
            Me.InvokeAsync("SKUVaultLocations", New Object() {Token, ItemNumber}, Me.SKUVaultLocationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSKUVaultLocationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SKUVaultLocationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the returned DataSet from these arguments after confirming Error
                ' is Nothing.
                RaiseEvent SKUVaultLocationsCompleted(Me, New SKUVaultLocationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends Token and a single Items string and returns a string reply. The proxy passes Items
        ''' through untouched, so its internal layout is settled between caller and server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/SetSKUVaultQuantities", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetSKUVaultQuantities(ByVal Token As String, ByVal Items As String) As String
            ' Both values are already strings, so the client does no type conversion; the
            ' serializer writes them as element text.
            Dim results() As Object = Me.Invoke("SetSKUVaultQuantities", New Object() {Token, Items})
            ' The server's string reply is returned as received; the proxy does not interpret it.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SetSKUVaultQuantitiesAsync(ByVal Token As String, ByVal Items As String)
            Me.SetSKUVaultQuantitiesAsync(Token, Items, Nothing)
        End Sub
        
        Public Overloads Sub SetSKUVaultQuantitiesAsync(ByVal Token As String, ByVal Items As String, ByVal userState As Object)
            If (Me.SetSKUVaultQuantitiesOperationCompleted Is Nothing) Then
                Me.SetSKUVaultQuantitiesOperationCompleted = AddressOf Me.OnSetSKUVaultQuantitiesOperationCompleted
            End If
            ' Items travels as one string in the second position, after Token, exactly as in the
            ' synchronous call.
            Me.InvokeAsync("SetSKUVaultQuantities", New Object() {Token, Items}, Me.SetSKUVaultQuantitiesOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetSKUVaultQuantitiesOperationCompleted(ByVal arg As Object)
            ' Checking the backing field first avoids building event arguments that no handler
            ' will read.
            If (Not (Me.SetSKUVaultQuantitiesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetSKUVaultQuantitiesCompleted(Me, New SetSKUVaultQuantitiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The widest operation in this file takes seven string parameters, including the quantity
        ''' BinQty, and all of them are sent as text in wrapped literal form.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/SetSKUVaultQuantity", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetSKUVaultQuantity(ByVal Token As String, ByVal SKU As String, ByVal WarehouseNumber As String, ByVal Aisle As String, ByVal Shelf As String, ByVal Bin As String, ByVal BinQty As String) As String
            ' The array order Token, SKU, WarehouseNumber, Aisle, Shelf, Bin, BinQty has to track
            ' the method signature. Adding or reordering a parameter means changing this array,
            ' the asynchronous overloads and the service description together.
            Dim results() As Object = Me.Invoke("SetSKUVaultQuantity", New Object() {Token, SKU, WarehouseNumber, Aisle, Shelf, Bin, BinQty})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all seven values unchanged, plus Nothing as user state, to the full overload
        ''' below.
        ''' </summary>
        Public Overloads Sub SetSKUVaultQuantityAsync(ByVal Token As String, ByVal SKU As String, ByVal WarehouseNumber As String, ByVal Aisle As String, ByVal Shelf As String, ByVal Bin As String, ByVal BinQty As String)
            Me.SetSKUVaultQuantityAsync(Token, SKU, WarehouseNumber, Aisle, Shelf, Bin, BinQty, Nothing)
        End Sub
        
        Public Overloads Sub SetSKUVaultQuantityAsync(ByVal Token As String, ByVal SKU As String, ByVal WarehouseNumber As String, ByVal Aisle As String, ByVal Shelf As String, ByVal Bin As String, ByVal BinQty As String, ByVal userState As Object)
            If (Me.SetSKUVaultQuantityOperationCompleted Is Nothing) Then
                Me.SetSKUVaultQuantityOperationCompleted = AddressOf Me.OnSetSKUVaultQuantityOperationCompleted
            End If
            ' The asynchronous path builds its own seven-element array. A change to the parameter
            ' list therefore has to be made here as well as in the synchronous method.
            Me.InvokeAsync("SetSKUVaultQuantity", New Object() {Token, SKU, WarehouseNumber, Aisle, Shelf, Bin, BinQty}, Me.SetSKUVaultQuantityOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetSKUVaultQuantityOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetSKUVaultQuantityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the server's string reply through the typed arguments once
                ' Error is confirmed to be Nothing.
                RaiseEvent SetSKUVaultQuantityCompleted(Me, New SetSKUVaultQuantityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only Token and returns a string. Its lower-case initial appears in both the action
        ''' URI and the operation name, and XML names are case-sensitive.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/getSKUVaultLocations", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getSKUVaultLocations(ByVal Token As String) As String
            ' A one-element argument array: Token is the only value sent.
            Dim results() As Object = Me.Invoke("getSKUVaultLocations", New Object() {Token})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Delegates to the two-argument overload with a Nothing user state.
        ''' </summary>
        Public Overloads Sub getSKUVaultLocationsAsync(ByVal Token As String)
            Me.getSKUVaultLocationsAsync(Token, Nothing)
        End Sub
        
        Public Overloads Sub getSKUVaultLocationsAsync(ByVal Token As String, ByVal userState As Object)
            If (Me.getSKUVaultLocationsOperationCompleted Is Nothing) Then
                Me.getSKUVaultLocationsOperationCompleted = AddressOf Me.OngetSKUVaultLocationsOperationCompleted
            End If
            Me.InvokeAsync("getSKUVaultLocations", New Object() {Token}, Me.getSKUVaultLocationsOperationCompleted, userState)
        End Sub
        
        Private Sub OngetSKUVaultLocationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.getSKUVaultLocationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments carry the string reply taken from the results array.
                RaiseEvent getSKUVaultLocationsCompleted(Me, New getSKUVaultLocationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same two-string shape as the quantities operation above but a different SOAP
        ''' action, so the server routes it separately.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/pickSKUVault", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function pickSKUVault(ByVal Token As String, ByVal Items As String) As String
            Dim results() As Object = Me.Invoke("pickSKUVault", New Object() {Token, Items})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub pickSKUVaultAsync(ByVal Token As String, ByVal Items As String)
            Me.pickSKUVaultAsync(Token, Items, Nothing)
        End Sub
        
        Public Overloads Sub pickSKUVaultAsync(ByVal Token As String, ByVal Items As String, ByVal userState As Object)
            If (Me.pickSKUVaultOperationCompleted Is Nothing) Then
                Me.pickSKUVaultOperationCompleted = AddressOf Me.OnpickSKUVaultOperationCompleted
            End If
            ' Queues the request with the cached callback; this method returns before the server
            ' has seen anything.
            Me.InvokeAsync("pickSKUVault", New Object() {Token, Items}, Me.pickSKUVaultOperationCompleted, userState)
        End Sub
        
        Private Sub OnpickSKUVaultOperationCompleted(ByVal arg As Object)
            If (Not (Me.pickSKUVaultCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent pickSKUVaultCompleted(Me, New pickSKUVaultCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only Token and returns the server's string reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/UpdateFacebookIDs", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateFacebookIDs(ByVal Token As String) As String
            Dim results() As Object = Me.Invoke("UpdateFacebookIDs", New Object() {Token})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UpdateFacebookIDsAsync(ByVal Token As String)
            Me.UpdateFacebookIDsAsync(Token, Nothing)
        End Sub
        
        Public Overloads Sub UpdateFacebookIDsAsync(ByVal Token As String, ByVal userState As Object)
            If (Me.UpdateFacebookIDsOperationCompleted Is Nothing) Then
                Me.UpdateFacebookIDsOperationCompleted = AddressOf Me.OnUpdateFacebookIDsOperationCompleted
            End If
            Me.InvokeAsync("UpdateFacebookIDs", New Object() {Token}, Me.UpdateFacebookIDsOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateFacebookIDsOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateFacebookIDsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateFacebookIDsCompleted(Me, New UpdateFacebookIDsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mixes types: the third parameter is a Boolean, which the literal serializer writes as
        ''' the XML values true or false.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/UpdateFacebookAvailability", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateFacebookAvailability(ByVal Token As String, ByVal ItemNumber As String, ByVal Available As Boolean) As String
            ' Available is boxed when it is placed into the Object array, in third position to
            ' match the signature.
            Dim results() As Object = Me.Invoke("UpdateFacebookAvailability", New Object() {Token, ItemNumber, Available})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UpdateFacebookAvailabilityAsync(ByVal Token As String, ByVal ItemNumber As String, ByVal Available As Boolean)
            Me.UpdateFacebookAvailabilityAsync(Token, ItemNumber, Available, Nothing)
        End Sub
        
        Public Overloads Sub UpdateFacebookAvailabilityAsync(ByVal Token As String, ByVal ItemNumber As String, ByVal Available As Boolean, ByVal userState As Object)
            If (Me.UpdateFacebookAvailabilityOperationCompleted Is Nothing) Then
                Me.UpdateFacebookAvailabilityOperationCompleted = AddressOf Me.OnUpdateFacebookAvailabilityOperationCompleted
            End If
            ' The asynchronous call builds the same three-element array, keeping the Boolean in
            ' third place.
            Me.InvokeAsync("UpdateFacebookAvailability", New Object() {Token, ItemNumber, Available}, Me.UpdateFacebookAvailabilityOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateFacebookAvailabilityOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateFacebookAvailabilityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateFacebookAvailabilityCompleted(Me, New UpdateFacebookAvailabilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only Token and returns the DataSet the server built; the proxy does not inspect
        ''' its tables.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/GetCompanyTable", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCompanyTable(ByVal Token As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetCompanyTable", New Object() {Token})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetCompanyTableAsync(ByVal Token As String)
            Me.GetCompanyTableAsync(Token, Nothing)
        End Sub
        
        Public Overloads Sub GetCompanyTableAsync(ByVal Token As String, ByVal userState As Object)
            If (Me.GetCompanyTableOperationCompleted Is Nothing) Then
                Me.GetCompanyTableOperationCompleted = AddressOf Me.OnGetCompanyTableOperationCompleted
            End If
            Me.InvokeAsync("GetCompanyTable", New Object() {Token}, Me.GetCompanyTableOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCompanyTableOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCompanyTableCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCompanyTableCompleted(Me, New GetCompanyTableCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards the SQL text exactly as given, together with Token, and receives whatever the
        ''' server produces as a DataSet. The client sends the text without changing it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ReturnReportingDataset", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnReportingDataset(ByVal Token As String, ByVal SQLString As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("ReturnReportingDataset", New Object() {Token, SQLString})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub ReturnReportingDatasetAsync(ByVal Token As String, ByVal SQLString As String)
            Me.ReturnReportingDatasetAsync(Token, SQLString, Nothing)
        End Sub
        
        Public Overloads Sub ReturnReportingDatasetAsync(ByVal Token As String, ByVal SQLString As String, ByVal userState As Object)
            If (Me.ReturnReportingDatasetOperationCompleted Is Nothing) Then
                Me.ReturnReportingDatasetOperationCompleted = AddressOf Me.OnReturnReportingDatasetOperationCompleted
            End If
            ' The SQL string goes second in the array, after Token, on the asynchronous path as
            ' well.
            Me.InvokeAsync("ReturnReportingDataset", New Object() {Token, SQLString}, Me.ReturnReportingDatasetOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnReportingDatasetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnReportingDatasetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnReportingDatasetCompleted(Me, New ReturnReportingDatasetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same parameters and return type as the reporting variant above but a different
        ''' action and operation name. The difference between the two lies with the server; the
        ''' client code is identical apart from those names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ReturnDataset", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnDataset(ByVal Token As String, ByVal SQLString As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("ReturnDataset", New Object() {Token, SQLString})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub ReturnDatasetAsync(ByVal Token As String, ByVal SQLString As String)
            Me.ReturnDatasetAsync(Token, SQLString, Nothing)
        End Sub
        
        Public Overloads Sub ReturnDatasetAsync(ByVal Token As String, ByVal SQLString As String, ByVal userState As Object)
            If (Me.ReturnDatasetOperationCompleted Is Nothing) Then
                Me.ReturnDatasetOperationCompleted = AddressOf Me.OnReturnDatasetOperationCompleted
            End If
            Me.InvokeAsync("ReturnDataset", New Object() {Token, SQLString}, Me.ReturnDatasetOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnDatasetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnDatasetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnDatasetCompleted(Me, New ReturnDatasetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns Long, so the server's reply is read as a 64-bit integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ExecuteNonQuery", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteNonQuery(ByVal Token As String, ByVal SQLString As String) As Long
            Dim results() As Object = Me.Invoke("ExecuteNonQuery", New Object() {Token, SQLString})
            ' CType unboxes the Long. If the first result were Nothing, Visual Basic would convert
            ' it to 0, so zero is also what an empty reply looks like.
            Return CType(results(0),Long)
        End Function
        
        Public Overloads Sub ExecuteNonQueryAsync(ByVal Token As String, ByVal SQLString As String)
            Me.ExecuteNonQueryAsync(Token, SQLString, Nothing)
        End Sub
        
        Public Overloads Sub ExecuteNonQueryAsync(ByVal Token As String, ByVal SQLString As String, ByVal userState As Object)
            If (Me.ExecuteNonQueryOperationCompleted Is Nothing) Then
                Me.ExecuteNonQueryOperationCompleted = AddressOf Me.OnExecuteNonQueryOperationCompleted
            End If
            ' Uses the same two-element array as the synchronous call; the Long result reaches
            ' handlers through the typed completed arguments.
            Me.InvokeAsync("ExecuteNonQuery", New Object() {Token, SQLString}, Me.ExecuteNonQueryOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteNonQueryOperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteNonQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ExecuteNonQueryCompleted(Me, New ExecuteNonQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same shape as the non-query operation: SQL text in, a Long out. A reply element
        ''' that does not parse as a 64-bit integer makes Invoke throw rather than return.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ExecuteScalar", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteScalar(ByVal Token As String, ByVal SQLString As String) As Long
            Dim results() As Object = Me.Invoke("ExecuteScalar", New Object() {Token, SQLString})
            Return CType(results(0),Long)
        End Function
        
        Public Overloads Sub ExecuteScalarAsync(ByVal Token As String, ByVal SQLString As String)
            Me.ExecuteScalarAsync(Token, SQLString, Nothing)
        End Sub
        
        Public Overloads Sub ExecuteScalarAsync(ByVal Token As String, ByVal SQLString As String, ByVal userState As Object)
            If (Me.ExecuteScalarOperationCompleted Is Nothing) Then
                Me.ExecuteScalarOperationCompleted = AddressOf Me.OnExecuteScalarOperationCompleted
            End If
            Me.InvokeAsync("ExecuteScalar", New Object() {Token, SQLString}, Me.ExecuteScalarOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteScalarOperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteScalarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ExecuteScalarCompleted(Me, New ExecuteScalarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no parameters, not even Token, and returns an array of strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/GetSchemaTables", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSchemaTables() As String()
            ' New Object(-1) {} declares an array whose upper bound is -1, which means zero
            ' elements, so the request element is sent with no children.
            Dim results() As Object = Me.Invoke("GetSchemaTables", New Object(-1) {})
            ' After deserialization the first result is already a String array, so the cast only
            ' retypes it.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' The parameterless overload passes Nothing as the user state.
        ''' </summary>
        Public Overloads Sub GetSchemaTablesAsync()
            Me.GetSchemaTablesAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' With no arguments, userState is the only value a caller can use to recognise this call
        ''' in the completed event.
        ''' </summary>
        Public Overloads Sub GetSchemaTablesAsync(ByVal userState As Object)
            If (Me.GetSchemaTablesOperationCompleted Is Nothing) Then
                Me.GetSchemaTablesOperationCompleted = AddressOf Me.OnGetSchemaTablesOperationCompleted
            End If
            ' Uses the same empty argument array as the synchronous call.
            Me.InvokeAsync("GetSchemaTables", New Object(-1) {}, Me.GetSchemaTablesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSchemaTablesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSchemaTablesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSchemaTablesCompleted(Me, New GetSchemaTablesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a String parameter named DataTable, not a System.Data.DataTable object, and
        ''' returns a string array. No Token is sent with this request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/GetSchemaLists", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSchemaLists(ByVal DataTable As String) As String()
            ' The DataTable string is the only element of the argument array.
            Dim results() As Object = Me.Invoke("GetSchemaLists", New Object() {DataTable})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetSchemaListsAsync(ByVal DataTable As String)
            Me.GetSchemaListsAsync(DataTable, Nothing)
        End Sub
        
        Public Overloads Sub GetSchemaListsAsync(ByVal DataTable As String, ByVal userState As Object)
            If (Me.GetSchemaListsOperationCompleted Is Nothing) Then
                Me.GetSchemaListsOperationCompleted = AddressOf Me.OnGetSchemaListsOperationCompleted
            End If
            Me.InvokeAsync("GetSchemaLists", New Object() {DataTable}, Me.GetSchemaListsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSchemaListsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSchemaListsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSchemaListsCompleted(Me, New GetSchemaListsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same parameter and return shape as the lists operation above, under its own
        ''' action and operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/GetSchemaColumns", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSchemaColumns(ByVal DataTable As String) As String()
            Dim results() As Object = Me.Invoke("GetSchemaColumns", New Object() {DataTable})
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Supplies Nothing as the user state to the full overload.
        ''' </summary>
        Public Overloads Sub GetSchemaColumnsAsync(ByVal DataTable As String)
            Me.GetSchemaColumnsAsync(DataTable, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns before the request is sent, unlike the synchronous call. Results reach the
        ''' caller only through the callback stored in this operation's field.
        ''' </summary>
        Public Overloads Sub GetSchemaColumnsAsync(ByVal DataTable As String, ByVal userState As Object)
            If (Me.GetSchemaColumnsOperationCompleted Is Nothing) Then
                Me.GetSchemaColumnsOperationCompleted = AddressOf Me.OnGetSchemaColumnsOperationCompleted
            End If
            ' The operation name and single-element array here match the synchronous method, so
            ' both paths produce the same SOAP request.
            Me.InvokeAsync("GetSchemaColumns", New Object() {DataTable}, Me.GetSchemaColumnsOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
