' Calls a set of remote SOAP operations and returns each reply as a plain string. The operations
' cover certificate sync, invoice sync and lookup, payment verification, email resend, hash
' computation, publish, adjust or replace, cancel, rollback, certificate import and status query.
' Every operation has a blocking function that calls the inherited Invoke and returns element 0 of
' the result array. It also has two async overloads: the short one forwards with a Nothing user
' state, and the long one creates a callback delegate on first use and calls InvokeAsync. The
' completion handlers unwrap InvokeCompletedEventArgs and raise the matching Completed event only
' when a handler is attached.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace publish
    
    Partial Public Class PublishService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/syncCert", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function syncCert(ByVal Account As String, ByVal Pass As String, ByVal xmlCert As String) As String
            ' Invoke finds the method named by the string on this class and builds a wrapped body:
            ' a syncCert element with Account, Pass and xmlCert children, sent with the
            ' attribute's SOAPAction. It then blocks until the reply arrives. A SOAP Fault reply
            ' surfaces as a thrown SoapException, not as a return value, so the string must stay
            ' equal to the method name and the array must follow the parameter order.
            Dim results() As Object = Me.Invoke("syncCert", New Object() {Account, Pass, xmlCert})
            ' In the wrapped style the reply holds a single return value, so index 0 is the whole
            ' answer. CType on a value already typed String does no conversion and passes Nothing
            ' through when the deserialized value is Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub syncCertAsync(ByVal Account As String, ByVal Pass As String, ByVal xmlCert As String)
            ' Forwards with a Nothing user state, so callers using this overload cannot tell
            ' overlapping syncCert calls apart by UserState in the completed event.
            Me.syncCertAsync(Account, Pass, xmlCert, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub syncCertAsync(ByVal Account As String, ByVal Pass As String, ByVal xmlCert As String, ByVal userState As Object)
            ' The callback delegate is built on the first async call and kept in a field, so later
            ' calls reuse the same SendOrPostCallback instead of creating a new one each time.
            If (Me.syncCertOperationCompleted Is Nothing) Then
                Me.syncCertOperationCompleted = AddressOf Me.OnsyncCertOperationCompleted
            End If
            ' InvokeAsync returns at once and sends the same request syncCert would send. When the
            ' request ends or fails, it calls the stored callback with the results, error,
            ' cancellation flag and userState, posted through the synchronization context captured
            ' here. The same userState is what CancelAsync takes to cancel this call.
            Me.InvokeAsync("syncCert", New Object() {Account, Pass, xmlCert}, Me.syncCertOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an async syncCert request ends, whether it succeeded, failed or was cancelled,
        ''' and converts the base class's generic arguments into syncCertCompletedEventArgs.
        ''' </summary>
        Private Sub OnsyncCertOperationCompleted(ByVal arg As Object)
            ' syncCertCompletedEvent is the hidden delegate field Visual Basic creates for the
            ' syncCertCompleted event. When it is Nothing, no handler is attached, and the reply
            ' or any error is dropped without notice.
            If (Not (Me.syncCertCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so this explicit
                ' cast matches what the base class passes in.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error (Nothing on success, the exception on failure), Cancelled and the
                ' caller's userState pass through unchanged. Handlers should check Error and
                ' Cancelled before reading the reply.
                RaiseEvent syncCertCompleted(Me, New syncCertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/syncInvoicev2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function syncInvoicev2(ByVal username As String, ByVal password As String, ByVal comtaxCode As String, ByVal currentYear As String, ByVal lastSync As String) As String
            ' Same pattern as syncCert but with five string fields. currentYear and lastSync go on
            ' the wire exactly as the caller formats them; nothing here parses or checks them.
            Dim results() As Object = Me.Invoke("syncInvoicev2", New Object() {username, password, comtaxCode, currentYear, lastSync})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub syncInvoicev2Async(ByVal username As String, ByVal password As String, ByVal comtaxCode As String, ByVal currentYear As String, ByVal lastSync As String)
            ' Same forwarding as the other short overloads: all five values, then Nothing as the
            ' user state.
            Me.syncInvoicev2Async(username, password, comtaxCode, currentYear, lastSync, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub syncInvoicev2Async(ByVal username As String, ByVal password As String, ByVal comtaxCode As String, ByVal currentYear As String, ByVal lastSync As String, ByVal userState As Object)
            ' This field is separate from the syncInvoice one, so the two operations never share a
            ' completion callback even though their parameters overlap.
            If (Me.syncInvoicev2OperationCompleted Is Nothing) Then
                Me.syncInvoicev2OperationCompleted = AddressOf Me.OnsyncInvoicev2OperationCompleted
            End If
            ' The array must list the five values in the parameter order. Swapping currentYear and
            ' lastSync would still compile and send, but each value would travel under the other's
            ' element name.
            Me.InvokeAsync("syncInvoicev2", New Object() {username, password, comtaxCode, currentYear, lastSync}, Me.syncInvoicev2OperationCompleted, userState)
        End Sub
        
        Private Sub OnsyncInvoicev2OperationCompleted(ByVal arg As Object)
            ' As with syncCert, the reply is discarded if no syncInvoicev2Completed handler is
            ' attached when the request ends.
            If (Not (Me.syncInvoicev2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent syncInvoicev2Completed(Me, New syncInvoicev2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/syncInvoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function syncInvoice(ByVal username As String, ByVal password As String, ByVal comtaxCode As String, ByVal lastSync As String) As String
            ' Four-field variant without currentYear. It targets a separately named server
            ' operation, not syncInvoicev2 with a default year.
            Dim results() As Object = Me.Invoke("syncInvoice", New Object() {username, password, comtaxCode, lastSync})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub syncInvoiceAsync(ByVal username As String, ByVal password As String, ByVal comtaxCode As String, ByVal lastSync As String)
            ' Forwards the four values and Nothing. Adding a parameter means changing both
            ' overloads, both arrays and the blocking function together.
            Me.syncInvoiceAsync(username, password, comtaxCode, lastSync, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub syncInvoiceAsync(ByVal username As String, ByVal password As String, ByVal comtaxCode As String, ByVal lastSync As String, ByVal userState As Object)
            If (Me.syncInvoiceOperationCompleted Is Nothing) Then
                Me.syncInvoiceOperationCompleted = AddressOf Me.OnsyncInvoiceOperationCompleted
            End If
            ' The operation name string must be "syncInvoice", not the v2 name. Otherwise the
            ' request is built from syncInvoicev2's five-parameter signature and fails to match
            ' the four-element array.
            Me.InvokeAsync("syncInvoice", New Object() {username, password, comtaxCode, lastSync}, Me.syncInvoiceOperationCompleted, userState)
        End Sub
        
        Private Sub OnsyncInvoiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.syncInvoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the results in syncInvoiceCompletedEventArgs, a different type from the v2
                ' event args.
                RaiseEvent syncInvoiceCompleted(Me, New syncInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSingleInvoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSingleInvoice(ByVal username As String, ByVal password As String, ByVal comtaxcode As String, ByVal pattern As String, ByVal serial As String, ByVal notax As String, ByVal isReSync As Integer) As String
            ' isReSync is an Integer, boxed into the Object array and serialized as an int
            ' element, so the server gets a number. The other six arguments are strings and are
            ' sent as given.
            Dim results() As Object = Me.Invoke("GetSingleInvoice", New Object() {username, password, comtaxcode, pattern, serial, notax, isReSync})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSingleInvoiceAsync(ByVal username As String, ByVal password As String, ByVal comtaxcode As String, ByVal pattern As String, ByVal serial As String, ByVal notax As String, ByVal isReSync As Integer)
            ' Forwards all seven arguments plus Nothing. Keeping the order identical here and in
            ' the array below avoids values landing under the wrong element names.
            Me.GetSingleInvoiceAsync(username, password, comtaxcode, pattern, serial, notax, isReSync, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSingleInvoiceAsync(ByVal username As String, ByVal password As String, ByVal comtaxcode As String, ByVal pattern As String, ByVal serial As String, ByVal notax As String, ByVal isReSync As Integer, ByVal userState As Object)
            ' The delegate is made once per client instance. Later GetSingleInvoiceAsync calls
            ' reuse it and are told apart only by their userState.
            If (Me.GetSingleInvoiceOperationCompleted Is Nothing) Then
                Me.GetSingleInvoiceOperationCompleted = AddressOf Me.OnGetSingleInvoiceOperationCompleted
            End If
            ' The seven-element array here mirrors the one in GetSingleInvoice above. Both must
            ' change together if the parameter list changes.
            Me.InvokeAsync("GetSingleInvoice", New Object() {username, password, comtaxcode, pattern, serial, notax, isReSync}, Me.GetSingleInvoiceOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSingleInvoiceOperationCompleted(ByVal arg As Object)
            ' No handler means the completed single-invoice reply is lost. Attach
            ' GetSingleInvoiceCompleted before starting the call so it is in place when the
            ' callback runs.
            If (Not (Me.GetSingleInvoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSingleInvoiceCompleted(Me, New GetSingleInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PaymentForVerify", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PaymentForVerify(ByVal Account As String, ByVal Pass As String, ByVal Id As Integer, ByVal payment As Integer, ByVal note As String) As String
            ' Id and payment are Integers, so each is limited to -2147483648 through 2147483647.
            ' No fractional amount can be sent through this signature.
            Dim results() As Object = Me.Invoke("PaymentForVerify", New Object() {Account, Pass, Id, payment, note})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PaymentForVerifyAsync(ByVal Account As String, ByVal Pass As String, ByVal Id As Integer, ByVal payment As Integer, ByVal note As String)
            ' Forwards the five values and Nothing as userState.
            Me.PaymentForVerifyAsync(Account, Pass, Id, payment, note, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PaymentForVerifyAsync(ByVal Account As String, ByVal Pass As String, ByVal Id As Integer, ByVal payment As Integer, ByVal note As String, ByVal userState As Object)
            If (Me.PaymentForVerifyOperationCompleted Is Nothing) Then
                Me.PaymentForVerifyOperationCompleted = AddressOf Me.OnPaymentForVerifyOperationCompleted
            End If
            ' The two Integer values sit at positions 3 and 4 of the array, matching the parameter
            ' list. They are boxed and serialized as int elements.
            Me.InvokeAsync("PaymentForVerify", New Object() {Account, Pass, Id, payment, note}, Me.PaymentForVerifyOperationCompleted, userState)
        End Sub
        
        Private Sub OnPaymentForVerifyOperationCompleted(ByVal arg As Object)
            ' Without a PaymentForVerifyCompleted handler, an error from the async call is never
            ' seen by anyone.
            If (Not (Me.PaymentForVerifyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PaymentForVerifyCompleted(Me, New PaymentForVerifyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/sendEmailAgain", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sendEmailAgain(ByVal username As String, ByVal pattern As String, ByVal xmlInvData As String) As String
            ' The only operation here sent without a password: just username, pattern and
            ' xmlInvData. The XML goes as a string value, so the serializer escapes its markup
            ' inside the SOAP body instead of embedding it as elements.
            Dim results() As Object = Me.Invoke("sendEmailAgain", New Object() {username, pattern, xmlInvData})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub sendEmailAgainAsync(ByVal username As String, ByVal pattern As String, ByVal xmlInvData As String)
            Me.sendEmailAgainAsync(username, pattern, xmlInvData, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sendEmailAgainAsync(ByVal username As String, ByVal pattern As String, ByVal xmlInvData As String, ByVal userState As Object)
            If (Me.sendEmailAgainOperationCompleted Is Nothing) Then
                Me.sendEmailAgainOperationCompleted = AddressOf Me.OnsendEmailAgainOperationCompleted
            End If
            ' Same three-value array as the blocking call, in parameter order.
            Me.InvokeAsync("sendEmailAgain", New Object() {username, pattern, xmlInvData}, Me.sendEmailAgainOperationCompleted, userState)
        End Sub
        
        Private Sub OnsendEmailAgainOperationCompleted(ByVal arg As Object)
            ' Skips raising sendEmailAgainCompleted when nothing is subscribed.
            If (Not (Me.sendEmailAgainCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sendEmailAgainCompleted(Me, New sendEmailAgainCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getHashInvWithToken", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getHashInvWithToken(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal serialCert As String, ByVal type As Integer, ByVal invToken As String, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer) As String
            ' The widest call here: eleven arguments, with the Integers type and convert at
            ' positions 7 and 11. Account/ACpass and username/password are two separate credential
            ' pairs sent side by side, and a position mismatch would send one pair's values under
            ' the other's names.
            Dim results() As Object = Me.Invoke("getHashInvWithToken", New Object() {Account, ACpass, xmlInvData, username, password, serialCert, type, invToken, pattern, serial, convert})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getHashInvWithTokenAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal serialCert As String, ByVal type As Integer, ByVal invToken As String, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer)
            ' Forwards all eleven arguments in order and appends Nothing. Any change to the
            ' parameter list has to be repeated here.
            Me.getHashInvWithTokenAsync(Account, ACpass, xmlInvData, username, password, serialCert, type, invToken, pattern, serial, convert, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getHashInvWithTokenAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal serialCert As String, ByVal type As Integer, ByVal invToken As String, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer, ByVal userState As Object)
            If (Me.getHashInvWithTokenOperationCompleted Is Nothing) Then
                Me.getHashInvWithTokenOperationCompleted = AddressOf Me.OngetHashInvWithTokenOperationCompleted
            End If
            ' The eleven-element array is rebuilt for each call. The only shared state between
            ' calls is the callback field set just above.
            Me.InvokeAsync("getHashInvWithToken", New Object() {Account, ACpass, xmlInvData, username, password, serialCert, type, invToken, pattern, serial, convert}, Me.getHashInvWithTokenOperationCompleted, userState)
        End Sub
        
        Private Sub OngetHashInvWithTokenOperationCompleted(ByVal arg As Object)
            ' If no getHashInvWithTokenCompleted handler is attached, the hash reply from the
            ' async path is discarded.
            If (Not (Me.getHashInvWithTokenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args receive the full Results array. The string reply sits at its
                ' index 0, as in the blocking function.
                RaiseEvent getHashInvWithTokenCompleted(Me, New getHashInvWithTokenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/publishInvWithToken", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function publishInvWithToken(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal serial As String) As String
            ' Sends the two credential pairs, the invoice XML, pattern and serial, seven strings
            ' in all, and returns the server's reply text unchanged.
            Dim results() As Object = Me.Invoke("publishInvWithToken", New Object() {Account, ACpass, xmlInvData, username, password, pattern, serial})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub publishInvWithTokenAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal serial As String)
            ' Forwards the seven strings and Nothing.
            Me.publishInvWithTokenAsync(Account, ACpass, xmlInvData, username, password, pattern, serial, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub publishInvWithTokenAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal serial As String, ByVal userState As Object)
            If (Me.publishInvWithTokenOperationCompleted Is Nothing) Then
                Me.publishInvWithTokenOperationCompleted = AddressOf Me.OnpublishInvWithTokenOperationCompleted
            End If
            ' The async request carries exactly the same fields and order as publishInvWithToken.
            Me.InvokeAsync("publishInvWithToken", New Object() {Account, ACpass, xmlInvData, username, password, pattern, serial}, Me.publishInvWithTokenOperationCompleted, userState)
        End Sub
        
        Private Sub OnpublishInvWithTokenOperationCompleted(ByVal arg As Object)
            ' Raises publishInvWithTokenCompleted only while a handler is attached.
            If (Not (Me.publishInvWithTokenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent publishInvWithTokenCompleted(Me, New publishInvWithTokenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AdjustReplaceInvWithToken", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AdjustReplaceInvWithToken(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal type As Integer, ByVal pattern As String, ByVal serial As String) As String
            ' type is an Integer sent as-is at position 6. Which values the server accepts is not
            ' checked on this side.
            Dim results() As Object = Me.Invoke("AdjustReplaceInvWithToken", New Object() {Account, ACpass, xmlInvData, username, password, type, pattern, serial})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AdjustReplaceInvWithTokenAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal type As Integer, ByVal pattern As String, ByVal serial As String)
            ' Forwards the eight arguments and Nothing as userState.
            Me.AdjustReplaceInvWithTokenAsync(Account, ACpass, xmlInvData, username, password, type, pattern, serial, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AdjustReplaceInvWithTokenAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal type As Integer, ByVal pattern As String, ByVal serial As String, ByVal userState As Object)
            If (Me.AdjustReplaceInvWithTokenOperationCompleted Is Nothing) Then
                Me.AdjustReplaceInvWithTokenOperationCompleted = AddressOf Me.OnAdjustReplaceInvWithTokenOperationCompleted
            End If
            ' The eight-element array matches AdjustReplaceInvWithToken's parameter order, with
            ' type between password and pattern.
            Me.InvokeAsync("AdjustReplaceInvWithToken", New Object() {Account, ACpass, xmlInvData, username, password, type, pattern, serial}, Me.AdjustReplaceInvWithTokenOperationCompleted, userState)
        End Sub
        
        Private Sub OnAdjustReplaceInvWithTokenOperationCompleted(ByVal arg As Object)
            ' With no AdjustReplaceInvWithTokenCompleted subscriber, the result of the async
            ' adjust or replace is dropped.
            If (Not (Me.AdjustReplaceInvWithTokenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AdjustReplaceInvWithTokenCompleted(Me, New AdjustReplaceInvWithTokenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CancelInvoiceWithToken", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelInvoiceWithToken(ByVal Account As String, ByVal ACpass As String, ByVal xmlData As String, ByVal username As String, ByVal password As String, ByVal pattern As String) As String
            ' The XML argument here is named xmlData. The element name on the wire comes from this
            ' parameter name, so renaming it changes the request.
            Dim results() As Object = Me.Invoke("CancelInvoiceWithToken", New Object() {Account, ACpass, xmlData, username, password, pattern})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CancelInvoiceWithTokenAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlData As String, ByVal username As String, ByVal password As String, ByVal pattern As String)
            ' Forwards the six strings and Nothing.
            Me.CancelInvoiceWithTokenAsync(Account, ACpass, xmlData, username, password, pattern, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CancelInvoiceWithTokenAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlData As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal userState As Object)
            If (Me.CancelInvoiceWithTokenOperationCompleted Is Nothing) Then
                Me.CancelInvoiceWithTokenOperationCompleted = AddressOf Me.OnCancelInvoiceWithTokenOperationCompleted
            End If
            ' Same six values in the same order as the blocking call.
            Me.InvokeAsync("CancelInvoiceWithToken", New Object() {Account, ACpass, xmlData, username, password, pattern}, Me.CancelInvoiceWithTokenOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelInvoiceWithTokenOperationCompleted(ByVal arg As Object)
            ' Only raises CancelInvoiceWithTokenCompleted when a handler exists.
            If (Not (Me.CancelInvoiceWithTokenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelInvoiceWithTokenCompleted(Me, New CancelInvoiceWithTokenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/rolBackWithToken", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rolBackWithToken(ByVal Account As String, ByVal ACpass As String, ByVal id As String, ByVal username As String, ByVal password As String, ByVal pattern As String) As String
            ' id is a String here, unlike PaymentForVerify's Integer Id, so it is sent as text
            ' without any numeric check.
            Dim results() As Object = Me.Invoke("rolBackWithToken", New Object() {Account, ACpass, id, username, password, pattern})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rolBackWithTokenAsync(ByVal Account As String, ByVal ACpass As String, ByVal id As String, ByVal username As String, ByVal password As String, ByVal pattern As String)
            ' Forwards the six strings and Nothing.
            Me.rolBackWithTokenAsync(Account, ACpass, id, username, password, pattern, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rolBackWithTokenAsync(ByVal Account As String, ByVal ACpass As String, ByVal id As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal userState As Object)
            If (Me.rolBackWithTokenOperationCompleted Is Nothing) Then
                Me.rolBackWithTokenOperationCompleted = AddressOf Me.OnrolBackWithTokenOperationCompleted
            End If
            ' The array order puts id between ACpass and username, matching the parameters of
            ' rolBackWithToken.
            Me.InvokeAsync("rolBackWithToken", New Object() {Account, ACpass, id, username, password, pattern}, Me.rolBackWithTokenOperationCompleted, userState)
        End Sub
        
        Private Sub OnrolBackWithTokenOperationCompleted(ByVal arg As Object)
            ' No subscriber means the async rollback reply is discarded.
            If (Not (Me.rolBackWithTokenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent rolBackWithTokenCompleted(Me, New rolBackWithTokenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/importCertWithToken", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function importCertWithToken(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal certStr As String) As String
            ' certStr is sent as a plain string after the two credential pairs; nothing here
            ' encodes or validates it.
            Dim results() As Object = Me.Invoke("importCertWithToken", New Object() {Account, ACpass, username, password, certStr})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub importCertWithTokenAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal certStr As String)
            ' Forwards the five strings and Nothing.
            Me.importCertWithTokenAsync(Account, ACpass, username, password, certStr, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub importCertWithTokenAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal certStr As String, ByVal userState As Object)
            If (Me.importCertWithTokenOperationCompleted Is Nothing) Then
                Me.importCertWithTokenOperationCompleted = AddressOf Me.OnimportCertWithTokenOperationCompleted
            End If
            ' Same five values, same order, as importCertWithToken.
            Me.InvokeAsync("importCertWithToken", New Object() {Account, ACpass, username, password, certStr}, Me.importCertWithTokenOperationCompleted, userState)
        End Sub
        
        Private Sub OnimportCertWithTokenOperationCompleted(ByVal arg As Object)
            ' Raises importCertWithTokenCompleted only when a handler is attached.
            If (Not (Me.importCertWithTokenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent importCertWithTokenCompleted(Me, New importCertWithTokenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getStatusInv", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getStatusInv(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal xmlFkeyInv As String, ByVal pattern As String) As String
            ' xmlFkeyInv travels as escaped text like the other XML strings. The reply string is
            ' returned as received.
            Dim results() As Object = Me.Invoke("getStatusInv", New Object() {Account, ACpass, username, password, xmlFkeyInv, pattern})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getStatusInvAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal xmlFkeyInv As String, ByVal pattern As String)
            ' Forwards the six strings and Nothing as userState.
            Me.getStatusInvAsync(Account, ACpass, username, password, xmlFkeyInv, pattern, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getStatusInvAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal xmlFkeyInv As String, ByVal pattern As String, ByVal userState As Object)
            ' The callback is stored in getStatusInvOperationCompleted on the first async status
            ' query and reused afterward.
            If (Me.getStatusInvOperationCompleted Is Nothing) Then
                Me.getStatusInvOperationCompleted = AddressOf Me.OngetStatusInvOperationCompleted
            End If
            ' The async status result reaches the caller only through the callback held in
            ' getStatusInvOperationCompleted.
            Me.InvokeAsync("getStatusInv", New Object() {Account, ACpass, username, password, xmlFkeyInv, pattern}, Me.getStatusInvOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
