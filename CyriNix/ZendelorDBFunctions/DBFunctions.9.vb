' Client-side proxy calls to a SOAP web service covering shift punch-outs, task punch in and out,
' trouble tickets, alerts, mileage, expenses, trip distance, timesheet edits and invoice lines.
' Each operation comes in three parts. A blocking method hands its arguments to the base class's
' Invoke and converts the first result element. Two async overloads start the same request through
' InvokeAsync with a callback created once per instance. A private handler repacks the completion
' data into that operation's event. All calls share the base class's endpoint and connection
' settings, and an event handler must be attached before an async call finishes or its result is
' dropped.
Option Strict On
Option Explicit On


Namespace ZendelorDBFunctions
    
    Partial Public Class DBFunctions
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The attribute binds PunchOut2 to a document/literal SOAP operation, and the action
        ''' string is sent as the SOAPAction header. Because the style is Wrapped, each parameter
        ''' becomes a child element of a PunchOut2 wrapper element in the request namespace, named
        ''' after the parameter. Renaming a parameter here therefore changes the XML the server
        ''' receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.fieldservice.example/webservices/PunchOut2", RequestNamespace:="http://www.fieldservice.example/webservices/", ResponseNamespace:="http://www.fieldservice.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PunchOut2(ByVal Token As String, ByVal UserID As String, ByVal ActionDateTime As String, ByVal PunchinSource As String, ByVal Early As String, ByVal NeedsApproval As String, ByVal ShiftStart As String, ByVal ShiftEnd As String) As Long
            ' Invoke looks up the operation's metadata by this name string, so it must stay
            ' identical to the method name. The object array is matched to the parameters by
            ' position, so its order must follow the signature exactly. A SOAP fault from the
            ' server surfaces here as an exception thrown to the caller.
            Dim results() As Object = Me.Invoke("PunchOut2", New Object() {Token, UserID, ActionDateTime, PunchinSource, Early, NeedsApproval, ShiftStart, ShiftEnd})
            ' results(0) holds the deserialized return value. Under Option Strict, CType from
            ' Object goes through the runtime conversion helpers, so a Nothing element would come
            ' back as 0 rather than throw.
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' This overload passes Nothing as userState. Such calls cannot be told apart by their
        ''' state in PunchOut2Completed, and CancelAsync cannot target one of them individually.
        ''' </summary>
        Public Overloads Sub PunchOut2Async(ByVal Token As String, ByVal UserID As String, ByVal ActionDateTime As String, ByVal PunchinSource As String, ByVal Early As String, ByVal NeedsApproval As String, ByVal ShiftStart As String, ByVal ShiftEnd As String)
            Me.PunchOut2Async(Token, UserID, ActionDateTime, PunchinSource, Early, NeedsApproval, ShiftStart, ShiftEnd, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState travels unchanged to the completed event, which lets a caller match replies to
        ''' requests running at the same time. The base class keys pending calls by this value, so a
        ''' non-Nothing state should be unique among calls still in flight.
        ''' </summary>
        Public Overloads Sub PunchOut2Async(ByVal Token As String, ByVal UserID As String, ByVal ActionDateTime As String, ByVal PunchinSource As String, ByVal Early As String, ByVal NeedsApproval As String, ByVal ShiftStart As String, ByVal ShiftEnd As String, ByVal userState As Object)
            ' The callback delegate is created on the first async call and then kept for the life
            ' of this client instance. Later PunchOut2Async calls reuse it instead of allocating a
            ' new delegate each time.
            If (Me.PunchOut2OperationCompleted Is Nothing) Then
                Me.PunchOut2OperationCompleted = AddressOf Me.OnPunchOut2OperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply arrives, the base class posts the
            ' callback through the synchronization context captured at this call. In a UI
            ' application the handler therefore runs on the thread that started the request.
            Me.InvokeAsync("PunchOut2", New Object() {Token, UserID, ActionDateTime, PunchinSource, Early, NeedsApproval, ShiftStart, ShiftEnd}, Me.PunchOut2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's completion object and turns it into the operation-specific
        ''' PunchOut2Completed event.
        ''' </summary>
        Private Sub OnPunchOut2OperationCompleted(ByVal arg As Object)
            ' PunchOut2CompletedEvent is the backing delegate the language creates for the
            ' PunchOut2Completed event. When no handler is attached, this test skips the cast and
            ' the event-args allocation, and the reply is silently dropped.
            If (Not (Me.PunchOut2CompletedEvent) Is Nothing) Then
                ' The cast holds because the base class hands its async callbacks an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array, any Error, the Cancelled flag and the caller's userState are
                ' forwarded together. When Error is set or Cancelled is true, no server reply
                ' stands behind Results.
                RaiseEvent PunchOut2Completed(Me, New PunchOut2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Maps CreateAlert to its own SOAP action in the same wrapped literal form. Unlike the
        ''' other operations here it sends no Token, and it declares no return value, so the reply
        ''' only signals success or a fault.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.fieldservice.example/webservices/CreateAlert", RequestNamespace:="http://www.fieldservice.example/webservices/", ResponseNamespace:="http://www.fieldservice.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CreateAlert(ByVal AlertDefine As String, ByVal AlertMessage As String)
            ' The array Invoke returns is ignored. The call still blocks until the reply comes
            ' back, and a server fault still raises an exception here.
            Me.Invoke("CreateAlert", New Object() {AlertDefine, AlertMessage})
        End Sub
        
        ''' <summary>
        ''' Forwards to the full overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CreateAlertAsync(ByVal AlertDefine As String, ByVal AlertMessage As String)
            Me.CreateAlertAsync(AlertDefine, AlertMessage, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy callback setup and userState rules as the other async overloads, for an
        ''' operation without a result.
        ''' </summary>
        Public Overloads Sub CreateAlertAsync(ByVal AlertDefine As String, ByVal AlertMessage As String, ByVal userState As Object)
            ' The delegate is created once per instance and shared by every CreateAlertAsync call.
            If (Me.CreateAlertOperationCompleted Is Nothing) Then
                Me.CreateAlertOperationCompleted = AddressOf Me.OnCreateAlertOperationCompleted
            End If
            ' Only AlertDefine and AlertMessage are sent, in that order, as child elements of the
            ' CreateAlert wrapper.
            Me.InvokeAsync("CreateAlert", New Object() {AlertDefine, AlertMessage}, Me.CreateAlertOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for CreateAlertAsync, invoked through the shared callback delegate.
        ''' </summary>
        Private Sub OnCreateAlertOperationCompleted(ByVal arg As Object)
            ' No args are built when CreateAlertCompleted has no subscribers.
            If (Not (Me.CreateAlertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no return value, the event uses the plain AsyncCompletedEventArgs and
                ' invokeArgs.Results is not passed on. Handlers see only Error, Cancelled and
                ' userState.
                RaiseEvent CreateAlertCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' StartTroubleTicket takes seven strings and returns a Long. It differs in shape from
        ''' CreateTroubleTicket below: it sends CompanyName where that operation sends AccountLogin
        ''' and AccountPassword, and each uses its own SOAP action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.fieldservice.example/webservices/StartTroubleTicket", RequestNamespace:="http://www.fieldservice.example/webservices/", ResponseNamespace:="http://www.fieldservice.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StartTroubleTicket(ByVal Token As String, ByVal CompanyName As String, ByVal ReportedBy As String, ByVal Issue As String, ByVal RequestTitle As String, ByVal Priority As String, ByVal CaseNumber As String) As Long
            ' Token leads the array here, as it does for every operation in this class except
            ' CreateAlert.
            Dim results() As Object = Me.Invoke("StartTroubleTicket", New Object() {Token, CompanyName, ReportedBy, Issue, RequestTitle, Priority, CaseNumber})
            ' Unboxes the Long the serializer produced from the response element. A Nothing
            ' element converts to 0.
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Convenience overload with no userState.
        ''' </summary>
        Public Overloads Sub StartTroubleTicketAsync(ByVal Token As String, ByVal CompanyName As String, ByVal ReportedBy As String, ByVal Issue As String, ByVal RequestTitle As String, ByVal Priority As String, ByVal CaseNumber As String)
            Me.StartTroubleTicketAsync(Token, CompanyName, ReportedBy, Issue, RequestTitle, Priority, CaseNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts StartTroubleTicket without blocking. The Long result is delivered later through
        ''' StartTroubleTicketCompleted.
        ''' </summary>
        Public Overloads Sub StartTroubleTicketAsync(ByVal Token As String, ByVal CompanyName As String, ByVal ReportedBy As String, ByVal Issue As String, ByVal RequestTitle As String, ByVal Priority As String, ByVal CaseNumber As String, ByVal userState As Object)
            ' Lazily creates the per-instance callback so that all StartTroubleTicketAsync calls
            ' share one handler.
            If (Me.StartTroubleTicketOperationCompleted Is Nothing) Then
                Me.StartTroubleTicketOperationCompleted = AddressOf Me.OnStartTroubleTicketOperationCompleted
            End If
            ' The argument array must mirror the synchronous call's order, because both paths feed
            ' the same operation metadata.
            Me.InvokeAsync("StartTroubleTicket", New Object() {Token, CompanyName, ReportedBy, Issue, RequestTitle, Priority, CaseNumber}, Me.StartTroubleTicketOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's completion object into StartTroubleTicketCompleted.
        ''' </summary>
        Private Sub OnStartTroubleTicketOperationCompleted(ByVal arg As Object)
            ' Skips work when nobody listens to StartTroubleTicketCompleted.
            If (Not (Me.StartTroubleTicketCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is handed to StartTroubleTicketCompletedEventArgs along
                ' with the error, cancel flag and userState.
                RaiseEvent StartTroubleTicketCompleted(Me, New StartTroubleTicketCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CreateTroubleTicket sends eight strings, including AccountLogin and AccountPassword, and
        ''' returns a Long. With literal use these appear as ordinary text elements named after the
        ''' parameters inside the request body.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.fieldservice.example/webservices/CreateTroubleTicket", RequestNamespace:="http://www.fieldservice.example/webservices/", ResponseNamespace:="http://www.fieldservice.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateTroubleTicket(ByVal Token As String, ByVal AccountLogin As String, ByVal AccountPassword As String, ByVal ReportedBy As String, ByVal Issue As String, ByVal RequestTitle As String, ByVal Priority As String, ByVal CaseNumber As String) As Long
            ' Eight positional values. Since all are strings, swapping two of them still compiles
            ' but sends each value under the other's element name.
            Dim results() As Object = Me.Invoke("CreateTroubleTicket", New Object() {Token, AccountLogin, AccountPassword, ReportedBy, Issue, RequestTitle, Priority, CaseNumber})
            ' A Nothing result element would convert to 0, which a caller cannot tell apart from a
            ' real zero reply.
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CreateTroubleTicketAsync(ByVal Token As String, ByVal AccountLogin As String, ByVal AccountPassword As String, ByVal ReportedBy As String, ByVal Issue As String, ByVal RequestTitle As String, ByVal Priority As String, ByVal CaseNumber As String)
            Me.CreateTroubleTicketAsync(Token, AccountLogin, AccountPassword, ReportedBy, Issue, RequestTitle, Priority, CaseNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of CreateTroubleTicket. It returns immediately, and the outcome
        ''' arrives through CreateTroubleTicketCompleted.
        ''' </summary>
        Public Overloads Sub CreateTroubleTicketAsync(ByVal Token As String, ByVal AccountLogin As String, ByVal AccountPassword As String, ByVal ReportedBy As String, ByVal Issue As String, ByVal RequestTitle As String, ByVal Priority As String, ByVal CaseNumber As String, ByVal userState As Object)
            ' One callback delegate per instance, created on first use.
            If (Me.CreateTroubleTicketOperationCompleted Is Nothing) Then
                Me.CreateTroubleTicketOperationCompleted = AddressOf Me.OnCreateTroubleTicketOperationCompleted
            End If
            ' Same eight values in the same order as the blocking call.
            Me.InvokeAsync("CreateTroubleTicket", New Object() {Token, AccountLogin, AccountPassword, ReportedBy, Issue, RequestTitle, Priority, CaseNumber}, Me.CreateTroubleTicketOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for CreateTroubleTicketAsync.
        ''' </summary>
        Private Sub OnCreateTroubleTicketOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing delegate before doing any work.
            If (Not (Me.CreateTroubleTicketCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array, error, cancel flag and userState are forwarded unchanged.
                RaiseEvent CreateTroubleTicketCompleted(Me, New CreateTroubleTicketCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SyncTroubleTicket sends eighteen strings and, unlike the other ticket calls, returns a
        ''' String. Dates such as DateResolved, Due and RequestStart are passed as text in whatever
        ''' format the caller supplies, because this class neither converts nor checks them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.fieldservice.example/webservices/SyncTroubleTicket", RequestNamespace:="http://www.fieldservice.example/webservices/", ResponseNamespace:="http://www.fieldservice.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SyncTroubleTicket(ByVal Token As String, ByVal ID As String, ByVal CaseNumber As String, ByVal Customer As String, ByVal CustomerPriority As String, ByVal DateResolved As String, ByVal Due As String, ByVal Issue As String, ByVal ProblemType As String, ByVal Queue As String, ByVal QueueType As String, ByVal ReportedBy As String, ByVal RequestStart As String, ByVal RequestTitle As String, ByVal Resolution As String, ByVal SkillLevel As String, ByVal Status As String, ByVal FromDomain As String) As String
            ' With eighteen positional values, swapping neighbours such as Queue and QueueType
            ' compiles silently but sends each value under the wrong element. Keep the array in
            ' signature order.
            Dim results() As Object = Me.Invoke("SyncTroubleTicket", New Object() {Token, ID, CaseNumber, Customer, CustomerPriority, DateResolved, Due, Issue, ProblemType, Queue, QueueType, ReportedBy, RequestStart, RequestTitle, Resolution, SkillLevel, Status, FromDomain})
            ' A Nothing element converts to Nothing, not to an empty string, so callers should
            ' allow for a Nothing reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without userState, delegating to the full form below.
        ''' </summary>
        Public Overloads Sub SyncTroubleTicketAsync(ByVal Token As String, ByVal ID As String, ByVal CaseNumber As String, ByVal Customer As String, ByVal CustomerPriority As String, ByVal DateResolved As String, ByVal Due As String, ByVal Issue As String, ByVal ProblemType As String, ByVal Queue As String, ByVal QueueType As String, ByVal ReportedBy As String, ByVal RequestStart As String, ByVal RequestTitle As String, ByVal Resolution As String, ByVal SkillLevel As String, ByVal Status As String, ByVal FromDomain As String)
            Me.SyncTroubleTicketAsync(Token, ID, CaseNumber, Customer, CustomerPriority, DateResolved, Due, Issue, ProblemType, Queue, QueueType, ReportedBy, RequestStart, RequestTitle, Resolution, SkillLevel, Status, FromDomain, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts SyncTroubleTicket in the background. The String reply comes back through
        ''' SyncTroubleTicketCompleted together with this userState.
        ''' </summary>
        Public Overloads Sub SyncTroubleTicketAsync(ByVal Token As String, ByVal ID As String, ByVal CaseNumber As String, ByVal Customer As String, ByVal CustomerPriority As String, ByVal DateResolved As String, ByVal Due As String, ByVal Issue As String, ByVal ProblemType As String, ByVal Queue As String, ByVal QueueType As String, ByVal ReportedBy As String, ByVal RequestStart As String, ByVal RequestTitle As String, ByVal Resolution As String, ByVal SkillLevel As String, ByVal Status As String, ByVal FromDomain As String, ByVal userState As Object)
            ' The callback field is filled only once, so later calls reuse the same delegate.
            If (Me.SyncTroubleTicketOperationCompleted Is Nothing) Then
                Me.SyncTroubleTicketOperationCompleted = AddressOf Me.OnSyncTroubleTicketOperationCompleted
            End If
            ' The array repeats the synchronous order exactly, and the operation name string must
            ' match the method name.
            Me.InvokeAsync("SyncTroubleTicket", New Object() {Token, ID, CaseNumber, Customer, CustomerPriority, DateResolved, Due, Issue, ProblemType, Queue, QueueType, ReportedBy, RequestStart, RequestTitle, Resolution, SkillLevel, Status, FromDomain}, Me.SyncTroubleTicketOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SyncTroubleTicketCompleted from the base class's completion data.
        ''' </summary>
        Private Sub OnSyncTroubleTicketOperationCompleted(ByVal arg As Object)
            ' No handler means nothing is built or raised.
            If (Not (Me.SyncTroubleTicketCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The completion data is repacked into SyncTroubleTicketCompletedEventArgs.
                RaiseEvent SyncTroubleTicketCompleted(Me, New SyncTroubleTicketCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' TaskPunchIn sends seven strings, including the punch-in time and last mileage as text,
        ''' and returns a Long.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.fieldservice.example/webservices/TaskPunchIn", RequestNamespace:="http://www.fieldservice.example/webservices/", ResponseNamespace:="http://www.fieldservice.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TaskPunchIn(ByVal Token As String, ByVal UserID As String, ByVal PunchInTime As String, ByVal TaskID As String, ByVal Customer As String, ByVal TaskDescription As String, ByVal LastMileage As String) As Long
            ' Values go out exactly as given. No parsing of PunchInTime or LastMileage happens on
            ' the client side.
            Dim results() As Object = Me.Invoke("TaskPunchIn", New Object() {Token, UserID, PunchInTime, TaskID, Customer, TaskDescription, LastMileage})
            ' Unboxes the Long response. A Nothing element becomes 0.
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub TaskPunchInAsync(ByVal Token As String, ByVal UserID As String, ByVal PunchInTime As String, ByVal TaskID As String, ByVal Customer As String, ByVal TaskDescription As String, ByVal LastMileage As String)
            Me.TaskPunchInAsync(Token, UserID, PunchInTime, TaskID, Customer, TaskDescription, LastMileage, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking TaskPunchIn. The result is delivered by TaskPunchInCompleted on the context
        ''' that made this call.
        ''' </summary>
        Public Overloads Sub TaskPunchInAsync(ByVal Token As String, ByVal UserID As String, ByVal PunchInTime As String, ByVal TaskID As String, ByVal Customer As String, ByVal TaskDescription As String, ByVal LastMileage As String, ByVal userState As Object)
            ' Creates the shared callback on the first async use.
            If (Me.TaskPunchInOperationCompleted Is Nothing) Then
                Me.TaskPunchInOperationCompleted = AddressOf Me.OnTaskPunchInOperationCompleted
            End If
            ' The argument order matches the synchronous TaskPunchIn.
            Me.InvokeAsync("TaskPunchIn", New Object() {Token, UserID, PunchInTime, TaskID, Customer, TaskDescription, LastMileage}, Me.TaskPunchInOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for TaskPunchInAsync.
        ''' </summary>
        Private Sub OnTaskPunchInOperationCompleted(ByVal arg As Object)
            ' Returns without effect if TaskPunchInCompleted has no subscribers.
            If (Not (Me.TaskPunchInCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards results, error, cancellation and userState to
                ' TaskPunchInCompletedEventArgs.
                RaiseEvent TaskPunchInCompleted(Me, New TaskPunchInCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' TaskPunchOut sends eight strings and returns a Boolean reply rather than an identifier.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.fieldservice.example/webservices/TaskPunchOut", RequestNamespace:="http://www.fieldservice.example/webservices/", ResponseNamespace:="http://www.fieldservice.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TaskPunchOut(ByVal Token As String, ByVal TimeID As String, ByVal StartTime As String, ByVal EndTime As String, ByVal WorkDone As String, ByVal Rate As String, ByVal Completed As String, ByVal LastMileage As String) As Boolean
            ' StartTime, EndTime, Rate and LastMileage all travel as text, in the given order.
            Dim results() As Object = Me.Invoke("TaskPunchOut", New Object() {Token, TimeID, StartTime, EndTime, WorkDone, Rate, Completed, LastMileage})
            ' Converting Nothing to Boolean yields False, so a missing value looks the same as a
            ' False reply.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Overload without userState.
        ''' </summary>
        Public Overloads Sub TaskPunchOutAsync(ByVal Token As String, ByVal TimeID As String, ByVal StartTime As String, ByVal EndTime As String, ByVal WorkDone As String, ByVal Rate As String, ByVal Completed As String, ByVal LastMileage As String)
            Me.TaskPunchOutAsync(Token, TimeID, StartTime, EndTime, WorkDone, Rate, Completed, LastMileage, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous TaskPunchOut. The Boolean arrives through TaskPunchOutCompleted.
        ''' </summary>
        Public Overloads Sub TaskPunchOutAsync(ByVal Token As String, ByVal TimeID As String, ByVal StartTime As String, ByVal EndTime As String, ByVal WorkDone As String, ByVal Rate As String, ByVal Completed As String, ByVal LastMileage As String, ByVal userState As Object)
            ' The callback is created once per instance.
            If (Me.TaskPunchOutOperationCompleted Is Nothing) Then
                Me.TaskPunchOutOperationCompleted = AddressOf Me.OnTaskPunchOutOperationCompleted
            End If
            ' Same eight values and order as the blocking call.
            Me.InvokeAsync("TaskPunchOut", New Object() {Token, TimeID, StartTime, EndTime, WorkDone, Rate, Completed, LastMileage}, Me.TaskPunchOutOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's completion object into TaskPunchOutCompleted.
        ''' </summary>
        Private Sub OnTaskPunchOutOperationCompleted(ByVal arg As Object)
            ' Skips the cast and allocation when no one listens.
            If (Not (Me.TaskPunchOutCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the Results array and status fields to TaskPunchOutCompletedEventArgs.
                RaiseEvent TaskPunchOutCompleted(Me, New TaskPunchOutCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SetMileage sends a vehicle, a user, begin and end readings with their times, and a
        ''' description, all as strings, and returns a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.fieldservice.example/webservices/SetMileage", RequestNamespace:="http://www.fieldservice.example/webservices/", ResponseNamespace:="http://www.fieldservice.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetMileage(ByVal Token As String, ByVal VehicleID As String, ByVal UserID As String, ByVal BeginMileage As String, ByVal EndMileage As String, ByVal BeginDateTime As String, ByVal EndDateTime As String, ByVal Description As String) As Boolean
            ' No check is made here that EndMileage is above BeginMileage or that the values are
            ' numeric. They are sent as typed.
            Dim results() As Object = Me.Invoke("SetMileage", New Object() {Token, VehicleID, UserID, BeginMileage, EndMileage, BeginDateTime, EndDateTime, Description})
            ' Nothing converts to False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetMileageAsync(ByVal Token As String, ByVal VehicleID As String, ByVal UserID As String, ByVal BeginMileage As String, ByVal EndMileage As String, ByVal BeginDateTime As String, ByVal EndDateTime As String, ByVal Description As String)
            Me.SetMileageAsync(Token, VehicleID, UserID, BeginMileage, EndMileage, BeginDateTime, EndDateTime, Description, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous SetMileage, reporting through SetMileageCompleted.
        ''' </summary>
        Public Overloads Sub SetMileageAsync(ByVal Token As String, ByVal VehicleID As String, ByVal UserID As String, ByVal BeginMileage As String, ByVal EndMileage As String, ByVal BeginDateTime As String, ByVal EndDateTime As String, ByVal Description As String, ByVal userState As Object)
            ' Lazily creates the shared SetMileage callback.
            If (Me.SetMileageOperationCompleted Is Nothing) Then
                Me.SetMileageOperationCompleted = AddressOf Me.OnSetMileageOperationCompleted
            End If
            ' Positional array, identical in order to the synchronous version.
            Me.InvokeAsync("SetMileage", New Object() {Token, VehicleID, UserID, BeginMileage, EndMileage, BeginDateTime, EndDateTime, Description}, Me.SetMileageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for SetMileageAsync.
        ''' </summary>
        Private Sub OnSetMileageOperationCompleted(ByVal arg As Object)
            ' Handler-presence check on the event's backing delegate.
            If (Not (Me.SetMileageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The completion data is repacked into SetMileageCompletedEventArgs.
                RaiseEvent SetMileageCompleted(Me, New SetMileageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SetEmployeeExpense sends nineteen strings and returns a String. PurchaseAmount,
        ''' SellAmount, EndOdometer and Gal are amounts passed as text, so their number format is
        ''' whatever the caller produced.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.fieldservice.example/webservices/SetEmployeeExpense", RequestNamespace:="http://www.fieldservice.example/webservices/", ResponseNamespace:="http://www.fieldservice.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetEmployeeExpense(ByVal Token As String, ByVal ExpenseID As String, ByVal ExpenseType As String, ByVal ExpenseDate As String, ByVal UserID As String, ByVal CustomerID As String, ByVal Customer As String, ByVal TaskID As String, ByVal Task As String, ByVal TransactionType As String, ByVal VendorID As String, ByVal Vendor As String, ByVal InvoiceNbr As String, ByVal PurchaseAmount As String, ByVal SellAmount As String, ByVal EndOdometer As String, ByVal VehicleID As String, ByVal Gal As String, ByVal PONbr As String) As String
            ' The nineteen values are matched to parameters by position. CustomerID and Customer,
            ' or VendorID and Vendor, are easy to swap unnoticed because all are strings.
            Dim results() As Object = Me.Invoke("SetEmployeeExpense", New Object() {Token, ExpenseID, ExpenseType, ExpenseDate, UserID, CustomerID, Customer, TaskID, Task, TransactionType, VendorID, Vendor, InvoiceNbr, PurchaseAmount, SellAmount, EndOdometer, VehicleID, Gal, PONbr})
            ' A Nothing result element converts to Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no userState.
        ''' </summary>
        Public Overloads Sub SetEmployeeExpenseAsync(ByVal Token As String, ByVal ExpenseID As String, ByVal ExpenseType As String, ByVal ExpenseDate As String, ByVal UserID As String, ByVal CustomerID As String, ByVal Customer As String, ByVal TaskID As String, ByVal Task As String, ByVal TransactionType As String, ByVal VendorID As String, ByVal Vendor As String, ByVal InvoiceNbr As String, ByVal PurchaseAmount As String, ByVal SellAmount As String, ByVal EndOdometer As String, ByVal VehicleID As String, ByVal Gal As String, ByVal PONbr As String)
            Me.SetEmployeeExpenseAsync(Token, ExpenseID, ExpenseType, ExpenseDate, UserID, CustomerID, Customer, TaskID, Task, TransactionType, VendorID, Vendor, InvoiceNbr, PurchaseAmount, SellAmount, EndOdometer, VehicleID, Gal, PONbr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts SetEmployeeExpense without blocking. The String result arrives through
        ''' SetEmployeeExpenseCompleted.
        ''' </summary>
        Public Overloads Sub SetEmployeeExpenseAsync(ByVal Token As String, ByVal ExpenseID As String, ByVal ExpenseType As String, ByVal ExpenseDate As String, ByVal UserID As String, ByVal CustomerID As String, ByVal Customer As String, ByVal TaskID As String, ByVal Task As String, ByVal TransactionType As String, ByVal VendorID As String, ByVal Vendor As String, ByVal InvoiceNbr As String, ByVal PurchaseAmount As String, ByVal SellAmount As String, ByVal EndOdometer As String, ByVal VehicleID As String, ByVal Gal As String, ByVal PONbr As String, ByVal userState As Object)
            ' The per-instance callback is created on first use.
            If (Me.SetEmployeeExpenseOperationCompleted Is Nothing) Then
                Me.SetEmployeeExpenseOperationCompleted = AddressOf Me.OnSetEmployeeExpenseOperationCompleted
            End If
            ' The array order must match the synchronous call and the declared parameters.
            Me.InvokeAsync("SetEmployeeExpense", New Object() {Token, ExpenseID, ExpenseType, ExpenseDate, UserID, CustomerID, Customer, TaskID, Task, TransactionType, VendorID, Vendor, InvoiceNbr, PurchaseAmount, SellAmount, EndOdometer, VehicleID, Gal, PONbr}, Me.SetEmployeeExpenseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for SetEmployeeExpenseAsync.
        ''' </summary>
        Private Sub OnSetEmployeeExpenseOperationCompleted(ByVal arg As Object)
            ' Skips work if SetEmployeeExpenseCompleted has no handler.
            If (Not (Me.SetEmployeeExpenseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards results and status to SetEmployeeExpenseCompletedEventArgs.
                RaiseEvent SetEmployeeExpenseCompleted(Me, New SetEmployeeExpenseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getTripDistance takes a user and a start and end time and returns a Double. Its
        ''' lower-case initial is kept in the action string, the Invoke name and the XML element
        ''' name, all of which are matched case-sensitively.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.fieldservice.example/webservices/getTripDistance", RequestNamespace:="http://www.fieldservice.example/webservices/", ResponseNamespace:="http://www.fieldservice.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getTripDistance(ByVal Token As String, ByVal UserID As String, ByVal StartTime As String, ByVal EndTime As String) As Double
            ' The name string must keep the exact casing of the method name for Invoke's lookup to
            ' succeed.
            Dim results() As Object = Me.Invoke("getTripDistance", New Object() {Token, UserID, StartTime, EndTime})
            ' Unboxes the Double. A Nothing element converts to 0.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub getTripDistanceAsync(ByVal Token As String, ByVal UserID As String, ByVal StartTime As String, ByVal EndTime As String)
            Me.getTripDistanceAsync(Token, UserID, StartTime, EndTime, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous getTripDistance, reporting through getTripDistanceCompleted.
        ''' </summary>
        Public Overloads Sub getTripDistanceAsync(ByVal Token As String, ByVal UserID As String, ByVal StartTime As String, ByVal EndTime As String, ByVal userState As Object)
            ' One shared callback per instance.
            If (Me.getTripDistanceOperationCompleted Is Nothing) Then
                Me.getTripDistanceOperationCompleted = AddressOf Me.OngetTripDistanceOperationCompleted
            End If
            ' Same four values in the same order as the blocking call.
            Me.InvokeAsync("getTripDistance", New Object() {Token, UserID, StartTime, EndTime}, Me.getTripDistanceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for getTripDistanceAsync.
        ''' </summary>
        Private Sub OngetTripDistanceOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is attached.
            If (Not (Me.getTripDistanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds getTripDistanceCompletedEventArgs from the base class's completion data.
                RaiseEvent getTripDistanceCompleted(Me, New getTripDistanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' createTSEdit sends a time type, user, start and end times, location and bill duration as
        ''' strings, and returns a Long.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.fieldservice.example/webservices/createTSEdit", RequestNamespace:="http://www.fieldservice.example/webservices/", ResponseNamespace:="http://www.fieldservice.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function createTSEdit(ByVal Token As String, ByVal TimeType As String, ByVal UserID As String, ByVal StartTime As String, ByVal EndTime As String, ByVal Location As String, ByVal BillDuration As String) As Long
            ' Seven positional values, all text, in signature order.
            Dim results() As Object = Me.Invoke("createTSEdit", New Object() {Token, TimeType, UserID, StartTime, EndTime, Location, BillDuration})
            ' A Nothing element converts to 0.
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Forwards with no userState.
        ''' </summary>
        Public Overloads Sub createTSEditAsync(ByVal Token As String, ByVal TimeType As String, ByVal UserID As String, ByVal StartTime As String, ByVal EndTime As String, ByVal Location As String, ByVal BillDuration As String)
            Me.createTSEditAsync(Token, TimeType, UserID, StartTime, EndTime, Location, BillDuration, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous createTSEdit. The Long result arrives via createTSEditCompleted.
        ''' </summary>
        Public Overloads Sub createTSEditAsync(ByVal Token As String, ByVal TimeType As String, ByVal UserID As String, ByVal StartTime As String, ByVal EndTime As String, ByVal Location As String, ByVal BillDuration As String, ByVal userState As Object)
            ' The callback is created once and then reused.
            If (Me.createTSEditOperationCompleted Is Nothing) Then
                Me.createTSEditOperationCompleted = AddressOf Me.OncreateTSEditOperationCompleted
            End If
            ' Argument order mirrors the synchronous call.
            Me.InvokeAsync("createTSEdit", New Object() {Token, TimeType, UserID, StartTime, EndTime, Location, BillDuration}, Me.createTSEditOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for createTSEditAsync.
        ''' </summary>
        Private Sub OncreateTSEditOperationCompleted(ByVal arg As Object)
            ' Returns early when there are no subscribers.
            If (Not (Me.createTSEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Repacks the completion data into createTSEditCompletedEventArgs.
                RaiseEvent createTSEditCompleted(Me, New createTSEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' UpdateInvoiceLine sends a line number, invoice number, item, description, quantity,
        ''' price and taxable flag as strings, and returns a Long.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.fieldservice.example/webservices/UpdateInvoiceLine", RequestNamespace:="http://www.fieldservice.example/webservices/", ResponseNamespace:="http://www.fieldservice.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateInvoiceLine(ByVal Token As String, ByVal LineNbr As String, ByVal InvoiceNbr As String, ByVal ItemNo As String, ByVal Description As String, ByVal Quantity As String, ByVal Price As String, ByVal Taxable As String) As Long
            ' Quantity, Price and Taxable are passed through untouched, so culture-specific
            ' formats such as a decimal comma reach the server as typed.
            Dim results() As Object = Me.Invoke("UpdateInvoiceLine", New Object() {Token, LineNbr, InvoiceNbr, ItemNo, Description, Quantity, Price, Taxable})
            ' Unboxes the Long reply.
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub UpdateInvoiceLineAsync(ByVal Token As String, ByVal LineNbr As String, ByVal InvoiceNbr As String, ByVal ItemNo As String, ByVal Description As String, ByVal Quantity As String, ByVal Price As String, ByVal Taxable As String)
            Me.UpdateInvoiceLineAsync(Token, LineNbr, InvoiceNbr, ItemNo, Description, Quantity, Price, Taxable, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous UpdateInvoiceLine, reporting through UpdateInvoiceLineCompleted.
        ''' </summary>
        Public Overloads Sub UpdateInvoiceLineAsync(ByVal Token As String, ByVal LineNbr As String, ByVal InvoiceNbr As String, ByVal ItemNo As String, ByVal Description As String, ByVal Quantity As String, ByVal Price As String, ByVal Taxable As String, ByVal userState As Object)
            ' Creates the shared callback on first use.
            If (Me.UpdateInvoiceLineOperationCompleted Is Nothing) Then
                Me.UpdateInvoiceLineOperationCompleted = AddressOf Me.OnUpdateInvoiceLineOperationCompleted
            End If
            ' Same eight values and order as the blocking call.
            Me.InvokeAsync("UpdateInvoiceLine", New Object() {Token, LineNbr, InvoiceNbr, ItemNo, Description, Quantity, Price, Taxable}, Me.UpdateInvoiceLineOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for UpdateInvoiceLineAsync.
        ''' </summary>
        Private Sub OnUpdateInvoiceLineOperationCompleted(ByVal arg As Object)
            ' Skips when no handler is attached.
            If (Not (Me.UpdateInvoiceLineCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the completion data to UpdateInvoiceLineCompletedEventArgs.
                RaiseEvent UpdateInvoiceLineCompleted(Me, New UpdateInvoiceLineCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' changeTSEdit sends fourteen values and returns a Boolean. TSID is the only parameter in
        ''' this class typed as Long, so the serializer writes it as a numeric element, and callers
        ''' must have an integer before calling.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.fieldservice.example/webservices/changeTSEdit", RequestNamespace:="http://www.fieldservice.example/webservices/", ResponseNamespace:="http://www.fieldservice.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function changeTSEdit(ByVal Token As String, ByVal TSID As Long, ByVal StartTime As String, ByVal EndTime As String, ByVal Location As String, ByVal Customer As String, ByVal TaskDescription As String, ByVal Workdone As String, ByVal UserID As String, ByVal BillDuration As String, ByVal TimeID As String, ByVal LunchTime As String, ByVal BillingRate As String, ByVal InvoicePrice As String) As Boolean
            ' TSID is boxed into the Object array alongside the strings. Its position, second
            ' after Token, must match the signature.
            Dim results() As Object = Me.Invoke("changeTSEdit", New Object() {Token, TSID, StartTime, EndTime, Location, Customer, TaskDescription, Workdone, UserID, BillDuration, TimeID, LunchTime, BillingRate, InvoicePrice})
            ' Nothing converts to False, the same as a False reply.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Overload without userState.
        ''' </summary>
        Public Overloads Sub changeTSEditAsync(ByVal Token As String, ByVal TSID As Long, ByVal StartTime As String, ByVal EndTime As String, ByVal Location As String, ByVal Customer As String, ByVal TaskDescription As String, ByVal Workdone As String, ByVal UserID As String, ByVal BillDuration As String, ByVal TimeID As String, ByVal LunchTime As String, ByVal BillingRate As String, ByVal InvoicePrice As String)
            Me.changeTSEditAsync(Token, TSID, StartTime, EndTime, Location, Customer, TaskDescription, Workdone, UserID, BillDuration, TimeID, LunchTime, BillingRate, InvoicePrice, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous changeTSEdit. The Boolean comes back through changeTSEditCompleted with
        ''' this userState.
        ''' </summary>
        Public Overloads Sub changeTSEditAsync(ByVal Token As String, ByVal TSID As Long, ByVal StartTime As String, ByVal EndTime As String, ByVal Location As String, ByVal Customer As String, ByVal TaskDescription As String, ByVal Workdone As String, ByVal UserID As String, ByVal BillDuration As String, ByVal TimeID As String, ByVal LunchTime As String, ByVal BillingRate As String, ByVal InvoicePrice As String, ByVal userState As Object)
            ' The per-instance callback is created once.
            If (Me.changeTSEditOperationCompleted Is Nothing) Then
                Me.changeTSEditOperationCompleted = AddressOf Me.OnchangeTSEditOperationCompleted
            End If
            ' The fourteen values, including the Long TSID, in signature order.
            Me.InvokeAsync("changeTSEdit", New Object() {Token, TSID, StartTime, EndTime, Location, Customer, TaskDescription, Workdone, UserID, BillDuration, TimeID, LunchTime, BillingRate, InvoicePrice}, Me.changeTSEditOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for changeTSEditAsync.
        ''' </summary>
        Private Sub OnchangeTSEditOperationCompleted(ByVal arg As Object)
            ' No event args are built when changeTSEditCompleted has no subscribers.
            If (Not (Me.changeTSEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the Results array, error, cancel flag and userState to
                ' changeTSEditCompletedEventArgs.
                RaiseEvent changeTSEditCompleted(Me, New changeTSEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
