' Exposes a set of remote SOAP operations as methods of a client that inherits
' SoapHttpClientProtocol: e-mailing receipts and messages, fetching a data dictionary, looking up
' costs and prices, and posting general-ledger entries. Each operation has a blocking function
' that packs its arguments into an object array, calls Invoke with the operation's name and casts
' element 0 of the reply to the declared return type. Each also has two Async overloads. The
' shorter one forwards Nothing as user state; the longer one creates a callback delegate on first
' use, keeps it in a per-operation field and hands it to InvokeAsync. When the call finishes, that
' callback unwraps InvokeCompletedEventArgs and raises the operation's Completed event with a
' typed argument object, but only when a handler is attached.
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
        ''' Runs when an asynchronous EMailQuote1 call finishes and receives the state object that
        ''' InvokeAsync passes to its callback. EMailQuote1CompletedEvent is the hidden backing
        ''' delegate Visual Basic creates for the EMailQuote1Completed event. It is Nothing while no
        ''' handler is attached, so the check skips the cast and the allocation when nobody is
        ''' listening.
        ''' </summary>
        Private Sub OnEMailQuote1OperationCompleted(ByVal arg As Object)
            If (Not (Me.EMailQuote1CompletedEvent) Is Nothing) Then
                ' The parameter is typed Object to fit the SendOrPostCallback signature. The
                ' framework supplies an InvokeCompletedEventArgs here, so the direct CType
                ' succeeds; any other object would throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards all four completion values unchanged: the raw reply array, the
                ' exception if the call failed, the cancellation flag, and the caller's user
                ' state. A handler can therefore match the completion to the call that started it
                ' and inspect Error and Cancelled alongside the result.
                RaiseEvent EMailQuote1Completed(Me, New EMailQuote1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action URI identifies the operation in the request header, and both namespaces
        ''' qualify the wrapper elements. Literal use with Wrapped style serializes the arguments as
        ''' child elements of a single element named after the operation, following the parameter
        ''' list below. Renaming or reordering the parameters therefore changes the XML the service
        ''' receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dbservices.example/webservices/EMailReceipt", RequestNamespace:="http://www.dbservices.example/webservices/", ResponseNamespace:="http://www.dbservices.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EMailReceipt(ByVal Token As String, ByVal InvoiceNbr As Long, ByVal EMailAddress As String) As Boolean
            ' Invoke looks up this method's SOAP metadata by the string name, so the string must
            ' match the function name exactly, and the array must follow the parameter order. The
            ' call blocks until the reply arrives. On failure it throws instead of returning, for
            ' example a SoapException for a server fault or a WebException for a transport error.
            Dim results() As Object = Me.Invoke("EMailReceipt", New Object() {Token, InvoiceNbr, EMailAddress})
            ' Element 0 of the results array holds the return value, and any out values would
            ' follow it. Here the service's Boolean answer is unboxed, so a true reply returns
            ' True.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as user state, which gives completion handlers no token to tell apart
        ''' several EMailReceipt calls started through this overload.
        ''' </summary>
        Public Overloads Sub EMailReceiptAsync(ByVal Token As String, ByVal InvoiceNbr As Long, ByVal EMailAddress As String)
            Me.EMailReceiptAsync(Token, InvoiceNbr, EMailAddress, Nothing)
        End Sub
        
        Public Overloads Sub EMailReceiptAsync(ByVal Token As String, ByVal InvoiceNbr As Long, ByVal EMailAddress As String, ByVal userState As Object)
            ' The callback delegate is created only on the first asynchronous EMailReceipt call
            ' and stored in a field, so every later call reuses the same delegate instead of
            ' allocating a new one.
            If (Me.EMailReceiptOperationCompleted Is Nothing) Then
                Me.EMailReceiptOperationCompleted = AddressOf Me.OnEMailReceiptOperationCompleted
            End If
            ' Returns at once while the request runs in the background. The stored callback fires
            ' on completion, whether the call succeeded, failed or was cancelled, and userState
            ' comes back in the completion arguments.
            Me.InvokeAsync("EMailReceipt", New Object() {Token, InvoiceNbr, EMailAddress}, Me.EMailReceiptOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for EMailReceipt. It does nothing unless EMailReceiptCompleted has a
        ''' subscriber, because the backing field EMailReceiptCompletedEvent stays Nothing until a
        ''' handler is added.
        ''' </summary>
        Private Sub OnEMailReceiptOperationCompleted(ByVal arg As Object)
            If (Not (Me.EMailReceiptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the untyped completion data in EMailReceiptCompletedEventArgs, so
                ' subscribers get an argument type specific to this operation rather than the
                ' general InvokeCompletedEventArgs.
                RaiseEvent EMailReceiptCompleted(Me, New EMailReceiptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has its own SOAP action, distinct from EMailReceipt, so the service treats this as a
        ''' separate operation even though it shares the first three parameters and adds UserID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dbservices.example/webservices/EMailReceiptV2", RequestNamespace:="http://www.dbservices.example/webservices/", ResponseNamespace:="http://www.dbservices.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EMailReceiptV2(ByVal Token As String, ByVal InvoiceNbr As Long, ByVal EMailAddress As String, ByVal UserID As String) As String
            ' Sends four values in order: Token, InvoiceNbr, EMailAddress and UserID. InvoiceNbr
            ' is a Long, so it travels as a 64-bit integer element.
            Dim results() As Object = Me.Invoke("EMailReceiptV2", New Object() {Token, InvoiceNbr, EMailAddress, UserID})
            ' Unlike EMailReceipt, the reply is cast to String rather than Boolean, so callers
            ' receive the service's text answer instead of a flag.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the five-argument overload with Nothing as user state.
        ''' </summary>
        Public Overloads Sub EMailReceiptV2Async(ByVal Token As String, ByVal InvoiceNbr As Long, ByVal EMailAddress As String, ByVal UserID As String)
            Me.EMailReceiptV2Async(Token, InvoiceNbr, EMailAddress, UserID, Nothing)
        End Sub
        
        Public Overloads Sub EMailReceiptV2Async(ByVal Token As String, ByVal InvoiceNbr As Long, ByVal EMailAddress As String, ByVal UserID As String, ByVal userState As Object)
            ' Same lazy setup as the other operations, using a field dedicated to EMailReceiptV2
            ' so its completions never reach another operation's handler.
            If (Me.EMailReceiptV2OperationCompleted Is Nothing) Then
                Me.EMailReceiptV2OperationCompleted = AddressOf Me.OnEMailReceiptV2OperationCompleted
            End If
            ' The argument array must list exactly the same values, in the same order, as the
            ' synchronous EMailReceiptV2 call, because InvokeAsync serializes them using that
            ' method's metadata, found by the name string.
            Me.InvokeAsync("EMailReceiptV2", New Object() {Token, InvoiceNbr, EMailAddress, UserID}, Me.EMailReceiptV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once per finished EMailReceiptV2 request. Completions with no attached handler
        ''' are dropped silently, including any error they carry.
        ''' </summary>
        Private Sub OnEMailReceiptV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.EMailReceiptV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises EMailReceiptV2Completed with sender Me and a typed argument built from
                ' the reply array, the error, the cancellation flag and the user state.
                RaiseEvent EMailReceiptV2Completed(Me, New EMailReceiptV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A separate SOAP action with the same four parameters as EMailReceiptV2. Only the
        ''' operation name and action URI tell the service which of the two is meant.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dbservices.example/webservices/EMailRMAReceipt", RequestNamespace:="http://www.dbservices.example/webservices/", ResponseNamespace:="http://www.dbservices.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EMailRMAReceipt(ByVal Token As String, ByVal InvoiceNbr As Long, ByVal EMailAddress As String, ByVal UserID As String) As String
            ' Packs Token, InvoiceNbr, EMailAddress and UserID in declaration order. Changing this
            ' order would bind the values to the wrong XML elements.
            Dim results() As Object = Me.Invoke("EMailRMAReceipt", New Object() {Token, InvoiceNbr, EMailAddress, UserID})
            ' The string reply in element 0 is returned to the caller as is.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the overload that takes a user state, passing Nothing.
        ''' </summary>
        Public Overloads Sub EMailRMAReceiptAsync(ByVal Token As String, ByVal InvoiceNbr As Long, ByVal EMailAddress As String, ByVal UserID As String)
            Me.EMailRMAReceiptAsync(Token, InvoiceNbr, EMailAddress, UserID, Nothing)
        End Sub
        
        Public Overloads Sub EMailRMAReceiptAsync(ByVal Token As String, ByVal InvoiceNbr As Long, ByVal EMailAddress As String, ByVal UserID As String, ByVal userState As Object)
            ' Creates OnEMailRMAReceiptOperationCompleted's delegate only once and keeps it for
            ' every later asynchronous EMailRMAReceipt call on this instance.
            If (Me.EMailRMAReceiptOperationCompleted Is Nothing) Then
                Me.EMailRMAReceiptOperationCompleted = AddressOf Me.OnEMailRMAReceiptOperationCompleted
            End If
            ' Starts the request without blocking. Completion arrives through the stored delegate
            ' along with the caller's userState.
            Me.InvokeAsync("EMailRMAReceipt", New Object() {Token, InvoiceNbr, EMailAddress, UserID}, Me.EMailRMAReceiptOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the framework's completion data into an EMailRMAReceiptCompleted event, but
        ''' only when a handler is subscribed.
        ''' </summary>
        Private Sub OnEMailRMAReceiptOperationCompleted(ByVal arg As Object)
            If (Not (Me.EMailRMAReceiptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four forwarded values let a handler pair this completion with its request
                ' via UserState and see a failure through Error.
                RaiseEvent EMailRMAReceiptCompleted(Me, New EMailRMAReceiptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes five strings. Attachment travels as an ordinary string element, unlike
        ''' SendEMailWithPDF, which sends raw bytes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dbservices.example/webservices/SendEMailTest", RequestNamespace:="http://www.dbservices.example/webservices/", ResponseNamespace:="http://www.dbservices.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEMailTest(ByVal Token As String, ByVal Subject As String, ByVal Body As String, ByVal SendTo As String, ByVal Attachment As String) As String
            ' Sends the five values in order: Token, Subject, Body, SendTo, Attachment. Because
            ' the style is Wrapped, each becomes a child element named after its parameter.
            Dim results() As Object = Me.Invoke("SendEMailTest", New Object() {Token, Subject, Body, SendTo, Attachment})
            ' The reply is a String, whereas SendEMail, which takes the same five parameters,
            ' returns a Boolean.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as user state.
        ''' </summary>
        Public Overloads Sub SendEMailTestAsync(ByVal Token As String, ByVal Subject As String, ByVal Body As String, ByVal SendTo As String, ByVal Attachment As String)
            Me.SendEMailTestAsync(Token, Subject, Body, SendTo, Attachment, Nothing)
        End Sub
        
        Public Overloads Sub SendEMailTestAsync(ByVal Token As String, ByVal Subject As String, ByVal Body As String, ByVal SendTo As String, ByVal Attachment As String, ByVal userState As Object)
            ' Lazily stores the completion delegate for SendEMailTest so repeated asynchronous
            ' calls share one delegate instance.
            If (Me.SendEMailTestOperationCompleted Is Nothing) Then
                Me.SendEMailTestOperationCompleted = AddressOf Me.OnSendEMailTestOperationCompleted
            End If
            ' The array repeats the synchronous call's order exactly, since serialization uses
            ' SendEMailTest's metadata looked up by this name.
            Me.InvokeAsync("SendEMailTest", New Object() {Token, Subject, Body, SendTo, Attachment}, Me.SendEMailTestOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for SendEMailTest. The null check on the hidden event field avoids
        ''' building event arguments nobody will read.
        ''' </summary>
        Private Sub OnSendEMailTestOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEMailTestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the raw results array to SendEMailTestCompletedEventArgs along with the
                ' error, the cancellation flag and the user state.
                RaiseEvent SendEMailTestCompleted(Me, New SendEMailTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as SendEMailTest but a different SOAP action and a Boolean reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dbservices.example/webservices/SendEMail", RequestNamespace:="http://www.dbservices.example/webservices/", ResponseNamespace:="http://www.dbservices.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEMail(ByVal Token As String, ByVal Subject As String, ByVal Body As String, ByVal SendTo As String, ByVal Attachment As String) As Boolean
            ' Blocks until the service answers. A SOAP fault surfaces as an exception rather than
            ' as a False return.
            Dim results() As Object = Me.Invoke("SendEMail", New Object() {Token, Subject, Body, SendTo, Attachment})
            ' Unboxes the service's Boolean from element 0.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as user state to the full overload.
        ''' </summary>
        Public Overloads Sub SendEMailAsync(ByVal Token As String, ByVal Subject As String, ByVal Body As String, ByVal SendTo As String, ByVal Attachment As String)
            Me.SendEMailAsync(Token, Subject, Body, SendTo, Attachment, Nothing)
        End Sub
        
        Public Overloads Sub SendEMailAsync(ByVal Token As String, ByVal Subject As String, ByVal Body As String, ByVal SendTo As String, ByVal Attachment As String, ByVal userState As Object)
            ' Sets up the SendEMail completion delegate on first use and reuses it afterwards.
            If (Me.SendEMailOperationCompleted Is Nothing) Then
                Me.SendEMailOperationCompleted = AddressOf Me.OnSendEMailOperationCompleted
            End If
            ' Queues the SendEMail request in the background and returns immediately.
            Me.InvokeAsync("SendEMail", New Object() {Token, Subject, Body, SendTo, Attachment}, Me.SendEMailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SendEMailCompleted for a finished asynchronous call, provided a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnSendEMailOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEMailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the completion values unchanged inside SendEMailCompletedEventArgs.
                RaiseEvent SendEMailCompleted(Me, New SendEMailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Inserts SendFrom as the second parameter, ahead of Subject, so positions differ from
        ''' SendEMail. The array below must reflect that shift.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dbservices.example/webservices/SendEMail2", RequestNamespace:="http://www.dbservices.example/webservices/", ResponseNamespace:="http://www.dbservices.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEMail2(ByVal Token As String, ByVal SendFrom As String, ByVal Subject As String, ByVal Body As String, ByVal SendTo As String, ByVal Attachment As String) As Boolean
            ' Six values in order: Token at index 0, SendFrom 1, Subject 2, Body 3, SendTo 4,
            ' Attachment 5.
            Dim results() As Object = Me.Invoke("SendEMail2", New Object() {Token, SendFrom, Subject, Body, SendTo, Attachment})
            ' Returns the Boolean from element 0 of the reply.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as user state.
        ''' </summary>
        Public Overloads Sub SendEMail2Async(ByVal Token As String, ByVal SendFrom As String, ByVal Subject As String, ByVal Body As String, ByVal SendTo As String, ByVal Attachment As String)
            Me.SendEMail2Async(Token, SendFrom, Subject, Body, SendTo, Attachment, Nothing)
        End Sub
        
        Public Overloads Sub SendEMail2Async(ByVal Token As String, ByVal SendFrom As String, ByVal Subject As String, ByVal Body As String, ByVal SendTo As String, ByVal Attachment As String, ByVal userState As Object)
            ' Creates the SendEMail2 completion delegate once and keeps it in its own field.
            If (Me.SendEMail2OperationCompleted Is Nothing) Then
                Me.SendEMail2OperationCompleted = AddressOf Me.OnSendEMail2OperationCompleted
            End If
            ' Same six-value order as the synchronous SendEMail2. Putting SendFrom anywhere else
            ' would bind it to a different element.
            Me.InvokeAsync("SendEMail2", New Object() {Token, SendFrom, Subject, Body, SendTo, Attachment}, Me.SendEMail2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for SendEMail2. It skips all work when SendEMail2Completed has no
        ''' subscriber.
        ''' </summary>
        Private Sub OnSendEMail2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEMail2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SendEMail2Completed with a typed wrapper around the completion data.
                RaiseEvent SendEMail2Completed(Me, New SendEMail2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The XmlElement attribute on BinaryData makes the serializer write the byte array as
        ''' base64 text. Every three bytes become four characters, so a 300-byte array travels as
        ''' 400 characters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dbservices.example/webservices/SendEMailWithPDF", RequestNamespace:="http://www.dbservices.example/webservices/", ResponseNamespace:="http://www.dbservices.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEMailWithPDF(ByVal Token As String, ByVal Subject As String, ByVal Body As String, ByVal SendTo As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal BinaryData() As Byte) As Boolean
            ' Passes the byte array itself as the fifth element. The base64 encoding comes from
            ' the parameter attribute on this method, not from the array.
            Dim results() As Object = Me.Invoke("SendEMailWithPDF", New Object() {Token, Subject, Body, SendTo, BinaryData})
            ' Returns the Boolean reply from element 0.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The async overloads carry no base64 attribute of their own. InvokeAsync still encodes
        ''' BinaryData correctly because it serializes using the synchronous SendEMailWithPDF
        ''' metadata, looked up by name.
        ''' </summary>
        Public Overloads Sub SendEMailWithPDFAsync(ByVal Token As String, ByVal Subject As String, ByVal Body As String, ByVal SendTo As String, ByVal BinaryData() As Byte)
            Me.SendEMailWithPDFAsync(Token, Subject, Body, SendTo, BinaryData, Nothing)
        End Sub
        
        Public Overloads Sub SendEMailWithPDFAsync(ByVal Token As String, ByVal Subject As String, ByVal Body As String, ByVal SendTo As String, ByVal BinaryData() As Byte, ByVal userState As Object)
            ' Stores the SendEMailWithPDF completion delegate on first use and reuses it
            ' afterwards.
            If (Me.SendEMailWithPDFOperationCompleted Is Nothing) Then
                Me.SendEMailWithPDFOperationCompleted = AddressOf Me.OnSendEMailWithPDFOperationCompleted
            End If
            ' Starts the upload in the background. Large byte arrays grow by about a third once
            ' base64-encoded.
            Me.InvokeAsync("SendEMailWithPDF", New Object() {Token, Subject, Body, SendTo, BinaryData}, Me.SendEMailWithPDFOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SendEMailWithPDFCompleted when a handler is attached; otherwise the completion is
        ''' ignored.
        ''' </summary>
        Private Sub OnSendEMailWithPDFOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEMailWithPDFCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the reply array, error, cancellation flag and user state in
                ' SendEMailWithPDFCompletedEventArgs.
                RaiseEvent SendEMailWithPDFCompleted(Me, New SendEMailWithPDFCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only the token and returns a DataSet, which the XML serializer rebuilds from the
        ''' schema and rows in the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dbservices.example/webservices/GetDataDictionary", RequestNamespace:="http://www.dbservices.example/webservices/", ResponseNamespace:="http://www.dbservices.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDataDictionary(ByVal Token As String) As System.Data.DataSet
            ' A single-element argument array, since Token is the only parameter.
            Dim results() As Object = Me.Invoke("GetDataDictionary", New Object() {Token})
            ' Casts element 0 to DataSet. An element of any other type would throw
            ' InvalidCastException.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetDataDictionaryAsync(ByVal Token As String)
            Me.GetDataDictionaryAsync(Token, Nothing)
        End Sub
        
        Public Overloads Sub GetDataDictionaryAsync(ByVal Token As String, ByVal userState As Object)
            ' Lazily creates the GetDataDictionary completion delegate and keeps it for later
            ' calls.
            If (Me.GetDataDictionaryOperationCompleted Is Nothing) Then
                Me.GetDataDictionaryOperationCompleted = AddressOf Me.OnGetDataDictionaryOperationCompleted
            End If
            ' Runs the request in the background. The DataSet arrives later through the completion
            ' event rather than as a return value.
            Me.InvokeAsync("GetDataDictionary", New Object() {Token}, Me.GetDataDictionaryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for GetDataDictionary. It does nothing without a subscriber.
        ''' </summary>
        Private Sub OnGetDataDictionaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDataDictionaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetDataDictionaryCompleted with the raw reply array, so the DataSet is
                ' still in element 0 of Results.
                RaiseEvent GetDataDictionaryCompleted(Me, New GetDataDictionaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CompanyNbr is a Long and the reply is a Double, so the cost comes back as a
        ''' floating-point number, not a Decimal.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dbservices.example/webservices/GetCost", RequestNamespace:="http://www.dbservices.example/webservices/", ResponseNamespace:="http://www.dbservices.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCost(ByVal Token As String, ByVal CompanyNbr As Long, ByVal ItemNumber As String) As Double
            ' Three values in order: Token, CompanyNbr, ItemNumber.
            Dim results() As Object = Me.Invoke("GetCost", New Object() {Token, CompanyNbr, ItemNumber})
            ' Unboxes the Double from element 0. A reply of 12.5 returns 12.5.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetCostAsync(ByVal Token As String, ByVal CompanyNbr As Long, ByVal ItemNumber As String)
            Me.GetCostAsync(Token, CompanyNbr, ItemNumber, Nothing)
        End Sub
        
        Public Overloads Sub GetCostAsync(ByVal Token As String, ByVal CompanyNbr As Long, ByVal ItemNumber As String, ByVal userState As Object)
            ' Creates the GetCost completion delegate once and stores it in its own field.
            If (Me.GetCostOperationCompleted Is Nothing) Then
                Me.GetCostOperationCompleted = AddressOf Me.OnGetCostOperationCompleted
            End If
            ' Starts GetCost asynchronously with the same three-value order as the blocking call.
            Me.InvokeAsync("GetCost", New Object() {Token, CompanyNbr, ItemNumber}, Me.GetCostOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetCostCompleted for a finished call only when a handler is attached.
        ''' </summary>
        Private Sub OnGetCostOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCostCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards completion values in GetCostCompletedEventArgs.
                RaiseEvent GetCostCompleted(Me, New GetCostCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Eight parameters. DateIn is a String, so the service reads whatever text the caller puts
        ''' there, while QuantityIn and ProjectID travel as 64-bit integers.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dbservices.example/webservices/GetPrice", RequestNamespace:="http://www.dbservices.example/webservices/", ResponseNamespace:="http://www.dbservices.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPrice(ByVal Token As String, ByVal CompanyNbr As Long, ByVal ItemNumber As String, ByVal Customer As String, ByVal DateIn As String, ByVal QuantityIn As Long, ByVal ProjectID As Long, ByVal CouponCode As String) As Double
            ' Array positions: Token 0, CompanyNbr 1, ItemNumber 2, Customer 3, DateIn 4,
            ' QuantityIn 5, ProjectID 6, CouponCode 7.
            Dim results() As Object = Me.Invoke("GetPrice", New Object() {Token, CompanyNbr, ItemNumber, Customer, DateIn, QuantityIn, ProjectID, CouponCode})
            ' Returns the Double price from element 0.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Forwards all eight arguments plus Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetPriceAsync(ByVal Token As String, ByVal CompanyNbr As Long, ByVal ItemNumber As String, ByVal Customer As String, ByVal DateIn As String, ByVal QuantityIn As Long, ByVal ProjectID As Long, ByVal CouponCode As String)
            Me.GetPriceAsync(Token, CompanyNbr, ItemNumber, Customer, DateIn, QuantityIn, ProjectID, CouponCode, Nothing)
        End Sub
        
        Public Overloads Sub GetPriceAsync(ByVal Token As String, ByVal CompanyNbr As Long, ByVal ItemNumber As String, ByVal Customer As String, ByVal DateIn As String, ByVal QuantityIn As Long, ByVal ProjectID As Long, ByVal CouponCode As String, ByVal userState As Object)
            ' Sets up the GetPrice completion delegate on first use.
            If (Me.GetPriceOperationCompleted Is Nothing) Then
                Me.GetPriceOperationCompleted = AddressOf Me.OnGetPriceOperationCompleted
            End If
            ' Must keep the same eight-position order as the synchronous GetPrice.
            Me.InvokeAsync("GetPrice", New Object() {Token, CompanyNbr, ItemNumber, Customer, DateIn, QuantityIn, ProjectID, CouponCode}, Me.GetPriceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for GetPrice. It skips the work when GetPriceCompleted has no
        ''' subscriber.
        ''' </summary>
        Private Sub OnGetPriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetPriceCompleted with a typed wrapper around the completion data.
                RaiseEvent GetPriceCompleted(Me, New GetPriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Inserts PriceCurrency at the third position, right after CompanyNbr. Every later
        ''' argument shifts one slot compared with GetPrice, giving nine in all.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dbservices.example/webservices/GetPriceByCurrency", RequestNamespace:="http://www.dbservices.example/webservices/", ResponseNamespace:="http://www.dbservices.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPriceByCurrency(ByVal Token As String, ByVal CompanyNbr As Long, ByVal PriceCurrency As String, ByVal ItemNumber As String, ByVal Customer As String, ByVal DateIn As String, ByVal QuantityIn As Long, ByVal ProjectID As Long, ByVal CouponCode As String) As Double
            ' Positions: Token 0, CompanyNbr 1, PriceCurrency 2, ItemNumber 3, Customer 4, DateIn
            ' 5, QuantityIn 6, ProjectID 7, CouponCode 8.
            Dim results() As Object = Me.Invoke("GetPriceByCurrency", New Object() {Token, CompanyNbr, PriceCurrency, ItemNumber, Customer, DateIn, QuantityIn, ProjectID, CouponCode})
            ' Returns the Double from element 0.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetPriceByCurrencyAsync(ByVal Token As String, ByVal CompanyNbr As Long, ByVal PriceCurrency As String, ByVal ItemNumber As String, ByVal Customer As String, ByVal DateIn As String, ByVal QuantityIn As Long, ByVal ProjectID As Long, ByVal CouponCode As String)
            Me.GetPriceByCurrencyAsync(Token, CompanyNbr, PriceCurrency, ItemNumber, Customer, DateIn, QuantityIn, ProjectID, CouponCode, Nothing)
        End Sub
        
        Public Overloads Sub GetPriceByCurrencyAsync(ByVal Token As String, ByVal CompanyNbr As Long, ByVal PriceCurrency As String, ByVal ItemNumber As String, ByVal Customer As String, ByVal DateIn As String, ByVal QuantityIn As Long, ByVal ProjectID As Long, ByVal CouponCode As String, ByVal userState As Object)
            ' Creates the GetPriceByCurrency completion delegate once.
            If (Me.GetPriceByCurrencyOperationCompleted Is Nothing) Then
                Me.GetPriceByCurrencyOperationCompleted = AddressOf Me.OnGetPriceByCurrencyOperationCompleted
            End If
            ' Uses the same nine-value order as the blocking call, with PriceCurrency at index 2.
            Me.InvokeAsync("GetPriceByCurrency", New Object() {Token, CompanyNbr, PriceCurrency, ItemNumber, Customer, DateIn, QuantityIn, ProjectID, CouponCode}, Me.GetPriceByCurrencyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetPriceByCurrencyCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnGetPriceByCurrencyOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPriceByCurrencyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the reply array, error, cancellation flag and user state.
                RaiseEvent GetPriceByCurrencyCompleted(Me, New GetPriceByCurrencyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same eight parameters as GetPrice, but a different SOAP action and a String reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dbservices.example/webservices/GetPriceID", RequestNamespace:="http://www.dbservices.example/webservices/", ResponseNamespace:="http://www.dbservices.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPriceID(ByVal Token As String, ByVal CompanyNbr As Long, ByVal ItemNumber As String, ByVal Customer As String, ByVal DateIn As String, ByVal QuantityIn As Long, ByVal ProjectID As Long, ByVal CouponCode As String) As String
            ' Uses the same eight-position order as GetPrice.
            Dim results() As Object = Me.Invoke("GetPriceID", New Object() {Token, CompanyNbr, ItemNumber, Customer, DateIn, QuantityIn, ProjectID, CouponCode})
            ' Returns the String from element 0 instead of a number.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetPriceIDAsync(ByVal Token As String, ByVal CompanyNbr As Long, ByVal ItemNumber As String, ByVal Customer As String, ByVal DateIn As String, ByVal QuantityIn As Long, ByVal ProjectID As Long, ByVal CouponCode As String)
            Me.GetPriceIDAsync(Token, CompanyNbr, ItemNumber, Customer, DateIn, QuantityIn, ProjectID, CouponCode, Nothing)
        End Sub
        
        Public Overloads Sub GetPriceIDAsync(ByVal Token As String, ByVal CompanyNbr As Long, ByVal ItemNumber As String, ByVal Customer As String, ByVal DateIn As String, ByVal QuantityIn As Long, ByVal ProjectID As Long, ByVal CouponCode As String, ByVal userState As Object)
            ' Creates the GetPriceID completion delegate on first use.
            If (Me.GetPriceIDOperationCompleted Is Nothing) Then
                Me.GetPriceIDOperationCompleted = AddressOf Me.OnGetPriceIDOperationCompleted
            End If
            ' Starts GetPriceID in the background with the eight-value order.
            Me.InvokeAsync("GetPriceID", New Object() {Token, CompanyNbr, ItemNumber, Customer, DateIn, QuantityIn, ProjectID, CouponCode}, Me.GetPriceIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for GetPriceID. It does nothing without a subscriber.
        ''' </summary>
        Private Sub OnGetPriceIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPriceIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetPriceIDCompleted with the forwarded completion values.
                RaiseEvent GetPriceIDCompleted(Me, New GetPriceIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same eight parameters as GetPrice, but the reply is a String rather than a Double.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dbservices.example/webservices/GetPriceWithDiscount", RequestNamespace:="http://www.dbservices.example/webservices/", ResponseNamespace:="http://www.dbservices.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPriceWithDiscount(ByVal Token As String, ByVal CompanyNbr As Long, ByVal ItemNumber As String, ByVal Customer As String, ByVal DateIn As String, ByVal QuantityIn As Long, ByVal ProjectID As Long, ByVal CouponCode As String) As String
            ' Uses the same argument order as GetPrice, under its own operation name.
            Dim results() As Object = Me.Invoke("GetPriceWithDiscount", New Object() {Token, CompanyNbr, ItemNumber, Customer, DateIn, QuantityIn, ProjectID, CouponCode})
            ' Returns the String reply unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetPriceWithDiscountAsync(ByVal Token As String, ByVal CompanyNbr As Long, ByVal ItemNumber As String, ByVal Customer As String, ByVal DateIn As String, ByVal QuantityIn As Long, ByVal ProjectID As Long, ByVal CouponCode As String)
            Me.GetPriceWithDiscountAsync(Token, CompanyNbr, ItemNumber, Customer, DateIn, QuantityIn, ProjectID, CouponCode, Nothing)
        End Sub
        
        Public Overloads Sub GetPriceWithDiscountAsync(ByVal Token As String, ByVal CompanyNbr As Long, ByVal ItemNumber As String, ByVal Customer As String, ByVal DateIn As String, ByVal QuantityIn As Long, ByVal ProjectID As Long, ByVal CouponCode As String, ByVal userState As Object)
            ' Creates the GetPriceWithDiscount completion delegate once and reuses it.
            If (Me.GetPriceWithDiscountOperationCompleted Is Nothing) Then
                Me.GetPriceWithDiscountOperationCompleted = AddressOf Me.OnGetPriceWithDiscountOperationCompleted
            End If
            ' Starts the request asynchronously. The String result arrives through the completion
            ' event.
            Me.InvokeAsync("GetPriceWithDiscount", New Object() {Token, CompanyNbr, ItemNumber, Customer, DateIn, QuantityIn, ProjectID, CouponCode}, Me.GetPriceWithDiscountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetPriceWithDiscountCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetPriceWithDiscountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPriceWithDiscountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the completion data in a typed wrapper.
                RaiseEvent GetPriceWithDiscountCompleted(Me, New GetPriceWithDiscountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Nine parameters. Amount is a Double, TransDate a String, and the reply a Long.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dbservices.example/webservices/PostGL", RequestNamespace:="http://www.dbservices.example/webservices/", ResponseNamespace:="http://www.dbservices.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PostGL(ByVal Token As String, ByVal TransIDIn As Long, ByVal GLAccountIn As String, ByVal Amount As Double, ByVal TransDate As String, ByVal DocumentNumber As String, ByVal Description As String, ByVal TransLink As String, ByVal UserID As String) As Long
            ' Positions: Token 0, TransIDIn 1, GLAccountIn 2, Amount 3, TransDate 4,
            ' DocumentNumber 5, Description 6, TransLink 7, UserID 8.
            Dim results() As Object = Me.Invoke("PostGL", New Object() {Token, TransIDIn, GLAccountIn, Amount, TransDate, DocumentNumber, Description, TransLink, UserID})
            ' Unboxes the Long returned in element 0.
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as user state.
        ''' </summary>
        Public Overloads Sub PostGLAsync(ByVal Token As String, ByVal TransIDIn As Long, ByVal GLAccountIn As String, ByVal Amount As Double, ByVal TransDate As String, ByVal DocumentNumber As String, ByVal Description As String, ByVal TransLink As String, ByVal UserID As String)
            Me.PostGLAsync(Token, TransIDIn, GLAccountIn, Amount, TransDate, DocumentNumber, Description, TransLink, UserID, Nothing)
        End Sub
        
        Public Overloads Sub PostGLAsync(ByVal Token As String, ByVal TransIDIn As Long, ByVal GLAccountIn As String, ByVal Amount As Double, ByVal TransDate As String, ByVal DocumentNumber As String, ByVal Description As String, ByVal TransLink As String, ByVal UserID As String, ByVal userState As Object)
            ' Creates the PostGL completion delegate on first use and keeps it for later calls.
            If (Me.PostGLOperationCompleted Is Nothing) Then
                Me.PostGLOperationCompleted = AddressOf Me.OnPostGLOperationCompleted
            End If
            ' Starts PostGL in the background with the same nine-value order as the blocking call.
            Me.InvokeAsync("PostGL", New Object() {Token, TransIDIn, GLAccountIn, Amount, TransDate, DocumentNumber, Description, TransLink, UserID}, Me.PostGLOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for PostGL. If no handler is attached, the result and any error are
        ''' discarded.
        ''' </summary>
        Private Sub OnPostGLOperationCompleted(ByVal arg As Object)
            If (Not (Me.PostGLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises PostGLCompleted with the reply array, error, cancellation flag and user
                ' state.
                RaiseEvent PostGLCompleted(Me, New PostGLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
