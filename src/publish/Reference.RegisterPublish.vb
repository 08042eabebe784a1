' Gives callers a SOAP client for a set of certificate, invoice-publishing and transaction web
' operations, each in a blocking form and an event-based asynchronous form. The blocking function
' passes its arguments to Invoke as a positional array and casts the first returned element to
' String. The asynchronous overloads cache one completion callback per operation and hand it to
' InvokeAsync with the caller's userState. That callback repackages the outcome into a typed
' event-args object and raises the matching Completed event. Each event-args class keeps the raw
' results array, and its Result property rethrows any failure or cancellation before returning the
' string.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace publish
    
    Partial Public Class PublishService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Runs as the completion callback for an asynchronous UpdateCertificate call. It only
        ''' converts the generic completion data into UpdateCertificateCompletedEventArgs and raises
        ''' the event; it checks no result itself.
        ''' </summary>
        Private Sub OnUpdateCertificateOperationCompleted(ByVal arg As Object)
            ' UpdateCertificateCompletedEvent is the delegate behind the
            ' UpdateCertificateCompleted event and is Nothing while no handler is attached. In
            ' that case the outcome, including any Error, is dropped without being observed.
            If (Not (Me.UpdateCertificateCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs typed as Object, so
                ' this cast recovers Results, Error, Cancelled and UserState so they can be
                ' forwarded unchanged.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args defer the error check to their Result getter, which rethrows
                ' instead of returning a value, so a handler should test e.Error and e.Cancelled
                ' before reading Result.
                RaiseEvent UpdateCertificateCompleted(Me, New UpdateCertificateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Invoke looks up this attribute through the operation name string it receives, so that
        ''' string must stay equal to the function name. The attribute fixes the SOAP action and a
        ''' wrapped, literal body whose request and response elements use the stated namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeleteCertificate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteCertificate(ByVal Account As String, ByVal ACpass As String, ByVal id As Integer) As String
            ' Invoke pairs array positions with the declared parameters when serializing, so
            ' Account, ACpass and id must follow the signature's order, with one element per
            ' parameter.
            Dim results() As Object = Me.Invoke("DeleteCertificate", New Object() {Account, ACpass, id})
            ' No parameter is ByRef, so the reply array holds only the return value at index 0.
            ' CType on a Nothing element yields Nothing rather than throwing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short overload. Passing Nothing as userState leaves the completed handler with no token
        ''' to tell overlapping DeleteCertificate calls apart.
        ''' </summary>
        Public Overloads Sub DeleteCertificateAsync(ByVal Account As String, ByVal ACpass As String, ByVal id As Integer)
            Me.DeleteCertificateAsync(Account, ACpass, id, Nothing)
        End Sub
        
        ''' <summary>
        ''' A userState object identifies this call in its completed event. The base class rejects
        ''' an object that is still in use by a pending call on the same instance, so concurrent
        ''' calls need distinct state objects.
        ''' </summary>
        Public Overloads Sub DeleteCertificateAsync(ByVal Account As String, ByVal ACpass As String, ByVal id As Integer, ByVal userState As Object)
            ' The callback delegate is built lazily on first use and kept in a field, so later
            ' calls on this instance reuse it instead of allocating a new delegate each time.
            If (Me.DeleteCertificateOperationCompleted Is Nothing) Then
                Me.DeleteCertificateOperationCompleted = AddressOf Me.OnDeleteCertificateOperationCompleted
            End If
            ' Returns at once. The outcome arrives later through
            ' OnDeleteCertificateOperationCompleted, posted to the synchronization context that
            ' was current when this call was made, such as the UI thread of a forms application.
            Me.InvokeAsync("DeleteCertificate", New Object() {Account, ACpass, id}, Me.DeleteCertificateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Failed and cancelled DeleteCertificate calls also arrive here. They are told apart from
        ''' successes only by invokeArgs.Error and invokeArgs.Cancelled, which are passed through
        ''' untouched.
        ''' </summary>
        Private Sub OnDeleteCertificateOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteCertificateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is the object given to the longer DeleteCertificateAsync overload, or
                ' Nothing when the short overload was used.
                RaiseEvent DeleteCertificateCompleted(Me, New DeleteCertificateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' In wrapped style, the child elements of the request are named after the parameters, here
        ''' userName and password. Renaming a parameter therefore changes the XML sent, even though
        ''' callers compiled against positions would not notice.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCertificates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCertificates(ByVal userName As String, ByVal password As String) As String
            ' Only two values are sent. Unlike DeleteCertificate, this operation takes no Account
            ' or ACpass pair.
            Dim results() As Object = Me.Invoke("GetCertificates", New Object() {userName, password})
            ' The reply is returned as a raw string with no parsing here, so any structure it
            ' carries is for the caller to interpret.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState to the full overload.
        ''' </summary>
        Public Overloads Sub GetCertificatesAsync(ByVal userName As String, ByVal password As String)
            Me.GetCertificatesAsync(userName, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' The GetCertificates callback field is separate from the other operations' fields, so
        ''' each operation completes through its own handler even when calls of different kinds
        ''' overlap.
        ''' </summary>
        Public Overloads Sub GetCertificatesAsync(ByVal userName As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetCertificatesOperationCompleted Is Nothing) Then
                Me.GetCertificatesOperationCompleted = AddressOf Me.OnGetCertificatesOperationCompleted
            End If
            ' userState is not sent to the server; it travels only locally, from this call to the
            ' completed event.
            Me.InvokeAsync("GetCertificates", New Object() {userName, password}, Me.GetCertificatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Mirrors the other completion callbacks and is reached only through the delegate cached
        ''' in GetCertificatesAsync.
        ''' </summary>
        Private Sub OnGetCertificatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCertificatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised synchronously on the thread that runs this callback, so a
                ' slow handler delays nothing but itself and later posted completions.
                RaiseEvent GetCertificatesCompleted(Me, New GetCertificatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' xmlInvData is declared String, so any XML it holds is sent as escaped text inside its
        ''' element rather than as child elements. For example, a leading &lt;Inv&gt; goes out as
        ''' &amp;lt;Inv&amp;gt;.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RegisterPublish", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegisterPublish(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal type As Integer) As String
            ' Six values in signature order: the Account/ACpass pair, the payload, the
            ' username/password pair and the Integer type. The proxy checks neither type nor
            ' whether xmlInvData is well-formed.
            Dim results() As Object = Me.Invoke("RegisterPublish", New Object() {Account, ACpass, xmlInvData, username, password, type})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all six values plus Nothing as userState, so the argument order must be kept
        ''' identical between the two overloads.
        ''' </summary>
        Public Overloads Sub RegisterPublishAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal type As Integer)
            Me.RegisterPublishAsync(Account, ACpass, xmlInvData, username, password, type, Nothing)
        End Sub
        
        Public Overloads Sub RegisterPublishAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal type As Integer, ByVal userState As Object)
            If (Me.RegisterPublishOperationCompleted Is Nothing) Then
                ' Initialized only once per instance, on the first RegisterPublishAsync call.
                Me.RegisterPublishOperationCompleted = AddressOf Me.OnRegisterPublishOperationCompleted
            End If
            ' The argument array must match the one built in RegisterPublish. A difference would
            ' make the asynchronous form send a different message than the blocking one.
            Me.InvokeAsync("RegisterPublish", New Object() {Account, ACpass, xmlInvData, username, password, type}, Me.RegisterPublishOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for RegisterPublishAsync. Results, Error, Cancelled and UserState are
        ''' forwarded in the order the event-args constructor expects.
        ''' </summary>
        Private Sub OnRegisterPublishOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegisterPublishCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegisterPublishCompleted(Me, New RegisterPublishCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five string parameters, with mtd last. Element names on the wire come from these
        ''' parameter names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReceivedRegisterPublish", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReceivedRegisterPublish(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal mtd As String) As String
            ' mtd is sent as given; Nothing or an empty string is not rejected on the client side.
            Dim results() As Object = Me.Invoke("ReceivedRegisterPublish", New Object() {Account, ACpass, username, password, mtd})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form that supplies Nothing as userState.
        ''' </summary>
        Public Overloads Sub ReceivedRegisterPublishAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal mtd As String)
            Me.ReceivedRegisterPublishAsync(Account, ACpass, username, password, mtd, Nothing)
        End Sub
        
        Public Overloads Sub ReceivedRegisterPublishAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal mtd As String, ByVal userState As Object)
            If (Me.ReceivedRegisterPublishOperationCompleted Is Nothing) Then
                ' Lazy assignment: the check above keeps this from running again once the field is
                ' set.
                Me.ReceivedRegisterPublishOperationCompleted = AddressOf Me.OnReceivedRegisterPublishOperationCompleted
            End If
            ' Same five values as the blocking call, followed by the cached callback and the
            ' caller's token.
            Me.InvokeAsync("ReceivedRegisterPublish", New Object() {Account, ACpass, username, password, mtd}, Me.ReceivedRegisterPublishOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the completion of ReceivedRegisterPublishAsync to subscribers, or does nothing
        ''' when there are none.
        ''' </summary>
        Private Sub OnReceivedRegisterPublishOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReceivedRegisterPublishCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReceivedRegisterPublishCompleted(Me, New ReceivedRegisterPublishCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Pattern, Type and Serial are strings and Quantity is an Integer. Type here is a String,
        ''' unlike the Integer type parameter of RegisterPublish.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RegisterPublishInvoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegisterPublishInvoice(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal Pattern As String, ByVal Type As String, ByVal Serial As String, ByVal Quantity As Integer) As String
            ' Nothing limits Quantity, so zero or a negative count reaches the service exactly as
            ' given.
            Dim results() As Object = Me.Invoke("RegisterPublishInvoice", New Object() {Account, ACpass, username, password, Pattern, Type, Serial, Quantity})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes all eight values through and adds Nothing for userState.
        ''' </summary>
        Public Overloads Sub RegisterPublishInvoiceAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal Pattern As String, ByVal Type As String, ByVal Serial As String, ByVal Quantity As Integer)
            Me.RegisterPublishInvoiceAsync(Account, ACpass, username, password, Pattern, Type, Serial, Quantity, Nothing)
        End Sub
        
        ''' <summary>
        ''' Long form. Its userState comes back in
        ''' RegisterPublishInvoiceCompletedEventArgs.UserState.
        ''' </summary>
        Public Overloads Sub RegisterPublishInvoiceAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal Pattern As String, ByVal Type As String, ByVal Serial As String, ByVal Quantity As Integer, ByVal userState As Object)
            If (Me.RegisterPublishInvoiceOperationCompleted Is Nothing) Then
                Me.RegisterPublishInvoiceOperationCompleted = AddressOf Me.OnRegisterPublishInvoiceOperationCompleted
            End If
            ' Eight values in signature order, then the cached callback and the token.
            Me.InvokeAsync("RegisterPublishInvoice", New Object() {Account, ACpass, username, password, Pattern, Type, Serial, Quantity}, Me.RegisterPublishInvoiceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds RegisterPublishInvoiceCompletedEventArgs only when a handler exists, which avoids
        ''' the allocation for unsubscribed completions.
        ''' </summary>
        Private Sub OnRegisterPublishInvoiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegisterPublishInvoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegisterPublishInvoiceCompleted(Me, New RegisterPublishInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same credential and Pattern/Serial values as RegisterPublishInvoice, but
        ''' neither Type nor Quantity.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CancelPublishInvoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelPublishInvoice(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal Pattern As String, ByVal Serial As String) As String
            ' Six values in signature order; the single string reply is returned unchanged.
            Dim results() As Object = Me.Invoke("CancelPublishInvoice", New Object() {Account, ACpass, username, password, Pattern, Serial})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Delegates to the full overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CancelPublishInvoiceAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal Pattern As String, ByVal Serial As String)
            Me.CancelPublishInvoiceAsync(Account, ACpass, username, password, Pattern, Serial, Nothing)
        End Sub
        
        Public Overloads Sub CancelPublishInvoiceAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal Pattern As String, ByVal Serial As String, ByVal userState As Object)
            If (Me.CancelPublishInvoiceOperationCompleted Is Nothing) Then
                Me.CancelPublishInvoiceOperationCompleted = AddressOf Me.OnCancelPublishInvoiceOperationCompleted
            End If
            ' The reply comes back through OnCancelPublishInvoiceOperationCompleted, not through a
            ' return value.
            Me.InvokeAsync("CancelPublishInvoice", New Object() {Account, ACpass, username, password, Pattern, Serial}, Me.CancelPublishInvoiceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CancelPublishInvoiceCompleted with the forwarded outcome; this callback has no
        ''' effect when no handler is attached.
        ''' </summary>
        Private Sub OnCancelPublishInvoiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelPublishInvoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelPublishInvoiceCompleted(Me, New CancelPublishInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' [step] is bracketed because Step is a Visual Basic keyword. The brackets are not part of
        ''' the name, so the element sent is still step.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetTransactionItems", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionItems(ByVal username As String, ByVal password As String, ByVal status As Integer, ByVal mtdiep As String, ByVal message As String, ByVal fromDate As String, ByVal toDate As String, ByVal mltdiep As String, ByVal pattern As String, ByVal serial As String, ByVal invNo As Decimal, ByVal [step] As Integer, ByVal pageIndex As Integer, ByVal pageSize As Integer) As String
            ' Fourteen values in signature order. fromDate and toDate are strings whose format the
            ' caller decides, and pageIndex and pageSize are sent with no check for zero or
            ' negative values. invNo goes out as an XML decimal.
            Dim results() As Object = Me.Invoke("GetTransactionItems", New Object() {username, password, status, mtdiep, message, fromDate, toDate, mltdiep, pattern, serial, invNo, [step], pageIndex, pageSize})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all fourteen values unchanged plus Nothing for userState, so a parameter added
        ''' to one overload must be added to the other.
        ''' </summary>
        Public Overloads Sub GetTransactionItemsAsync(ByVal username As String, ByVal password As String, ByVal status As Integer, ByVal mtdiep As String, ByVal message As String, ByVal fromDate As String, ByVal toDate As String, ByVal mltdiep As String, ByVal pattern As String, ByVal serial As String, ByVal invNo As Decimal, ByVal [step] As Integer, ByVal pageIndex As Integer, ByVal pageSize As Integer)
            Me.GetTransactionItemsAsync(username, password, status, mtdiep, message, fromDate, toDate, mltdiep, pattern, serial, invNo, [step], pageIndex, pageSize, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionItemsAsync(ByVal username As String, ByVal password As String, ByVal status As Integer, ByVal mtdiep As String, ByVal message As String, ByVal fromDate As String, ByVal toDate As String, ByVal mltdiep As String, ByVal pattern As String, ByVal serial As String, ByVal invNo As Decimal, ByVal [step] As Integer, ByVal pageIndex As Integer, ByVal pageSize As Integer, ByVal userState As Object)
            If (Me.GetTransactionItemsOperationCompleted Is Nothing) Then
                ' Set once, on first use, like the other operation callbacks.
                Me.GetTransactionItemsOperationCompleted = AddressOf Me.OnGetTransactionItemsOperationCompleted
            End If
            ' This argument array must list the same fourteen values as GetTransactionItems, in
            ' the same order.
            Me.InvokeAsync("GetTransactionItems", New Object() {username, password, status, mtdiep, message, fromDate, toDate, mltdiep, pattern, serial, invNo, [step], pageIndex, pageSize}, Me.GetTransactionItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for GetTransactionItemsAsync, forwarded only when a handler is subscribed.
        ''' </summary>
        Private Sub OnGetTransactionItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionItemsCompleted(Me, New GetTransactionItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' mtd identifies the transaction to fetch. It is passed as text alongside the
        ''' username/password pair.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetTransactionDetail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionDetail(ByVal username As String, ByVal password As String, ByVal mtd As String) As String
            ' Three values in signature order; the single string reply is returned as is.
            Dim results() As Object = Me.Invoke("GetTransactionDetail", New Object() {username, password, mtd})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short overload forwarding Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetTransactionDetailAsync(ByVal username As String, ByVal password As String, ByVal mtd As String)
            Me.GetTransactionDetailAsync(username, password, mtd, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionDetailAsync(ByVal username As String, ByVal password As String, ByVal mtd As String, ByVal userState As Object)
            If (Me.GetTransactionDetailOperationCompleted Is Nothing) Then
                Me.GetTransactionDetailOperationCompleted = AddressOf Me.OnGetTransactionDetailOperationCompleted
            End If
            ' Sends the same three values as the blocking form and returns before the reply
            ' arrives.
            Me.InvokeAsync("GetTransactionDetail", New Object() {username, password, mtd}, Me.GetTransactionDetailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetTransactionDetailCompleted with the forwarded outcome, if anyone is listening.
        ''' </summary>
        Private Sub OnGetTransactionDetailOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionDetailCompleted(Me, New GetTransactionDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' stepId is a String, so any numeric form the service expects must be formatted by the
        ''' caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetStepDetail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStepDetail(ByVal username As String, ByVal password As String, ByVal stepId As String, ByVal mtd As String) As String
            ' Four values: credentials, then stepId, then mtd. Swapping the last two would send
            ' each value under the other's element name.
            Dim results() As Object = Me.Invoke("GetStepDetail", New Object() {username, password, stepId, mtd})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Adds Nothing as userState and forwards.
        ''' </summary>
        Public Overloads Sub GetStepDetailAsync(ByVal username As String, ByVal password As String, ByVal stepId As String, ByVal mtd As String)
            Me.GetStepDetailAsync(username, password, stepId, mtd, Nothing)
        End Sub
        
        Public Overloads Sub GetStepDetailAsync(ByVal username As String, ByVal password As String, ByVal stepId As String, ByVal mtd As String, ByVal userState As Object)
            If (Me.GetStepDetailOperationCompleted Is Nothing) Then
                Me.GetStepDetailOperationCompleted = AddressOf Me.OnGetStepDetailOperationCompleted
            End If
            ' Same four values as GetStepDetail, plus the cached callback and the token.
            Me.InvokeAsync("GetStepDetail", New Object() {username, password, stepId, mtd}, Me.GetStepDetailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetStepDetailCompleted with the forwarded outcome when a handler is attached.
        ''' </summary>
        Private Sub OnGetStepDetailOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStepDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStepDetailCompleted(Me, New GetStepDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' tranErr is a Boolean and is written into the request as the text true or false.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetResultsTransaction", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetResultsTransaction(ByVal username As String, ByVal password As String, ByVal Id As Integer, ByVal tranErr As Boolean) As String
            ' Id and tranErr follow the credentials in signature order.
            Dim results() As Object = Me.Invoke("GetResultsTransaction", New Object() {username, password, Id, tranErr})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetResultsTransactionAsync(ByVal username As String, ByVal password As String, ByVal Id As Integer, ByVal tranErr As Boolean)
            Me.GetResultsTransactionAsync(username, password, Id, tranErr, Nothing)
        End Sub
        
        Public Overloads Sub GetResultsTransactionAsync(ByVal username As String, ByVal password As String, ByVal Id As Integer, ByVal tranErr As Boolean, ByVal userState As Object)
            If (Me.GetResultsTransactionOperationCompleted Is Nothing) Then
                Me.GetResultsTransactionOperationCompleted = AddressOf Me.OnGetResultsTransactionOperationCompleted
            End If
            ' Same four values as the blocking call, plus the cached callback and the token.
            Me.InvokeAsync("GetResultsTransaction", New Object() {username, password, Id, tranErr}, Me.GetResultsTransactionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetResultsTransactionCompleted with the forwarded outcome, if subscribed.
        ''' </summary>
        Private Sub OnGetResultsTransactionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetResultsTransactionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetResultsTransactionCompleted(Me, New GetResultsTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Exposes the base CancelAsync publicly; Shadows hides the base member rather than
        ''' overriding it. The call matches userState against pending calls, and a cancelled call's
        ''' args report Cancelled, so reading its Result throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for an absolute URL whose host is localhost in any letter case and
        ''' whose port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False before the Uri constructor is reached.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed URL;
            ' nothing here catches it.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ImportAndPublishInvCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw array from InvokeCompletedEventArgs.Results. It is kept as is and indexed only
        ''' when Result is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build these args. The base constructor records
        ''' exception, cancelled and userState for the Error, Cancelled and UserState properties.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the reference, not a copy of the elements.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws InvalidOperationException when the call was cancelled, or
                ' TargetInvocationException wrapping Error when it failed, so the index below is
                ' reached only after success.
                Me.RaiseExceptionIfNecessary
                ' Index 0 holds the operation's single string return value.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ImportAndPublishAssignedNoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The results array as received from the completion callback; it is read only through
        ''' Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Error, Cancelled and UserState are handed to the base class; only the results array is
        ''' kept here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result is valid only after a successful call. On failure or cancellation the getter
        ''' throws instead of returning a value.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Checks Cancelled and Error before the array is touched.
                Me.RaiseExceptionIfNecessary
                ' Casts the first element; a Nothing element comes back as Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ImportInvCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The reply values from the web call, in response order.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only constructible inside this assembly. Error, Cancelled and UserState are stored by
        ''' AsyncCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws instead of returning when the call failed or was cancelled; otherwise returns the
        ''' reply string.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' A failure surfaces here as TargetInvocationException with the original exception
                ' as InnerException.
                Me.RaiseExceptionIfNecessary
                ' The return value sits first in the results array.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ImportInvByPatternCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The results array is held unchanged until Result reads it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Passes the completion status to the base class and keeps the results for Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A handler can read Error and Cancelled safely, but reading Result rethrows when either
        ''' indicates a problem.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Gatekeeper for the index below: it throws for cancelled or failed calls.
                Me.RaiseExceptionIfNecessary
                ' Returns the string at index 0.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class deleteInvoiceByFkeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Kept private; callers see it only through the typed Result property.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor assigns fields without validation, and results may be any array the
        ''' caller supplies.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same contract as the other Result properties: it throws on failure or cancellation and
        ''' otherwise returns the reply string.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' On cancellation this throws InvalidOperationException rather than returning
                ' Nothing.
                Me.RaiseExceptionIfNecessary
                ' Reads the first array element as a String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetInvDataByFkeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply array for Result to index.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor; outside the assembly these args are only received, never created.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Read this only after checking Error and Cancelled, because the getter rethrows for
        ''' either.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Runs the base class's failure and cancellation check before any data is
                ' returned.
                Me.RaiseExceptionIfNecessary
                ' Index 0 is the string reply.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class deleteInvoiceByIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array kept as received, for Result to read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Hands the completion status to AsyncCompletedEventArgs and keeps only the results array
        ''' here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the reply string only for a call that neither failed nor was cancelled.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Throws before indexing whenever Error is set or Cancelled is True.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to String; CType leaves a Nothing element as Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
