' Calls a remote SOAP web service over HTTP through the SoapHttpClientProtocol base class, one
' operation per group of members. Each operation follows the same pattern: a blocking Function
' passes its arguments to Invoke and returns the first result as a String; a pair of Async
' overloads starts the same call through InvokeAsync; a private handler turns the base class's
' completion data into a typed event. The Async path keeps one callback delegate per operation in
' a field, created on first use and then reused. A result only reaches callers who subscribed to
' the matching Completed event before the call finished. Most operations send an account and
' password with their payload.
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
        
        ''' <summary>
        ''' Starts the call and returns at once. The result arrives later through
        ''' syncInfomationCompleted, on the synchronization context that was current when this
        ''' overload ran, so on a UI thread the handler can touch controls directly. userState is
        ''' passed through unchanged to the event args, and CancelAsync uses it to find this call,
        ''' so concurrent calls should each pass their own object.
        ''' </summary>
        Public Overloads Sub syncInfomationAsync(ByVal Account As String, ByVal ACpass As String, ByVal req As String, ByVal userState As Object)
            ' The delegate is built only once and kept in the field, so repeated calls reuse one
            ' instance instead of allocating a new delegate each time.
            If (Me.syncInfomationOperationCompleted Is Nothing) Then
                Me.syncInfomationOperationCompleted = AddressOf Me.OnsyncInfomationOperationCompleted
            End If
            ' The operation name must match the method the base class looks up for its SOAP
            ' metadata. The array must follow that method's parameter order, because {Account,
            ' ACpass, req} fills the wrapped request's elements by position; swapping two entries
            ' would send the password under the account element.
            Me.InvokeAsync("syncInfomation", New Object() {Account, ACpass, req}, Me.syncInfomationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the base class posts completion. It receives InvokeCompletedEventArgs typed as
        ''' Object because the callback has the SendOrPostCallback signature.
        ''' </summary>
        Private Sub OnsyncInfomationOperationCompleted(ByVal arg As Object)
            ' With no subscribers the response, including any error, is dropped silently. The
            ' check also skips the cast and the event-args allocation in that case.
            If (Not (Me.syncInfomationCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded rather than thrown, so a failed or cancelled
                ' call reaches the handler as an ordinary event, and the handler has to check both
                ' before using the result.
                RaiseEvent syncInfomationCompleted(Me, New syncInfomationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The first argument is the SOAPAction header value. Literal use with Wrapped style sends
        ''' the two parameters as plain child elements of a request element named after the method,
        ''' in the request namespace, with no SOAP-encoding type attributes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SignIn", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SignIn(ByVal userName As String, ByVal pass As String) As String
            ' Invoke blocks the calling thread until the response arrives or the base class
            ' Timeout elapses. A SOAP fault surfaces here as a SoapException and a transport
            ' failure as a WebException, so neither reaches the return line.
            Dim results() As Object = Me.Invoke("SignIn", New Object() {userName, pass})
            ' The return value sits at index 0 of results. With Option Strict Off the cast is a
            ' runtime conversion, and a response carrying no value yields Nothing rather than an
            ' empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so concurrent calls made through this overload cannot be
        ''' told apart by UserState in the SignInCompleted handler.
        ''' </summary>
        Public Overloads Sub SignInAsync(ByVal userName As String, ByVal pass As String)
            Me.SignInAsync(userName, pass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same non-blocking path as the other Async overloads. The completion comes back on the
        ''' context captured here, not on the thread that performs the HTTP request.
        ''' </summary>
        Public Overloads Sub SignInAsync(ByVal userName As String, ByVal pass As String, ByVal userState As Object)
            ' The stored delegate is bound to this proxy instance, so its completion always raises
            ' SignInCompleted on the same object that started the call.
            If (Me.SignInOperationCompleted Is Nothing) Then
                Me.SignInOperationCompleted = AddressOf Me.OnSignInOperationCompleted
            End If
            ' userName and pass fill the two wrapped elements in that order. The string later
            ' given to the event comes from the same Results array that the blocking SignIn reads
            ' at index 0.
            Me.InvokeAsync("SignIn", New Object() {userName, pass}, Me.SignInOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Mirrors the other completion handlers: forward the outcome only when someone is
        ''' listening.
        ''' </summary>
        Private Sub OnSignInOperationCompleted(ByVal arg As Object)
            If (Not (Me.SignInCompletedEvent Is Nothing)) Then
                ' The cast relies on the base class handing its callback an
                ' InvokeCompletedEventArgs; any other object posted here would make CType throw.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the raw Results array, the same array whose first element
                ' the blocking SignIn returns.
                RaiseEvent SignInCompleted(Me, New SignInCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three string parameters map to three wrapped elements. Renaming or reordering a
        ''' parameter changes the request body, and it must still match the service's contract,
        ''' since literal use carries no type hints to fall back on.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/resetPassword", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function resetPassword(ByVal Account As String, ByVal oldPass As String, ByVal newPass As String) As String
            ' For example, resetPassword("acc", "old", "new") sends the elements in that order and
            ' returns whatever string the service puts in its result element. No local validation
            ' runs, so empty or Nothing arguments are passed straight through.
            Dim results() As Object = Me.Invoke("resetPassword", New Object() {Account, oldPass, newPass})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState to the four-argument overload, which holds the real
        ''' logic.
        ''' </summary>
        Public Overloads Sub resetPasswordAsync(ByVal Account As String, ByVal oldPass As String, ByVal newPass As String)
            Me.resetPasswordAsync(Account, oldPass, newPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback field is shared by every resetPassword call on this instance; pending calls
        ''' are told apart only by their userState.
        ''' </summary>
        Public Overloads Sub resetPasswordAsync(ByVal Account As String, ByVal oldPass As String, ByVal newPass As String, ByVal userState As Object)
            If (Me.resetPasswordOperationCompleted Is Nothing) Then
                Me.resetPasswordOperationCompleted = AddressOf Me.OnresetPasswordOperationCompleted
            End If
            ' The name and the argument order must stay in step with resetPassword's signature,
            ' because the base class maps array positions to that method's parameters.
            Me.InvokeAsync("resetPassword", New Object() {Account, oldPass, newPass}, Me.resetPasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnresetPasswordOperationCompleted(ByVal arg As Object)
            ' If no one subscribed to resetPasswordCompleted before the response arrived, the
            ' outcome is lost; subscribing afterwards does not replay it.
            If (Not (Me.resetPasswordCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent resetPasswordCompleted(Me, New resetPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same three parameters as the syncInfomation call but is a separate operation
        ''' with its own SOAPAction, so the server routes it independently.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AppClientSyncInfoSystem", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AppClientSyncInfoSystem(ByVal Account As String, ByVal ACpass As String, ByVal req As String) As String
            ' req goes over as text inside its element; any structure it holds is the caller's to
            ' build and the server's to parse.
            Dim results() As Object = Me.Invoke("AppClientSyncInfoSystem", New Object() {Account, ACpass, req})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState; see the four-argument overload for the completion
        ''' path.
        ''' </summary>
        Public Overloads Sub AppClientSyncInfoSystemAsync(ByVal Account As String, ByVal ACpass As String, ByVal req As String)
            Me.AppClientSyncInfoSystemAsync(Account, ACpass, req, Nothing)
        End Sub
        
        Public Overloads Sub AppClientSyncInfoSystemAsync(ByVal Account As String, ByVal ACpass As String, ByVal req As String, ByVal userState As Object)
            ' The delegate is created only on the first asynchronous call to this operation and
            ' then reused.
            If (Me.AppClientSyncInfoSystemOperationCompleted Is Nothing) Then
                Me.AppClientSyncInfoSystemOperationCompleted = AddressOf Me.OnAppClientSyncInfoSystemOperationCompleted
            End If
            ' The three arguments are packed in the same order the blocking
            ' AppClientSyncInfoSystem sends them, so both paths produce the same request body.
            Me.InvokeAsync("AppClientSyncInfoSystem", New Object() {Account, ACpass, req}, Me.AppClientSyncInfoSystemOperationCompleted, userState)
        End Sub
        
        Private Sub OnAppClientSyncInfoSystemOperationCompleted(ByVal arg As Object)
            ' Raising only when subscribed avoids building args that nothing would read.
            If (Not (Me.AppClientSyncInfoSystemCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AppClientSyncInfoSystemCompleted(Me, New AppClientSyncInfoSystemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four string parameters: credentials first, then pattern and serial, and the wrapped
        ''' request lists them in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getCurrentNo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getCurrentNo(ByVal account As String, ByVal pass As String, ByVal pattern As String, ByVal serial As String) As String
            ' For example, getCurrentNo("a", "p", "X", "Y") puts "X" in the pattern element and
            ' "Y" in the serial element; swapping the last two array entries would exchange what
            ' the server reads for each.
            Dim results() As Object = Me.Invoke("getCurrentNo", New Object() {account, pass, pattern, serial})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getCurrentNoAsync(ByVal account As String, ByVal pass As String, ByVal pattern As String, ByVal serial As String)
            Me.getCurrentNoAsync(account, pass, pattern, serial, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is returned in getCurrentNoCompletedEventArgs, which lets a handler match a
        ''' response to the pattern and serial that produced it when several lookups are in flight.
        ''' </summary>
        Public Overloads Sub getCurrentNoAsync(ByVal account As String, ByVal pass As String, ByVal pattern As String, ByVal serial As String, ByVal userState As Object)
            If (Me.getCurrentNoOperationCompleted Is Nothing) Then
                Me.getCurrentNoOperationCompleted = AddressOf Me.OngetCurrentNoOperationCompleted
            End If
            Me.InvokeAsync("getCurrentNo", New Object() {account, pass, pattern, serial}, Me.getCurrentNoOperationCompleted, userState)
        End Sub
        
        Private Sub OngetCurrentNoOperationCompleted(ByVal arg As Object)
            ' Same guard as the other handlers: no subscriber means no event and no cast.
            If (Not (Me.getCurrentNoCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getCurrentNoCompleted(Me, New getCurrentNoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' convert is an Integer, so literal serialization writes it as decimal text, for example 1
        ''' becomes the element text 1. Because an Integer cannot be Nothing, that element is always
        ''' sent, with 0 when the caller leaves it at its default.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/syncClientInv", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function syncClientInv(ByVal username As String, ByVal password As String, ByVal xmlInvData As String, ByVal convert As Integer) As String
            ' The Integer is boxed into the Object array. The return string is whatever the
            ' service places in its result element, and no local parsing takes place.
            Dim results() As Object = Me.Invoke("syncClientInv", New Object() {username, password, xmlInvData, convert})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub syncClientInvAsync(ByVal username As String, ByVal password As String, ByVal xmlInvData As String, ByVal convert As Integer)
            Me.syncClientInvAsync(username, password, xmlInvData, convert, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passes convert through unchanged; the asynchronous path sends the same four elements in
        ''' the same order as the blocking call.
        ''' </summary>
        Public Overloads Sub syncClientInvAsync(ByVal username As String, ByVal password As String, ByVal xmlInvData As String, ByVal convert As Integer, ByVal userState As Object)
            If (Me.syncClientInvOperationCompleted Is Nothing) Then
                Me.syncClientInvOperationCompleted = AddressOf Me.OnsyncClientInvOperationCompleted
            End If
            Me.InvokeAsync("syncClientInv", New Object() {username, password, xmlInvData, convert}, Me.syncClientInvOperationCompleted, userState)
        End Sub
        
        Private Sub OnsyncClientInvOperationCompleted(ByVal arg As Object)
            ' The args constructor receives the same four pieces every handler forwards: results,
            ' error, cancellation flag and user state.
            If (Not (Me.syncClientInvCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent syncClientInvCompleted(Me, New syncClientInvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same credentials-plus-payload shape as syncClientInv, but without the convert flag, and
        ''' under its own SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/updateInvoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function updateInvoice(ByVal username As String, ByVal password As String, ByVal xmlInvData As String) As String
            ' xmlInvData is sent as a string element, so any markup inside it is escaped by the
            ' serializer rather than embedded as child elements.
            Dim results() As Object = Me.Invoke("updateInvoice", New Object() {username, password, xmlInvData})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub updateInvoiceAsync(ByVal username As String, ByVal password As String, ByVal xmlInvData As String)
            Me.updateInvoiceAsync(username, password, xmlInvData, Nothing)
        End Sub
        
        ''' <summary>
        ''' The shared callback field is initialized only once and serves every updateInvoice
        ''' asynchronous call on this proxy.
        ''' </summary>
        Public Overloads Sub updateInvoiceAsync(ByVal username As String, ByVal password As String, ByVal xmlInvData As String, ByVal userState As Object)
            If (Me.updateInvoiceOperationCompleted Is Nothing) Then
                Me.updateInvoiceOperationCompleted = AddressOf Me.OnupdateInvoiceOperationCompleted
            End If
            Me.InvokeAsync("updateInvoice", New Object() {username, password, xmlInvData}, Me.updateInvoiceOperationCompleted, userState)
        End Sub
        
        Private Sub OnupdateInvoiceOperationCompleted(ByVal arg As Object)
            ' An exception from the request reaches the handler through invokeArgs.Error instead
            ' of being thrown on the caller's thread.
            If (Not (Me.updateInvoiceCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent updateInvoiceCompleted(Me, New updateInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three string parameters, with the payload last; the layout matches the other
        ''' credential-plus-XML operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/syncDecision", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function syncDecision(ByVal Account As String, ByVal Pass As String, ByVal xmlDecision As String) As String
            ' Like the other blocking calls, this throws on a fault or transport failure instead
            ' of returning a status string.
            Dim results() As Object = Me.Invoke("syncDecision", New Object() {Account, Pass, xmlDecision})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub syncDecisionAsync(ByVal Account As String, ByVal Pass As String, ByVal xmlDecision As String)
            Me.syncDecisionAsync(Account, Pass, xmlDecision, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reusing one delegate across calls is safe here because each call carries its own
        ''' userState, and the base class keeps each call's state with it.
        ''' </summary>
        Public Overloads Sub syncDecisionAsync(ByVal Account As String, ByVal Pass As String, ByVal xmlDecision As String, ByVal userState As Object)
            If (Me.syncDecisionOperationCompleted Is Nothing) Then
                Me.syncDecisionOperationCompleted = AddressOf Me.OnsyncDecisionOperationCompleted
            End If
            Me.InvokeAsync("syncDecision", New Object() {Account, Pass, xmlDecision}, Me.syncDecisionOperationCompleted, userState)
        End Sub
        
        Private Sub OnsyncDecisionOperationCompleted(ByVal arg As Object)
            ' The Completed event fires on the captured context, so handlers should not block for
            ' long.
            If (Not (Me.syncDecisionCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent syncDecisionCompleted(Me, New syncDecisionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Payload is xmlPublish; the wrapping, namespaces and literal use are the same as the
        ''' other operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/syncPublish", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function syncPublish(ByVal Account As String, ByVal Pass As String, ByVal xmlPublish As String) As String
            ' The result element is read back as a String; an absent value becomes Nothing, so
            ' callers should check for it before using string members.
            Dim results() As Object = Me.Invoke("syncPublish", New Object() {Account, Pass, xmlPublish})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub syncPublishAsync(ByVal Account As String, ByVal Pass As String, ByVal xmlPublish As String)
            Me.syncPublishAsync(Account, Pass, xmlPublish, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts syncPublish without blocking; the outcome is reported only through
        ''' syncPublishCompleted.
        ''' </summary>
        Public Overloads Sub syncPublishAsync(ByVal Account As String, ByVal Pass As String, ByVal xmlPublish As String, ByVal userState As Object)
            If (Me.syncPublishOperationCompleted Is Nothing) Then
                Me.syncPublishOperationCompleted = AddressOf Me.OnsyncPublishOperationCompleted
            End If
            Me.InvokeAsync("syncPublish", New Object() {Account, Pass, xmlPublish}, Me.syncPublishOperationCompleted, userState)
        End Sub
        
        Private Sub OnsyncPublishOperationCompleted(ByVal arg As Object)
            ' As in the other handlers, an unsubscribed event means both the result and any error
            ' go unseen.
            If (Not (Me.syncPublishCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent syncPublishCompleted(Me, New syncPublishCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' comtaxCode is the third wrapped element, after the account and password.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPublishInv", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPublishInv(ByVal account As String, ByVal pass As String, ByVal comtaxCode As String) As String
            ' Returns one string; any structure inside it is left to the caller to interpret.
            Dim results() As Object = Me.Invoke("GetPublishInv", New Object() {account, pass, comtaxCode})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetPublishInvAsync(ByVal account As String, ByVal pass As String, ByVal comtaxCode As String)
            Me.GetPublishInvAsync(account, pass, comtaxCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState lets a handler tell which comtaxCode a response belongs to when several calls
        ''' overlap.
        ''' </summary>
        Public Overloads Sub GetPublishInvAsync(ByVal account As String, ByVal pass As String, ByVal comtaxCode As String, ByVal userState As Object)
            If (Me.GetPublishInvOperationCompleted Is Nothing) Then
                Me.GetPublishInvOperationCompleted = AddressOf Me.OnGetPublishInvOperationCompleted
            End If
            Me.InvokeAsync("GetPublishInv", New Object() {account, pass, comtaxCode}, Me.GetPublishInvOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPublishInvOperationCompleted(ByVal arg As Object)
            ' Only forwards the outcome; no retry or error handling happens here.
            If (Not (Me.GetPublishInvCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPublishInvCompleted(Me, New GetPublishInvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Payload is xmlInvCancel, sent as escaped text inside its element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/syncInvCancel", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function syncInvCancel(ByVal Account As String, ByVal Pass As String, ByVal xmlInvCancel As String) As String
            ' Throws on a SOAP fault, so a server-side rejection reported as a fault never returns
            ' a value here.
            Dim results() As Object = Me.Invoke("syncInvCancel", New Object() {Account, Pass, xmlInvCancel})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub syncInvCancelAsync(ByVal Account As String, ByVal Pass As String, ByVal xmlInvCancel As String)
            Me.syncInvCancelAsync(Account, Pass, xmlInvCancel, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate initialization as every Async overload in this class.
        ''' </summary>
        Public Overloads Sub syncInvCancelAsync(ByVal Account As String, ByVal Pass As String, ByVal xmlInvCancel As String, ByVal userState As Object)
            If (Me.syncInvCancelOperationCompleted Is Nothing) Then
                Me.syncInvCancelOperationCompleted = AddressOf Me.OnsyncInvCancelOperationCompleted
            End If
            Me.InvokeAsync("syncInvCancel", New Object() {Account, Pass, xmlInvCancel}, Me.syncInvCancelOperationCompleted, userState)
        End Sub
        
        Private Sub OnsyncInvCancelOperationCompleted(ByVal arg As Object)
            ' The handler gets Cancelled set when CancelAsync stopped the call before a response
            ' arrived.
            If (Not (Me.syncInvCancelCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent syncInvCancelCompleted(Me, New syncInvCancelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only credentials and returns the server's answer as a raw string; turning it into
        ''' a date value is left to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getDateTimeServer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getDateTimeServer(ByVal Account As String, ByVal Pass As String) As String
            ' With two arguments the wrapped request has just the Account and Pass elements.
            Dim results() As Object = Me.Invoke("getDateTimeServer", New Object() {Account, Pass})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getDateTimeServerAsync(ByVal Account As String, ByVal Pass As String)
            Me.getDateTimeServerAsync(Account, Pass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Useful when a UI must not freeze while waiting, since the result is delivered on the
        ''' captured context.
        ''' </summary>
        Public Overloads Sub getDateTimeServerAsync(ByVal Account As String, ByVal Pass As String, ByVal userState As Object)
            If (Me.getDateTimeServerOperationCompleted Is Nothing) Then
                Me.getDateTimeServerOperationCompleted = AddressOf Me.OngetDateTimeServerOperationCompleted
            End If
            Me.InvokeAsync("getDateTimeServer", New Object() {Account, Pass}, Me.getDateTimeServerOperationCompleted, userState)
        End Sub
        
        Private Sub OngetDateTimeServerOperationCompleted(ByVal arg As Object)
            ' No subscriber means the returned string is discarded.
            If (Not (Me.getDateTimeServerCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getDateTimeServerCompleted(Me, New getDateTimeServerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mirrors syncInvCancel's parameter shape, but it is a distinct operation with its own
        ''' SOAPAction and payload element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/syncClientInvoiceCancel", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function syncClientInvoiceCancel(ByVal Account As String, ByVal Pass As String, ByVal xmlInvoiceCancel As String) As String
            ' The payload element is named after the parameter, so renaming xmlInvoiceCancel would
            ' change the request the server receives.
            Dim results() As Object = Me.Invoke("syncClientInvoiceCancel", New Object() {Account, Pass, xmlInvoiceCancel})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub syncClientInvoiceCancelAsync(ByVal Account As String, ByVal Pass As String, ByVal xmlInvoiceCancel As String)
            Me.syncClientInvoiceCancelAsync(Account, Pass, xmlInvoiceCancel, Nothing)
        End Sub
        
        ''' <summary>
        ''' The array order here must match the blocking method's parameters exactly, for the same
        ''' positional-mapping reason.
        ''' </summary>
        Public Overloads Sub syncClientInvoiceCancelAsync(ByVal Account As String, ByVal Pass As String, ByVal xmlInvoiceCancel As String, ByVal userState As Object)
            If (Me.syncClientInvoiceCancelOperationCompleted Is Nothing) Then
                Me.syncClientInvoiceCancelOperationCompleted = AddressOf Me.OnsyncClientInvoiceCancelOperationCompleted
            End If
            Me.InvokeAsync("syncClientInvoiceCancel", New Object() {Account, Pass, xmlInvoiceCancel}, Me.syncClientInvoiceCancelOperationCompleted, userState)
        End Sub
        
        Private Sub OnsyncClientInvoiceCancelOperationCompleted(ByVal arg As Object)
            ' Forwards results, error, cancellation and user state unchanged.
            If (Not (Me.syncClientInvoiceCancelCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent syncClientInvoiceCancelCompleted(Me, New syncClientInvoiceCancelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Id is an Integer, serialized as decimal text; for example 42 is sent as 42, and because
        ''' it cannot be Nothing the element is always present.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ConvertForVerify", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConvertForVerify(ByVal Account As String, ByVal Pass As String, ByVal Id As Integer) As String
            ' Boxes Id into the argument array alongside the two strings.
            Dim results() As Object = Me.Invoke("ConvertForVerify", New Object() {Account, Pass, Id})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ConvertForVerifyAsync(ByVal Account As String, ByVal Pass As String, ByVal Id As Integer)
            Me.ConvertForVerifyAsync(Account, Pass, Id, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState can carry the Id so the handler knows which record the response concerns.
        ''' </summary>
        Public Overloads Sub ConvertForVerifyAsync(ByVal Account As String, ByVal Pass As String, ByVal Id As Integer, ByVal userState As Object)
            If (Me.ConvertForVerifyOperationCompleted Is Nothing) Then
                Me.ConvertForVerifyOperationCompleted = AddressOf Me.OnConvertForVerifyOperationCompleted
            End If
            Me.InvokeAsync("ConvertForVerify", New Object() {Account, Pass, Id}, Me.ConvertForVerifyOperationCompleted, userState)
        End Sub
        
        Private Sub OnConvertForVerifyOperationCompleted(ByVal arg As Object)
            ' As in the other handlers, the event is raised only when subscribers exist.
            If (Not (Me.ConvertForVerifyCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConvertForVerifyCompleted(Me, New ConvertForVerifyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation here with a single parameter and no password, so the request carries
        ''' just the username element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/sendEmail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sendEmail(ByVal username As String) As String
            ' The one-element array must still match the method's signature; adding a parameter
            ' means updating both the array and the signature.
            Dim results() As Object = Me.Invoke("sendEmail", New Object() {username})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub sendEmailAsync(ByVal username As String)
            Me.sendEmailAsync(username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts sendEmail asynchronously; the server's reply string arrives through
        ''' sendEmailCompleted.
        ''' </summary>
        Public Overloads Sub sendEmailAsync(ByVal username As String, ByVal userState As Object)
            If (Me.sendEmailOperationCompleted Is Nothing) Then
                Me.sendEmailOperationCompleted = AddressOf Me.OnsendEmailOperationCompleted
            End If
            Me.InvokeAsync("sendEmail", New Object() {username}, Me.sendEmailOperationCompleted, userState)
        End Sub
        
        Private Sub OnsendEmailOperationCompleted(ByVal arg As Object)
            ' Last completion handler; it follows the same guard, cast and raise steps as every
            ' other handler in the class.
            If (Not (Me.sendEmailCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sendEmailCompleted(Me, New sendEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
