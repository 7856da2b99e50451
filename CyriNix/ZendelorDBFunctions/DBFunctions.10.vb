Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ZendelorDBFunctions
    
    Partial Public Class DBFunctions
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The action string, namespaces, Literal use and Wrapped style must match the service
        ''' description exactly, or the server rejects or misroutes the call. With Wrapped style
        ''' each parameter travels as a child element named after the parameter, so renaming a
        ''' parameter here changes the wire format even though no caller would notice. The same
        ''' rules hold for every method below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/CreditSplitit", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreditSplitit(ByVal Token As String, ByVal InstallmentPlanNumber As String, ByVal Amount As Double) As String()
            ' The name passed to Invoke must equal this method's name, because the call's settings
            ' are read from the attribute on the method of that name. The array must list the
            ' arguments in the same order as the method signature, since they are matched by
            ' position.
            Dim results() As Object = Me.Invoke("CreditSplitit", New Object() {Token, InstallmentPlanNumber, Amount})
            ' The return value is the first element of the results array. If the response carries
            ' no array, the value is Nothing. A value of another shape makes the cast throw
            ' InvalidCastException after the server has already acted.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' This passes Nothing as userState, so a completion from this overload cannot be matched
        ''' to a particular call. Use the other overload when several calls may be pending at once.
        ''' </summary>
        Public Overloads Sub CreditSplititAsync(ByVal Token As String, ByVal InstallmentPlanNumber As String, ByVal Amount As Double)
            ' Only the four-argument overload creates the callback and starts the request. Changes
            ' to how a CreditSplitit call is built therefore belong there, and this overload picks
            ' them up without edits of its own.
            Me.CreditSplititAsync(Token, InstallmentPlanNumber, Amount, Nothing)
        End Sub
        
        ''' <summary>
        ''' Give each pending call its own userState object. It is how a completion is told apart
        ''' from the others and how CancelAsync picks one call. Reusing a state object while its
        ''' call is still pending is refused.
        ''' </summary>
        Public Overloads Sub CreditSplititAsync(ByVal Token As String, ByVal InstallmentPlanNumber As String, ByVal Amount As Double, ByVal userState As Object)
            ' The callback delegate is created on first use and then kept, so every async call of
            ' this operation on this instance shares one delegate.
            If (Me.CreditSplititOperationCompleted Is Nothing) Then
                ' AddressOf binds the handler to this instance. A completion always returns to the
                ' proxy object that started the call, even when the program holds several
                ' DBFunctions objects at once.
                Me.CreditSplititOperationCompleted = AddressOf Me.OnCreditSplititOperationCompleted
            End If
            ' This returns before the server answers. The completion is posted through the
            ' synchronization context of the calling thread. When started from a Windows Forms UI
            ' thread, the Completed event is raised on that UI thread, and handlers may touch
            ' controls.
            Me.InvokeAsync("CreditSplitit", New Object() {Token, InstallmentPlanNumber, Amount}, Me.CreditSplititOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The argument is always the InvokeCompletedEventArgs built by InvokeAsync, which is why
        ''' the cast below is unchecked.
        ''' </summary>
        Private Sub OnCreditSplititOperationCompleted(ByVal arg As Object)
            ' When nobody is subscribed, the result is dropped, and so is any fault or transport
            ' error. A call fired without a handler fails silently.
            If (Not (Me.CreditSplititCompletedEvent) Is Nothing) Then
                ' The cast is made only after a subscriber has been found. A completion with no
                ' handlers never inspects arg at all.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array, the error, the cancel flag and the user state are
                ' handed over unchanged. Handlers should look at Error and Cancelled before
                ' reading the result.
                RaiseEvent CreditSplititCompleted(Me, New CreditSplititCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Every argument of ChargeInvoice2 is a String, including Amount, Testing and
        ''' AuthorizeOnly, whereas CreditSplitit takes a Double amount. Nothing here formats or
        ''' checks these values. The caller's conversion decides the exact text the server receives:
        ''' a number turned into a string under a culture with a decimal comma is sent as 12,50, not
        ''' 12.50.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ChargeInvoice2", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChargeInvoice2(ByVal Token As String, ByVal InvoiceNbr As String, ByVal Amount As String, ByVal Testing As String, ByVal AuthorizeOnly As String, ByVal CCNbr As String, ByVal CCExpiration As String) As String()
            ' The seven arguments must stay in signature order. Swapping two adjacent String
            ' arguments still compiles but sends each value under the wrong element.
            Dim results() As Object = Me.Invoke("ChargeInvoice2", New Object() {Token, InvoiceNbr, Amount, Testing, AuthorizeOnly, CCNbr, CCExpiration})
            ' The result is a String array, as with CreditSplitit. Callers that read element 0
            ' should first test the array for Nothing and for a length of zero, since both can
            ' come back without an exception here.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' A charge started through this overload reaches its handler with UserState set to
        ''' Nothing. The handler then cannot tell which invoice a result belongs to. Callers that
        ''' need the invoice number there should use the next overload and pass it, or an object
        ''' holding it, as userState.
        ''' </summary>
        Public Overloads Sub ChargeInvoice2Async(ByVal Token As String, ByVal InvoiceNbr As String, ByVal Amount As String, ByVal Testing As String, ByVal AuthorizeOnly As String, ByVal CCNbr As String, ByVal CCExpiration As String)
            Me.ChargeInvoice2Async(Token, InvoiceNbr, Amount, Testing, AuthorizeOnly, CCNbr, CCExpiration, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState given here comes back untouched in the Completed event args. It is also
        ''' the key that CancelAsync takes to stop this particular request. The table of pending
        ''' states belongs to the proxy instance and is shared by all its operations. CancelAsync
        ''' only stops the client from waiting: a charge whose request already reached the server
        ''' may still have been carried out.
        ''' </summary>
        Public Overloads Sub ChargeInvoice2Async(ByVal Token As String, ByVal InvoiceNbr As String, ByVal Amount As String, ByVal Testing As String, ByVal AuthorizeOnly As String, ByVal CCNbr As String, ByVal CCExpiration As String, ByVal userState As Object)
            If (Me.ChargeInvoice2OperationCompleted Is Nothing) Then
                Me.ChargeInvoice2OperationCompleted = AddressOf Me.OnChargeInvoice2OperationCompleted
            End If
            ' The arguments go into the array in the same order as in ChargeInvoice2, so the
            ' synchronous and asynchronous paths send identical requests for the same inputs.
            ' Changing the order in one list without the other makes the two paths disagree on the
            ' wire.
            Me.InvokeAsync("ChargeInvoice2", New Object() {Token, InvoiceNbr, Amount, Testing, AuthorizeOnly, CCNbr, CCExpiration}, Me.ChargeInvoice2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This runs once for each finished ChargeInvoice2Async call, whether it succeeded,
        ''' faulted, failed in transport or was cancelled. Those outcomes differ only in the Error
        ''' and Cancelled values it passes on.
        ''' </summary>
        Private Sub OnChargeInvoice2OperationCompleted(ByVal arg As Object)
            ' The backing field is tested before the event args are built, so nothing is allocated
            ' when no one listens. RaiseEvent on its own would already do nothing for an empty
            ' handler list.
            If (Not (Me.ChargeInvoice2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers run synchronously inside this call, in the order they were added. A
                ' slow handler delays the ones after it, and it delays the interface too when the
                ' completion was posted to a UI thread.
                RaiseEvent ChargeInvoice2Completed(Me, New ChargeInvoice2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' FromDate and ToDate are Strings, not DateTime, so the proxy performs no date conversion.
        ''' The text goes out exactly as the caller formatted it. A date written under the caller's
        ''' culture, such as 03/04, reaches the server with its day-month ambiguity intact.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ReturnCallMetrics", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnCallMetrics(ByVal Token As String, ByVal UserID As String, ByVal FromDate As String, ByVal ToDate As String) As System.Data.DataSet
            ' Invoke blocks the calling thread until the reply arrives or the proxy's Timeout
            ' elapses. A SOAP fault from the server is thrown as SoapException and a transport
            ' failure as WebException. Swapping FromDate and ToDate is not detected and sends a
            ' reversed range.
            Dim results() As Object = Me.Invoke("ReturnCallMetrics", New Object() {Token, UserID, FromDate, ToDate})
            ' The DataSet is rebuilt from the schema and rows in the response. Its tables and
            ' columns are whatever the server sends, so code reading them by name depends on the
            ' server side.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' This forwards with Nothing as userState. When several ranges are requested at once, the
        ''' handler cannot tell which date range a given DataSet answers.
        ''' </summary>
        Public Overloads Sub ReturnCallMetricsAsync(ByVal Token As String, ByVal UserID As String, ByVal FromDate As String, ByVal ToDate As String)
            Me.ReturnCallMetricsAsync(Token, UserID, FromDate, ToDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passing the date range, or an object holding it, as userState lets the
        ''' ReturnCallMetricsCompleted handler match each DataSet to its query when requests
        ''' overlap.
        ''' </summary>
        Public Overloads Sub ReturnCallMetricsAsync(ByVal Token As String, ByVal UserID As String, ByVal FromDate As String, ByVal ToDate As String, ByVal userState As Object)
            If (Me.ReturnCallMetricsOperationCompleted Is Nothing) Then
                Me.ReturnCallMetricsOperationCompleted = AddressOf Me.OnReturnCallMetricsOperationCompleted
            End If
            ' A network or server failure is not thrown from here. It comes back only through the
            ' Error value of the completion, so a caller wrapping this line in Try sees no failure
            ' from the server's side.
            Me.InvokeAsync("ReturnCallMetrics", New Object() {Token, UserID, FromDate, ToDate}, Me.ReturnCallMetricsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Each operation has its own handler method, delegate field and event. A
        ''' ReturnCallMetricsCompleted subscriber never sees results from the other operations of
        ''' this proxy.
        ''' </summary>
        Private Sub OnReturnCallMetricsOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnCallMetricsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnCallMetricsCompleted(Me, New ReturnCallMetricsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ReturnWorkStatus is sent as a String rather than a Boolean, so the proxy puts no limit
        ''' on its value. Which spellings are accepted is decided by the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ReturnPhonePresence", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnPhonePresence(ByVal Token As String, ByVal ReturnWorkStatus As String) As System.Data.DataSet
            ' Only Token and ReturnWorkStatus are sent. Unlike ReturnPunchinStatus and
            ' ReturnCallMetrics, which both pass a UserID, this request names no user.
            Dim results() As Object = Me.Invoke("ReturnPhonePresence", New Object() {Token, ReturnWorkStatus})
            ' CType to DataSet is a plain reference conversion. Nothing passes through as Nothing,
            ' and any other type throws InvalidCastException. A caller must check for Nothing
            ' before reading Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Presence requests started through this overload look the same to the handler. When polls
        ''' overlap, a late reply to an older request cannot be told from the newest one.
        ''' </summary>
        Public Overloads Sub ReturnPhonePresenceAsync(ByVal Token As String, ByVal ReturnWorkStatus As String)
            Me.ReturnPhonePresenceAsync(Token, ReturnWorkStatus, Nothing)
        End Sub
        
        ''' <summary>
        ''' The proxy does not order completions. Giving each poll a state such as a rising sequence
        ''' number lets the handler drop a result that arrives after a newer one.
        ''' </summary>
        Public Overloads Sub ReturnPhonePresenceAsync(ByVal Token As String, ByVal ReturnWorkStatus As String, ByVal userState As Object)
            If (Me.ReturnPhonePresenceOperationCompleted Is Nothing) Then
                Me.ReturnPhonePresenceOperationCompleted = AddressOf Me.OnReturnPhonePresenceOperationCompleted
            End If
            Me.InvokeAsync("ReturnPhonePresence", New Object() {Token, ReturnWorkStatus}, Me.ReturnPhonePresenceOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnPhonePresenceOperationCompleted(ByVal arg As Object)
            ' With no subscriber, a presence result is discarded even when it succeeded. Attach
            ' the handler before starting the first poll.
            If (Not (Me.ReturnPhonePresenceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnPhonePresenceCompleted(Me, New ReturnPhonePresenceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' UserID is a String and is not converted or validated here. Whatever text the caller
        ''' passes is what the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ReturnPunchinStatus", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnPunchinStatus(ByVal Token As String, ByVal UserID As String) As System.Data.DataSet
            ' The argument order is Token, then UserID. It matches the first two positions of
            ' ReturnCallMetrics, so both calls identify the user in the same place.
            Dim results() As Object = Me.Invoke("ReturnPunchinStatus", New Object() {Token, UserID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' This forwards with Nothing as userState. Results for different users started this way
        ''' cannot be told apart in the handler.
        ''' </summary>
        Public Overloads Sub ReturnPunchinStatusAsync(ByVal Token As String, ByVal UserID As String)
            Me.ReturnPunchinStatusAsync(Token, UserID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passing the UserID itself as userState is a direct way for the handler to know whose
        ''' status arrived. Two pending calls cannot share the same state object.
        ''' </summary>
        Public Overloads Sub ReturnPunchinStatusAsync(ByVal Token As String, ByVal UserID As String, ByVal userState As Object)
            If (Me.ReturnPunchinStatusOperationCompleted Is Nothing) Then
                Me.ReturnPunchinStatusOperationCompleted = AddressOf Me.OnReturnPunchinStatusOperationCompleted
            End If
            Me.InvokeAsync("ReturnPunchinStatus", New Object() {Token, UserID}, Me.ReturnPunchinStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This follows the same completion path as the other handlers. The DataSet stays inside
        ''' the Results array until the event args are read.
        ''' </summary>
        Private Sub OnReturnPunchinStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnPunchinStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnPunchinStatusCompleted(Me, New ReturnPunchinStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Six String arguments go out and a single String comes back, not an array as with
        ''' CreditSplitit. CallWindowStart and CallWindowEnd are text, so their format is whatever
        ''' the caller and server agree on, and the proxy passes them through unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/AddDialCampaign", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddDialCampaign(ByVal Token As String, ByVal CampaignID As String, ByVal PhoneNumber As String, ByVal ContactID As String, ByVal CallWindowStart As String, ByVal CallWindowEnd As String) As String
            ' Positions here run Token, CampaignID, PhoneNumber, ContactID, CallWindowStart,
            ' CallWindowEnd. In V2 and V3 the window values sit at positions six and seven instead
            ' of five and six.
            Dim results() As Object = Me.Invoke("AddDialCampaign", New Object() {Token, CampaignID, PhoneNumber, ContactID, CallWindowStart, CallWindowEnd})
            ' For a String result, CType goes through the Visual Basic runtime conversion. Nothing
            ' comes back as Nothing, and the returned text is neither trimmed nor parsed.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' AddDialCampaign, V2 and V3 each raise their own Completed event. A handler attached to
        ''' AddDialCampaignCompleted is not called for calls started through the V2 or V3 methods.
        ''' </summary>
        Public Overloads Sub AddDialCampaignAsync(ByVal Token As String, ByVal CampaignID As String, ByVal PhoneNumber As String, ByVal ContactID As String, ByVal CallWindowStart As String, ByVal CallWindowEnd As String)
            Me.AddDialCampaignAsync(Token, CampaignID, PhoneNumber, ContactID, CallWindowStart, CallWindowEnd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Switching a caller from this method to V2 or V3 also means moving its handler to the
        ''' matching event. Otherwise its completions go unobserved.
        ''' </summary>
        Public Overloads Sub AddDialCampaignAsync(ByVal Token As String, ByVal CampaignID As String, ByVal PhoneNumber As String, ByVal ContactID As String, ByVal CallWindowStart As String, ByVal CallWindowEnd As String, ByVal userState As Object)
            If (Me.AddDialCampaignOperationCompleted Is Nothing) Then
                Me.AddDialCampaignOperationCompleted = AddressOf Me.OnAddDialCampaignOperationCompleted
            End If
            ' The array mirrors the synchronous method's order exactly, so both paths produce the
            ' same request body for the same inputs.
            Me.InvokeAsync("AddDialCampaign", New Object() {Token, CampaignID, PhoneNumber, ContactID, CallWindowStart, CallWindowEnd}, Me.AddDialCampaignOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddDialCampaignOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddDialCampaignCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddDialCampaignCompleted(Me, New AddDialCampaignCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' V2 inserts CallerID between ContactID and CallWindowStart. Since arguments are matched
        ''' by position, a call moved from AddDialCampaign to V2 must shift the window arguments one
        ''' place, or they land in the wrong elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/AddDialCampaignV2", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddDialCampaignV2(ByVal Token As String, ByVal CampaignID As String, ByVal PhoneNumber As String, ByVal ContactID As String, ByVal CallerID As String, ByVal CallWindowStart As String, ByVal CallWindowEnd As String) As String
            ' CallerID is the fifth value. A call AddDialCampaign(T, C, P, K, S, E) becomes
            ' AddDialCampaignV2(T, C, P, K, CallerID, S, E), with S and E each moved one place to
            ' the right.
            Dim results() As Object = Me.Invoke("AddDialCampaignV2", New Object() {Token, CampaignID, PhoneNumber, ContactID, CallerID, CallWindowStart, CallWindowEnd})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This forwards with Nothing as userState, as the other short async overloads do. The
        ''' handler then cannot identify which contact a result belongs to.
        ''' </summary>
        Public Overloads Sub AddDialCampaignV2Async(ByVal Token As String, ByVal CampaignID As String, ByVal PhoneNumber As String, ByVal ContactID As String, ByVal CallerID As String, ByVal CallWindowStart As String, ByVal CallWindowEnd As String)
            Me.AddDialCampaignV2Async(Token, CampaignID, PhoneNumber, ContactID, CallerID, CallWindowStart, CallWindowEnd, Nothing)
        End Sub
        
        Public Overloads Sub AddDialCampaignV2Async(ByVal Token As String, ByVal CampaignID As String, ByVal PhoneNumber As String, ByVal ContactID As String, ByVal CallerID As String, ByVal CallWindowStart As String, ByVal CallWindowEnd As String, ByVal userState As Object)
            If (Me.AddDialCampaignV2OperationCompleted Is Nothing) Then
                Me.AddDialCampaignV2OperationCompleted = AddressOf Me.OnAddDialCampaignV2OperationCompleted
            End If
            ' This list must keep CallerID between ContactID and CallWindowStart, matching the
            ' synchronous V2 call just above.
            Me.InvokeAsync("AddDialCampaignV2", New Object() {Token, CampaignID, PhoneNumber, ContactID, CallerID, CallWindowStart, CallWindowEnd}, Me.AddDialCampaignV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnAddDialCampaignV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.AddDialCampaignV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddDialCampaignV2Completed(Me, New AddDialCampaignV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' V3 keeps V2's first seven arguments in the same positions and appends ImportRec as the
        ''' eighth. A V2 call moves to V3 by adding one value at the end, with no shift of the
        ''' others.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/AddDialCampaignV3", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddDialCampaignV3(ByVal Token As String, ByVal CampaignID As String, ByVal PhoneNumber As String, ByVal ContactID As String, ByVal CallerID As String, ByVal CallWindowStart As String, ByVal CallWindowEnd As String, ByVal ImportRec As String) As String
            ' There are eight values in signature order. ImportRec is last, so dropping it here
            ' would silently leave that element out of the request.
            Dim results() As Object = Me.Invoke("AddDialCampaignV3", New Object() {Token, CampaignID, PhoneNumber, ContactID, CallerID, CallWindowStart, CallWindowEnd, ImportRec})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This forwards with Nothing as userState. Use the next overload when several V3 calls may
        ''' be pending at once.
        ''' </summary>
        Public Overloads Sub AddDialCampaignV3Async(ByVal Token As String, ByVal CampaignID As String, ByVal PhoneNumber As String, ByVal ContactID As String, ByVal CallerID As String, ByVal CallWindowStart As String, ByVal CallWindowEnd As String, ByVal ImportRec As String)
            Me.AddDialCampaignV3Async(Token, CampaignID, PhoneNumber, ContactID, CallerID, CallWindowStart, CallWindowEnd, ImportRec, Nothing)
        End Sub
        
        Public Overloads Sub AddDialCampaignV3Async(ByVal Token As String, ByVal CampaignID As String, ByVal PhoneNumber As String, ByVal ContactID As String, ByVal CallerID As String, ByVal CallWindowStart As String, ByVal CallWindowEnd As String, ByVal ImportRec As String, ByVal userState As Object)
            If (Me.AddDialCampaignV3OperationCompleted Is Nothing) Then
                Me.AddDialCampaignV3OperationCompleted = AddressOf Me.OnAddDialCampaignV3OperationCompleted
            End If
            ' The synchronous V3 call and this list must keep the same eight-value order.
            ' Appending a new argument later means updating all three V3 signatures and both
            ' arrays together.
            Me.InvokeAsync("AddDialCampaignV3", New Object() {Token, CampaignID, PhoneNumber, ContactID, CallerID, CallWindowStart, CallWindowEnd, ImportRec}, Me.AddDialCampaignV3OperationCompleted, userState)
        End Sub
        
        Private Sub OnAddDialCampaignV3OperationCompleted(ByVal arg As Object)
            If (Not (Me.AddDialCampaignV3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddDialCampaignV3Completed(Me, New AddDialCampaignV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' MacAddress, AssemblyName, ApplicationVersion and RefreshResourceTable are all sent as
        ''' strings. RefreshResourceTable in particular is text rather than a Boolean, so its
        ''' accepted values are set by the server, not by this proxy.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/PulseRegistration", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PulseRegistration(ByVal Token As String, ByVal MacAddress As String, ByVal AssemblyName As String, ByVal UserID As String, ByVal ApplicationVersion As String, ByVal RefreshResourceTable As String) As System.Data.DataSet
            ' UserID is fourth here, not second as in ReturnPunchinStatus and ReturnCallMetrics.
            ' An argument list copied from those methods would put the user in the wrong element.
            Dim results() As Object = Me.Invoke("PulseRegistration", New Object() {Token, MacAddress, AssemblyName, UserID, ApplicationVersion, RefreshResourceTable})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' This forwards with Nothing as userState. Registrations started this way cannot be
        ''' matched to their results in the handler.
        ''' </summary>
        Public Overloads Sub PulseRegistrationAsync(ByVal Token As String, ByVal MacAddress As String, ByVal AssemblyName As String, ByVal UserID As String, ByVal ApplicationVersion As String, ByVal RefreshResourceTable As String)
            Me.PulseRegistrationAsync(Token, MacAddress, AssemblyName, UserID, ApplicationVersion, RefreshResourceTable, Nothing)
        End Sub
        
        Public Overloads Sub PulseRegistrationAsync(ByVal Token As String, ByVal MacAddress As String, ByVal AssemblyName As String, ByVal UserID As String, ByVal ApplicationVersion As String, ByVal RefreshResourceTable As String, ByVal userState As Object)
            If (Me.PulseRegistrationOperationCompleted Is Nothing) Then
                Me.PulseRegistrationOperationCompleted = AddressOf Me.OnPulseRegistrationOperationCompleted
            End If
            ' The six values follow the same order as the synchronous PulseRegistration, so both
            ' paths build identical requests.
            Me.InvokeAsync("PulseRegistration", New Object() {Token, MacAddress, AssemblyName, UserID, ApplicationVersion, RefreshResourceTable}, Me.PulseRegistrationOperationCompleted, userState)
        End Sub
        
        Private Sub OnPulseRegistrationOperationCompleted(ByVal arg As Object)
            If (Not (Me.PulseRegistrationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PulseRegistrationCompleted(Me, New PulseRegistrationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' JSONString travels as ordinary XML text. The proxy does not parse or check the JSON, so
        ''' malformed JSON is found only by the server. Characters such as &lt; and &amp; are
        ''' escaped by the serializer and arrive unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/UpdateOrderSoap", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateOrderSoap(ByVal Token As String, ByVal JSONString As String) As String
            ' The same single-string pair is sent as for PlaceOrderSoap. Only the operation name
            ' decides whether an order is placed or updated.
            Dim results() As Object = Me.Invoke("UpdateOrderSoap", New Object() {Token, JSONString})
            ' The reply is one String whose content and format come from the server. The proxy
            ' returns it without reading it.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' If an update and a place order for the same order are both started asynchronously, the
        ''' proxy does not order them. They travel as independent requests and may finish in either
        ''' order.
        ''' </summary>
        Public Overloads Sub UpdateOrderSoapAsync(ByVal Token As String, ByVal JSONString As String)
            Me.UpdateOrderSoapAsync(Token, JSONString, Nothing)
        End Sub
        
        ''' <summary>
        ''' When an update must follow a placement, start it from the PlaceOrderSoapCompleted
        ''' handler, after checking Error, rather than firing both at once.
        ''' </summary>
        Public Overloads Sub UpdateOrderSoapAsync(ByVal Token As String, ByVal JSONString As String, ByVal userState As Object)
            If (Me.UpdateOrderSoapOperationCompleted Is Nothing) Then
                Me.UpdateOrderSoapOperationCompleted = AddressOf Me.OnUpdateOrderSoapOperationCompleted
            End If
            Me.InvokeAsync("UpdateOrderSoap", New Object() {Token, JSONString}, Me.UpdateOrderSoapOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateOrderSoapOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateOrderSoapCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateOrderSoapCompleted(Me, New UpdateOrderSoapCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/PlaceOrderSoap", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PlaceOrderSoap(ByVal Token As String, ByVal JSONString As String) As String
            ' The argument pair is identical to UpdateOrderSoap's, so calling the wrong method
            ' with the same JSON compiles and is sent without complaint.
            Dim results() As Object = Me.Invoke("PlaceOrderSoap", New Object() {Token, JSONString})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub PlaceOrderSoapAsync(ByVal Token As String, ByVal JSONString As String)
            Me.PlaceOrderSoapAsync(Token, JSONString, Nothing)
        End Sub
        
        ''' <summary>
        ''' A userState carrying the order's JSON or an identifier lets the PlaceOrderSoapCompleted
        ''' handler relate the returned String to the order it placed.
        ''' </summary>
        Public Overloads Sub PlaceOrderSoapAsync(ByVal Token As String, ByVal JSONString As String, ByVal userState As Object)
            If (Me.PlaceOrderSoapOperationCompleted Is Nothing) Then
                Me.PlaceOrderSoapOperationCompleted = AddressOf Me.OnPlaceOrderSoapOperationCompleted
            End If
            Me.InvokeAsync("PlaceOrderSoap", New Object() {Token, JSONString}, Me.PlaceOrderSoapOperationCompleted, userState)
        End Sub
        
        Private Sub OnPlaceOrderSoapOperationCompleted(ByVal arg As Object)
            If (Not (Me.PlaceOrderSoapCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PlaceOrderSoapCompleted(Me, New PlaceOrderSoapCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' EMailCampaign is the only operation here returning a Boolean. Its single argument
        ''' besides Token identifies the follow-up to send.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/EMailCampaign", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EMailCampaign(ByVal Token As String, ByVal CampaignFollowupID As String) As Boolean
            ' In the conversion that follows, CType from Nothing to Boolean yields False instead
            ' of throwing. A missing value therefore looks the same as a False reply from the
            ' server.
            Dim results() As Object = Me.Invoke("EMailCampaign", New Object() {Token, CampaignFollowupID})
            ' The conversion happens after the server has run the operation, so an exception here
            ' does not mean the e-mail was not sent.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub EMailCampaignAsync(ByVal Token As String, ByVal CampaignFollowupID As String)
            Me.EMailCampaignAsync(Token, CampaignFollowupID, Nothing)
        End Sub
        
        ''' <summary>
        ''' As with the other operations, CancelAsync with this userState only stops the client
        ''' waiting. Whether the mail goes out then depends on whether the request had already
        ''' reached the server.
        ''' </summary>
        Public Overloads Sub EMailCampaignAsync(ByVal Token As String, ByVal CampaignFollowupID As String, ByVal userState As Object)
            If (Me.EMailCampaignOperationCompleted Is Nothing) Then
                Me.EMailCampaignOperationCompleted = AddressOf Me.OnEMailCampaignOperationCompleted
            End If
            Me.InvokeAsync("EMailCampaign", New Object() {Token, CampaignFollowupID}, Me.EMailCampaignOperationCompleted, userState)
        End Sub
        
        Private Sub OnEMailCampaignOperationCompleted(ByVal arg As Object)
            If (Not (Me.EMailCampaignCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EMailCampaignCompleted(Me, New EMailCampaignCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The four String arguments are sent as given. No format check on EMailAddress or OrderID
        ''' is made in the proxy.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/EMailTemplate", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EMailTemplate(ByVal Token As String, ByVal TemplateName As String, ByVal OrderID As String, ByVal EMailAddress As String) As String
            ' The order is Token, TemplateName, OrderID, EMailAddress. Swapping the last two still
            ' compiles and sends the address as the order identifier.
            Dim results() As Object = Me.Invoke("EMailTemplate", New Object() {Token, TemplateName, OrderID, EMailAddress})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This forwards with Nothing as userState. Pass the address or order as userState in the
        ''' other overload to know which mail a result concerns.
        ''' </summary>
        Public Overloads Sub EMailTemplateAsync(ByVal Token As String, ByVal TemplateName As String, ByVal OrderID As String, ByVal EMailAddress As String)
            Me.EMailTemplateAsync(Token, TemplateName, OrderID, EMailAddress, Nothing)
        End Sub
        
        Public Overloads Sub EMailTemplateAsync(ByVal Token As String, ByVal TemplateName As String, ByVal OrderID As String, ByVal EMailAddress As String, ByVal userState As Object)
            If (Me.EMailTemplateOperationCompleted Is Nothing) Then
                Me.EMailTemplateOperationCompleted = AddressOf Me.OnEMailTemplateOperationCompleted
            End If
            Me.InvokeAsync("EMailTemplate", New Object() {Token, TemplateName, OrderID, EMailAddress}, Me.EMailTemplateOperationCompleted, userState)
        End Sub
        
        Private Sub OnEMailTemplateOperationCompleted(ByVal arg As Object)
            If (Not (Me.EMailTemplateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EMailTemplateCompleted(Me, New EMailTemplateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SQLString is sent verbatim as the text of one XML element. The serializer escapes
        ''' characters such as &lt; and &amp;, so comparison operators in the statement reach the
        ''' server unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ReturnDatasetSharedDB", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnDatasetSharedDB(ByVal Token As String, ByVal SQLString As String) As System.Data.DataSet
            ' The returned DataSet's tables follow whatever the statement selects. Code that reads
            ' columns by name must change with the statement text.
            Dim results() As Object = Me.Invoke("ReturnDatasetSharedDB", New Object() {Token, SQLString})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub ReturnDatasetSharedDBAsync(ByVal Token As String, ByVal SQLString As String)
            Me.ReturnDatasetSharedDBAsync(Token, SQLString, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passing the SQL text or a query name as userState lets one
        ''' ReturnDatasetSharedDBCompleted handler serve several different queries started from this
        ''' proxy.
        ''' </summary>
        Public Overloads Sub ReturnDatasetSharedDBAsync(ByVal Token As String, ByVal SQLString As String, ByVal userState As Object)
            If (Me.ReturnDatasetSharedDBOperationCompleted Is Nothing) Then
                Me.ReturnDatasetSharedDBOperationCompleted = AddressOf Me.OnReturnDatasetSharedDBOperationCompleted
            End If
            Me.InvokeAsync("ReturnDatasetSharedDB", New Object() {Token, SQLString}, Me.ReturnDatasetSharedDBOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnDatasetSharedDBOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnDatasetSharedDBCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnDatasetSharedDBCompleted(Me, New ReturnDatasetSharedDBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A Single holds every whole number exactly only up to 16,777,216. Above that,
        ''' neighbouring integers share a value, for example 16,777,217 reads back as 16,777,216.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ExecuteNonQuerySharedDB", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteNonQuerySharedDB(ByVal Token As String, ByVal SQLString As String) As Single
            ' In the conversion that follows, CType to Single turns Nothing into 0, so a reply
            ' with no value reads as zero.
            Dim results() As Object = Me.Invoke("ExecuteNonQuerySharedDB", New Object() {Token, SQLString})
            ' This conversion follows the server's execution, so a cast failure here comes after
            ' the statement has already run.
            Return CType(results(0),Single)
        End Function
        
        ''' <summary>
        ''' This forwards with Nothing as userState, so statements started through this overload
        ''' cannot be told apart on completion.
        ''' </summary>
        Public Overloads Sub ExecuteNonQuerySharedDBAsync(ByVal Token As String, ByVal SQLString As String)
            Me.ExecuteNonQuerySharedDBAsync(Token, SQLString, Nothing)
        End Sub
        
        ''' <summary>
        ''' This follows the same pattern as the other async overloads: the delegate is cached once,
        ''' and userState must be unique per pending call.
        ''' </summary>
        Public Overloads Sub ExecuteNonQuerySharedDBAsync(ByVal Token As String, ByVal SQLString As String, ByVal userState As Object)
            If (Me.ExecuteNonQuerySharedDBOperationCompleted Is Nothing) Then
                Me.ExecuteNonQuerySharedDBOperationCompleted = AddressOf Me.OnExecuteNonQuerySharedDBOperationCompleted
            End If
            ' This returns at once. The statement's outcome, including its Single result and any
            ' error, arrives only through the callback held in
            ' ExecuteNonQuerySharedDBOperationCompleted.
            Me.InvokeAsync("ExecuteNonQuerySharedDB", New Object() {Token, SQLString}, Me.ExecuteNonQuerySharedDBOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
