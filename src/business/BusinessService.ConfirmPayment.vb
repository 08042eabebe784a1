' Client-side SOAP calls for a set of remote operations, built on the SoapHttpClientProtocol base
' class. Each operation has a blocking function, two asynchronous overloads and a private
' completion callback. The blocking function hands the operation name and its arguments, in
' declared order, to Invoke, which sends a wrapped literal document request and returns the
' decoded response parts; only the first part is returned, as a String. The short async overload
' forwards Nothing as userState, and the full overload lazily caches a callback delegate in a
' per-operation field before calling InvokeAsync, which returns at once. When the call finishes,
' the base class calls that cached callback, which repackages the outcome into an
' operation-specific event args type and raises the matching Completed event, so callers must
' subscribe before starting a call to see its result.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace business
    
    Partial Public Class BusinessService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Receives the base class's completion object typed as Object and turns it into the typed
        ''' unConfirmPaymentCompleted event, passing on the results, any error, the cancel flag and
        ''' the caller's userState unchanged.
        ''' </summary>
        Private Sub OnunConfirmPaymentOperationCompleted(ByVal arg As Object)
            ' unConfirmPaymentCompletedEvent is the delegate behind the unConfirmPaymentCompleted
            ' event; with no subscribers it is Nothing, so no event args are built and the
            ' outcome, including any error, goes nowhere.
            If (Not (Me.unConfirmPaymentCompletedEvent) Is Nothing) Then
                ' The cast relies on the base class completing asynchronous invocations with an
                ' InvokeCompletedEventArgs; any other argument type would throw
                ' InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed remote call sets Error instead of throwing, so handlers must check
                ' Error and Cancelled before they use Results.
                RaiseEvent unConfirmPaymentCompleted(Me, New unConfirmPaymentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/confirmPaymentFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function confirmPaymentFkey(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' Invoke finds this method by the name given and reads its SoapDocumentMethod
            ' attribute for the action and namespaces. It then serializes the array as the wrapped
            ' request, matching values to parameters by position: lstFkey, then userName, then
            ' userPass. A SOAP fault surfaces as a thrown SoapException and a transport failure as
            ' a WebException, so no value is returned in either case.
            Dim results() As Object = Me.Invoke("confirmPaymentFkey", New Object() {lstFkey, userName, userPass})
            ' With the wrapped style the operation's return value is the first element of results;
            ' if the service sends a nil result, CType yields Nothing instead of throwing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub confirmPaymentFkeyAsync(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String)
            ' Forwards Nothing as userState, so confirmPaymentFkeyCompleted handlers cannot tell
            ' calls started through this overload apart from one another.
            Me.confirmPaymentFkeyAsync(lstFkey, userName, userPass, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub confirmPaymentFkeyAsync(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            ' The callback delegate is created on the first async call only; every later call on
            ' the same client reuses the instance cached in confirmPaymentFkeyOperationCompleted.
            If (Me.confirmPaymentFkeyOperationCompleted Is Nothing) Then
                Me.confirmPaymentFkeyOperationCompleted = AddressOf Me.OnconfirmPaymentFkeyOperationCompleted
            End If
            ' InvokeAsync starts the request and returns immediately. The outcome reaches
            ' OnconfirmPaymentFkeyOperationCompleted through the cached delegate, and userState
            ' comes back unchanged so the caller can match responses to requests.
            Me.InvokeAsync("confirmPaymentFkey", New Object() {lstFkey, userName, userPass}, Me.confirmPaymentFkeyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a confirmPaymentFkey async call finishes. The base class posts it through the
        ''' synchronization context captured at the InvokeAsync call, so in a UI application
        ''' handlers run on the UI thread.
        ''' </summary>
        Private Sub OnconfirmPaymentFkeyOperationCompleted(ByVal arg As Object)
            ' Skipping the raise when confirmPaymentFkeyCompleted has no handlers means a failure
            ' from the call is lost unless a handler was attached beforehand.
            If (Not (Me.confirmPaymentFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event args wrap the same four values the base class supplied; nothing
                ' is recomputed or checked here.
                RaiseEvent confirmPaymentFkeyCompleted(Me, New confirmPaymentFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/confirmPaymentDetailFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function confirmPaymentDetailFkey(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' Same request shape as confirmPaymentFkey, three strings in the order lstFkey,
            ' userName, userPass. It is sent under the confirmPaymentDetailFkey name, which Invoke
            ' uses to pick this method's attribute and SOAP action.
            Dim results() As Object = Me.Invoke("confirmPaymentDetailFkey", New Object() {lstFkey, userName, userPass})
            ' The String cast throws InvalidCastException only if the deserialized first part has
            ' some other type; a missing value becomes Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub confirmPaymentDetailFkeyAsync(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String)
            ' Supplies Nothing for userState and otherwise behaves exactly like the four-argument
            ' overload below.
            Me.confirmPaymentDetailFkeyAsync(lstFkey, userName, userPass, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub confirmPaymentDetailFkeyAsync(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            ' Checking for Nothing before assigning keeps a single callback delegate per client
            ' for confirmPaymentDetailFkey, so repeated calls do not allocate a new one each time.
            If (Me.confirmPaymentDetailFkeyOperationCompleted Is Nothing) Then
                Me.confirmPaymentDetailFkeyOperationCompleted = AddressOf Me.OnconfirmPaymentDetailFkeyOperationCompleted
            End If
            ' The argument array must keep the same order as in confirmPaymentDetailFkey, because
            ' the array is serialized against that method's parameter list.
            Me.InvokeAsync("confirmPaymentDetailFkey", New Object() {lstFkey, userName, userPass}, Me.confirmPaymentDetailFkeyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for confirmPaymentDetailFkey; it runs once per finished call, whether
        ''' the call succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnconfirmPaymentDetailFkeyOperationCompleted(ByVal arg As Object)
            ' Without a confirmPaymentDetailFkeyCompleted subscriber the result is discarded,
            ' because the async overloads return nothing to the caller.
            If (Not (Me.confirmPaymentDetailFkeyCompletedEvent) Is Nothing) Then
                ' The cast unwraps the base class's completion data so its four parts can be
                ' handed to the typed event args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive this client as sender, which lets one handler serve several
                ' client instances.
                RaiseEvent confirmPaymentDetailFkeyCompleted(Me, New confirmPaymentDetailFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/confirmPaymentFkeyVNP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function confirmPaymentFkeyVNP(ByVal lstFkey As String, ByVal isEmail As Boolean, ByVal userName As String, ByVal userPass As String) As String
            ' isEmail is boxed into the array between lstFkey and userName; as a non-nullable
            ' Boolean it is sent as true or false and cannot be left out.
            Dim results() As Object = Me.Invoke("confirmPaymentFkeyVNP", New Object() {lstFkey, isEmail, userName, userPass})
            ' As with the other blocking calls, the reply's first part is taken as the String
            ' result, and a fault raises an exception instead.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub confirmPaymentFkeyVNPAsync(ByVal lstFkey As String, ByVal isEmail As Boolean, ByVal userName As String, ByVal userPass As String)
            ' Forwards all four values plus Nothing for userState, so the request sent is
            ' identical to one from the full overload.
            Me.confirmPaymentFkeyVNPAsync(lstFkey, isEmail, userName, userPass, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub confirmPaymentFkeyVNPAsync(ByVal lstFkey As String, ByVal isEmail As Boolean, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            ' The confirmPaymentFkeyVNP callback is bound on first use and reused afterwards;
            ' clearing the field would only cause it to be rebound on the next call.
            If (Me.confirmPaymentFkeyVNPOperationCompleted Is Nothing) Then
                Me.confirmPaymentFkeyVNPOperationCompleted = AddressOf Me.OnconfirmPaymentFkeyVNPOperationCompleted
            End If
            ' The array order lstFkey, isEmail, userName, userPass must match
            ' confirmPaymentFkeyVNP's parameter list, or values would be sent under the wrong
            ' element names.
            Me.InvokeAsync("confirmPaymentFkeyVNP", New Object() {lstFkey, isEmail, userName, userPass}, Me.confirmPaymentFkeyVNPOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked by the base class when a confirmPaymentFkeyVNP async call ends, on the context
        ''' captured when the call was started.
        ''' </summary>
        Private Sub OnconfirmPaymentFkeyVNPOperationCompleted(ByVal arg As Object)
            ' The subscriber check guards only the work below; a handler added after the call has
            ' finished will not see this result.
            If (Not (Me.confirmPaymentFkeyVNPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds confirmPaymentFkeyVNPCompletedEventArgs from the base class data and
                ' raises the event synchronously on the current thread.
                RaiseEvent confirmPaymentFkeyVNPCompleted(Me, New confirmPaymentFkeyVNPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UnConfirmPaymentFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UnConfirmPaymentFkey(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' Sends lstFkey, userName, userPass under the UnConfirmPaymentFkey action; the three
            ' values are passed positionally, like those of the confirm operations.
            Dim results() As Object = Me.Invoke("UnConfirmPaymentFkey", New Object() {lstFkey, userName, userPass})
            ' Returns the first response part as a String; an exception from Invoke propagates to
            ' the caller unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UnConfirmPaymentFkeyAsync(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String)
            ' Convenience overload that passes Nothing as userState to the full
            ' UnConfirmPaymentFkeyAsync.
            Me.UnConfirmPaymentFkeyAsync(lstFkey, userName, userPass, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UnConfirmPaymentFkeyAsync(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            ' Lazily binds OnUnConfirmPaymentFkeyOperationCompleted into the
            ' UnConfirmPaymentFkeyOperationCompleted field so that every async call of this
            ' operation shares one delegate.
            If (Me.UnConfirmPaymentFkeyOperationCompleted Is Nothing) Then
                Me.UnConfirmPaymentFkeyOperationCompleted = AddressOf Me.OnUnConfirmPaymentFkeyOperationCompleted
            End If
            ' InvokeAsync returns before any network work completes; errors are delivered later
            ' through the event args, not thrown here.
            Me.InvokeAsync("UnConfirmPaymentFkey", New Object() {lstFkey, userName, userPass}, Me.UnConfirmPaymentFkeyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class completion data into the UnConfirmPaymentFkeyCompleted event.
        ''' </summary>
        Private Sub OnUnConfirmPaymentFkeyOperationCompleted(ByVal arg As Object)
            ' When no handler is attached to UnConfirmPaymentFkeyCompleted, the completion is
            ' ignored.
            If (Not (Me.UnConfirmPaymentFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' userState is passed through untouched, so whatever object the caller gave the
                ' async overload is what handlers receive.
                RaiseEvent UnConfirmPaymentFkeyCompleted(Me, New UnConfirmPaymentFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UnConfirmPaymentFkeyVNP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UnConfirmPaymentFkeyVNP(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' Same three-string argument order as UnConfirmPaymentFkey, but with its own operation
            ' name and SOAP action.
            Dim results() As Object = Me.Invoke("UnConfirmPaymentFkeyVNP", New Object() {lstFkey, userName, userPass})
            ' A nil or missing return element produces Nothing, which callers must handle as well
            ' as ordinary strings.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UnConfirmPaymentFkeyVNPAsync(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String)
            ' Delegates to the overload below with Nothing for userState.
            Me.UnConfirmPaymentFkeyVNPAsync(lstFkey, userName, userPass, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UnConfirmPaymentFkeyVNPAsync(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            ' Caches the UnConfirmPaymentFkeyVNP completion delegate on first use.
            If (Me.UnConfirmPaymentFkeyVNPOperationCompleted Is Nothing) Then
                Me.UnConfirmPaymentFkeyVNPOperationCompleted = AddressOf Me.OnUnConfirmPaymentFkeyVNPOperationCompleted
            End If
            ' Starts UnConfirmPaymentFkeyVNP without blocking; the cached delegate carries the
            ' completion back into this class.
            Me.InvokeAsync("UnConfirmPaymentFkeyVNP", New Object() {lstFkey, userName, userPass}, Me.UnConfirmPaymentFkeyVNPOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for UnConfirmPaymentFkeyVNP async calls.
        ''' </summary>
        Private Sub OnUnConfirmPaymentFkeyVNPOperationCompleted(ByVal arg As Object)
            ' A call that nobody listens for leaves no trace once it finishes.
            If (Not (Me.UnConfirmPaymentFkeyVNPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps Results, Error, Cancelled and UserState into
                ' UnConfirmPaymentFkeyVNPCompletedEventArgs and raises the event.
                RaiseEvent UnConfirmPaymentFkeyVNPCompleted(Me, New UnConfirmPaymentFkeyVNPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ResetTem", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResetTem(ByVal username As String, ByVal password As String) As String
            ' Only two values are sent, username then password. The element names come from these
            ' parameter names, which differ in case from the userName and userPass used elsewhere.
            Dim results() As Object = Me.Invoke("ResetTem", New Object() {username, password})
            ' The String reply is the first part of the decoded response.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResetTemAsync(ByVal username As String, ByVal password As String)
            ' Forwards to the three-argument ResetTemAsync with Nothing as userState.
            Me.ResetTemAsync(username, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResetTemAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            ' Binds OnResetTemOperationCompleted once and keeps it in ResetTemOperationCompleted
            ' for later calls.
            If (Me.ResetTemOperationCompleted Is Nothing) Then
                Me.ResetTemOperationCompleted = AddressOf Me.OnResetTemOperationCompleted
            End If
            ' Queues the ResetTem request; completion arrives through the cached delegate.
            Me.InvokeAsync("ResetTem", New Object() {username, password}, Me.ResetTemOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ResetTemCompleted with the outcome of a finished ResetTem async call.
        ''' </summary>
        Private Sub OnResetTemOperationCompleted(ByVal arg As Object)
            ' Returns without raising anything when ResetTemCompleted has no subscribers.
            If (Not (Me.ResetTemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get the decoded results, or the error in place of a thrown exception.
                RaiseEvent ResetTemCompleted(Me, New ResetTemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAllRolesbyAcc", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllRolesbyAcc(ByVal usernameService As String, ByVal passwordService As String) As String
            ' Sends usernameService then passwordService as the only two elements of the
            ' GetAllRolesbyAcc request.
            Dim results() As Object = Me.Invoke("GetAllRolesbyAcc", New Object() {usernameService, passwordService})
            ' The first response part is returned as a String; the response is not parsed any
            ' further here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllRolesbyAccAsync(ByVal usernameService As String, ByVal passwordService As String)
            ' Passes Nothing as userState to the full GetAllRolesbyAccAsync overload.
            Me.GetAllRolesbyAccAsync(usernameService, passwordService, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllRolesbyAccAsync(ByVal usernameService As String, ByVal passwordService As String, ByVal userState As Object)
            ' Creates the GetAllRolesbyAcc completion delegate on the first async call and caches
            ' it.
            If (Me.GetAllRolesbyAccOperationCompleted Is Nothing) Then
                Me.GetAllRolesbyAccOperationCompleted = AddressOf Me.OnGetAllRolesbyAccOperationCompleted
            End If
            ' Non-blocking GetAllRolesbyAcc call; the result is reported through
            ' GetAllRolesbyAccCompleted.
            Me.InvokeAsync("GetAllRolesbyAcc", New Object() {usernameService, passwordService}, Me.GetAllRolesbyAccOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the base class completion data to the GetAllRolesbyAccCompleted event.
        ''' </summary>
        Private Sub OnGetAllRolesbyAccOperationCompleted(ByVal arg As Object)
            ' If nothing is subscribed to GetAllRolesbyAccCompleted, the finished call is ignored.
            If (Not (Me.GetAllRolesbyAccCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetAllRolesbyAccCompleted synchronously with the four values from the
                ' base class.
                RaiseEvent GetAllRolesbyAccCompleted(Me, New GetAllRolesbyAccCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CreateNewUserbyAcc", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateNewUserbyAcc(ByVal usernameService As String, ByVal passwordService As String, ByVal username As String, ByVal password As String, ByVal usernew As String, ByVal passnew As String, ByVal retypepassnew As String, ByVal email As String, ByVal IsApproved As Boolean, ByVal IsLockedOut As Boolean, ByVal roles As String) As String
            ' Packs all eleven values in parameter order, with IsApproved and IsLockedOut boxed as
            ' Booleans. Because values are matched by position, swapping two strings such as
            ' passnew and retypepassnew in this array would still compile but send each value
            ' under the other's element name.
            Dim results() As Object = Me.Invoke("CreateNewUserbyAcc", New Object() {usernameService, passwordService, username, password, usernew, passnew, retypepassnew, email, IsApproved, IsLockedOut, roles})
            ' Returns the service's String reply from the first response part.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateNewUserbyAccAsync(ByVal usernameService As String, ByVal passwordService As String, ByVal username As String, ByVal password As String, ByVal usernew As String, ByVal passnew As String, ByVal retypepassnew As String, ByVal email As String, ByVal IsApproved As Boolean, ByVal IsLockedOut As Boolean, ByVal roles As String)
            ' Supplies Nothing as the twelfth argument, userState, and forwards the other eleven
            ' unchanged.
            Me.CreateNewUserbyAccAsync(usernameService, passwordService, username, password, usernew, passnew, retypepassnew, email, IsApproved, IsLockedOut, roles, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateNewUserbyAccAsync(ByVal usernameService As String, ByVal passwordService As String, ByVal username As String, ByVal password As String, ByVal usernew As String, ByVal passnew As String, ByVal retypepassnew As String, ByVal email As String, ByVal IsApproved As Boolean, ByVal IsLockedOut As Boolean, ByVal roles As String, ByVal userState As Object)
            ' One CreateNewUserbyAcc completion delegate is created per client and then reused.
            If (Me.CreateNewUserbyAccOperationCompleted Is Nothing) Then
                Me.CreateNewUserbyAccOperationCompleted = AddressOf Me.OnCreateNewUserbyAccOperationCompleted
            End If
            ' This array must list the same eleven values in the same order as in
            ' CreateNewUserbyAcc, since InvokeAsync serializes it against that method's
            ' parameters.
            Me.InvokeAsync("CreateNewUserbyAcc", New Object() {usernameService, passwordService, username, password, usernew, passnew, retypepassnew, email, IsApproved, IsLockedOut, roles}, Me.CreateNewUserbyAccOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Reports the end of a CreateNewUserbyAcc async call through CreateNewUserbyAccCompleted.
        ''' </summary>
        Private Sub OnCreateNewUserbyAccOperationCompleted(ByVal arg As Object)
            ' Only builds event args when CreateNewUserbyAccCompleted has at least one handler.
            If (Not (Me.CreateNewUserbyAccCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the results, error, cancellation flag and userState on to subscribers.
                RaiseEvent CreateNewUserbyAccCompleted(Me, New CreateNewUserbyAccCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getSerialByPattern", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getSerialByPattern(ByVal userName As String, ByVal userPass As String, ByVal pattern As String) As String
            ' The credentials come first here, followed by pattern, matching getSerialByPattern's
            ' parameter list.
            Dim results() As Object = Me.Invoke("getSerialByPattern", New Object() {userName, userPass, pattern})
            ' Returns the first decoded response part as a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getSerialByPatternAsync(ByVal userName As String, ByVal userPass As String, ByVal pattern As String)
            ' Calls the full getSerialByPatternAsync with Nothing as userState.
            Me.getSerialByPatternAsync(userName, userPass, pattern, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getSerialByPatternAsync(ByVal userName As String, ByVal userPass As String, ByVal pattern As String, ByVal userState As Object)
            ' Binds the getSerialByPattern callback lazily and keeps it for reuse.
            If (Me.getSerialByPatternOperationCompleted Is Nothing) Then
                Me.getSerialByPatternOperationCompleted = AddressOf Me.OngetSerialByPatternOperationCompleted
            End If
            ' Starts getSerialByPattern in the background with the same three arguments in the
            ' same order.
            Me.InvokeAsync("getSerialByPattern", New Object() {userName, userPass, pattern}, Me.getSerialByPatternOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a getSerialByPattern async call completes.
        ''' </summary>
        Private Sub OngetSerialByPatternOperationCompleted(ByVal arg As Object)
            ' Drops the completion if getSerialByPatternCompleted has no subscribers.
            If (Not (Me.getSerialByPatternCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises getSerialByPatternCompleted with the wrapped completion data.
                RaiseEvent getSerialByPatternCompleted(Me, New getSerialByPatternCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getPublishInvs", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getPublishInvs(ByVal userName As String, ByVal userPass As String) As String
            ' Sends only the two credentials for getPublishInvs.
            Dim results() As Object = Me.Invoke("getPublishInvs", New Object() {userName, userPass})
            ' The String reply is taken from results(0).
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getPublishInvsAsync(ByVal userName As String, ByVal userPass As String)
            ' Forwards to the full getPublishInvsAsync with Nothing as userState.
            Me.getPublishInvsAsync(userName, userPass, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getPublishInvsAsync(ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            ' Caches the getPublishInvs completion delegate on first use.
            If (Me.getPublishInvsOperationCompleted Is Nothing) Then
                Me.getPublishInvsOperationCompleted = AddressOf Me.OngetPublishInvsOperationCompleted
            End If
            ' Starts getPublishInvs asynchronously; its outcome arrives through
            ' getPublishInvsCompleted.
            Me.InvokeAsync("getPublishInvs", New Object() {userName, userPass}, Me.getPublishInvsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Translates a finished getPublishInvs call into the typed event.
        ''' </summary>
        Private Sub OngetPublishInvsOperationCompleted(ByVal arg As Object)
            ' Without a getPublishInvsCompleted handler, nothing is raised.
            If (Not (Me.getPublishInvsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises getPublishInvsCompleted with Results, Error, Cancelled and UserState.
                RaiseEvent getPublishInvsCompleted(Me, New getPublishInvsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReplaceInvoiceNoPublish", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReplaceInvoiceNoPublish(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String, ByVal OldPattern As String) As String
            ' convert is a Nullable(Of Integer) marked IsNullable, so when it has no value the
            ' serializer writes an explicit nil element instead of leaving it out; otherwise the
            ' integer is sent. The ten values keep the parameter order, from Account through
            ' OldPattern.
            Dim results() As Object = Me.Invoke("ReplaceInvoiceNoPublish", New Object() {Account, ACpass, xmlInvData, username, pass, fkey, convert, pattern, serial, OldPattern})
            ' The first response part is returned as the String result.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ReplaceInvoiceNoPublishAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String, ByVal OldPattern As String)
            ' The async overloads carry no XmlElement attribute on convert, yet serialization
            ' still follows the attribute on ReplaceInvoiceNoPublish, because InvokeAsync looks
            ' that method up by the operation name.
            Me.ReplaceInvoiceNoPublishAsync(Account, ACpass, xmlInvData, username, pass, fkey, convert, pattern, serial, OldPattern, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ReplaceInvoiceNoPublishAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String, ByVal OldPattern As String, ByVal userState As Object)
            ' Lazily binds and caches the ReplaceInvoiceNoPublish completion delegate.
            If (Me.ReplaceInvoiceNoPublishOperationCompleted Is Nothing) Then
                Me.ReplaceInvoiceNoPublishOperationCompleted = AddressOf Me.OnReplaceInvoiceNoPublishOperationCompleted
            End If
            ' Ten arguments in the same order as the blocking call; a Nothing convert is sent as
            ' nil here too.
            Me.InvokeAsync("ReplaceInvoiceNoPublish", New Object() {Account, ACpass, xmlInvData, username, pass, fkey, convert, pattern, serial, OldPattern}, Me.ReplaceInvoiceNoPublishOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler that raises ReplaceInvoiceNoPublishCompleted.
        ''' </summary>
        Private Sub OnReplaceInvoiceNoPublishOperationCompleted(ByVal arg As Object)
            ' Skips the raise when no one has subscribed to ReplaceInvoiceNoPublishCompleted.
            If (Not (Me.ReplaceInvoiceNoPublishCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the base class results and error exactly as produced.
                RaiseEvent ReplaceInvoiceNoPublishCompleted(Me, New ReplaceInvoiceNoPublishCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AdjustInvoiceNoPublish", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AdjustInvoiceNoPublish(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String, ByVal OldPattern As String) As String
            ' Same ten-value shape as ReplaceInvoiceNoPublish, including the nil-able convert, but
            ' sent under the AdjustInvoiceNoPublish action.
            Dim results() As Object = Me.Invoke("AdjustInvoiceNoPublish", New Object() {Account, ACpass, xmlInvData, username, pass, fkey, convert, pattern, serial, OldPattern})
            ' Returns results(0) cast to String; a fault throws before this line is reached.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AdjustInvoiceNoPublishAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String, ByVal OldPattern As String)
            ' Forwards the ten values plus Nothing for userState to the full overload.
            Me.AdjustInvoiceNoPublishAsync(Account, ACpass, xmlInvData, username, pass, fkey, convert, pattern, serial, OldPattern, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AdjustInvoiceNoPublishAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String, ByVal OldPattern As String, ByVal userState As Object)
            ' One AdjustInvoiceNoPublish callback delegate is created per client and reused for
            ' later calls.
            If (Me.AdjustInvoiceNoPublishOperationCompleted Is Nothing) Then
                Me.AdjustInvoiceNoPublishOperationCompleted = AddressOf Me.OnAdjustInvoiceNoPublishOperationCompleted
            End If
            ' Queues AdjustInvoiceNoPublish; the cached delegate routes the completion back to
            ' this class.
            Me.InvokeAsync("AdjustInvoiceNoPublish", New Object() {Account, ACpass, xmlInvData, username, pass, fkey, convert, pattern, serial, OldPattern}, Me.AdjustInvoiceNoPublishOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Final completion bridge, raising AdjustInvoiceNoPublishCompleted when an async call
        ''' ends.
        ''' </summary>
        Private Sub OnAdjustInvoiceNoPublishOperationCompleted(ByVal arg As Object)
            ' A missing AdjustInvoiceNoPublishCompleted subscriber means the outcome is discarded.
            If (Not (Me.AdjustInvoiceNoPublishCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the four completion values into AdjustInvoiceNoPublishCompletedEventArgs
                ' and raises the event.
                RaiseEvent AdjustInvoiceNoPublishCompleted(Me, New AdjustInvoiceNoPublishCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
