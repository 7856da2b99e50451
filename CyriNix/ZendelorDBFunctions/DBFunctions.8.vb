' Turns remote SOAP operations into ordinary method calls on a proxy class built on
' SoapHttpClientProtocol. Most operations come in three forms. A blocking function hands its
' arguments to Invoke and casts the first element of the returned array. A pair of Async overloads
' starts the same call without blocking, and the shorter overload forwards Nothing as userState. A
' private handler runs when the asynchronous call finishes. The longer Async overload caches a
' SendOrPostCallback in a per-operation field and passes it to InvokeAsync. That callback wraps
' the base class's InvokeCompletedEventArgs in a typed args object and raises the matching
' Completed event. Option Strict Off permits implicit narrowing and late binding, but every result
' here is converted with an explicit CType.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ZendelorDBFunctions
    
    Partial Public Class DBFunctions
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for the CreditGooglePay asynchronous call. The base class invokes it
        ''' once the SOAP exchange ends, and it converts the generic completion data into the typed
        ''' args that CreditGooglePayCompleted subscribers receive.
        ''' </summary>
        Private Sub OnCreditGooglePayOperationCompleted(ByVal arg As Object)
            ' CreditGooglePayCompletedEvent is the hidden delegate field that VB generates for the
            ' CreditGooglePayCompleted event. It is Nothing when no handler is attached, and in
            ' that case the outcome is dropped without building event args.
            If (Not (Me.CreditGooglePayCompletedEvent) Is Nothing) Then
                ' For callbacks registered through InvokeAsync, the base class passes an
                ' InvokeCompletedEventArgs boxed as Object, so this cast matches what it receives.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged, with Me as the
                ' sender. A failed call reports its exception through Error instead of throwing
                ' it, so handlers must check Error before reading any result.
                RaiseEvent CreditGooglePayCompleted(Me, New CreditGooglePayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/CreditShopify", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreditShopify(ByVal Token As String, ByVal TransID As String, ByVal InvoiceNbr As String, ByVal Amount As String) As String()
            ' Invoke finds this method's SOAP attribute by the name "CreditShopify" and maps the
            ' array onto the method's parameters by position. The array must therefore stay in the
            ' order Token, TransID, InvoiceNbr, Amount. Swapping two String entries would compile
            ' but send each value under the wrong element. SOAP faults and transport errors
            ' surface here as exceptions.
            Dim results() As Object = Me.Invoke("CreditShopify", New Object() {Token, TransID, InvoiceNbr, Amount})
            ' results(0) holds the deserialized return element. If it is Nothing, the cast yields
            ' Nothing rather than an empty array, so callers should test for Nothing before taking
            ' Length.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreditShopifyAsync(ByVal Token As String, ByVal TransID As String, ByVal InvoiceNbr As String, ByVal Amount As String)
            ' Passing Nothing as userState means the caller cannot tell this call apart in the
            ' Completed event, and cannot target it with CancelAsync.
            Me.CreditShopifyAsync(Token, TransID, InvoiceNbr, Amount, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreditShopifyAsync(ByVal Token As String, ByVal TransID As String, ByVal InvoiceNbr As String, ByVal Amount As String, ByVal userState As Object)
            ' The callback delegate is created on the first asynchronous call and kept in the
            ' field. Later calls on the same proxy instance reuse it instead of allocating a new
            ' delegate each time.
            If (Me.CreditShopifyOperationCompleted Is Nothing) Then
                Me.CreditShopifyOperationCompleted = AddressOf Me.OnCreditShopifyOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call ends, the cached callback is posted to
            ' the synchronization context captured at this point, so a call started on a UI thread
            ' raises CreditShopifyCompleted on that thread. A non-Nothing userState also serves as
            ' the key that CancelAsync uses to stop this call.
            Me.InvokeAsync("CreditShopify", New Object() {Token, TransID, InvoiceNbr, Amount}, Me.CreditShopifyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the CreditShopify asynchronous call ends, whether it succeeded, failed or was
        ''' cancelled. It converts the base class's completion data into
        ''' CreditShopifyCompletedEventArgs.
        ''' </summary>
        Private Sub OnCreditShopifyOperationCompleted(ByVal arg As Object)
            ' The backing delegate field of the CreditShopifyCompleted event is tested first.
            ' Without subscribers, no args object is created and the result is discarded.
            If (Not (Me.CreditShopifyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The full Results array is handed to the typed args; picking out element 0 and
                ' converting it is left to that type. Me is passed as the sender.
                RaiseEvent CreditShopifyCompleted(Me, New CreditShopifyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/GetISODate", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetISODate(ByVal DateIn As String, ByVal UniversalTime As Boolean) As String
            ' The array order must match the parameter list: DateIn first, then UniversalTime. The
            ' Boolean is serialized as an XML boolean element, while DateIn travels as the
            ' caller's text without any parsing or validation on this side.
            Dim results() As Object = Me.Invoke("GetISODate", New Object() {DateIn, UniversalTime})
            ' The returned element is cast to String. A missing or nil element yields Nothing
            ' rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetISODateAsync(ByVal DateIn As String, ByVal UniversalTime As Boolean)
            ' Shorter overload. It forwards Nothing as userState, so the completion cannot be
            ' matched to this particular request.
            Me.GetISODateAsync(DateIn, UniversalTime, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetISODateAsync(ByVal DateIn As String, ByVal UniversalTime As Boolean, ByVal userState As Object)
            ' The GetISODate callback is wired lazily on the first asynchronous call and cached
            ' for later calls on this instance.
            If (Me.GetISODateOperationCompleted Is Nothing) Then
                Me.GetISODateOperationCompleted = AddressOf Me.OnGetISODateOperationCompleted
            End If
            ' Starts the exchange with the same two arguments, in the same order as the blocking
            ' GetISODate. The response arrives later through OnGetISODateOperationCompleted.
            Me.InvokeAsync("GetISODate", New Object() {DateIn, UniversalTime}, Me.GetISODateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for GetISODate. It builds GetISODateCompletedEventArgs only when a
        ''' handler is listening.
        ''' </summary>
        Private Sub OnGetISODateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetISODateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error and Cancelled are passed through unchanged, so a fault that the
                ' blocking call would throw shows up here in Error instead.
                RaiseEvent GetISODateCompleted(Me, New GetISODateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/VendorPriceUpdate", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub VendorPriceUpdate(ByVal Token As String, ByVal VendorNumber As String, ByVal VendorPartNumber As String, ByVal UPC As String, ByVal Price As String)
            ' VendorPriceUpdate has no return value, so the array Invoke returns is ignored.
            ' Success is signalled only by the absence of an exception. Price is sent as a string,
            ' so its number format is whatever the caller supplies.
            Me.Invoke("VendorPriceUpdate", New Object() {Token, VendorNumber, VendorPartNumber, UPC, Price})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VendorPriceUpdateAsync(ByVal Token As String, ByVal VendorNumber As String, ByVal VendorPartNumber As String, ByVal UPC As String, ByVal Price As String)
            ' Convenience overload that forwards Nothing as userState to the six-parameter
            ' version.
            Me.VendorPriceUpdateAsync(Token, VendorNumber, VendorPartNumber, UPC, Price, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VendorPriceUpdateAsync(ByVal Token As String, ByVal VendorNumber As String, ByVal VendorPartNumber As String, ByVal UPC As String, ByVal Price As String, ByVal userState As Object)
            ' Lazily stores the completion delegate so that repeated VendorPriceUpdateAsync calls
            ' share one callback instance.
            If (Me.VendorPriceUpdateOperationCompleted Is Nothing) Then
                Me.VendorPriceUpdateOperationCompleted = AddressOf Me.OnVendorPriceUpdateOperationCompleted
            End If
            ' The five arguments must stay in the same positional order as the blocking
            ' VendorPriceUpdate for Invoke's parameter mapping to line up.
            Me.InvokeAsync("VendorPriceUpdate", New Object() {Token, VendorNumber, VendorPartNumber, UPC, Price}, Me.VendorPriceUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for VendorPriceUpdate. It raises VendorPriceUpdateCompleted only if
        ''' a handler is attached.
        ''' </summary>
        Private Sub OnVendorPriceUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.VendorPriceUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Because the operation returns nothing, invokeArgs.Results is not used. The plain
                ' AsyncCompletedEventArgs carries only the error, the cancellation flag and the
                ' caller's state.
                RaiseEvent VendorPriceUpdateCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/CreateVCalendar", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateVCalendar(ByVal Token As String, ByVal TimeWorksheetID As Long, ByVal UserID As String) As Long
            ' TimeWorksheetID is a Long and is serialized as an XML long element; the other two
            ' arguments are text. Order in the array follows the parameter list: Token,
            ' TimeWorksheetID, UserID.
            Dim results() As Object = Me.Invoke("CreateVCalendar", New Object() {Token, TimeWorksheetID, UserID})
            ' CType converts the first result to Long. In VB, converting Nothing to Long gives 0,
            ' so an absent value would be indistinguishable from a genuine 0.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateVCalendarAsync(ByVal Token As String, ByVal TimeWorksheetID As Long, ByVal UserID As String)
            ' Forwards Nothing as userState. Several such calls can be pending at once, but
            ' handlers cannot tell their completions apart.
            Me.CreateVCalendarAsync(Token, TimeWorksheetID, UserID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateVCalendarAsync(ByVal Token As String, ByVal TimeWorksheetID As Long, ByVal UserID As String, ByVal userState As Object)
            ' Caches the callback on first use so that later CreateVCalendarAsync calls pass the
            ' same delegate to InvokeAsync.
            If (Me.CreateVCalendarOperationCompleted Is Nothing) Then
                Me.CreateVCalendarOperationCompleted = AddressOf Me.OnCreateVCalendarOperationCompleted
            End If
            ' Sends the same three arguments as the blocking CreateVCalendar without waiting. The
            ' Long result reaches handlers through CreateVCalendarCompletedEventArgs.
            Me.InvokeAsync("CreateVCalendar", New Object() {Token, TimeWorksheetID, UserID}, Me.CreateVCalendarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for CreateVCalendar, invoked by the base class through the cached
        ''' SendOrPostCallback.
        ''' </summary>
        Private Sub OnCreateVCalendarOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateVCalendarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw completion data so that handlers receive the operation's own args
                ' type, with Me as the sender.
                RaiseEvent CreateVCalendarCompleted(Me, New CreateVCalendarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/RespondVCalendar", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RespondVCalendar(ByVal Token As String, ByVal UID As String, ByVal VResponse As String, ByVal UserID As String, ByVal VRespondTo As String, ByVal Subject As String) As Long
            ' Six arguments, five of them strings, are mapped by position. Reordering UID,
            ' VResponse, UserID, VRespondTo or Subject in this array would still compile but would
            ' send each value under the wrong element name.
            Dim results() As Object = Me.Invoke("RespondVCalendar", New Object() {Token, UID, VResponse, UserID, VRespondTo, Subject})
            ' The first result is converted to Long. A Nothing result would become 0 under VB
            ' conversion rules.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RespondVCalendarAsync(ByVal Token As String, ByVal UID As String, ByVal VResponse As String, ByVal UserID As String, ByVal VRespondTo As String, ByVal Subject As String)
            ' Shorter overload that supplies Nothing for userState.
            Me.RespondVCalendarAsync(Token, UID, VResponse, UserID, VRespondTo, Subject, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RespondVCalendarAsync(ByVal Token As String, ByVal UID As String, ByVal VResponse As String, ByVal UserID As String, ByVal VRespondTo As String, ByVal Subject As String, ByVal userState As Object)
            ' Lazy one-time creation of the RespondVCalendar completion delegate for this proxy
            ' instance.
            If (Me.RespondVCalendarOperationCompleted Is Nothing) Then
                Me.RespondVCalendarOperationCompleted = AddressOf Me.OnRespondVCalendarOperationCompleted
            End If
            ' Starts the call without blocking. The argument array must mirror the one in
            ' RespondVCalendar so that both paths send identical requests.
            Me.InvokeAsync("RespondVCalendar", New Object() {Token, UID, VResponse, UserID, VRespondTo, Subject}, Me.RespondVCalendarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of RespondVCalendar and does nothing when no handler is subscribed.
        ''' </summary>
        Private Sub OnRespondVCalendarOperationCompleted(ByVal arg As Object)
            If (Not (Me.RespondVCalendarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw Results array to RespondVCalendarCompletedEventArgs, which is
                ' responsible for extracting the Long result.
                RaiseEvent RespondVCalendarCompleted(Me, New RespondVCalendarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ReturnEMailRules", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnEMailRules(ByVal Token As String, ByVal MessageID As Long) As String()
            ' MessageID goes over the wire as an XML long. The response is expected to be a string
            ' array, and it is returned as its first element.
            Dim results() As Object = Me.Invoke("ReturnEMailRules", New Object() {Token, MessageID})
            ' If the service returns no array, the cast yields Nothing, so callers iterating the
            ' rules should guard against Nothing as well as an empty array.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub ReturnEMailRulesAsync(ByVal Token As String, ByVal MessageID As Long)
            ' Forwards Nothing as userState to the three-parameter overload.
            Me.ReturnEMailRulesAsync(Token, MessageID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ReturnEMailRulesAsync(ByVal Token As String, ByVal MessageID As Long, ByVal userState As Object)
            ' Creates the completion delegate once and reuses it for every later
            ' ReturnEMailRulesAsync call on this instance.
            If (Me.ReturnEMailRulesOperationCompleted Is Nothing) Then
                Me.ReturnEMailRulesOperationCompleted = AddressOf Me.OnReturnEMailRulesOperationCompleted
            End If
            ' Starts the exchange with Token and MessageID in the same order as the blocking call.
            Me.InvokeAsync("ReturnEMailRules", New Object() {Token, MessageID}, Me.ReturnEMailRulesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for ReturnEMailRules. It raises the typed event only when someone is
        ''' listening.
        ''' </summary>
        Private Sub OnReturnEMailRulesOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnEMailRulesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is forwarded instead of thrown, so a failed lookup reaches handlers as a
                ' completed event with Error set.
                RaiseEvent ReturnEMailRulesCompleted(Me, New ReturnEMailRulesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/ReturnEMailScore", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnEMailScore(ByVal Token As String, ByVal MessageID As Long, ByVal RecalcValue As String) As String
            ' RecalcValue is passed through as text with no interpretation on this side. The three
            ' arguments keep the order Token, MessageID, RecalcValue.
            Dim results() As Object = Me.Invoke("ReturnEMailScore", New Object() {Token, MessageID, RecalcValue})
            ' Returns the first result as a String. A nil element yields Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ReturnEMailScoreAsync(ByVal Token As String, ByVal MessageID As Long, ByVal RecalcValue As String)
            ' Supplies Nothing for userState so the longer overload can be reused.
            Me.ReturnEMailScoreAsync(Token, MessageID, RecalcValue, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ReturnEMailScoreAsync(ByVal Token As String, ByVal MessageID As Long, ByVal RecalcValue As String, ByVal userState As Object)
            ' Caches the ReturnEMailScore callback on the first asynchronous call.
            If (Me.ReturnEMailScoreOperationCompleted Is Nothing) Then
                Me.ReturnEMailScoreOperationCompleted = AddressOf Me.OnReturnEMailScoreOperationCompleted
            End If
            ' Sends the same three arguments without waiting for the response.
            Me.InvokeAsync("ReturnEMailScore", New Object() {Token, MessageID, RecalcValue}, Me.ReturnEMailScoreOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of ReturnEMailScore on the context captured when the call was
        ''' started.
        ''' </summary>
        Private Sub OnReturnEMailScoreOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnEMailScoreCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds ReturnEMailScoreCompletedEventArgs from the raw results and raises the
                ' event with Me as the sender.
                RaiseEvent ReturnEMailScoreCompleted(Me, New ReturnEMailScoreCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/FindAccountByGPS", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FindAccountByGPS(ByVal Token As String, ByVal Longitude As Double, ByVal Latitude As Double) As Long
            ' Longitude comes before Latitude, and both are Double, so swapped arguments are not
            ' caught at compile time. For example, FindAccountByGPS(t, -87.6, 41.8) sends
            ' Longitude -87.6 and Latitude 41.8. Passing them the other way round would query a
            ' different point.
            Dim results() As Object = Me.Invoke("FindAccountByGPS", New Object() {Token, Longitude, Latitude})
            ' Converts the first result to Long. A Nothing result becomes 0 under VB conversion
            ' rules.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FindAccountByGPSAsync(ByVal Token As String, ByVal Longitude As Double, ByVal Latitude As Double)
            ' Forwards Nothing as userState, keeping the same Longitude-then-Latitude order.
            Me.FindAccountByGPSAsync(Token, Longitude, Latitude, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FindAccountByGPSAsync(ByVal Token As String, ByVal Longitude As Double, ByVal Latitude As Double, ByVal userState As Object)
            ' Lazily wires and caches the FindAccountByGPS completion delegate.
            If (Me.FindAccountByGPSOperationCompleted Is Nothing) Then
                Me.FindAccountByGPSOperationCompleted = AddressOf Me.OnFindAccountByGPSOperationCompleted
            End If
            ' The argument order here must match the blocking FindAccountByGPS exactly, or the two
            ' paths would send the coordinates under different element names.
            Me.InvokeAsync("FindAccountByGPS", New Object() {Token, Longitude, Latitude}, Me.FindAccountByGPSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for FindAccountByGPS. It skips all work when the event has no
        ''' subscribers.
        ''' </summary>
        Private Sub OnFindAccountByGPSOperationCompleted(ByVal arg As Object)
            If (Not (Me.FindAccountByGPSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Long result stays inside Results, and FindAccountByGPSCompletedEventArgs
                ' reads it from there.
                RaiseEvent FindAccountByGPSCompleted(Me, New FindAccountByGPSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/LogGPSDataset", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LogGPSDataset(ByVal Token As String, ByVal DS As String) As Boolean
            ' DS is sent as a single string element, so any structure inside it must already be
            ' serialized by the caller. The Boolean reply is returned as the first result.
            Dim results() As Object = Me.Invoke("LogGPSDataset", New Object() {Token, DS})
            ' Converting a Nothing result to Boolean gives False, which reads the same as an
            ' explicit failure reply.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LogGPSDatasetAsync(ByVal Token As String, ByVal DS As String)
            ' Convenience overload that forwards Nothing as userState.
            Me.LogGPSDatasetAsync(Token, DS, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LogGPSDatasetAsync(ByVal Token As String, ByVal DS As String, ByVal userState As Object)
            ' Creates the LogGPSDataset callback on first use and keeps it for later calls.
            If (Me.LogGPSDatasetOperationCompleted Is Nothing) Then
                Me.LogGPSDatasetOperationCompleted = AddressOf Me.OnLogGPSDatasetOperationCompleted
            End If
            ' Starts the upload without blocking. The Boolean reply arrives later through
            ' LogGPSDatasetCompletedEventArgs.
            Me.InvokeAsync("LogGPSDataset", New Object() {Token, DS}, Me.LogGPSDatasetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for LogGPSDataset. It does nothing when no handler is attached.
        ''' </summary>
        Private Sub OnLogGPSDatasetOperationCompleted(ByVal arg As Object)
            If (Not (Me.LogGPSDatasetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the results, error, cancellation flag and state unchanged to the typed
                ' args.
                RaiseEvent LogGPSDatasetCompleted(Me, New LogGPSDatasetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/LogGPS", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LogGPS(ByVal Token As String, ByVal VehicleID As String, ByVal UserID As String, ByVal DateTime As String, ByVal Latitude As String, ByVal longitude As String, ByVal Altitude As String, ByVal speed As String, ByVal Mode As String) As Boolean
            ' All nine values, including coordinates, altitude and speed, travel as strings. Their
            ' formatting is therefore whatever the caller produced, and a culture-specific decimal
            ' comma such as "41,8" is sent as is. Order must match the parameter list for Invoke
            ' to map the values correctly.
            Dim results() As Object = Me.Invoke("LogGPS", New Object() {Token, VehicleID, UserID, DateTime, Latitude, longitude, Altitude, speed, Mode})
            ' Converts the first result to Boolean. Nothing converts to False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LogGPSAsync(ByVal Token As String, ByVal VehicleID As String, ByVal UserID As String, ByVal DateTime As String, ByVal Latitude As String, ByVal longitude As String, ByVal Altitude As String, ByVal speed As String, ByVal Mode As String)
            ' Forwards all nine values plus Nothing as userState to the ten-parameter overload.
            Me.LogGPSAsync(Token, VehicleID, UserID, DateTime, Latitude, longitude, Altitude, speed, Mode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LogGPSAsync(ByVal Token As String, ByVal VehicleID As String, ByVal UserID As String, ByVal DateTime As String, ByVal Latitude As String, ByVal longitude As String, ByVal Altitude As String, ByVal speed As String, ByVal Mode As String, ByVal userState As Object)
            ' Caches the LogGPS completion delegate on the first asynchronous call.
            If (Me.LogGPSOperationCompleted Is Nothing) Then
                Me.LogGPSOperationCompleted = AddressOf Me.OnLogGPSOperationCompleted
            End If
            ' Uses the same nine-element array as LogGPS, so both paths must be updated together
            ' if a parameter is added or reordered.
            Me.InvokeAsync("LogGPS", New Object() {Token, VehicleID, UserID, DateTime, Latitude, longitude, Altitude, speed, Mode}, Me.LogGPSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for LogGPS. It raises LogGPSCompleted only when someone has
        ''' subscribed.
        ''' </summary>
        Private Sub OnLogGPSOperationCompleted(ByVal arg As Object)
            If (Not (Me.LogGPSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome in LogGPSCompletedEventArgs, with Me as the sender.
                RaiseEvent LogGPSCompleted(Me, New LogGPSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/GetTimeclockUsers", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTimeclockUsers(ByVal Token As String) As System.Data.DataSet
            ' Only the Token is sent. The serializer rebuilds the reply as a DataSet, including
            ' whatever tables and schema the response contains.
            Dim results() As Object = Me.Invoke("GetTimeclockUsers", New Object() {Token})
            ' Casts the first result to DataSet. A missing reply yields Nothing, not an empty
            ' DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTimeclockUsersAsync(ByVal Token As String)
            ' Supplies Nothing for userState to reuse the two-parameter overload.
            Me.GetTimeclockUsersAsync(Token, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTimeclockUsersAsync(ByVal Token As String, ByVal userState As Object)
            ' Lazily creates and caches the GetTimeclockUsers callback.
            If (Me.GetTimeclockUsersOperationCompleted Is Nothing) Then
                Me.GetTimeclockUsersOperationCompleted = AddressOf Me.OnGetTimeclockUsersOperationCompleted
            End If
            ' Starts the request without blocking. The DataSet arrives later through
            ' GetTimeclockUsersCompletedEventArgs.
            Me.InvokeAsync("GetTimeclockUsers", New Object() {Token}, Me.GetTimeclockUsersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for GetTimeclockUsers.
        ''' </summary>
        Private Sub OnGetTimeclockUsersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTimeclockUsersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw Results on; extracting the DataSet is left to
                ' GetTimeclockUsersCompletedEventArgs.
                RaiseEvent GetTimeclockUsersCompleted(Me, New GetTimeclockUsersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/CreateUsers", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateUsers(ByVal Token As String, ByVal UserID As String, ByVal UserName As String, ByVal PIN As String, ByVal Role As String, ByVal FOBBarcode As String, ByVal ShiftName As String) As Boolean
            ' Seven string arguments are mapped by position onto the parameter list, so any
            ' reordering here silently shifts values between elements such as PIN and Role.
            Dim results() As Object = Me.Invoke("CreateUsers", New Object() {Token, UserID, UserName, PIN, Role, FOBBarcode, ShiftName})
            ' A Nothing first result converts to False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateUsersAsync(ByVal Token As String, ByVal UserID As String, ByVal UserName As String, ByVal PIN As String, ByVal Role As String, ByVal FOBBarcode As String, ByVal ShiftName As String)
            ' Forwards the seven values with Nothing as userState.
            Me.CreateUsersAsync(Token, UserID, UserName, PIN, Role, FOBBarcode, ShiftName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateUsersAsync(ByVal Token As String, ByVal UserID As String, ByVal UserName As String, ByVal PIN As String, ByVal Role As String, ByVal FOBBarcode As String, ByVal ShiftName As String, ByVal userState As Object)
            ' Caches the CreateUsers completion delegate on first use.
            If (Me.CreateUsersOperationCompleted Is Nothing) Then
                Me.CreateUsersOperationCompleted = AddressOf Me.OnCreateUsersOperationCompleted
            End If
            ' Mirrors the blocking CreateUsers argument array so that both paths send the same
            ' request.
            Me.InvokeAsync("CreateUsers", New Object() {Token, UserID, UserName, PIN, Role, FOBBarcode, ShiftName}, Me.CreateUsersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for CreateUsers. It does no work without subscribers.
        ''' </summary>
        Private Sub OnCreateUsersOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateUsersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is forwarded rather than thrown, so handlers must check it before reading
                ' the Boolean result.
                RaiseEvent CreateUsersCompleted(Me, New CreateUsersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/PunchIn", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PunchIn(ByVal Token As String, ByVal UserID As String, ByVal ActionDateTime As String, ByVal PunchinSource As String, ByVal LaborCode As String) As Boolean
            ' ActionDateTime is passed as text, so its date format is set by the caller and not
            ' checked here. The five values keep the order of the parameter list.
            Dim results() As Object = Me.Invoke("PunchIn", New Object() {Token, UserID, ActionDateTime, PunchinSource, LaborCode})
            ' The reply is converted to Boolean, and a Nothing result becomes False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PunchInAsync(ByVal Token As String, ByVal UserID As String, ByVal ActionDateTime As String, ByVal PunchinSource As String, ByVal LaborCode As String)
            ' Supplies Nothing for userState.
            Me.PunchInAsync(Token, UserID, ActionDateTime, PunchinSource, LaborCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PunchInAsync(ByVal Token As String, ByVal UserID As String, ByVal ActionDateTime As String, ByVal PunchinSource As String, ByVal LaborCode As String, ByVal userState As Object)
            ' Creates the PunchIn callback once per proxy instance.
            If (Me.PunchInOperationCompleted Is Nothing) Then
                Me.PunchInOperationCompleted = AddressOf Me.OnPunchInOperationCompleted
            End If
            ' Starts the punch-in without blocking, using the same five arguments as PunchIn.
            Me.InvokeAsync("PunchIn", New Object() {Token, UserID, ActionDateTime, PunchinSource, LaborCode}, Me.PunchInOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for PunchIn, posted to the context captured when the call started.
        ''' </summary>
        Private Sub OnPunchInOperationCompleted(ByVal arg As Object)
            If (Not (Me.PunchInCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds PunchInCompletedEventArgs and raises the event with Me as the sender.
                RaiseEvent PunchInCompleted(Me, New PunchInCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/PunchIn2", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PunchIn2(ByVal Token As String, ByVal UserID As String, ByVal ActionDateTime As String, ByVal PunchinSource As String, ByVal LaborCode As String, ByVal Late As String, ByVal NeedsApproval As String, ByVal ShiftStart As String, ByVal ShiftEnd As String) As Long
            ' Sends the same first five values as PunchIn, followed by Late, NeedsApproval,
            ' ShiftStart and ShiftEnd, all as strings. Unlike PunchIn, the reply is a Long.
            Dim results() As Object = Me.Invoke("PunchIn2", New Object() {Token, UserID, ActionDateTime, PunchinSource, LaborCode, Late, NeedsApproval, ShiftStart, ShiftEnd})
            ' Converting a Nothing result to Long gives 0.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PunchIn2Async(ByVal Token As String, ByVal UserID As String, ByVal ActionDateTime As String, ByVal PunchinSource As String, ByVal LaborCode As String, ByVal Late As String, ByVal NeedsApproval As String, ByVal ShiftStart As String, ByVal ShiftEnd As String)
            ' Forwards all nine values with Nothing as userState.
            Me.PunchIn2Async(Token, UserID, ActionDateTime, PunchinSource, LaborCode, Late, NeedsApproval, ShiftStart, ShiftEnd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PunchIn2Async(ByVal Token As String, ByVal UserID As String, ByVal ActionDateTime As String, ByVal PunchinSource As String, ByVal LaborCode As String, ByVal Late As String, ByVal NeedsApproval As String, ByVal ShiftStart As String, ByVal ShiftEnd As String, ByVal userState As Object)
            ' Lazily caches the PunchIn2 completion delegate.
            If (Me.PunchIn2OperationCompleted Is Nothing) Then
                Me.PunchIn2OperationCompleted = AddressOf Me.OnPunchIn2OperationCompleted
            End If
            ' The nine-element array must stay aligned with the one in PunchIn2.
            Me.InvokeAsync("PunchIn2", New Object() {Token, UserID, ActionDateTime, PunchinSource, LaborCode, Late, NeedsApproval, ShiftStart, ShiftEnd}, Me.PunchIn2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for PunchIn2.
        ''' </summary>
        Private Sub OnPunchIn2OperationCompleted(ByVal arg As Object)
            If (Not (Me.PunchIn2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Long result stays in Results for PunchIn2CompletedEventArgs to read.
                RaiseEvent PunchIn2Completed(Me, New PunchIn2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zendelor-tech.com/webservices/PunchOut", RequestNamespace:="http://www.zendelor-tech.com/webservices/", ResponseNamespace:="http://www.zendelor-tech.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PunchOut(ByVal Token As String, ByVal UserID As String, ByVal ActionDateTime As String, ByVal PunchinSource As String) As Boolean
            ' PunchOut takes the same first four values as PunchIn but no LaborCode. The Boolean
            ' reply is the first result.
            Dim results() As Object = Me.Invoke("PunchOut", New Object() {Token, UserID, ActionDateTime, PunchinSource})
            ' A Nothing result converts to False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PunchOutAsync(ByVal Token As String, ByVal UserID As String, ByVal ActionDateTime As String, ByVal PunchinSource As String)
            ' Supplies Nothing for userState to reuse the five-parameter overload.
            Me.PunchOutAsync(Token, UserID, ActionDateTime, PunchinSource, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PunchOutAsync(ByVal Token As String, ByVal UserID As String, ByVal ActionDateTime As String, ByVal PunchinSource As String, ByVal userState As Object)
            ' Creates the PunchOut callback on first use and reuses it afterwards.
            If (Me.PunchOutOperationCompleted Is Nothing) Then
                Me.PunchOutOperationCompleted = AddressOf Me.OnPunchOutOperationCompleted
            End If
            ' Sends the same four arguments as PunchOut without blocking.
            Me.InvokeAsync("PunchOut", New Object() {Token, UserID, ActionDateTime, PunchinSource}, Me.PunchOutOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for PunchOut. It does nothing when the event has no handlers.
        ''' </summary>
        Private Sub OnPunchOutOperationCompleted(ByVal arg As Object)
            If (Not (Me.PunchOutCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the raw completion data into PunchOutCompletedEventArgs and raises
                ' PunchOutCompleted with Me as the sender.
                RaiseEvent PunchOutCompleted(Me, New PunchOutCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
