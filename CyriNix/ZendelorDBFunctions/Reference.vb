' Acts as a SOAP client for a remote invoice, sales-tax and timing service. Each operation has a
' blocking method that calls Invoke and casts the first reply value, plus a pair of async
' overloads that call InvokeAsync with a completion delegate created on first use. When an async
' call finishes, the base protocol hands an InvokeCompletedEventArgs to the matching private
' On...Completed handler. That handler repackages the error, cancellation flag and user state,
' plus the raw results array for operations that return a value, into an event-args object and
' raises the public event. The result classes further down keep that array and expose element zero
' through a typed Result property, which first rethrows any failure or cancellation.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ZendelorDBFunctions
    
    Partial Public Class DBFunctions
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Passes Nothing as userState, so handlers of the completion event see UserState as
        ''' Nothing and cannot tell this request apart by state from other calls started the same
        ''' way.
        ''' </summary>
        Public Overloads Sub TotalInvoiceAsync(ByVal InvoiceNbr As String)
            Me.TotalInvoiceAsync(InvoiceNbr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds the completion delegate only on the first async call and stores it in the field,
        ''' so every later TotalInvoice request reuses that one delegate instance.
        ''' </summary>
        Public Overloads Sub TotalInvoiceAsync(ByVal InvoiceNbr As String, ByVal userState As Object)
            If (Me.TotalInvoiceOperationCompleted Is Nothing) Then
                Me.TotalInvoiceOperationCompleted = AddressOf Me.OnTotalInvoiceOperationCompleted
            End If
            ' The operation name must match a method of this class that carries the SOAP method
            ' attribute, because the base protocol finds the message layout by that name. The
            ' object array supplies the arguments in parameter order, and InvokeAsync returns
            ' before the reply arrives.
            Me.InvokeAsync("TotalInvoice", New Object() {InvoiceNbr}, Me.TotalInvoiceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync posts this callback through the AsyncOperation captured when the call
        ''' started, so in a Windows Forms or WPF client it runs on the thread that began the
        ''' request.
        ''' </summary>
        Private Sub OnTotalInvoiceOperationCompleted(ByVal arg As Object)
            ' Reads the event's hidden backing field, which Visual Basic names after the event
            ' with an Event suffix. With no handler attached the field is Nothing, and the
            ' completion, including any error, is dropped without notice.
            If (Not (Me.TotalInvoiceCompletedEvent) Is Nothing) Then
                ' The base protocol passes its InvokeCompletedEventArgs here as a plain Object, so
                ' it is cast back to reach Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No results are forwarded, so subscribers only learn whether the call failed or
                ' was cancelled. A failure travels in Error and is not thrown on this thread.
                RaiseEvent TotalInvoiceCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped binding: the request body is a single element named after the
        ''' operation in the given namespace, with Token and InvoiceNbr as child elements, and the
        ''' first attribute argument is sent as the SOAPAction value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/DeleteInvoice", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DeleteInvoice(ByVal Token As String, ByVal InvoiceNbr As String)
            ' Blocks until the reply arrives. A SOAP fault from the server surfaces as a
            ' SoapException and a transport failure as a WebException, while a successful reply
            ' leaves nothing to read.
            Me.Invoke("DeleteInvoice", New Object() {Token, InvoiceNbr})
        End Sub
        
        ''' <summary>
        ''' Same as the three-argument overload with userState set to Nothing.
        ''' </summary>
        Public Overloads Sub DeleteInvoiceAsync(ByVal Token As String, ByVal InvoiceNbr As String)
            Me.DeleteInvoiceAsync(Token, InvoiceNbr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Token goes ahead of InvoiceNbr, matching the parameter order of the blocking
        ''' DeleteInvoice method that describes the message.
        ''' </summary>
        Public Overloads Sub DeleteInvoiceAsync(ByVal Token As String, ByVal InvoiceNbr As String, ByVal userState As Object)
            If (Me.DeleteInvoiceOperationCompleted Is Nothing) Then
                Me.DeleteInvoiceOperationCompleted = AddressOf Me.OnDeleteInvoiceOperationCompleted
            End If
            ' The delegate stored in the field is handed to the base protocol, which calls it once
            ' for this request, whether it succeeds, fails or is cancelled.
            Me.InvokeAsync("DeleteInvoice", New Object() {Token, InvoiceNbr}, Me.DeleteInvoiceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Like the other handlers for operations without a return value, it raises the event only
        ''' when a subscriber exists and passes on no results.
        ''' </summary>
        Private Sub OnDeleteInvoiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteInvoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are copied straight from the base protocol's
                ' arguments, so a subscriber receives the same userState object the caller passed
                ' in.
                RaiseEvent DeleteInvoiceCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same document/literal wrapped layout, with Token as the only child element; the reply's
        ''' single value is read against this method's Long return type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/EpicPayResponseTime", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EpicPayResponseTime(ByVal Token As String) As Long
            ' Invoke returns the deserialized reply values in order, and index 0 holds the return
            ' value.
            Dim results() As Object = Me.Invoke("EpicPayResponseTime", New Object() {Token})
            ' The value at index 0 is already a boxed Long, because the serializer reads it
            ' against this method's return type, so CType only unboxes it: a reply value of 250
            ' comes back as 250L.
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Convenience form that passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub EpicPayResponseTimeAsync(ByVal Token As String)
            Me.EpicPayResponseTimeAsync(Token, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates and caches the completion delegate for this operation, as the other async
        ''' overloads do for theirs.
        ''' </summary>
        Public Overloads Sub EpicPayResponseTimeAsync(ByVal Token As String, ByVal userState As Object)
            If (Me.EpicPayResponseTimeOperationCompleted Is Nothing) Then
                Me.EpicPayResponseTimeOperationCompleted = AddressOf Me.OnEpicPayResponseTimeOperationCompleted
            End If
            ' Only the Token argument is sent; the Long answer arrives later through the
            ' completion event rather than as a return value.
            Me.InvokeAsync("EpicPayResponseTime", New Object() {Token}, Me.EpicPayResponseTimeOperationCompleted, userState)
        End Sub
        
        Private Sub OnEpicPayResponseTimeOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler has subscribed, so the Long result of an
            ' unobserved async call is discarded.
            If (Not (Me.EpicPayResponseTimeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Unlike the operations without a return value, this passes the raw Results array
                ' along, so a subscriber can read the Long through the args' Result property once
                ' Error and Cancelled are clear.
                RaiseEvent EpicPayResponseTimeCompleted(Me, New EpicPayResponseTimeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mirrors the other response-time operation: one Token parameter in, one Long out, same
        ''' namespace and binding style.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/TaxifyResponseTime", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TaxifyResponseTime(ByVal Token As String) As Long
            Dim results() As Object = Me.Invoke("TaxifyResponseTime", New Object() {Token})
            ' Index 0 of the reply array is the operation's return value, unboxed to Long.
            Return CType(results(0),Long)
        End Function
        
        Public Overloads Sub TaxifyResponseTimeAsync(ByVal Token As String)
            ' Passes Nothing as userState, so this call's completion cannot be told apart by
            ' state.
            Me.TaxifyResponseTimeAsync(Token, Nothing)
        End Sub
        
        Public Overloads Sub TaxifyResponseTimeAsync(ByVal Token As String, ByVal userState As Object)
            If (Me.TaxifyResponseTimeOperationCompleted Is Nothing) Then
                ' The delegate field is filled once and then reused for every later request of
                ' this operation.
                Me.TaxifyResponseTimeOperationCompleted = AddressOf Me.OnTaxifyResponseTimeOperationCompleted
            End If
            ' Returns at once; the answer comes back through
            ' OnTaxifyResponseTimeOperationCompleted.
            Me.InvokeAsync("TaxifyResponseTime", New Object() {Token}, Me.TaxifyResponseTimeOperationCompleted, userState)
        End Sub
        
        Private Sub OnTaxifyResponseTimeOperationCompleted(ByVal arg As Object)
            ' Guards against raising the event when no subscriber exists; the backing field is
            ' Nothing in that case.
            If (Not (Me.TaxifyResponseTimeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the Results array, so the Long answer stays reachable through the args
                ' object while Error and Cancelled describe the outcome.
                RaiseEvent TaxifyResponseTimeCompleted(Me, New TaxifyResponseTimeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes both a token and an invoice number and returns a String built from the first reply
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/TotalInvoiceTest", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TotalInvoiceTest(ByVal Token As String, ByVal InvoiceNbr As String) As String
            Dim results() As Object = Me.Invoke("TotalInvoiceTest", New Object() {Token, InvoiceNbr})
            ' If the reply leaves the return element out, the value at index 0 is Nothing, and the
            ' String result is then Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TotalInvoiceTestAsync(ByVal Token As String, ByVal InvoiceNbr As String)
            ' Two-argument form with no userState.
            Me.TotalInvoiceTestAsync(Token, InvoiceNbr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Token and InvoiceNbr are passed in the same order as in the blocking TotalInvoiceTest,
        ''' which defines the message layout.
        ''' </summary>
        Public Overloads Sub TotalInvoiceTestAsync(ByVal Token As String, ByVal InvoiceNbr As String, ByVal userState As Object)
            If (Me.TotalInvoiceTestOperationCompleted Is Nothing) Then
                Me.TotalInvoiceTestOperationCompleted = AddressOf Me.OnTotalInvoiceTestOperationCompleted
            End If
            ' The object array order must match the blocking method's parameters, because the base
            ' protocol serializes the values by position.
            Me.InvokeAsync("TotalInvoiceTest", New Object() {Token, InvoiceNbr}, Me.TotalInvoiceTestOperationCompleted, userState)
        End Sub
        
        Private Sub OnTotalInvoiceTestOperationCompleted(ByVal arg As Object)
            ' No event is raised unless a handler is attached.
            If (Not (Me.TotalInvoiceTestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String answer rides along in Results and is read through the args' Result
                ' property.
                RaiseEvent TotalInvoiceTestCompleted(Me, New TotalInvoiceTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only the invoice number; with no return value, success is signalled only by the
        ''' absence of an exception.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/PostSalesTax", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub PostSalesTax(ByVal InvoiceNbr As String)
            ' Blocks until the server answers; a SOAP fault is thrown to the caller as a
            ' SoapException.
            Me.Invoke("PostSalesTax", New Object() {InvoiceNbr})
        End Sub
        
        Public Overloads Sub PostSalesTaxAsync(ByVal InvoiceNbr As String)
            ' Passes Nothing as userState.
            Me.PostSalesTaxAsync(InvoiceNbr, Nothing)
        End Sub
        
        Public Overloads Sub PostSalesTaxAsync(ByVal InvoiceNbr As String, ByVal userState As Object)
            ' Creates the completion delegate on first use and caches it for later calls.
            If (Me.PostSalesTaxOperationCompleted Is Nothing) Then
                Me.PostSalesTaxOperationCompleted = AddressOf Me.OnPostSalesTaxOperationCompleted
            End If
            ' The argument array holds just InvoiceNbr, matching PostSalesTax's single parameter.
            Me.InvokeAsync("PostSalesTax", New Object() {InvoiceNbr}, Me.PostSalesTaxOperationCompleted, userState)
        End Sub
        
        Private Sub OnPostSalesTaxOperationCompleted(ByVal arg As Object)
            ' When nothing is subscribed, the completion, including any failure, goes unseen.
            If (Not (Me.PostSalesTaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No results are forwarded, so a subscriber only learns whether posting failed or
                ' was cancelled.
                RaiseEvent PostSalesTaxCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The follow-up query to PostSalesTax: it takes a token and an invoice number and returns
        ''' a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/PostSalesTaxResults", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PostSalesTaxResults(ByVal Token As String, ByVal InvoiceNbr As String) As String
            Dim results() As Object = Me.Invoke("PostSalesTaxResults", New Object() {Token, InvoiceNbr})
            ' The first reply element is cast to String, and a missing element gives Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub PostSalesTaxResultsAsync(ByVal Token As String, ByVal InvoiceNbr As String)
            ' Passes Nothing as userState.
            Me.PostSalesTaxResultsAsync(Token, InvoiceNbr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same async pattern: create the callback once, then start the call with the caller's
        ''' state.
        ''' </summary>
        Public Overloads Sub PostSalesTaxResultsAsync(ByVal Token As String, ByVal InvoiceNbr As String, ByVal userState As Object)
            If (Me.PostSalesTaxResultsOperationCompleted Is Nothing) Then
                Me.PostSalesTaxResultsOperationCompleted = AddressOf Me.OnPostSalesTaxResultsOperationCompleted
            End If
            ' Arguments are passed as Token, then InvoiceNbr, mirroring the blocking
            ' PostSalesTaxResults.
            Me.InvokeAsync("PostSalesTaxResults", New Object() {Token, InvoiceNbr}, Me.PostSalesTaxResultsOperationCompleted, userState)
        End Sub
        
        Private Sub OnPostSalesTaxResultsOperationCompleted(ByVal arg As Object)
            ' Raises only when a handler is attached.
            If (Not (Me.PostSalesTaxResultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array is handed on so the String can be read through Result once the
                ' call succeeded.
                RaiseEvent PostSalesTaxResultsCompleted(Me, New PostSalesTaxResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base CancelAsync is protected, and Shadows republishes it as public. It forwards
        ''' userState unchanged, so it cancels the pending call started with that same state object,
        ''' and that call's completion event then reports Cancelled as True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats a URL as local only when its host is literally localhost, in any letter case, and
        ''' its port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Returning early keeps Nothing away from the Uri constructor, which throws
            ' ArgumentNullException for it.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Any other string must be an absolute URI. A relative or malformed one makes this
            ' constructor throw UriFormatException, which is not caught here.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Carries the outcome of an async call whose reply is a String. DebuggerStepThrough makes the
    ''' debugger step over its members, and the designer category keeps visual designers from
    ''' opening it as a component.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EMailSubscriptionDeclineCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The reply values from InvokeCompletedEventArgs.Results; index 0 holds the operation's
        ''' return value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly creates these args. The base constructor stores
        ''' the error, cancel flag and state that RaiseExceptionIfNecessary later checks.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Must run before the index is read: it throws InvalidOperationException for a
                ' cancelled call and TargetInvocationException wrapping Error for a failed one, so
                ' a handler should test Cancelled and Error before touching Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as the other String-result args: a stored results array with a checked Result
    ''' accessor.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EMailSubscriptionExpiringCCCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Set once by the constructor and only read afterwards.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Checking first means a failed call throws here instead of indexing a results
                ' array that may hold no value.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' String-result args; Result is safe to read only after the subscriber has confirmed that
    ''' Error is Nothing and Cancelled is False.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EMailSubscriptionCancelPaymentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' A cancelled call throws InvalidOperationException at this point, before the cast
                ' is reached.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' String-result args built only from inside this assembly through the Friend constructor.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EMailSubscriptionCancelCustomerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' A failed call throws TargetInvocationException here, and its InnerException
                ' holds the original error.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' String-result args; Result returns the value the reply carried at index 0, which may be
    ''' Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetGiftCardCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result more than once repeats the check and returns the same element
                ' each time.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' String-result args with the same check-then-cast accessor.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CopyLineNbrCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' The error check comes first so that a failed call never reaches the cast.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' String-result args; its UserState comes from the base class and is the object passed to the
    ''' async call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PasteLineNbrCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows any stored failure before the first results element is returned as a
                ' String.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Args whose reply is a String array. Result hands back the array held at index 0 rather than
    ''' building a new one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateGiftCardCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The array's length is whatever the server sent; no count is enforced here.
        ''' </summary>
        Public ReadOnly Property Result() As String()
            Get
                ' Cancellation and failure are checked before the array is returned.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' String-array args with the same guarded Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreditApplePayCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String()
            Get
                ' Throws on a failed or cancelled call, so an empty array is never substituted for
                ' a missing result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' String-array args; the array is the value the serializer produced for the reply's return
    ''' element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreditGooglePayCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String()
            Get
                ' Failure is rethrown first; only a successful call yields the array.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' String-array args built from the results array of an InvokeCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreditShopifyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String()
            Get
                ' Rethrows a stored error before handing back the array at index 0.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' String-result args; any date text in the reply is returned as received, with no parsing or
    ''' validation here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetISODateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Check first, then return element 0 as a String.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Args whose reply is a Long; Result unboxes index 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateVCalendarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The value type Long cannot be Nothing, so Result gives back whatever number the
        ''' serializer read.
        ''' </summary>
        Public ReadOnly Property Result() As Long
            Get
                ' A cancelled or failed call throws here, so a reader never gets a default 0 in
                ' place of a missing reply.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Long-result args with the same guarded accessor.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RespondVCalendarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long
            Get
                ' The error and cancellation check must come before the unboxing cast.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Args whose reply is a String array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ReturnEMailRulesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String()
            Get
                ' Rethrows failures first, then returns the array at index 0.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' String-result args; the reply text is returned unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ReturnEMailScoreCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Check first so that a failed call surfaces its error instead of a bad index or
                ' cast.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Long-result args; index 0 is unboxed to Long.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FindAccountByGPSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long
            Get
                ' Throws TargetInvocationException wrapping Error when the call failed.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Boolean-result args; Result unboxes the first reply value to Boolean.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LogGPSDatasetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' False means the server answered False; a failed call throws rather than returning False.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Must precede the cast so that failures are not confused with a False answer.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Boolean-result args with the same guarded accessor.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LogGPSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' A cancelled call throws InvalidOperationException here instead of reporting
                ' False.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Args whose reply is a DataSet; Result returns the DataSet the serializer built from the
    ''' reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTimeclockUsersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The tables and columns come from the reply's own schema, and nothing here checks their
        ''' shape.
        ''' </summary>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Rethrows before the cast so that a failed call never returns a partial DataSet.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Boolean-result args built through the Friend constructor.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateUsersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' Checks error and cancellation before unboxing the Boolean.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Boolean-result args with the same guarded accessor.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PunchInCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws for a failed or cancelled call, so a True or False result always comes
                ' from a reply the server actually sent.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Long-result args, unlike the Boolean-result args just above it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PunchIn2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long
            Get
                ' Check first, then unbox index 0 to Long.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Boolean-result args with the same check-then-cast accessor as the others.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PunchOutCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' A failed call rethrows here with Error as the inner exception, and only a
                ' successful reply reaches the Boolean cast.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
End Namespace
