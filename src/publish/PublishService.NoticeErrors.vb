' Wraps the remote SOAP operations of the PublishService proxy as Visual Basic methods, each
' sending a string reply back to the caller. Every operation has a blocking method that packs its
' arguments into an object array, calls the inherited Invoke and casts the first result to String.
' It also has two Async overloads: the short one only forwards with a Nothing user state, and the
' long one creates a per-operation completion delegate on first use and hands it to InvokeAsync.
' That delegate runs an On...Completed handler, which rewraps the base class's completion data
' into an operation-specific event args object and raises the matching Completed event only when a
' handler is attached.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace publish
    
    Partial Public Class PublishService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendInvToCQTByFkeys", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendInvToCQTByFkeys(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal fkeys As String) As String
            ' Invoke finds this method's SOAP metadata by the name string, so the string must
            ' match the method's own name exactly. The array is matched to the declared parameters
            ' by position and count, and the wrapped document style writes each value as a child
            ' element named after its parameter. A server fault comes back as a thrown
            ' SoapException, and a transport failure as a WebException, not as a returned string.
            Dim results() As Object = Me.Invoke("SendInvToCQTByFkeys", New Object() {Account, ACpass, username, password, pattern, fkeys})
            ' results(0) is the single return value of the operation; when the reply carries no
            ' value it is Nothing, and CType passes Nothing through, so callers must handle
            ' Nothing as well as an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendInvToCQTByFkeysAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal fkeys As String)
            ' With a Nothing user state, the completion event cannot be matched to a particular
            ' call. Callers running several of these at once should use the overload that takes
            ' userState.
            Me.SendInvToCQTByFkeysAsync(Account, ACpass, username, password, pattern, fkeys, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendInvToCQTByFkeysAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal fkeys As String, ByVal userState As Object)
            ' The delegate is created once per proxy instance, on the first async call of this
            ' operation, and reused by every later call, so all completions share one handler.
            If (Me.SendInvToCQTByFkeysOperationCompleted Is Nothing) Then
                Me.SendInvToCQTByFkeysOperationCompleted = AddressOf Me.OnSendInvToCQTByFkeysOperationCompleted
            End If
            ' InvokeAsync returns at once. The reply reaches the delegate through the
            ' synchronization context captured at this call, so in a UI application the handler
            ' runs on the calling thread. userState comes back unchanged in the event args and can
            ' also be passed to CancelAsync.
            Me.InvokeAsync("SendInvToCQTByFkeys", New Object() {Account, ACpass, username, password, pattern, fkeys}, Me.SendInvToCQTByFkeysOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's InvokeCompletedEventArgs as a plain Object and turns it into
        ''' the typed args that subscribers to SendInvToCQTByFkeysCompleted see.
        ''' </summary>
        Private Sub OnSendInvToCQTByFkeysOperationCompleted(ByVal arg As Object)
            ' SendInvToCQTByFkeysCompletedEvent is the hidden backing field Visual Basic makes for
            ' the event. Not binds more loosely than Is, so this reads as Not (field Is Nothing).
            ' With no handler attached, the reply, including any Error, is dropped without notice.
            If (Not (Me.SendInvToCQTByFkeysCompletedEvent) Is Nothing) Then
                ' The cast depends on InvokeAsync handing this callback an
                ' InvokeCompletedEventArgs; any other argument type would throw
                ' InvalidCastException here, on the completion thread.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied together, so subscribers can
                ' check Error and Cancelled before using the result.
                RaiseEvent SendInvToCQTByFkeysCompleted(Me, New SendInvToCQTByFkeysCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendInvToCQTByInvTokens", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendInvToCQTByInvTokens(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal invTokens As String) As String
            ' Five values go out here. invTokens is one string, not a list, so several tokens must
            ' already be combined by the caller into that single value.
            Dim results() As Object = Me.Invoke("SendInvToCQTByInvTokens", New Object() {Account, ACpass, username, password, invTokens})
            ' Same single-result cast as the other blocking calls; a Nothing reply stays Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendInvToCQTByInvTokensAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal invTokens As String)
            ' Forwards with a Nothing user state, like the other short Async overloads.
            Me.SendInvToCQTByInvTokensAsync(Account, ACpass, username, password, invTokens, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendInvToCQTByInvTokensAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal invTokens As String, ByVal userState As Object)
            ' The delegate is created on first use, separately from the SendInvToCQTByFkeys
            ' delegate, so each operation's completions go only to its own event.
            If (Me.SendInvToCQTByInvTokensOperationCompleted Is Nothing) Then
                Me.SendInvToCQTByInvTokensOperationCompleted = AddressOf Me.OnSendInvToCQTByInvTokensOperationCompleted
            End If
            ' This array must list the same five values in the same order as the blocking
            ' SendInvToCQTByInvTokens; each method builds its own array, so both need the same
            ' edit when the signature changes.
            Me.InvokeAsync("SendInvToCQTByInvTokens", New Object() {Account, ACpass, username, password, invTokens}, Me.SendInvToCQTByInvTokensOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendInvToCQTByInvTokensOperationCompleted(ByVal arg As Object)
            ' As above, nothing is raised and the result is discarded when
            ' SendInvToCQTByInvTokensCompleted has no subscriber.
            If (Not (Me.SendInvToCQTByInvTokensCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args keep UserState, which is how a caller that started several token
                ' sends tells their replies apart.
                RaiseEvent SendInvToCQTByInvTokensCompleted(Me, New SendInvToCQTByInvTokensCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendInvNoticeErrors", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendInvNoticeErrors(ByVal Account As String, ByVal ACpass As String, ByVal xml As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal convert As Integer) As String
            ' The order differs from the two SendInvToCQT calls: xml comes third, before username
            ' and password, and convert is an Integer sent as a number. Swapping two array entries
            ' would put values under the wrong element names without any error on this side.
            Dim results() As Object = Me.Invoke("SendInvNoticeErrors", New Object() {Account, ACpass, xml, username, password, pattern, convert})
            ' The string reply is returned as is; nothing in this method inspects it for a
            ' service-level error.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendInvNoticeErrorsAsync(ByVal Account As String, ByVal ACpass As String, ByVal xml As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal convert As Integer)
            ' A Visual Basic caller passing Nothing for convert sends 0, because Integer
            ' parameters cannot hold Nothing.
            Me.SendInvNoticeErrorsAsync(Account, ACpass, xml, username, password, pattern, convert, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendInvNoticeErrorsAsync(ByVal Account As String, ByVal ACpass As String, ByVal xml As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal convert As Integer, ByVal userState As Object)
            ' The delegate is created only when this field is still Nothing, so repeated async
            ' calls do not allocate new delegates.
            If (Me.SendInvNoticeErrorsOperationCompleted Is Nothing) Then
                Me.SendInvNoticeErrorsOperationCompleted = AddressOf Me.OnSendInvNoticeErrorsOperationCompleted
            End If
            ' Seven values, in the same order as the blocking SendInvNoticeErrors.
            Me.InvokeAsync("SendInvNoticeErrors", New Object() {Account, ACpass, xml, username, password, pattern, convert}, Me.SendInvNoticeErrorsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendInvNoticeErrorsOperationCompleted(ByVal arg As Object)
            ' Completion is raised only when a handler is attached to
            ' SendInvNoticeErrorsCompleted.
            If (Not (Me.SendInvNoticeErrorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The rewrapped args carry the same Results array that the blocking call would
                ' index with results(0).
                RaiseEvent SendInvNoticeErrorsCompleted(Me, New SendInvNoticeErrorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetHashInvNoticeErrors", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHashInvNoticeErrors(ByVal Account As String, ByVal ACpass As String, ByVal xml As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal convert As Integer) As String
            ' GetHashInvNoticeErrors takes the same seven values in the same order as
            ' SendInvNoticeErrors. Only the operation name and SOAP action differ, so a call sent
            ' to the wrong one still serializes and only the server tells them apart.
            Dim results() As Object = Me.Invoke("GetHashInvNoticeErrors", New Object() {Account, ACpass, xml, username, password, pattern, convert})
            ' Returns the first result cast to String, as in SendInvNoticeErrors.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetHashInvNoticeErrorsAsync(ByVal Account As String, ByVal ACpass As String, ByVal xml As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal convert As Integer)
            ' The short overload fills in a Nothing user state.
            Me.GetHashInvNoticeErrorsAsync(Account, ACpass, xml, username, password, pattern, convert, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetHashInvNoticeErrorsAsync(ByVal Account As String, ByVal ACpass As String, ByVal xml As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal convert As Integer, ByVal userState As Object)
            ' This operation has its own lazily created delegate field, separate from
            ' SendInvNoticeErrors, even though the argument lists match.
            If (Me.GetHashInvNoticeErrorsOperationCompleted Is Nothing) Then
                Me.GetHashInvNoticeErrorsOperationCompleted = AddressOf Me.OnGetHashInvNoticeErrorsOperationCompleted
            End If
            ' The name string picks both the local metadata and the remote operation, so it must
            ' stay GetHashInvNoticeErrors and not the SendInvNoticeErrors name.
            Me.InvokeAsync("GetHashInvNoticeErrors", New Object() {Account, ACpass, xml, username, password, pattern, convert}, Me.GetHashInvNoticeErrorsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHashInvNoticeErrorsOperationCompleted(ByVal arg As Object)
            ' Without a GetHashInvNoticeErrorsCompleted subscriber the result is dropped.
            If (Not (Me.GetHashInvNoticeErrorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args expose the reply of this operation only; replies from
                ' SendInvNoticeErrors arrive on their own event.
                RaiseEvent GetHashInvNoticeErrorsCompleted(Me, New GetHashInvNoticeErrorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetHashInvNoticeErrorsWithSmartCA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHashInvNoticeErrorsWithSmartCA(ByVal Account As String, ByVal ACpass As String, ByVal xml As String, ByVal username As String, ByVal password As String, ByVal serial As String, ByVal pattern As String, ByVal convert As Integer) As String
            ' serial sits between password and pattern, making eight values. It is the only
            ' notice-error call in this class whose array carries serial, so the index of pattern
            ' and convert here is one higher than in GetHashInvNoticeErrors.
            Dim results() As Object = Me.Invoke("GetHashInvNoticeErrorsWithSmartCA", New Object() {Account, ACpass, xml, username, password, serial, pattern, convert})
            ' Single String result taken from results(0).
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetHashInvNoticeErrorsWithSmartCAAsync(ByVal Account As String, ByVal ACpass As String, ByVal xml As String, ByVal username As String, ByVal password As String, ByVal serial As String, ByVal pattern As String, ByVal convert As Integer)
            ' Forwards all eight values plus a Nothing user state.
            Me.GetHashInvNoticeErrorsWithSmartCAAsync(Account, ACpass, xml, username, password, serial, pattern, convert, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetHashInvNoticeErrorsWithSmartCAAsync(ByVal Account As String, ByVal ACpass As String, ByVal xml As String, ByVal username As String, ByVal password As String, ByVal serial As String, ByVal pattern As String, ByVal convert As Integer, ByVal userState As Object)
            ' The delegate is made once per proxy instance and reused for later
            ' GetHashInvNoticeErrorsWithSmartCA calls.
            If (Me.GetHashInvNoticeErrorsWithSmartCAOperationCompleted Is Nothing) Then
                Me.GetHashInvNoticeErrorsWithSmartCAOperationCompleted = AddressOf Me.OnGetHashInvNoticeErrorsWithSmartCAOperationCompleted
            End If
            ' Same eight-value order as the blocking call, with serial sixth.
            Me.InvokeAsync("GetHashInvNoticeErrorsWithSmartCA", New Object() {Account, ACpass, xml, username, password, serial, pattern, convert}, Me.GetHashInvNoticeErrorsWithSmartCAOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHashInvNoticeErrorsWithSmartCAOperationCompleted(ByVal arg As Object)
            ' The event's backing field is tested, not the delegate, so the call still completes
            ' even when no one is listening.
            If (Not (Me.GetHashInvNoticeErrorsWithSmartCACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is set when the remote call failed; in that case the Results it carries
                ' should not be read.
                RaiseEvent GetHashInvNoticeErrorsWithSmartCACompleted(Me, New GetHashInvNoticeErrorsWithSmartCACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendInvNoticeErrorsWithSmartCA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendInvNoticeErrorsWithSmartCA(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal xml As String) As String
            ' Unlike SendInvNoticeErrors, xml comes last here, after username and password, and no
            ' pattern or convert is sent.
            Dim results() As Object = Me.Invoke("SendInvNoticeErrorsWithSmartCA", New Object() {Account, ACpass, username, password, xml})
            ' The reply is returned without any check.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendInvNoticeErrorsWithSmartCAAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal xml As String)
            ' Short overload with a Nothing user state.
            Me.SendInvNoticeErrorsWithSmartCAAsync(Account, ACpass, username, password, xml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendInvNoticeErrorsWithSmartCAAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal xml As String, ByVal userState As Object)
            ' The delegate is created on the first async call of SendInvNoticeErrorsWithSmartCA.
            If (Me.SendInvNoticeErrorsWithSmartCAOperationCompleted Is Nothing) Then
                Me.SendInvNoticeErrorsWithSmartCAOperationCompleted = AddressOf Me.OnSendInvNoticeErrorsWithSmartCAOperationCompleted
            End If
            ' Five values, ending with xml, in step with the blocking method.
            Me.InvokeAsync("SendInvNoticeErrorsWithSmartCA", New Object() {Account, ACpass, username, password, xml}, Me.SendInvNoticeErrorsWithSmartCAOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendInvNoticeErrorsWithSmartCAOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event and a silently discarded reply.
            If (Not (Me.SendInvNoticeErrorsWithSmartCACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is true when the call was stopped through CancelAsync with its user
                ' state.
                RaiseEvent SendInvNoticeErrorsWithSmartCACompleted(Me, New SendInvNoticeErrorsWithSmartCACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendInvNoticeErrorsWidthToken", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendInvNoticeErrorsWidthToken(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal xml As String) As String
            ' This has the same five-value shape as SendInvNoticeErrorsWithSmartCA. The name, with
            ' its Width spelling, must stay as written, because it selects both this method's
            ' metadata for Invoke and the remote operation through the SOAP action.
            Dim results() As Object = Me.Invoke("SendInvNoticeErrorsWidthToken", New Object() {Account, ACpass, username, password, xml})
            ' First result cast to String; a Nothing reply stays Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendInvNoticeErrorsWidthTokenAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal xml As String)
            ' Forwards with a Nothing user state.
            Me.SendInvNoticeErrorsWidthTokenAsync(Account, ACpass, username, password, xml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendInvNoticeErrorsWidthTokenAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal xml As String, ByVal userState As Object)
            ' The delegate is created once and kept for every later SendInvNoticeErrorsWidthToken
            ' call.
            If (Me.SendInvNoticeErrorsWidthTokenOperationCompleted Is Nothing) Then
                Me.SendInvNoticeErrorsWidthTokenOperationCompleted = AddressOf Me.OnSendInvNoticeErrorsWidthTokenOperationCompleted
            End If
            ' The operation name here must match the blocking call's name exactly, spelling
            ' included.
            Me.InvokeAsync("SendInvNoticeErrorsWidthToken", New Object() {Account, ACpass, username, password, xml}, Me.SendInvNoticeErrorsWidthTokenOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendInvNoticeErrorsWidthTokenOperationCompleted(ByVal arg As Object)
            ' The event is raised only with a subscriber attached.
            If (Not (Me.SendInvNoticeErrorsWidthTokenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry this operation's reply along with Error, Cancelled and
                ' UserState.
                RaiseEvent SendInvNoticeErrorsWidthTokenCompleted(Me, New SendInvNoticeErrorsWidthTokenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HandleInvoiceErrors", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HandleInvoiceErrors(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal mtd As String) As String
            ' mtd is passed on as a string with no check here. HandleInvoiceErrors and
            ' ReceivedInvoiceErrors share this exact five-value list and differ only by operation
            ' name.
            Dim results() As Object = Me.Invoke("HandleInvoiceErrors", New Object() {Account, ACpass, username, password, mtd})
            ' Returns the service's reply string unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HandleInvoiceErrorsAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal mtd As String)
            ' The short overload fills in a Nothing user state.
            Me.HandleInvoiceErrorsAsync(Account, ACpass, username, password, mtd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HandleInvoiceErrorsAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal mtd As String, ByVal userState As Object)
            ' The delegate is created on first use and then reused.
            If (Me.HandleInvoiceErrorsOperationCompleted Is Nothing) Then
                Me.HandleInvoiceErrorsOperationCompleted = AddressOf Me.OnHandleInvoiceErrorsOperationCompleted
            End If
            ' Same five values, in order, as the blocking HandleInvoiceErrors.
            Me.InvokeAsync("HandleInvoiceErrors", New Object() {Account, ACpass, username, password, mtd}, Me.HandleInvoiceErrorsOperationCompleted, userState)
        End Sub
        
        Private Sub OnHandleInvoiceErrorsOperationCompleted(ByVal arg As Object)
            ' Without a HandleInvoiceErrorsCompleted handler the reply is discarded.
            If (Not (Me.HandleInvoiceErrorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args wrap the base completion data for this operation's subscribers.
                RaiseEvent HandleInvoiceErrorsCompleted(Me, New HandleInvoiceErrorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReceivedInvoiceErrors", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReceivedInvoiceErrors(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal mtd As String) As String
            ' Same argument list as HandleInvoiceErrors; only the operation name sent in the SOAP
            ' action differs.
            Dim results() As Object = Me.Invoke("ReceivedInvoiceErrors", New Object() {Account, ACpass, username, password, mtd})
            ' Single String result from results(0).
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ReceivedInvoiceErrorsAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal mtd As String)
            ' Forwards with a Nothing user state.
            Me.ReceivedInvoiceErrorsAsync(Account, ACpass, username, password, mtd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ReceivedInvoiceErrorsAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal mtd As String, ByVal userState As Object)
            ' This operation's delegate is created once per proxy instance.
            If (Me.ReceivedInvoiceErrorsOperationCompleted Is Nothing) Then
                Me.ReceivedInvoiceErrorsOperationCompleted = AddressOf Me.OnReceivedInvoiceErrorsOperationCompleted
            End If
            ' Five values, matching the blocking ReceivedInvoiceErrors in order and count.
            Me.InvokeAsync("ReceivedInvoiceErrors", New Object() {Account, ACpass, username, password, mtd}, Me.ReceivedInvoiceErrorsOperationCompleted, userState)
        End Sub
        
        Private Sub OnReceivedInvoiceErrorsOperationCompleted(ByVal arg As Object)
            ' No subscriber means the completion is ignored.
            If (Not (Me.ReceivedInvoiceErrorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState lets a caller match this reply to the call that started it.
                RaiseEvent ReceivedInvoiceErrorsCompleted(Me, New ReceivedInvoiceErrorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetHashInvSmartCA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHashInvSmartCA(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal serialCert As String, ByVal type As Integer, ByVal invToken As String, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer) As String
            ' This is the widest call here, eleven values mixing strings with two Integers, type
            ' and convert. serialCert and serial are separate string parameters, so swapping them
            ' in this array would go unnoticed locally. A Visual Basic caller passing Nothing for
            ' type or convert sends 0.
            Dim results() As Object = Me.Invoke("GetHashInvSmartCA", New Object() {Account, ACpass, xmlInvData, username, password, serialCert, type, invToken, pattern, serial, convert})
            ' Returns the first result as a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetHashInvSmartCAAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal serialCert As String, ByVal type As Integer, ByVal invToken As String, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer)
            ' Forwards all eleven values with a Nothing user state.
            Me.GetHashInvSmartCAAsync(Account, ACpass, xmlInvData, username, password, serialCert, type, invToken, pattern, serial, convert, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetHashInvSmartCAAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal serialCert As String, ByVal type As Integer, ByVal invToken As String, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer, ByVal userState As Object)
            ' The delegate is created on the first async GetHashInvSmartCA call and reused
            ' afterward.
            If (Me.GetHashInvSmartCAOperationCompleted Is Nothing) Then
                Me.GetHashInvSmartCAOperationCompleted = AddressOf Me.OnGetHashInvSmartCAOperationCompleted
            End If
            ' The array order must match the blocking GetHashInvSmartCA, with invToken eighth and
            ' serial tenth.
            Me.InvokeAsync("GetHashInvSmartCA", New Object() {Account, ACpass, xmlInvData, username, password, serialCert, type, invToken, pattern, serial, convert}, Me.GetHashInvSmartCAOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHashInvSmartCAOperationCompleted(ByVal arg As Object)
            ' The event fires only when a handler is attached.
            If (Not (Me.GetHashInvSmartCACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry this operation's result and status.
                RaiseEvent GetHashInvSmartCACompleted(Me, New GetHashInvSmartCACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PublishInvSmartCA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PublishInvSmartCA(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal serial As String) As String
            ' PublishInvSmartCA sends seven values. Unlike GetHashInvSmartCA, it has no
            ' serialCert, type, invToken or convert, and pattern comes before serial.
            Dim results() As Object = Me.Invoke("PublishInvSmartCA", New Object() {Account, ACpass, xmlInvData, username, password, pattern, serial})
            ' The reply string is returned as received.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PublishInvSmartCAAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal serial As String)
            ' Short overload with a Nothing user state.
            Me.PublishInvSmartCAAsync(Account, ACpass, xmlInvData, username, password, pattern, serial, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PublishInvSmartCAAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal serial As String, ByVal userState As Object)
            ' The delegate is made once and reused for later PublishInvSmartCA calls.
            If (Me.PublishInvSmartCAOperationCompleted Is Nothing) Then
                Me.PublishInvSmartCAOperationCompleted = AddressOf Me.OnPublishInvSmartCAOperationCompleted
            End If
            ' Seven values, kept in step with the blocking PublishInvSmartCA.
            Me.InvokeAsync("PublishInvSmartCA", New Object() {Account, ACpass, xmlInvData, username, password, pattern, serial}, Me.PublishInvSmartCAOperationCompleted, userState)
        End Sub
        
        Private Sub OnPublishInvSmartCAOperationCompleted(ByVal arg As Object)
            ' Without a PublishInvSmartCACompleted handler the reply is dropped.
            If (Not (Me.PublishInvSmartCACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers get Results, Error, Cancelled and UserState through the typed args.
                RaiseEvent PublishInvSmartCACompleted(Me, New PublishInvSmartCACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateCertificate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateCertificate(ByVal Account As String, ByVal ACpass As String, ByVal certinfo As String, ByVal serialCert As String, ByVal certType As Integer, ByVal id As Integer) As String
            ' certinfo and serialCert are strings, while certType and id are Integers sent as
            ' numbers; passing Nothing for either Integer from Visual Basic sends 0, for example
            ' id = 0.
            Dim results() As Object = Me.Invoke("UpdateCertificate", New Object() {Account, ACpass, certinfo, serialCert, certType, id})
            ' The reply is returned as a String taken from results(0).
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateCertificateAsync(ByVal Account As String, ByVal ACpass As String, ByVal certinfo As String, ByVal serialCert As String, ByVal certType As Integer, ByVal id As Integer)
            ' Forwards with a Nothing user state.
            Me.UpdateCertificateAsync(Account, ACpass, certinfo, serialCert, certType, id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateCertificateAsync(ByVal Account As String, ByVal ACpass As String, ByVal certinfo As String, ByVal serialCert As String, ByVal certType As Integer, ByVal id As Integer, ByVal userState As Object)
            ' The completion delegate for UpdateCertificate is created only when its field is
            ' still Nothing, following the same once-per-instance pattern as the other operations.
            If (Me.UpdateCertificateOperationCompleted Is Nothing) Then
                Me.UpdateCertificateOperationCompleted = AddressOf Me.OnUpdateCertificateOperationCompleted
            End If
            ' Six values in the same order as the blocking UpdateCertificate, with completion
            ' routed through the delegate set just above.
            Me.InvokeAsync("UpdateCertificate", New Object() {Account, ACpass, certinfo, serialCert, certType, id}, Me.UpdateCertificateOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
