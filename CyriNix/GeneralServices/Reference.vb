' Wraps a SOAP web service so each remote operation can be run either blocking or in the
' background, and every request is sent document-literal and wrapped with an empty parameter
' array. Each operation has three parts that work together: a blocking method that calls Invoke, a
' pair of Async overloads that create and cache a completion delegate once and hand it to
' InvokeAsync, and a private callback that turns the framework's InvokeCompletedEventArgs into a
' public completion event. GetCharts returns the string array it reads from the response, while
' the other blocking methods discard what Invoke returns. The event-argument classes at the end
' each keep a response array and expose its first element as a typed Result, which first rethrows
' any stored failure or cancellation. A helper tests whether a service address names localhost on
' a port of 1024 or higher.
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
        
        '''<remarks/>
        Private Sub OnUsersOperationCompleted(ByVal arg As Object)
            ' UsersCompletedEvent is the backing field Visual Basic creates for the UsersCompleted
            ' event. It is Nothing while no handler is attached, so a finished call with no
            ' subscribers is dropped before any cast or allocation happens.
            If (Not (Me.UsersCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes its SendOrPostCallback a single Object, which carries the
                ' InvokeCompletedEventArgs for the call. The cast restores that type, and any
                ' other type would throw InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only Error, Cancelled and UserState are forwarded, so a handler of this event
                ' sees whether the call failed or was cancelled and which caller started it, but
                ' no response values.
                RaiseEvent UsersCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/NewUsers", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub NewUsers()
            ' New Object(-1) {} is a zero-length array because its upper bound is -1, so the
            ' wrapper element goes out with no parameters. Invoke blocks until the reply arrives,
            ' throws SoapException on a fault, and its returned array is ignored here.
            Me.Invoke("NewUsers", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NewUsersAsync()
            ' Forwards Nothing as the state, so the completion event reports UserState as Nothing
            ' and this call cannot be told apart from others started the same way.
            Me.NewUsersAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NewUsersAsync(ByVal userState As Object)
            ' The completion delegate is built on first use and cached in a field, so every later
            ' call for this operation reuses one SendOrPostCallback instead of allocating a new
            ' one.
            If (Me.NewUsersOperationCompleted Is Nothing) Then
                Me.NewUsersOperationCompleted = AddressOf Me.OnNewUsersOperationCompleted
            End If
            ' InvokeAsync returns at once. The framework tracks the pending call by userState and,
            ' when the reply or an error arrives, calls the cached delegate with the outcome, so
            ' userState should be unique among calls still pending.
            Me.InvokeAsync("NewUsers", New Object(-1) {}, Me.NewUsersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the sole target of the cached NewUsersOperationCompleted delegate. The framework
        ''' calls it through the AsyncOperation created when InvokeAsync started, so it runs in the
        ''' caller's synchronization context rather than on an arbitrary I/O thread.
        ''' </summary>
        Private Sub OnNewUsersOperationCompleted(ByVal arg As Object)
            ' An unsubscribed event leaves the backing field Nothing, and in that case a failure
            ' of NewUsersAsync goes unnoticed by everyone.
            If (Not (Me.NewUsersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is the object given to the one-argument overload, which lets one
                ' handler sort out several overlapping NewUsers calls.
                RaiseEvent NewUsersCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/WarehouseBinLocationsSearch", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub WarehouseBinLocationsSearch()
            ' The name string must match this method's own name, because Invoke finds the method
            ' on the proxy type by name and takes the SOAPAction and wrapper namespaces from its
            ' SoapDocumentMethod attribute.
            Me.Invoke("WarehouseBinLocationsSearch", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WarehouseBinLocationsSearchAsync()
            ' This overload serves callers that never need to cancel or correlate the call.
            Me.WarehouseBinLocationsSearchAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WarehouseBinLocationsSearchAsync(ByVal userState As Object)
            If (Me.WarehouseBinLocationsSearchOperationCompleted Is Nothing) Then
                Me.WarehouseBinLocationsSearchOperationCompleted = AddressOf Me.OnWarehouseBinLocationsSearchOperationCompleted
            End If
            ' Sends the same empty request under the same operation name as the blocking method,
            ' so both forms reach the same service action.
            Me.InvokeAsync("WarehouseBinLocationsSearch", New Object(-1) {}, Me.WarehouseBinLocationsSearchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once per finished WarehouseBinLocationsSearch background call, whether it
        ''' succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnWarehouseBinLocationsSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.WarehouseBinLocationsSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A plain AsyncCompletedEventArgs is built here, so handlers get no Result
                ' property for this operation.
                RaiseEvent WarehouseBinLocationsSearchCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/WarehouseBinLocations", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub WarehouseBinLocations()
            ' In this blocking form the calling thread waits for the whole HTTP round trip under
            ' the proxy's Timeout. Transport errors surface as WebException and service faults as
            ' SoapException.
            Me.Invoke("WarehouseBinLocations", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WarehouseBinLocationsAsync()
            Me.WarehouseBinLocationsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WarehouseBinLocationsAsync(ByVal userState As Object)
            ' Because of the Nothing check, there is one delegate instance per proxy object for
            ' this operation, created on the first background call.
            If (Me.WarehouseBinLocationsOperationCompleted Is Nothing) Then
                Me.WarehouseBinLocationsOperationCompleted = AddressOf Me.OnWarehouseBinLocationsOperationCompleted
            End If
            Me.InvokeAsync("WarehouseBinLocations", New Object(-1) {}, Me.WarehouseBinLocationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnWarehouseBinLocationsOperationCompleted(ByVal arg As Object)
            ' The check on the backing field keeps a completion without listeners from doing any
            ' work.
            If (Not (Me.WarehouseBinLocationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error holds the fault or transport exception, and Cancelled is True after
                ' CancelAsync is called with this call's userState. Handlers should test both
                ' before acting.
                RaiseEvent WarehouseBinLocationsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/NewWarehouseBinLocations", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub NewWarehouseBinLocations()
            ' Request and response carry no data for this operation, and success is signalled only
            ' by Invoke returning without throwing.
            Me.Invoke("NewWarehouseBinLocations", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NewWarehouseBinLocationsAsync()
            Me.NewWarehouseBinLocationsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NewWarehouseBinLocationsAsync(ByVal userState As Object)
            ' The first call stores the delegate and later calls only read it, so the field keeps
            ' pointing at OnNewWarehouseBinLocationsOperationCompleted.
            If (Me.NewWarehouseBinLocationsOperationCompleted Is Nothing) Then
                Me.NewWarehouseBinLocationsOperationCompleted = AddressOf Me.OnNewWarehouseBinLocationsOperationCompleted
            End If
            Me.InvokeAsync("NewWarehouseBinLocations", New Object(-1) {}, Me.NewWarehouseBinLocationsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for both NewWarehouseBinLocationsAsync overloads. The framework gives it the
        ''' outcome after the reply, the failure or the cancellation.
        ''' </summary>
        Private Sub OnNewWarehouseBinLocationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.NewWarehouseBinLocationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NewWarehouseBinLocationsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/PhysicalCounts", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub PhysicalCounts()
            ' A blocking call. In a UI thread it freezes the interface until the service replies,
            ' which the Async overloads below avoid.
            Me.Invoke("PhysicalCounts", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PhysicalCountsAsync()
            ' Equivalent to PhysicalCountsAsync(Nothing). The completion handler will see a null
            ' UserState.
            Me.PhysicalCountsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PhysicalCountsAsync(ByVal userState As Object)
            If (Me.PhysicalCountsOperationCompleted Is Nothing) Then
                Me.PhysicalCountsOperationCompleted = AddressOf Me.OnPhysicalCountsOperationCompleted
            End If
            ' The cached callback, the operation name and the caller's state are all the framework
            ' needs to route the reply back to OnPhysicalCountsOperationCompleted.
            Me.InvokeAsync("PhysicalCounts", New Object(-1) {}, Me.PhysicalCountsOperationCompleted, userState)
        End Sub
        
        Private Sub OnPhysicalCountsOperationCompleted(ByVal arg As Object)
            If (Not (Me.PhysicalCountsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome as PhysicalCountsCompleted. Any exception a handler throws
                ' here escapes into the framework's callback dispatch.
                RaiseEvent PhysicalCountsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/NewPhysicalCounts", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub NewPhysicalCounts()
            ' Like the other void operations, the values Invoke returns are not read, so whatever
            ' the service sends back is discarded.
            Me.Invoke("NewPhysicalCounts", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NewPhysicalCountsAsync()
            Me.NewPhysicalCountsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NewPhysicalCountsAsync(ByVal userState As Object)
            ' Delegate creation is lazy, so a proxy that never calls NewPhysicalCountsAsync never
            ' allocates this callback.
            If (Me.NewPhysicalCountsOperationCompleted Is Nothing) Then
                Me.NewPhysicalCountsOperationCompleted = AddressOf Me.OnNewPhysicalCountsOperationCompleted
            End If
            Me.InvokeAsync("NewPhysicalCounts", New Object(-1) {}, Me.NewPhysicalCountsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs only through the delegate cached by NewPhysicalCountsAsync, and raises nothing when
        ''' no handler is attached.
        ''' </summary>
        Private Sub OnNewPhysicalCountsOperationCompleted(ByVal arg As Object)
            If (Not (Me.NewPhysicalCountsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NewPhysicalCountsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/WarehousesSearch", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub WarehousesSearch()
            ' The operation name string is what Invoke resolves against this class, so renaming
            ' the method without changing the string breaks the call.
            Me.Invoke("WarehousesSearch", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WarehousesSearchAsync()
            Me.WarehousesSearchAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WarehousesSearchAsync(ByVal userState As Object)
            ' Caches OnWarehousesSearchOperationCompleted for reuse by all later
            ' WarehousesSearchAsync calls on this proxy.
            If (Me.WarehousesSearchOperationCompleted Is Nothing) Then
                Me.WarehousesSearchOperationCompleted = AddressOf Me.OnWarehousesSearchOperationCompleted
            End If
            Me.InvokeAsync("WarehousesSearch", New Object(-1) {}, Me.WarehousesSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnWarehousesSearchOperationCompleted(ByVal arg As Object)
            ' The event is raised only when WarehousesSearchCompleted has subscribers. Subscribing
            ' after the call finishes misses that result.
            If (Not (Me.WarehousesSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WarehousesSearchCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/Warehouses", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Warehouses()
            ' The blocking call returns nothing, and failures arrive only as exceptions from
            ' Invoke.
            Me.Invoke("Warehouses", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WarehousesAsync()
            Me.WarehousesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WarehousesAsync(ByVal userState As Object)
            ' Caches the delegate once per proxy, as the other Async methods do for their own
            ' fields.
            If (Me.WarehousesOperationCompleted Is Nothing) Then
                Me.WarehousesOperationCompleted = AddressOf Me.OnWarehousesOperationCompleted
            End If
            Me.InvokeAsync("Warehouses", New Object(-1) {}, Me.WarehousesOperationCompleted, userState)
        End Sub
        
        Private Sub OnWarehousesOperationCompleted(ByVal arg As Object)
            If (Not (Me.WarehousesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A cancelled call arrives here with Cancelled True and is still raised as
                ' WarehousesCompleted, so handlers must tell cancellation apart from success.
                RaiseEvent WarehousesCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/GetCharts", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCharts() As String()
            ' With the wrapped style and one return value, Invoke gives back an array whose
            ' element 0 holds the deserialized return value.
            Dim results() As Object = Me.Invoke("GetCharts", New Object(-1) {})
            ' CType only casts the object, so a response with no return value yields Nothing,
            ' which callers should check before indexing the array.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetChartsAsync()
            ' Starts GetCharts with a null state. The array arrives later through the
            ' GetChartsCompleted event instead of a return value.
            Me.GetChartsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetChartsAsync(ByVal userState As Object)
            If (Me.GetChartsOperationCompleted Is Nothing) Then
                Me.GetChartsOperationCompleted = AddressOf Me.OnGetChartsOperationCompleted
            End If
            ' No parameters are sent, and the reply values reach the callback inside the
            ' InvokeCompletedEventArgs Results array.
            Me.InvokeAsync("GetCharts", New Object(-1) {}, Me.GetChartsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetChartsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetChartsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Unlike the other callbacks, this one passes invokeArgs.Results on, because
                ' GetCharts has a value to deliver to the handler.
                RaiseEvent GetChartsCompleted(Me, New GetChartsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/Charts", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Charts()
            ' Charts sends no data and reads none back, unlike GetCharts, which returns a string
            ' array.
            Me.Invoke("Charts", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ChartsAsync()
            Me.ChartsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ChartsAsync(ByVal userState As Object)
            ' The cached delegate ties every ChartsAsync call on this proxy to
            ' OnChartsOperationCompleted.
            If (Me.ChartsOperationCompleted Is Nothing) Then
                Me.ChartsOperationCompleted = AddressOf Me.OnChartsOperationCompleted
            End If
            Me.InvokeAsync("Charts", New Object(-1) {}, Me.ChartsOperationCompleted, userState)
        End Sub
        
        Private Sub OnChartsOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when ChartsCompleted has no subscribers.
            If (Not (Me.ChartsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ChartsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ShippingDocsSearch", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ShippingDocsSearch()
            ' A blocking request with an empty parameter array, whose reply values are ignored.
            Me.Invoke("ShippingDocsSearch", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ShippingDocsSearchAsync()
            Me.ShippingDocsSearchAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ShippingDocsSearchAsync(ByVal userState As Object)
            ' Lazy creation means the field is Nothing until the first ShippingDocsSearchAsync
            ' call.
            If (Me.ShippingDocsSearchOperationCompleted Is Nothing) Then
                Me.ShippingDocsSearchOperationCompleted = AddressOf Me.OnShippingDocsSearchOperationCompleted
            End If
            Me.InvokeAsync("ShippingDocsSearch", New Object(-1) {}, Me.ShippingDocsSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnShippingDocsSearchOperationCompleted(ByVal arg As Object)
            ' A failed ShippingDocsSearch background call is reported only through the Error
            ' property raised here.
            If (Not (Me.ShippingDocsSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ShippingDocsSearchCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/ShippingDocs", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ShippingDocs()
            ' Invoke throws on failure, so a normal return is the only sign this call succeeded.
            Me.Invoke("ShippingDocs", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ShippingDocsAsync()
            Me.ShippingDocsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ShippingDocsAsync(ByVal userState As Object)
            ' The delegate is stored once and reused for each later ShippingDocsAsync call on this
            ' proxy.
            If (Me.ShippingDocsOperationCompleted Is Nothing) Then
                Me.ShippingDocsOperationCompleted = AddressOf Me.OnShippingDocsOperationCompleted
            End If
            Me.InvokeAsync("ShippingDocs", New Object(-1) {}, Me.ShippingDocsOperationCompleted, userState)
        End Sub
        
        Private Sub OnShippingDocsOperationCompleted(ByVal arg As Object)
            ' The outcome reaches ShippingDocsCompleted subscribers only, and without them it is
            ' lost.
            If (Not (Me.ShippingDocsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ShippingDocsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.ralmeno.com/webservices/NewShippingDocs", RequestNamespace:="http://www.ralmeno.com/webservices/", ResponseNamespace:="http://www.ralmeno.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub NewShippingDocs()
            ' Sends the NewShippingDocs request with no parameters and waits for the reply.
            Me.Invoke("NewShippingDocs", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NewShippingDocsAsync()
            Me.NewShippingDocsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NewShippingDocsAsync(ByVal userState As Object)
            ' Caches OnNewShippingDocsOperationCompleted the first time a NewShippingDocs
            ' background call is made.
            If (Me.NewShippingDocsOperationCompleted Is Nothing) Then
                Me.NewShippingDocsOperationCompleted = AddressOf Me.OnNewShippingDocsOperationCompleted
            End If
            Me.InvokeAsync("NewShippingDocs", New Object(-1) {}, Me.NewShippingDocsOperationCompleted, userState)
        End Sub
        
        Private Sub OnNewShippingDocsOperationCompleted(ByVal arg As Object)
            ' Completion for NewShippingDocsAsync. UserState, Error and Cancelled are forwarded
            ' unchanged.
            If (Not (Me.NewShippingDocsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NewShippingDocsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows puts the base cancellation under a public member of the same name, so
            ' callers can cancel the pending call they started with a given userState. The call's
            ' completion event then reports Cancelled as True.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A null url, or one that is the String.Empty reference, returns False before any Uri
            ' is built.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws for text it cannot parse as an absolute URI, and the
            ' exception propagates to the caller.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both tests must pass. Port is the explicit port or the scheme's default, and the
            ' host comparison ignores case, so LOCALHOST matches too.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class PasswordHashCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the values array handed over by the completion callback. Result reads only its
        ''' first element.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly constructs it. The base constructor keeps the
        ''' error, cancelled flag and state that RaiseExceptionIfNecessary checks.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' RaiseExceptionIfNecessary throws InvalidOperationException when the call was
                ' cancelled, and TargetInvocationException wrapping Error when it failed, so
                ' Result is readable only after success.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to String. A nil response value comes back as Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class VerifyPasswordHashCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response values for this completion. Only index 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the results array by reference alongside the outcome fields passed to the base
        ''' constructor.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Reading Result after a failure or cancellation throws instead of returning a
                ' default.
                Me.RaiseExceptionIfNecessary
                ' Converting Nothing to Boolean gives False under Visual Basic rules, so an absent
                ' value reads as False rather than throwing.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CreditAmazonPayCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array whose first element holds the string array returned by the service.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                ' Rethrows any stored failure or cancellation before the array is touched.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to a string array, which can be Nothing when the reply held no
                ' value.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetMagentoProductCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Completion values, kept until Result is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The stored failure or cancellation check runs first, on every read.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as a String, or Nothing for a nil value.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetMagentoProductVisibilityCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply values, with the String result at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws for a failed or cancelled call, as every Result getter in this namespace
                ' does.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SetMagentoProductVisibilityCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values captured when the call completed.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Stops with an exception when Error is set or Cancelled is True.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetMagentoInStockStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Index 0 of this array is the value Result returns.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The outcome check comes before the array access, so a failed call never reaches
                ' the cast.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SetMagentoInStockStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values, whose first element is read as a Boolean.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' A missing value converts to False, so a successful call that sends no value
                ' reads the same as one that sends False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SetMagentoMaxSaleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Values returned with the completion, read at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows a stored failure or cancellation before anything is returned.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SetMagentoTaxCodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Completion values, held for the Result getter.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Result is unavailable for failed or cancelled calls, and reading it throws.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ShipShopifyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The first element of this array holds the Boolean reply.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Result can be trusted as the service's answer only because this check throws on
                ' a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Nothing becomes False under Visual Basic conversion, and any other non-Boolean
                ' value goes through the usual Boolean conversion.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendPasswordResetEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Values from the reply, where index 0 is the Boolean outcome.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws when the call ended with an error or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as a Boolean, with an absent value reading as False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

End Namespace
