' Client proxy for a SOAP web service over HTTP, with one section per remote operation: a blocking
' call, two asynchronous overloads and a private completion handler. A blocking call sends its
' arguments through the base class's Invoke and casts the first element of the reply array to the
' declared return type. The asynchronous path runs in a fixed order: the short overload forwards
' Nothing as userState, and the full overload caches a SendOrPostCallback in a per-operation field
' before calling InvokeAsync. On completion the base class calls that callback, which wraps the
' outcome in event args and raises the operation's Completed event. The cached callback fields and
' the event subscriptions live on the instance and are shared by every call made through it. A
' handler must be attached before the asynchronous call finishes, or the outcome is dropped.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ZendelorDBFunctions
    
    Partial Public Class DBFunctions
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Forwards Nothing as userState. The base class keys pending asynchronous calls by their
        ''' state object, so starting a second untokened call while one is still pending raises an
        ''' ArgumentException. Pass a distinct userState when several calls may overlap.
        ''' </summary>
        Public Overloads Sub BlobUpdateAsync(ByVal ID As String, ByVal BlobHeight As String, ByVal BlobWidth As String, ByVal BlobTop As String, ByVal BlobLeft As String, ByVal BlobMinimized As String)
            Me.BlobUpdateAsync(ID, BlobHeight, BlobWidth, BlobTop, BlobLeft, BlobMinimized, Nothing)
        End Sub
        
        ''' <summary>
        ''' All six values go out as strings exactly as given. Nothing here checks, parses or
        ''' formats the sizes or positions, so the caller supplies the text the server expects.
        ''' </summary>
        Public Overloads Sub BlobUpdateAsync(ByVal ID As String, ByVal BlobHeight As String, ByVal BlobWidth As String, ByVal BlobTop As String, ByVal BlobLeft As String, ByVal BlobMinimized As String, ByVal userState As Object)
            ' The delegate is created on first use and kept in the field, so later calls reuse one
            ' SendOrPostCallback instead of allocating a new one each time.
            If (Me.BlobUpdateOperationCompleted Is Nothing) Then
                Me.BlobUpdateOperationCompleted = AddressOf Me.OnBlobUpdateOperationCompleted
            End If
            ' InvokeAsync returns at once. The base class captures the caller's synchronization
            ' context, so the callback later runs on that thread when one exists (for example a UI
            ' thread), otherwise on a pool thread. Array order must follow the SOAP parameter
            ' order, because values are serialized by position.
            Me.InvokeAsync("BlobUpdate", New Object() {ID, BlobHeight, BlobWidth, BlobTop, BlobLeft, BlobMinimized}, Me.BlobUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once per asynchronous call, whether it succeeded, failed or was cancelled. The
        ''' argument is the base class's InvokeCompletedEventArgs passed as Object.
        ''' </summary>
        Private Sub OnBlobUpdateOperationCompleted(ByVal arg As Object)
            ' The implicit backing field of the event is Nothing while no handler is attached. The
            ' check skips the cast and the allocation, and it means a completion with no
            ' subscriber is silently discarded, together with any exception it carried.
            If (Not (Me.BlobUpdateCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync is the only caller and always passes this
                ' type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed on unchanged. Results is the
                ' decoded reply array, with the return value at index 0.
                RaiseEvent BlobUpdateCompleted(Me, New BlobUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' With document/literal wrapped style, the arguments travel as child elements of a single
        ''' element named after the operation in the request namespace, and the reply is unwrapped
        ''' the same way.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/CreditAmazonPay", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreditAmazonPay(ByVal Token As String, ByVal TransactionID As String, ByVal Amount As String, ByVal Currency As String) As String()
            ' Blocks the calling thread until the reply arrives. A SOAP fault surfaces as a
            ' SoapException and a transport failure as a WebException; neither is caught here.
            Dim results() As Object = Me.Invoke("CreditAmazonPay", New Object() {Token, TransactionID, Amount, Currency})
            ' If the reply carries no array, this yields Nothing rather than an empty array, so
            ' check for Nothing before indexing or reading Length.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Same untokened forwarding as the other short overloads, with the same limit of one
        ''' pending call without a state object.
        ''' </summary>
        Public Overloads Sub CreditAmazonPayAsync(ByVal Token As String, ByVal TransactionID As String, ByVal Amount As String, ByVal Currency As String)
            Me.CreditAmazonPayAsync(Token, TransactionID, Amount, Currency, Nothing)
        End Sub
        
        ''' <summary>
        ''' Amount and Currency are plain strings, so no numeric or currency-code validation happens
        ''' on this side before sending.
        ''' </summary>
        Public Overloads Sub CreditAmazonPayAsync(ByVal Token As String, ByVal TransactionID As String, ByVal Amount As String, ByVal Currency As String, ByVal userState As Object)
            If (Me.CreditAmazonPayOperationCompleted Is Nothing) Then
                Me.CreditAmazonPayOperationCompleted = AddressOf Me.OnCreditAmazonPayOperationCompleted
            End If
            ' Four values in signature order: Token, TransactionID, Amount, Currency. Swapping two
            ' entries would not fail locally, since every entry is a String; the server would just
            ' receive them under the wrong element names.
            Me.InvokeAsync("CreditAmazonPay", New Object() {Token, TransactionID, Amount, Currency}, Me.CreditAmazonPayOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Mirrors the other completion handlers. The event args type gives typed access to the
        ''' String() that the blocking CreditAmazonPay returns directly.
        ''' </summary>
        Private Sub OnCreditAmazonPayOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreditAmazonPayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers should inspect Error and Cancelled before using the result, because
                ' a failed call still raises this event.
                RaiseEvent CreditAmazonPayCompleted(Me, New CreditAmazonPayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-argument operation: the invoice number goes out as text, unlike
        ''' ReturnShippingOptionsV2, which takes it as Long.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ISCAMattress", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ISCAMattress(ByVal InvoiceNbr As String) As Boolean
            Dim results() As Object = Me.Invoke("ISCAMattress", New Object() {InvoiceNbr})
            ' CType of an Object that is Nothing to Boolean gives False, so an absent value reads
            ' as False instead of throwing. For example, results(0) = Nothing returns False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub ISCAMattressAsync(ByVal InvoiceNbr As String)
            Me.ISCAMattressAsync(InvoiceNbr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses one cached callback for every ISCAMattress call on this instance; userState is
        ''' the only way to tell overlapping calls apart in the event.
        ''' </summary>
        Public Overloads Sub ISCAMattressAsync(ByVal InvoiceNbr As String, ByVal userState As Object)
            If (Me.ISCAMattressOperationCompleted Is Nothing) Then
                Me.ISCAMattressOperationCompleted = AddressOf Me.OnISCAMattressOperationCompleted
            End If
            Me.InvokeAsync("ISCAMattress", New Object() {InvoiceNbr}, Me.ISCAMattressOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context captured when ISCAMattressAsync was called, so a handler may touch
        ''' UI objects directly when that call started on a UI thread.
        ''' </summary>
        Private Sub OnISCAMattressOperationCompleted(ByVal arg As Object)
            If (Not (Me.ISCAMattressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ISCAMattressCompleted(Me, New ISCAMattressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three wrapped arguments; the reply is decoded as an array of strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/CreditGiftCard", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreditGiftCard(ByVal Token As String, ByVal GiftCardNumber As String, ByVal AmountToCharge As String) As String()
            Dim results() As Object = Me.Invoke("CreditGiftCard", New Object() {Token, GiftCardNumber, AmountToCharge})
            ' As with the other array results, an absent array comes back as Nothing, and its
            ' length depends entirely on the server's reply.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub CreditGiftCardAsync(ByVal Token As String, ByVal GiftCardNumber As String, ByVal AmountToCharge As String)
            Me.CreditGiftCardAsync(Token, GiftCardNumber, AmountToCharge, Nothing)
        End Sub
        
        ''' <summary>
        ''' The object array must keep Token, GiftCardNumber, AmountToCharge in that order to line
        ''' up with the serialized parameter list.
        ''' </summary>
        Public Overloads Sub CreditGiftCardAsync(ByVal Token As String, ByVal GiftCardNumber As String, ByVal AmountToCharge As String, ByVal userState As Object)
            If (Me.CreditGiftCardOperationCompleted Is Nothing) Then
                Me.CreditGiftCardOperationCompleted = AddressOf Me.OnCreditGiftCardOperationCompleted
            End If
            Me.InvokeAsync("CreditGiftCard", New Object() {Token, GiftCardNumber, AmountToCharge}, Me.CreditGiftCardOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raised even when the call failed; Error is set in that case and the result should not be
        ''' read.
        ''' </summary>
        Private Sub OnCreditGiftCardOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreditGiftCardCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreditGiftCardCompleted(Me, New CreditGiftCardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Declared as Sub, so the reply body is expected to carry no return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/CalculateDiscount", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CalculateDiscount(ByVal InvoiceNbr As String)
            ' The result array from Invoke is discarded. The call still blocks and still throws on
            ' a fault, so returning normally is the only sign of success.
            Me.Invoke("CalculateDiscount", New Object() {InvoiceNbr})
        End Sub
        
        Public Overloads Sub CalculateDiscountAsync(ByVal InvoiceNbr As String)
            Me.CalculateDiscountAsync(InvoiceNbr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Invoices are passed as a single String here, the same as in ISCAMattress.
        ''' </summary>
        Public Overloads Sub CalculateDiscountAsync(ByVal InvoiceNbr As String, ByVal userState As Object)
            If (Me.CalculateDiscountOperationCompleted Is Nothing) Then
                Me.CalculateDiscountOperationCompleted = AddressOf Me.OnCalculateDiscountOperationCompleted
            End If
            Me.InvokeAsync("CalculateDiscount", New Object() {InvoiceNbr}, Me.CalculateDiscountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' No result is forwarded, so the handler below builds plain completion args rather than an
        ''' operation-specific type.
        ''' </summary>
        Private Sub OnCalculateDiscountOperationCompleted(ByVal arg As Object)
            If (Not (Me.CalculateDiscountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' AsyncCompletedEventArgs carries only Error, Cancelled and UserState, because the
                ' operation returns nothing to expose.
                RaiseEvent CalculateDiscountCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns one String; any structure inside it is left to the caller to interpret.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/GetFreeGiftCard", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFreeGiftCard(ByVal Token As String, ByVal GiftCardNumber As String) As String
            Dim results() As Object = Me.Invoke("GetFreeGiftCard", New Object() {Token, GiftCardNumber})
            ' An absent value converts to Nothing, not to an empty string, so callers comparing
            ' with "" should also test for Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFreeGiftCardAsync(ByVal Token As String, ByVal GiftCardNumber As String)
            Me.GetFreeGiftCardAsync(Token, GiftCardNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches its own callback field, separate from the other operations, so calls to different
        ''' operations never share a delegate.
        ''' </summary>
        Public Overloads Sub GetFreeGiftCardAsync(ByVal Token As String, ByVal GiftCardNumber As String, ByVal userState As Object)
            If (Me.GetFreeGiftCardOperationCompleted Is Nothing) Then
                Me.GetFreeGiftCardOperationCompleted = AddressOf Me.OnGetFreeGiftCardOperationCompleted
            End If
            Me.InvokeAsync("GetFreeGiftCard", New Object() {Token, GiftCardNumber}, Me.GetFreeGiftCardOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' UserState is the object passed to GetFreeGiftCardAsync, returned untouched so the caller
        ''' can match this completion to its request.
        ''' </summary>
        Private Sub OnGetFreeGiftCardOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFreeGiftCardCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFreeGiftCardCompleted(Me, New GetFreeGiftCardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Token plus invoice number in, a single String out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/SplitShippingDocs", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SplitShippingDocs(ByVal Token As String, ByVal InvoiceNbr As String) As String
            Dim results() As Object = Me.Invoke("SplitShippingDocs", New Object() {Token, InvoiceNbr})
            ' An absent String result converts to Nothing here.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SplitShippingDocsAsync(ByVal Token As String, ByVal InvoiceNbr As String)
            Me.SplitShippingDocsAsync(Token, InvoiceNbr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Two values, Token then InvoiceNbr, in the order of the SOAP signature.
        ''' </summary>
        Public Overloads Sub SplitShippingDocsAsync(ByVal Token As String, ByVal InvoiceNbr As String, ByVal userState As Object)
            If (Me.SplitShippingDocsOperationCompleted Is Nothing) Then
                Me.SplitShippingDocsOperationCompleted = AddressOf Me.OnSplitShippingDocsOperationCompleted
            End If
            Me.InvokeAsync("SplitShippingDocs", New Object() {Token, InvoiceNbr}, Me.SplitShippingDocsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same dispatch rule as the other handlers: no subscriber means nothing is raised.
        ''' </summary>
        Private Sub OnSplitShippingDocsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SplitShippingDocsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SplitShippingDocsCompleted(Me, New SplitShippingDocsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Warehouse and item identifiers are both strings, and no local validation takes place
        ''' before the request is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/GetItemQuantities", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetItemQuantities(ByVal Token As String, ByVal WarehouseNumber As String, ByVal ItemNumber As String) As String
            Dim results() As Object = Me.Invoke("GetItemQuantities", New Object() {Token, WarehouseNumber, ItemNumber})
            ' The result is a single String, so a caller needing numbers must parse it and handle
            ' Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetItemQuantitiesAsync(ByVal Token As String, ByVal WarehouseNumber As String, ByVal ItemNumber As String)
            Me.GetItemQuantitiesAsync(Token, WarehouseNumber, ItemNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Without a distinct userState, a second call to GetItemQuantitiesAsync while the first is
        ''' pending raises an ArgumentException from the base class.
        ''' </summary>
        Public Overloads Sub GetItemQuantitiesAsync(ByVal Token As String, ByVal WarehouseNumber As String, ByVal ItemNumber As String, ByVal userState As Object)
            If (Me.GetItemQuantitiesOperationCompleted Is Nothing) Then
                Me.GetItemQuantitiesOperationCompleted = AddressOf Me.OnGetItemQuantitiesOperationCompleted
            End If
            Me.InvokeAsync("GetItemQuantities", New Object() {Token, WarehouseNumber, ItemNumber}, Me.GetItemQuantitiesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetItemQuantitiesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetItemQuantitiesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetItemQuantitiesCompleted(Me, New GetItemQuantitiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a DataSet, which XmlSerializer rebuilds from the inline schema and data carried
        ''' in the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ReturnShippingOptions", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnShippingOptions(ByVal Token As String, ByVal InvoiceCurrency As String, ByVal ShipCountry As String, ByVal ShipState As String, ByVal Categories As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("ReturnShippingOptions", New Object() {Token, InvoiceCurrency, ShipCountry, ShipState, Categories})
            ' The DataSet is a fresh object built from the reply, so changes to it stay local
            ' unless sent back through another call.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub ReturnShippingOptionsAsync(ByVal Token As String, ByVal InvoiceCurrency As String, ByVal ShipCountry As String, ByVal ShipState As String, ByVal Categories As String)
            Me.ReturnShippingOptionsAsync(Token, InvoiceCurrency, ShipCountry, ShipState, Categories, Nothing)
        End Sub
        
        ''' <summary>
        ''' Five string arguments in signature order; Categories is one String, so any list inside
        ''' it is encoded by the caller.
        ''' </summary>
        Public Overloads Sub ReturnShippingOptionsAsync(ByVal Token As String, ByVal InvoiceCurrency As String, ByVal ShipCountry As String, ByVal ShipState As String, ByVal Categories As String, ByVal userState As Object)
            If (Me.ReturnShippingOptionsOperationCompleted Is Nothing) Then
                Me.ReturnShippingOptionsOperationCompleted = AddressOf Me.OnReturnShippingOptionsOperationCompleted
            End If
            Me.InvokeAsync("ReturnShippingOptions", New Object() {Token, InvoiceCurrency, ShipCountry, ShipState, Categories}, Me.ReturnShippingOptionsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The typed event args let handlers reach the DataSet without repeating the cast from
        ''' Results.
        ''' </summary>
        Private Sub OnReturnShippingOptionsOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnShippingOptionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnShippingOptionsCompleted(Me, New ReturnShippingOptionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' InvoiceNbr and ShippingDocID are Long here, so they travel as xsd:long text; for
        ''' example, an invoice value of 1234 is written as the element content 1234.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ReturnShippingOptionsV2", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnShippingOptionsV2(ByVal Token As String, ByVal InvoiceNbr As Long, ByVal ShippingDocID As Long) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("ReturnShippingOptionsV2", New Object() {Token, InvoiceNbr, ShippingDocID})
            ' An empty reply gives Nothing rather than an empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub ReturnShippingOptionsV2Async(ByVal Token As String, ByVal InvoiceNbr As Long, ByVal ShippingDocID As Long)
            Me.ReturnShippingOptionsV2Async(Token, InvoiceNbr, ShippingDocID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Long arguments are boxed into the Object array; the serializer reads their runtime
        ''' type to write them.
        ''' </summary>
        Public Overloads Sub ReturnShippingOptionsV2Async(ByVal Token As String, ByVal InvoiceNbr As Long, ByVal ShippingDocID As Long, ByVal userState As Object)
            If (Me.ReturnShippingOptionsV2OperationCompleted Is Nothing) Then
                Me.ReturnShippingOptionsV2OperationCompleted = AddressOf Me.OnReturnShippingOptionsV2OperationCompleted
            End If
            Me.InvokeAsync("ReturnShippingOptionsV2", New Object() {Token, InvoiceNbr, ShippingDocID}, Me.ReturnShippingOptionsV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion dispatch for the Long-based variant, kept separate from ReturnShippingOptions
        ''' so each has its own event.
        ''' </summary>
        Private Sub OnReturnShippingOptionsV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnShippingOptionsV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnShippingOptionsV2Completed(Me, New ReturnShippingOptionsV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' amount is an Integer, so only whole numbers can be sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/RefundBreadFinance", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RefundBreadFinance(ByVal transactionId As String, ByVal amount As Integer) As String()
            ' The parameter names in lowercase still appear as element names in the request, since
            ' the literal wrapped style uses the VB parameter names.
            Dim results() As Object = Me.Invoke("RefundBreadFinance", New Object() {transactionId, amount})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub RefundBreadFinanceAsync(ByVal transactionId As String, ByVal amount As Integer)
            Me.RefundBreadFinanceAsync(transactionId, amount, Nothing)
        End Sub
        
        ''' <summary>
        ''' Integer amount boxed alongside the String transaction id, in signature order.
        ''' </summary>
        Public Overloads Sub RefundBreadFinanceAsync(ByVal transactionId As String, ByVal amount As Integer, ByVal userState As Object)
            If (Me.RefundBreadFinanceOperationCompleted Is Nothing) Then
                Me.RefundBreadFinanceOperationCompleted = AddressOf Me.OnRefundBreadFinanceOperationCompleted
            End If
            Me.InvokeAsync("RefundBreadFinance", New Object() {transactionId, amount}, Me.RefundBreadFinanceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Outcome goes only to subscribers of RefundBreadFinanceCompleted; with none attached, an
        ''' error from the refund call is never seen.
        ''' </summary>
        Private Sub OnRefundBreadFinanceOperationCompleted(ByVal arg As Object)
            If (Not (Me.RefundBreadFinanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RefundBreadFinanceCompleted(Me, New RefundBreadFinanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two string arguments; the reply is one String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/SendMQTT", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendMQTT(ByVal Token As String, ByVal pickitem As String) As String
            Dim results() As Object = Me.Invoke("SendMQTT", New Object() {Token, pickitem})
            ' An absent result converts to Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendMQTTAsync(ByVal Token As String, ByVal pickitem As String)
            Me.SendMQTTAsync(Token, pickitem, Nothing)
        End Sub
        
        ''' <summary>
        ''' Fire-and-forget only if nobody subscribes to SendMQTTCompleted; failures then go
        ''' unreported.
        ''' </summary>
        Public Overloads Sub SendMQTTAsync(ByVal Token As String, ByVal pickitem As String, ByVal userState As Object)
            If (Me.SendMQTTOperationCompleted Is Nothing) Then
                Me.SendMQTTOperationCompleted = AddressOf Me.OnSendMQTTOperationCompleted
            End If
            Me.InvokeAsync("SendMQTT", New Object() {Token, pickitem}, Me.SendMQTTOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendMQTTOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendMQTTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendMQTTCompleted(Me, New SendMQTTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The square brackets escape the identifier without changing its name, so the operation is
        ''' still looked up as AllowIP.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/AllowIP", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function [AllowIP](ByVal Token As String, ByVal UserID As String) As Boolean
            Dim results() As Object = Me.Invoke("AllowIP", New Object() {Token, UserID})
            ' An absent reply value would convert to False, the same as an explicit False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub AllowIPAsync(ByVal Token As String, ByVal UserID As String)
            Me.AllowIPAsync(Token, UserID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Token and UserID go out as strings in that order.
        ''' </summary>
        Public Overloads Sub AllowIPAsync(ByVal Token As String, ByVal UserID As String, ByVal userState As Object)
            If (Me.AllowIPOperationCompleted Is Nothing) Then
                Me.AllowIPOperationCompleted = AddressOf Me.OnAllowIPOperationCompleted
            End If
            Me.InvokeAsync("AllowIP", New Object() {Token, UserID}, Me.AllowIPOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raised on the captured context with the Boolean result available through the typed args.
        ''' </summary>
        Private Sub OnAllowIPOperationCompleted(ByVal arg As Object)
            If (Not (Me.AllowIPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AllowIPCompleted(Me, New AllowIPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The single argument s is sent as element text; XmlSerializer escapes markup, so a value
        ''' like &lt;a&gt; travels as &amp;lt;a&amp;gt; and reaches the server as the same
        ''' characters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ReturnDataSetFromXML", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnDataSetFromXML(ByVal s As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("ReturnDataSetFromXML", New Object() {s})
            ' The DataSet is whatever the server builds and returns; this method adds no parsing
            ' of s on the client side.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub ReturnDataSetFromXMLAsync(ByVal s As String)
            Me.ReturnDataSetFromXMLAsync(s, Nothing)
        End Sub
        
        ''' <summary>
        ''' Only one argument in the array, matching the single-parameter signature.
        ''' </summary>
        Public Overloads Sub ReturnDataSetFromXMLAsync(ByVal s As String, ByVal userState As Object)
            If (Me.ReturnDataSetFromXMLOperationCompleted Is Nothing) Then
                Me.ReturnDataSetFromXMLOperationCompleted = AddressOf Me.OnReturnDataSetFromXMLOperationCompleted
            End If
            Me.InvokeAsync("ReturnDataSetFromXML", New Object() {s}, Me.ReturnDataSetFromXMLOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnDataSetFromXMLOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnDataSetFromXMLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnDataSetFromXMLCompleted(Me, New ReturnDataSetFromXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments; the request element is sent with no children.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ReadReg", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReadReg() As String
            ' New Object(-1) {} has an upper bound of -1, which in VB means length 0: an empty
            ' argument array.
            Dim results() As Object = Me.Invoke("ReadReg", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ReadRegAsync()
            Me.ReadRegAsync(Nothing)
        End Sub
        
        Public Overloads Sub ReadRegAsync(ByVal userState As Object)
            If (Me.ReadRegOperationCompleted Is Nothing) Then
                Me.ReadRegOperationCompleted = AddressOf Me.OnReadRegOperationCompleted
            End If
            ' The same empty array is used for the asynchronous call, so only userState
            ' distinguishes overlapping calls.
            Me.InvokeAsync("ReadReg", New Object(-1) {}, Me.ReadRegOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The typed args expose the String that the blocking ReadReg returns directly.
        ''' </summary>
        Private Sub OnReadRegOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReadRegCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReadRegCompleted(Me, New ReadRegCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the Date decoded from the reply's xsd:dateTime value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/CurrentDateTime", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CurrentDateTime() As Date
            Dim results() As Object = Me.Invoke("CurrentDateTime", New Object(-1) {})
            ' If results(0) were Nothing, CType would give the default Date, 1/1/0001 00:00:00,
            ' rather than throwing.
            Return CType(results(0),Date)
        End Function
        
        Public Overloads Sub CurrentDateTimeAsync()
            Me.CurrentDateTimeAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' No arguments are sent; the callback is cached as in the other operations.
        ''' </summary>
        Public Overloads Sub CurrentDateTimeAsync(ByVal userState As Object)
            If (Me.CurrentDateTimeOperationCompleted Is Nothing) Then
                Me.CurrentDateTimeOperationCompleted = AddressOf Me.OnCurrentDateTimeOperationCompleted
            End If
            Me.InvokeAsync("CurrentDateTime", New Object(-1) {}, Me.CurrentDateTimeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handlers read the decoded Date from the typed args after checking Error.
        ''' </summary>
        Private Sub OnCurrentDateTimeOperationCompleted(ByVal arg As Object)
            If (Not (Me.CurrentDateTimeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CurrentDateTimeCompleted(Me, New CurrentDateTimeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Token and dnsname in, a Long out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/GetCompany", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCompany(ByVal Token As String, ByVal dnsname As String) As Long
            Dim results() As Object = Me.Invoke("GetCompany", New Object() {Token, dnsname})
            ' An absent value converts to 0 through CType, so 0 cannot be told apart from a
            ' missing result.
            Return CType(results(0),Long)
        End Function
        
        Public Overloads Sub GetCompanyAsync(ByVal Token As String, ByVal dnsname As String)
            Me.GetCompanyAsync(Token, dnsname, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches GetCompanyOperationCompleted on first use, the same lazy pattern as the other
        ''' operations.
        ''' </summary>
        Public Overloads Sub GetCompanyAsync(ByVal Token As String, ByVal dnsname As String, ByVal userState As Object)
            If (Me.GetCompanyOperationCompleted Is Nothing) Then
                Me.GetCompanyOperationCompleted = AddressOf Me.OnGetCompanyOperationCompleted
            End If
            ' Token and dnsname are sent in signature order; the cached callback receives the
            ' outcome when the call completes.
            Me.InvokeAsync("GetCompany", New Object() {Token, dnsname}, Me.GetCompanyOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
