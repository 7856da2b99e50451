' Client-side proxy members that call remote SOAP operations for company, user, session,
' inventory, currency, password and SQL data, each offered in a blocking form and an event-based
' asynchronous form. The blocking form packs its arguments into an Object array, passes it with
' the operation name to the inherited Invoke, and casts the first element of the returned array to
' the declared type. The asynchronous form stores a completion delegate in a per-operation field
' the first time it is needed, then passes it with the arguments to InvokeAsync. When the call
' finishes, that delegate raises the matching Completed event with the result, error, cancel flag
' and caller state. The operation name strings are matched by the base class against the methods
' carrying SoapDocumentMethodAttribute, so each string must stay identical to its method name.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ZendelorDBFunctions
    
    Partial Public Class DBFunctions
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for the asynchronous GetCompany call. InvokeAsync runs it through
        ''' the SendOrPostCallback it was given once a reply or a failure is in.
        ''' </summary>
        Private Sub OnGetCompanyOperationCompleted(ByVal arg As Object)
            ' VB backs the GetCompanyCompleted event with a hidden delegate field named
            ' GetCompanyCompletedEvent. When that field is Nothing no handler is attached, and the
            ' outcome, including any error, is dropped without notice.
            If (Not (Me.GetCompanyCompletedEvent) Is Nothing) Then
                ' The completion data arrives typed as Object, so it is cast to the base class's
                ' InvokeCompletedEventArgs to reach the result array and status fields.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. A failed call
                ' therefore reaches handlers through Error instead of as a thrown exception.
                RaiseEvent GetCompanyCompleted(Me, New GetCompanyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binds the method to a document/literal SOAP operation. The action string is sent as the
        ''' SOAPAction header. In Wrapped style the arguments become child elements of a request
        ''' element named after the operation, in the given namespace, and they are named after the
        ''' VB parameters, so renaming a parameter changes the message sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/GetCompanyTable", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCompanyTable(ByVal Token As String) As System.Data.DataSet
            ' Blocks the calling thread until the reply is read. Invoke throws on a SOAP fault or
            ' a transport failure, so synchronous callers see errors as exceptions.
            Dim results() As Object = Me.Invoke("GetCompanyTable", New Object() {Token})
            ' Element 0 carries the operation's return value. If the reply holds no DataSet, the
            ' cast yields Nothing rather than an empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as the state. Such a call carries no token to
        ''' pass to CancelAsync, and no value a handler can use to tell it apart from other pending
        ''' calls.
        ''' </summary>
        Public Overloads Sub GetCompanyTableAsync(ByVal Token As String)
            Me.GetCompanyTableAsync(Token, Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds the delegate on the first call only and reuses it for every later GetCompanyTable
        ''' call on this instance, so all of them complete through one handler.
        ''' </summary>
        Public Overloads Sub GetCompanyTableAsync(ByVal Token As String, ByVal userState As Object)
            If (Me.GetCompanyTableOperationCompleted Is Nothing) Then
                Me.GetCompanyTableOperationCompleted = AddressOf Me.OnGetCompanyTableOperationCompleted
            End If
            ' Returns at once. The base class later invokes the stored delegate through the
            ' synchronization context captured when the call started, so in a UI application the
            ' handler runs on the starting thread.
            Me.InvokeAsync("GetCompanyTable", New Object() {Token}, Me.GetCompanyTableOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the raw completion data for GetCompanyTable into the typed event arguments its
        ''' subscribers expect.
        ''' </summary>
        Private Sub OnGetCompanyTableOperationCompleted(ByVal arg As Object)
            ' Subscribers that attach after the reply has arrived miss it, because the check
            ' happens only at completion time.
            If (Not (Me.GetCompanyTableCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed along whole. Element 0 is the DataSet, and it is meaningful
                ' only when Error is Nothing and Cancelled is False.
                RaiseEvent GetCompanyTableCompleted(Me, New GetCompanyTableCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped literal binding as the other operations; only the action name and operation
        ''' element differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/GetAllCompanies", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllCompanies(ByVal Token As String) As System.Data.DataSet
            ' The sole argument is the Token, so the request element contains just one child.
            Dim results() As Object = Me.Invoke("GetAllCompanies", New Object() {Token})
            ' Cast to DataSet. A reply without content gives Nothing, so callers should check
            ' before reading Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Delegates to the stateful overload with Nothing, which keeps a single code path for
        ''' starting the call.
        ''' </summary>
        Public Overloads Sub GetAllCompaniesAsync(ByVal Token As String)
            Me.GetAllCompaniesAsync(Token, Nothing)
        End Sub
        
        ''' <summary>
        ''' Stateful entry point. userState comes back unchanged in the Completed event, which lets
        ''' a handler match a reply to the call that started it when several are pending.
        ''' </summary>
        Public Overloads Sub GetAllCompaniesAsync(ByVal Token As String, ByVal userState As Object)
            ' Lazy set-up of the shared completion delegate. Without it, InvokeAsync would receive
            ' Nothing and no Completed event would ever fire.
            If (Me.GetAllCompaniesOperationCompleted Is Nothing) Then
                Me.GetAllCompaniesOperationCompleted = AddressOf Me.OnGetAllCompaniesOperationCompleted
            End If
            ' Starts the request on the base class's asynchronous machinery. Argument order in the
            ' array must match the parameter order the method metadata describes.
            Me.InvokeAsync("GetAllCompanies", New Object() {Token}, Me.GetAllCompaniesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetAllCompanies, run by the base class once per started call.
        ''' </summary>
        Private Sub OnGetAllCompaniesOperationCompleted(ByVal arg As Object)
            ' Skips all work when nobody listens. The reply is then discarded, and any server
            ' error with it.
            If (Not (Me.GetAllCompaniesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the untyped result array so subscribers read a DataSet through the event
                ' arguments.
                RaiseEvent GetAllCompaniesCompleted(Me, New GetAllCompaniesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Operation with two string arguments and no return value. The url and FileName elements
        ''' are written in this order inside the wrapped request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/CreatePDF2", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CreatePDF2(ByVal url As String, ByVal FileName As String)
            ' The array Invoke returns is ignored because the operation yields nothing. A fault
            ' still surfaces as an exception from this call.
            Me.Invoke("CreatePDF2", New Object() {url, FileName})
        End Sub
        
        ''' <summary>
        ''' Short form without state. A call started this way cannot be singled out by CancelAsync.
        ''' </summary>
        Public Overloads Sub CreatePDF2Async(ByVal url As String, ByVal FileName As String)
            Me.CreatePDF2Async(url, FileName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate set-up as the data-returning operations, so CreatePDF2 completions
        ''' share one handler per instance.
        ''' </summary>
        Public Overloads Sub CreatePDF2Async(ByVal url As String, ByVal FileName As String, ByVal userState As Object)
            If (Me.CreatePDF2OperationCompleted Is Nothing) Then
                Me.CreatePDF2OperationCompleted = AddressOf Me.OnCreatePDF2OperationCompleted
            End If
            ' Both strings are passed positionally; swapping them in the array would send the file
            ' name as the url.
            Me.InvokeAsync("CreatePDF2", New Object() {url, FileName}, Me.CreatePDF2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the void operation CreatePDF2.
        ''' </summary>
        Private Sub OnCreatePDF2OperationCompleted(ByVal arg As Object)
            If (Not (Me.CreatePDF2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' There is no result to carry, so the plain AsyncCompletedEventArgs is used,
                ' holding only error, cancel flag and state. Handlers learn of success only from
                ' Error being Nothing.
                RaiseEvent CreatePDF2Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Operation taking a Token and an SQL text and answering with a DataSet. The SQL string
        ''' travels as an element in the wrapped request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ReturnDataset", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnDataset(ByVal Token As String, ByVal SQLString As String) As System.Data.DataSet
            ' The two arguments go in Token, SQLString order to match the method signature the
            ' base class reads.
            Dim results() As Object = Me.Invoke("ReturnDataset", New Object() {Token, SQLString})
            ' The DataSet the service builds from the query is returned as is. An absent value
            ' becomes Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Stateless overload of ReturnDatasetAsync; it forwards to the three-argument form.
        ''' </summary>
        Public Overloads Sub ReturnDatasetAsync(ByVal Token As String, ByVal SQLString As String)
            Me.ReturnDatasetAsync(Token, SQLString, Nothing)
        End Sub
        
        ''' <summary>
        ''' First use creates the callback, and later uses reuse it. The user state supplied here
        ''' reappears in ReturnDatasetCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub ReturnDatasetAsync(ByVal Token As String, ByVal SQLString As String, ByVal userState As Object)
            If (Me.ReturnDatasetOperationCompleted Is Nothing) Then
                Me.ReturnDatasetOperationCompleted = AddressOf Me.OnReturnDatasetOperationCompleted
            End If
            ' Non-blocking dispatch of the query request.
            Me.InvokeAsync("ReturnDataset", New Object() {Token, SQLString}, Me.ReturnDatasetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ReturnDataset that forwards the outcome to its event.
        ''' </summary>
        Private Sub OnReturnDatasetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnDatasetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the DataSet in element 0, Error holds any fault, and UserState is
                ' the value passed to ReturnDatasetAsync.
                RaiseEvent ReturnDatasetCompleted(Me, New ReturnDatasetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same inputs as ReturnDataset, but the reply is declared as String, so the data arrives
        ''' as text rather than as a DataSet object.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ReturnDatasetString", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnDatasetString(ByVal Token As String, ByVal SQLString As String) As String
            ' Wrapped request with Token and SQLString elements, sent under the
            ' ReturnDatasetString action.
            Dim results() As Object = Me.Invoke("ReturnDatasetString", New Object() {Token, SQLString})
            ' Returns the string as the service sent it. A missing value gives Nothing, and an
            ' empty element gives an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub ReturnDatasetStringAsync(ByVal Token As String, ByVal SQLString As String)
            Me.ReturnDatasetStringAsync(Token, SQLString, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate in its own field, separate from ReturnDataset's, so each
        ''' operation raises only its own event.
        ''' </summary>
        Public Overloads Sub ReturnDatasetStringAsync(ByVal Token As String, ByVal SQLString As String, ByVal userState As Object)
            If (Me.ReturnDatasetStringOperationCompleted Is Nothing) Then
                Me.ReturnDatasetStringOperationCompleted = AddressOf Me.OnReturnDatasetStringOperationCompleted
            End If
            ' Starts the request and returns without waiting.
            Me.InvokeAsync("ReturnDatasetString", New Object() {Token, SQLString}, Me.ReturnDatasetStringOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ReturnDatasetString.
        ''' </summary>
        Private Sub OnReturnDatasetStringOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnDatasetStringCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the string result to subscribers through
                ' ReturnDatasetStringCompletedEventArgs together with error and cancel status.
                RaiseEvent ReturnDatasetStringCompleted(Me, New ReturnDatasetStringCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Operation whose reply is declared as Long. It takes a Token and SQL text like the other
        ''' query operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ExecuteScalar", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteScalar(ByVal Token As String, ByVal SQLString As String) As Long
            ' Synchronous call; it throws if the service faults or cannot be reached.
            Dim results() As Object = Me.Invoke("ExecuteScalar", New Object() {Token, SQLString})
            ' CType turns Nothing into 0 for a Long, so a reply without a value cannot be told
            ' apart from a real zero. For example, an empty result reads as 0, the same as a
            ' returned 0.
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Stateless overload that passes Nothing on.
        ''' </summary>
        Public Overloads Sub ExecuteScalarAsync(ByVal Token As String, ByVal SQLString As String)
            Me.ExecuteScalarAsync(Token, SQLString, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily wires OnExecuteScalarOperationCompleted once per instance before each
        ''' asynchronous start.
        ''' </summary>
        Public Overloads Sub ExecuteScalarAsync(ByVal Token As String, ByVal SQLString As String, ByVal userState As Object)
            If (Me.ExecuteScalarOperationCompleted Is Nothing) Then
                Me.ExecuteScalarOperationCompleted = AddressOf Me.OnExecuteScalarOperationCompleted
            End If
            ' The Long result is read later from the event arguments, not from this call.
            Me.InvokeAsync("ExecuteScalar", New Object() {Token, SQLString}, Me.ExecuteScalarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ExecuteScalar.
        ''' </summary>
        Private Sub OnExecuteScalarOperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteScalarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed untouched. Element 0 holds the boxed Long when the call
                ' succeeded.
                RaiseEvent ExecuteScalarCompleted(Me, New ExecuteScalarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a parameter named SQL rather than SQLString, so the request element is named SQL.
        ''' The name must match what the service expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ReturnSQL", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnSQL(ByVal Token As String, ByVal SQL As String) As String
            ' Sends Token and SQL in that order and waits for the reply.
            Dim results() As Object = Me.Invoke("ReturnSQL", New Object() {Token, SQL})
            ' Returns the reply string. Nothing comes back when the reply has no value.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the stateful overload with no state.
        ''' </summary>
        Public Overloads Sub ReturnSQLAsync(ByVal Token As String, ByVal SQL As String)
            Me.ReturnSQLAsync(Token, SQL, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the ReturnSQL callback once and reuses it.
        ''' </summary>
        Public Overloads Sub ReturnSQLAsync(ByVal Token As String, ByVal SQL As String, ByVal userState As Object)
            If (Me.ReturnSQLOperationCompleted Is Nothing) Then
                Me.ReturnSQLOperationCompleted = AddressOf Me.OnReturnSQLOperationCompleted
            End If
            ' Queues the request; completion goes through OnReturnSQLOperationCompleted.
            Me.InvokeAsync("ReturnSQL", New Object() {Token, SQL}, Me.ReturnSQLOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ReturnSQL.
        ''' </summary>
        Private Sub OnReturnSQLOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnSQLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds ReturnSQLCompletedEventArgs from the raw completion data so handlers get
                ' the string result and status together.
                RaiseEvent ReturnSQLCompleted(Me, New ReturnSQLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Operation declared to return a Single. It takes a Token and SQL text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ExecuteNonQuery", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteNonQuery(ByVal Token As String, ByVal SQLString As String) As Single
            ' Blocking call with two positional arguments.
            Dim results() As Object = Me.Invoke("ExecuteNonQuery", New Object() {Token, SQLString})
            ' The value is converted to Single. A missing value becomes 0, and whole numbers such
            ' as 5 arrive as 5.0.
            Return CType(results(0),Single)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the state to the full overload.
        ''' </summary>
        Public Overloads Sub ExecuteNonQueryAsync(ByVal Token As String, ByVal SQLString As String)
            Me.ExecuteNonQueryAsync(Token, SQLString, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily sets the delegate shared by all ExecuteNonQuery asynchronous calls on this proxy.
        ''' </summary>
        Public Overloads Sub ExecuteNonQueryAsync(ByVal Token As String, ByVal SQLString As String, ByVal userState As Object)
            If (Me.ExecuteNonQueryOperationCompleted Is Nothing) Then
                Me.ExecuteNonQueryOperationCompleted = AddressOf Me.OnExecuteNonQueryOperationCompleted
            End If
            ' Starts the call; the method returns before the service replies.
            Me.InvokeAsync("ExecuteNonQuery", New Object() {Token, SQLString}, Me.ExecuteNonQueryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ExecuteNonQuery.
        ''' </summary>
        Private Sub OnExecuteNonQueryOperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteNonQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the Single result, error, cancel flag and state to subscribers.
                RaiseEvent ExecuteNonQueryCompleted(Me, New ExecuteNonQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as ExecuteNonQuery, bound to its own action, ExecuteNonQueryLoginDB, so the
        ''' service routes it separately.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ExecuteNonQueryLoginDB", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteNonQueryLoginDB(ByVal Token As String, ByVal SQLString As String) As Single
            ' Invoke looks this name up among the proxy's attributed methods; a misspelled string
            ' fails at run time, not at compile time.
            Dim results() As Object = Me.Invoke("ExecuteNonQueryLoginDB", New Object() {Token, SQLString})
            ' Missing values become 0 after the cast to Single.
            Return CType(results(0),Single)
        End Function
        
        ''' <summary>
        ''' Stateless overload.
        ''' </summary>
        Public Overloads Sub ExecuteNonQueryLoginDBAsync(ByVal Token As String, ByVal SQLString As String)
            Me.ExecuteNonQueryLoginDBAsync(Token, SQLString, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own cached delegate so its completions raise ExecuteNonQueryLoginDBCompleted
        ''' and not ExecuteNonQueryCompleted.
        ''' </summary>
        Public Overloads Sub ExecuteNonQueryLoginDBAsync(ByVal Token As String, ByVal SQLString As String, ByVal userState As Object)
            If (Me.ExecuteNonQueryLoginDBOperationCompleted Is Nothing) Then
                Me.ExecuteNonQueryLoginDBOperationCompleted = AddressOf Me.OnExecuteNonQueryLoginDBOperationCompleted
            End If
            ' Dispatches the request asynchronously with Token and SQLString.
            Me.InvokeAsync("ExecuteNonQueryLoginDB", New Object() {Token, SQLString}, Me.ExecuteNonQueryLoginDBOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ExecuteNonQueryLoginDB.
        ''' </summary>
        Private Sub OnExecuteNonQueryLoginDBOperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteNonQueryLoginDBCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the results for the ExecuteNonQueryLoginDBCompleted subscribers.
                RaiseEvent ExecuteNonQueryLoginDBCompleted(Me, New ExecuteNonQueryLoginDBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no Token: the plain password is the only argument, and the service returns a
        ''' string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/PasswordHash", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PasswordHash(ByVal Password As String) As String
            ' Sends the password as the single child of the wrapped request and blocks for the
            ' reply.
            Dim results() As Object = Me.Invoke("PasswordHash", New Object() {Password})
            ' The returned string is passed through as is; it may be Nothing if the reply holds no
            ' value.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with no user state.
        ''' </summary>
        Public Overloads Sub PasswordHashAsync(ByVal Password As String)
            Me.PasswordHashAsync(Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate is built once; afterwards only the InvokeAsync call runs.
        ''' </summary>
        Public Overloads Sub PasswordHashAsync(ByVal Password As String, ByVal userState As Object)
            If (Me.PasswordHashOperationCompleted Is Nothing) Then
                Me.PasswordHashOperationCompleted = AddressOf Me.OnPasswordHashOperationCompleted
            End If
            ' Returns immediately; the resulting string is delivered through
            ' PasswordHashCompleted.
            Me.InvokeAsync("PasswordHash", New Object() {Password}, Me.PasswordHashOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for PasswordHash.
        ''' </summary>
        Private Sub OnPasswordHashOperationCompleted(ByVal arg As Object)
            If (Not (Me.PasswordHashCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string result travels inside PasswordHashCompletedEventArgs along with error
                ' and state.
                RaiseEvent PasswordHashCompleted(Me, New PasswordHashCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a stored hash and a plain password, and no Token; the reply is declared as String,
        ''' not Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/VerifyPasswordHash", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifyPasswordHash(ByVal HashedPassword As String, ByVal Password As String) As String
            ' Order matters: HashedPassword is sent first and Password second, matching the
            ' parameter order.
            Dim results() As Object = Me.Invoke("VerifyPasswordHash", New Object() {HashedPassword, Password})
            ' Callers must interpret the returned string themselves; the proxy does no conversion
            ' beyond the cast.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Stateless overload; it keeps the argument order when forwarding.
        ''' </summary>
        Public Overloads Sub VerifyPasswordHashAsync(ByVal HashedPassword As String, ByVal Password As String)
            Me.VerifyPasswordHashAsync(HashedPassword, Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the callback shared by all VerifyPasswordHash asynchronous calls.
        ''' </summary>
        Public Overloads Sub VerifyPasswordHashAsync(ByVal HashedPassword As String, ByVal Password As String, ByVal userState As Object)
            If (Me.VerifyPasswordHashOperationCompleted Is Nothing) Then
                Me.VerifyPasswordHashOperationCompleted = AddressOf Me.OnVerifyPasswordHashOperationCompleted
            End If
            ' Starts the check without blocking.
            Me.InvokeAsync("VerifyPasswordHash", New Object() {HashedPassword, Password}, Me.VerifyPasswordHashOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for VerifyPasswordHash.
        ''' </summary>
        Private Sub OnVerifyPasswordHashOperationCompleted(ByVal arg As Object)
            If (Not (Me.VerifyPasswordHashCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the string verdict and status to subscribers.
                RaiseEvent VerifyPasswordHashCompleted(Me, New VerifyPasswordHashCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches data for one user ID, scoped by Token. UserID is typed as String, so any numeric
        ''' ID must be converted by the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ReturnUser", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnUser(ByVal Token As String, ByVal UserID As String) As System.Data.DataSet
            ' Sends Token, then UserID, and waits.
            Dim results() As Object = Me.Invoke("ReturnUser", New Object() {Token, UserID})
            ' DataSet result; Nothing if the reply holds none.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub ReturnUserAsync(ByVal Token As String, ByVal UserID As String)
            Me.ReturnUserAsync(Token, UserID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate pattern, keyed to the ReturnUser operation.
        ''' </summary>
        Public Overloads Sub ReturnUserAsync(ByVal Token As String, ByVal UserID As String, ByVal userState As Object)
            If (Me.ReturnUserOperationCompleted Is Nothing) Then
                Me.ReturnUserOperationCompleted = AddressOf Me.OnReturnUserOperationCompleted
            End If
            ' Queues the request; the DataSet comes back through ReturnUserCompleted.
            Me.InvokeAsync("ReturnUser", New Object() {Token, UserID}, Me.ReturnUserOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ReturnUser.
        ''' </summary>
        Private Sub OnReturnUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the results to ReturnUserCompletedEventArgs unchanged.
                RaiseEvent ReturnUserCompleted(Me, New ReturnUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Token-only variant that returns a DataSet rather than taking a user ID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ReturnUsers", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnUsers(ByVal Token As String) As System.Data.DataSet
            ' Single-argument blocking call.
            Dim results() As Object = Me.Invoke("ReturnUsers", New Object() {Token})
            ' The DataSet is returned as received.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Stateless overload.
        ''' </summary>
        Public Overloads Sub ReturnUsersAsync(ByVal Token As String)
            Me.ReturnUsersAsync(Token, Nothing)
        End Sub
        
        ''' <summary>
        ''' Wires the ReturnUsers callback on first use.
        ''' </summary>
        Public Overloads Sub ReturnUsersAsync(ByVal Token As String, ByVal userState As Object)
            If (Me.ReturnUsersOperationCompleted Is Nothing) Then
                Me.ReturnUsersOperationCompleted = AddressOf Me.OnReturnUsersOperationCompleted
            End If
            ' Non-blocking start; the reply is delivered through ReturnUsersCompleted.
            Me.InvokeAsync("ReturnUsers", New Object() {Token}, Me.ReturnUsersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ReturnUsers.
        ''' </summary>
        Private Sub OnReturnUsersOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnUsersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the results for ReturnUsersCompleted handlers.
                RaiseEvent ReturnUsersCompleted(Me, New ReturnUsersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Keyed by SessionID alone, with no Token parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ReturnSessionData", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnSessionData(ByVal SessionID As String) As System.Data.DataSet
            ' Blocking call with one argument.
            Dim results() As Object = Me.Invoke("ReturnSessionData", New Object() {SessionID})
            ' DataSet or Nothing, as the reply dictates.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with no state.
        ''' </summary>
        Public Overloads Sub ReturnSessionDataAsync(ByVal SessionID As String)
            Me.ReturnSessionDataAsync(SessionID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the session-data callback once per proxy instance.
        ''' </summary>
        Public Overloads Sub ReturnSessionDataAsync(ByVal SessionID As String, ByVal userState As Object)
            If (Me.ReturnSessionDataOperationCompleted Is Nothing) Then
                Me.ReturnSessionDataOperationCompleted = AddressOf Me.OnReturnSessionDataOperationCompleted
            End If
            ' Starts the request asynchronously.
            Me.InvokeAsync("ReturnSessionData", New Object() {SessionID}, Me.ReturnSessionDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ReturnSessionData.
        ''' </summary>
        Private Sub OnReturnSessionDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnSessionDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Delivers the DataSet, error, cancel flag and state to subscribers.
                RaiseEvent ReturnSessionDataCompleted(Me, New ReturnSessionDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Token-scoped pricing query that returns a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ReturnInventoryPricing", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnInventoryPricing(ByVal Token As String) As System.Data.DataSet
            ' Blocking call under the ReturnInventoryPricing action.
            Dim results() As Object = Me.Invoke("ReturnInventoryPricing", New Object() {Token})
            ' Returns the DataSet as received.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Stateless overload.
        ''' </summary>
        Public Overloads Sub ReturnInventoryPricingAsync(ByVal Token As String)
            Me.ReturnInventoryPricingAsync(Token, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily wires the callback for this operation.
        ''' </summary>
        Public Overloads Sub ReturnInventoryPricingAsync(ByVal Token As String, ByVal userState As Object)
            If (Me.ReturnInventoryPricingOperationCompleted Is Nothing) Then
                Me.ReturnInventoryPricingOperationCompleted = AddressOf Me.OnReturnInventoryPricingOperationCompleted
            End If
            ' Dispatches without waiting.
            Me.InvokeAsync("ReturnInventoryPricing", New Object() {Token}, Me.ReturnInventoryPricingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ReturnInventoryPricing.
        ''' </summary>
        Private Sub OnReturnInventoryPricingOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnInventoryPricingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the results for ReturnInventoryPricingCompleted handlers.
                RaiseEvent ReturnInventoryPricingCompleted(Me, New ReturnInventoryPricingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same signature as ReturnInventoryPricing but a separate action, so the service may shape
        ''' the DataSet differently.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ReturnInventoryPricingV2", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnInventoryPricingV2(ByVal Token As String) As System.Data.DataSet
            ' The operation name string includes V2; it must match this method's name for Invoke
            ' to resolve it.
            Dim results() As Object = Me.Invoke("ReturnInventoryPricingV2", New Object() {Token})
            ' DataSet result, or Nothing when the reply is empty.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub ReturnInventoryPricingV2Async(ByVal Token As String)
            Me.ReturnInventoryPricingV2Async(Token, Nothing)
        End Sub
        
        ''' <summary>
        ''' Keeps its own delegate field, distinct from the first pricing operation, so the two
        ''' events never cross.
        ''' </summary>
        Public Overloads Sub ReturnInventoryPricingV2Async(ByVal Token As String, ByVal userState As Object)
            If (Me.ReturnInventoryPricingV2OperationCompleted Is Nothing) Then
                Me.ReturnInventoryPricingV2OperationCompleted = AddressOf Me.OnReturnInventoryPricingV2OperationCompleted
            End If
            ' Starts the V2 request asynchronously.
            Me.InvokeAsync("ReturnInventoryPricingV2", New Object() {Token}, Me.ReturnInventoryPricingV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ReturnInventoryPricingV2.
        ''' </summary>
        Private Sub OnReturnInventoryPricingV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnInventoryPricingV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the raw results to ReturnInventoryPricingV2CompletedEventArgs.
                RaiseEvent ReturnInventoryPricingV2Completed(Me, New ReturnInventoryPricingV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Token-scoped query for currency data, returned as a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ReturnCurrencies", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnCurrencies(ByVal Token As String) As System.Data.DataSet
            ' Blocking call with the Token as its only element.
            Dim results() As Object = Me.Invoke("ReturnCurrencies", New Object() {Token})
            ' Returns the DataSet as received, or Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Stateless overload.
        ''' </summary>
        Public Overloads Sub ReturnCurrenciesAsync(ByVal Token As String)
            Me.ReturnCurrenciesAsync(Token, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily assigns the callback before each asynchronous start.
        ''' </summary>
        Public Overloads Sub ReturnCurrenciesAsync(ByVal Token As String, ByVal userState As Object)
            If (Me.ReturnCurrenciesOperationCompleted Is Nothing) Then
                Me.ReturnCurrenciesOperationCompleted = AddressOf Me.OnReturnCurrenciesOperationCompleted
            End If
            ' Queues the request; the result arrives through ReturnCurrenciesCompleted.
            Me.InvokeAsync("ReturnCurrencies", New Object() {Token}, Me.ReturnCurrenciesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ReturnCurrencies.
        ''' </summary>
        Private Sub OnReturnCurrenciesOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnCurrenciesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps results, error, cancel flag and user state for subscribers.
                RaiseEvent ReturnCurrenciesCompleted(Me, New ReturnCurrenciesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
