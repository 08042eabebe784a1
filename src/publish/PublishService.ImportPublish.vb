' Exposes operations of a remote SOAP service over HTTP, each as a blocking function plus
' event-based asynchronous overloads. A synchronous function packs its arguments into an Object
' array in parameter order and hands it to the base class Invoke. Invoke serializes a
' document/literal wrapped request, waits for the reply and returns the deserialized values. An
' asynchronous overload creates that operation's completion delegate on first use, keeps it in a
' per-operation field, and starts the request through InvokeAsync with an optional caller token.
' When the request ends, the matching private handler wraps the base class completion data in an
' operation-specific event-args object. It then raises that operation's Completed event, but only
' if a handler is attached.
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
        Public Overloads Sub ImportAndPublishInvAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer, ByVal userState As Object)
            ' The delegate is created only on the first asynchronous call of this operation and
            ' then kept in the field, so every later call reuses the same instance instead of
            ' binding a new one.
            If (Me.ImportAndPublishInvOperationCompleted Is Nothing) Then
                ' AddressOf binds the private handler below; the handler takes a single Object,
                ' which the base class fills with its completion data when the request ends.
                Me.ImportAndPublishInvOperationCompleted = AddressOf Me.OnImportAndPublishInvOperationCompleted
            End If
            ' InvokeAsync returns at once. The eight values must stay in the order of the
            ' parameters of the synchronous method named ImportAndPublishInv, because the base
            ' class maps them by position onto that method's parameter names to build the wrapped
            ' request. userState travels untouched to the completion event, so a caller running
            ' several requests can tell the results apart.
            Me.InvokeAsync("ImportAndPublishInv", New Object() {Account, ACpass, xmlInvData, username, password, pattern, serial, convert}, Me.ImportAndPublishInvOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs once the request started above finishes, whether it succeeded, failed or was
        ''' cancelled. The base class posts it through the synchronization context captured at
        ''' start, so in a UI application it runs on the calling thread.
        ''' </summary>
        Private Sub OnImportAndPublishInvOperationCompleted(ByVal arg As Object)
            ' Visual Basic keeps the event's handlers in a hidden field named after the event plus
            ' "Event"; it is Nothing when nobody subscribed, and then the result is dropped
            ' without building any event arguments.
            If (Not (Me.ImportAndPublishInvCompletedEvent) Is Nothing) Then
                ' The argument arrives typed as Object because the callback delegate is
                ' general-purpose; anything other than InvokeCompletedEventArgs would make this
                ' cast throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A server fault or network failure is not thrown here. It travels in Error
                ' together with Cancelled and the raw Results array, so listeners have to look at
                ' Error before using a result.
                RaiseEvent ImportAndPublishInvCompleted(Me, New ImportAndPublishInvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ImportAndPublishAssignedNo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImportAndPublishAssignedNo(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer) As String
            ' Invoke blocks until the reply arrives. It finds this method by the string name to
            ' read its SOAP action and wrapped-element settings, so the string must match the
            ' method name exactly. A SOAP fault from the server comes out of this call as an
            ' exception.
            Dim results() As Object = Me.Invoke("ImportAndPublishAssignedNo", New Object() {Account, ACpass, xmlInvData, username, password, pattern, serial, convert})
            ' The reply array holds the return value first, followed by any ByRef parameters; none
            ' are declared here, so only index 0 is read and cast to String.
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub ImportAndPublishAssignedNoAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer)
            ' Passing Nothing as userState means every completion raised for calls through this
            ' overload reports a Nothing UserState, so overlapping requests cannot be told apart
            ' by token.
            Me.ImportAndPublishAssignedNoAsync(Account, ACpass, xmlInvData, username, password, pattern, serial, convert, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub ImportAndPublishAssignedNoAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer, ByVal userState As Object)
            ' Each operation keeps its own delegate field, so a completion is always routed to the
            ' handler that builds the right event-args type.
            If (Me.ImportAndPublishAssignedNoOperationCompleted Is Nothing) Then
                Me.ImportAndPublishAssignedNoOperationCompleted = AddressOf Me.OnImportAndPublishAssignedNoOperationCompleted
            End If
            ' Account and ACpass come first and convert comes last, matching the synchronous
            ' function above. Swapping two String values would still compile but would send each
            ' value under the other's element name.
            Me.InvokeAsync("ImportAndPublishAssignedNo", New Object() {Account, ACpass, xmlInvData, username, password, pattern, serial, convert}, Me.ImportAndPublishAssignedNoOperationCompleted, userState)
        End Sub

        Private Sub OnImportAndPublishAssignedNoOperationCompleted(ByVal arg As Object)
            ' When nothing is subscribed to ImportAndPublishAssignedNoCompleted, the handler
            ' returns without touching the result.
            If (Not (Me.ImportAndPublishAssignedNoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is passed on whole; the String at index 0 is not cast here
                ' but left to the event-args class.
                RaiseEvent ImportAndPublishAssignedNoCompleted(Me, New ImportAndPublishAssignedNoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ImportInv", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImportInv(ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal convert As Integer) As String
            ' Only four values are sent, with no Account or ACpass, unlike the pattern-based
            ' imports. In wrapped style the request element names come from this method's
            ' parameter names, so renaming xmlInvData or convert changes what the server receives.
            Dim results() As Object = Me.Invoke("ImportInv", New Object() {xmlInvData, username, password, convert})
            ' With no ByRef parameters, index 0 is the only element read from the reply.
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub ImportInvAsync(ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal convert As Integer)
            ' Forwards with a Nothing token, so the completion reports Nothing as UserState.
            Me.ImportInvAsync(xmlInvData, username, password, convert, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub ImportInvAsync(ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal convert As Integer, ByVal userState As Object)
            ' The delegate field is filled once and reused by every later ImportInvAsync call on
            ' this instance.
            If (Me.ImportInvOperationCompleted Is Nothing) Then
                Me.ImportInvOperationCompleted = AddressOf Me.OnImportInvOperationCompleted
            End If
            ' Order must stay xmlInvData, username, password, convert. The Integer convert is
            ' boxed into the Object array and serialized as an int element.
            Me.InvokeAsync("ImportInv", New Object() {xmlInvData, username, password, convert}, Me.ImportInvOperationCompleted, userState)
        End Sub

        Private Sub OnImportInvOperationCompleted(ByVal arg As Object)
            ' The handler skips building the args object when ImportInvCompleted has no
            ' subscribers.
            If (Not (Me.ImportInvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState come from the base class; the String result stays
                ' inside Results until the args class reads it.
                RaiseEvent ImportInvCompleted(Me, New ImportInvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ImportInvByPattern", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImportInvByPattern(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer) As String
            ' Same eight values in the same order as ImportAndPublishAssignedNo. Only the
            ' operation name differs, and with it the SOAP action read from this method's
            ' attribute.
            Dim results() As Object = Me.Invoke("ImportInvByPattern", New Object() {Account, ACpass, xmlInvData, username, password, pattern, serial, convert})
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub ImportInvByPatternAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer)
            ' The short overload passes Nothing as userState and otherwise forwards every argument
            ' unchanged.
            Me.ImportInvByPatternAsync(Account, ACpass, xmlInvData, username, password, pattern, serial, convert, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub ImportInvByPatternAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer, ByVal userState As Object)
            ' Lazy one-time creation of the delegate, as with the other operations.
            If (Me.ImportInvByPatternOperationCompleted Is Nothing) Then
                Me.ImportInvByPatternOperationCompleted = AddressOf Me.OnImportInvByPatternOperationCompleted
            End If
            ' The array order must mirror the synchronous ImportInvByPattern parameters exactly,
            ' because values are matched to element names by position.
            Me.InvokeAsync("ImportInvByPattern", New Object() {Account, ACpass, xmlInvData, username, password, pattern, serial, convert}, Me.ImportInvByPatternOperationCompleted, userState)
        End Sub

        Private Sub OnImportInvByPatternOperationCompleted(ByVal arg As Object)
            ' No event arguments are built when nothing is subscribed to
            ' ImportInvByPatternCompleted.
            If (Not (Me.ImportInvByPatternCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the String reply at index 0; Error is set instead when the call
                ' failed.
                RaiseEvent ImportInvByPatternCompleted(Me, New ImportInvByPatternCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/deleteInvoiceByFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function deleteInvoiceByFkey(ByVal lstFkey As String, ByVal username As String, ByVal password As String, ByVal Account As String, ByVal ACpass As String) As String
            ' Here lstFkey comes first and the Account, ACpass pair comes last, the reverse of the
            ' import calls. Code that fills these arguments from shared values must not reuse an
            ' import call's ordering. lstFkey travels as one String; any list format inside it is
            ' not examined on this side.
            Dim results() As Object = Me.Invoke("deleteInvoiceByFkey", New Object() {lstFkey, username, password, Account, ACpass})
            ' The String reply at index 0 is returned without interpretation.
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub deleteInvoiceByFkeyAsync(ByVal lstFkey As String, ByVal username As String, ByVal password As String, ByVal Account As String, ByVal ACpass As String)
            ' Forwards with a Nothing userState.
            Me.deleteInvoiceByFkeyAsync(lstFkey, username, password, Account, ACpass, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub deleteInvoiceByFkeyAsync(ByVal lstFkey As String, ByVal username As String, ByVal password As String, ByVal Account As String, ByVal ACpass As String, ByVal userState As Object)
            ' The delegate is bound once and reused.
            If (Me.deleteInvoiceByFkeyOperationCompleted Is Nothing) Then
                Me.deleteInvoiceByFkeyOperationCompleted = AddressOf Me.OndeleteInvoiceByFkeyOperationCompleted
            End If
            ' The five values keep the same order as the synchronous deleteInvoiceByFkey, with the
            ' account pair last.
            Me.InvokeAsync("deleteInvoiceByFkey", New Object() {lstFkey, username, password, Account, ACpass}, Me.deleteInvoiceByFkeyOperationCompleted, userState)
        End Sub

        Private Sub OndeleteInvoiceByFkeyOperationCompleted(ByVal arg As Object)
            ' A completion with no subscriber to deleteInvoiceByFkeyCompleted is dropped.
            If (Not (Me.deleteInvoiceByFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Failures arrive through Error rather than as an exception on this thread.
                RaiseEvent deleteInvoiceByFkeyCompleted(Me, New deleteInvoiceByFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInvDataByFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInvDataByFkey(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal account As String, ByVal accPass As String, ByVal pattern As String) As String
            ' The credentials here are named userName, userPass, account and accPass. Those
            ' spellings, not the ones used by the other operations, become the request element
            ' names.
            Dim results() As Object = Me.Invoke("GetInvDataByFkey", New Object() {fkey, userName, userPass, account, accPass, pattern})
            ' Index 0 of the reply is cast to String.
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetInvDataByFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal account As String, ByVal accPass As String, ByVal pattern As String)
            ' The short overload supplies Nothing as the token.
            Me.GetInvDataByFkeyAsync(fkey, userName, userPass, account, accPass, pattern, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetInvDataByFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal account As String, ByVal accPass As String, ByVal pattern As String, ByVal userState As Object)
            ' The delegate is created on first use only.
            If (Me.GetInvDataByFkeyOperationCompleted Is Nothing) Then
                Me.GetInvDataByFkeyOperationCompleted = AddressOf Me.OnGetInvDataByFkeyOperationCompleted
            End If
            ' The six values keep the order fkey, userName, userPass, account, accPass, pattern.
            Me.InvokeAsync("GetInvDataByFkey", New Object() {fkey, userName, userPass, account, accPass, pattern}, Me.GetInvDataByFkeyOperationCompleted, userState)
        End Sub

        Private Sub OnGetInvDataByFkeyOperationCompleted(ByVal arg As Object)
            ' The handler returns at once when nothing is subscribed to GetInvDataByFkeyCompleted.
            If (Not (Me.GetInvDataByFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results, error, cancel flag and token are copied into the operation's
                ' own args type.
                RaiseEvent GetInvDataByFkeyCompleted(Me, New GetInvDataByFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/deleteInvoiceByID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function deleteInvoiceByID(ByVal lstID As String, ByVal username As String, ByVal password As String, ByVal Account As String, ByVal ACpass As String) As String
            ' Same shape as deleteInvoiceByFkey, with lstID in place of lstFkey. Again the account
            ' pair comes last and the list travels as one String.
            Dim results() As Object = Me.Invoke("deleteInvoiceByID", New Object() {lstID, username, password, Account, ACpass})
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub deleteInvoiceByIDAsync(ByVal lstID As String, ByVal username As String, ByVal password As String, ByVal Account As String, ByVal ACpass As String)
            ' The short overload forwards with a Nothing userState.
            Me.deleteInvoiceByIDAsync(lstID, username, password, Account, ACpass, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub deleteInvoiceByIDAsync(ByVal lstID As String, ByVal username As String, ByVal password As String, ByVal Account As String, ByVal ACpass As String, ByVal userState As Object)
            If (Me.deleteInvoiceByIDOperationCompleted Is Nothing) Then
                Me.deleteInvoiceByIDOperationCompleted = AddressOf Me.OndeleteInvoiceByIDOperationCompleted
            End If
            ' Order matters as in the synchronous function: lstID, username, password, Account,
            ' ACpass.
            Me.InvokeAsync("deleteInvoiceByID", New Object() {lstID, username, password, Account, ACpass}, Me.deleteInvoiceByIDOperationCompleted, userState)
        End Sub

        Private Sub OndeleteInvoiceByIDOperationCompleted(ByVal arg As Object)
            ' No event arguments are built without a subscriber to deleteInvoiceByIDCompleted.
            If (Not (Me.deleteInvoiceByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent deleteInvoiceByIDCompleted(Me, New deleteInvoiceByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/publishInv", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function publishInv(ByVal invIDs() As Integer, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal serial As String) As String
            ' The Integer array fills a single slot of the Object array, so Invoke serializes it
            ' as one array parameter. For IDs {5, 7} the Object array has five slots, and its
            ' first slot is the whole two-element array.
            Dim results() As Object = Me.Invoke("publishInv", New Object() {invIDs, username, password, pattern, serial})
            ' The String reply is returned as is.
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub publishInvAsync(ByVal invIDs() As Integer, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal serial As String)
            ' The short overload passes the same array reference on, with a Nothing token.
            Me.publishInvAsync(invIDs, username, password, pattern, serial, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub publishInvAsync(ByVal invIDs() As Integer, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal serial As String, ByVal userState As Object)
            ' The delegate is bound on the first asynchronous call only.
            If (Me.publishInvOperationCompleted Is Nothing) Then
                Me.publishInvOperationCompleted = AddressOf Me.OnpublishInvOperationCompleted
            End If
            ' invIDs again occupies exactly one slot, ahead of the four String values.
            Me.InvokeAsync("publishInv", New Object() {invIDs, username, password, pattern, serial}, Me.publishInvOperationCompleted, userState)
        End Sub

        Private Sub OnpublishInvOperationCompleted(ByVal arg As Object)
            ' When nothing is subscribed to publishInvCompleted, the handler does no work.
            If (Not (Me.publishInvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent publishInvCompleted(Me, New publishInvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PublishInvFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PublishInvFkey(ByVal Account As String, ByVal ACpass As String, ByVal lsFkey As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal serial As String) As String
            ' lsFkey sits third, between the account pair and the user credentials; this order
            ' differs from both the import and the delete calls.
            Dim results() As Object = Me.Invoke("PublishInvFkey", New Object() {Account, ACpass, lsFkey, username, password, pattern, serial})
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub PublishInvFkeyAsync(ByVal Account As String, ByVal ACpass As String, ByVal lsFkey As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal serial As String)
            ' The short overload forwards with Nothing as userState.
            Me.PublishInvFkeyAsync(Account, ACpass, lsFkey, username, password, pattern, serial, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub PublishInvFkeyAsync(ByVal Account As String, ByVal ACpass As String, ByVal lsFkey As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal serial As String, ByVal userState As Object)
            If (Me.PublishInvFkeyOperationCompleted Is Nothing) Then
                Me.PublishInvFkeyOperationCompleted = AddressOf Me.OnPublishInvFkeyOperationCompleted
            End If
            ' The seven values must follow the order of the synchronous PublishInvFkey parameters.
            Me.InvokeAsync("PublishInvFkey", New Object() {Account, ACpass, lsFkey, username, password, pattern, serial}, Me.PublishInvFkeyOperationCompleted, userState)
        End Sub

        Private Sub OnPublishInvFkeyOperationCompleted(ByVal arg As Object)
            ' The handler skips raising when PublishInvFkeyCompleted has no handlers.
            If (Not (Me.PublishInvFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PublishInvFkeyCompleted(Me, New PublishInvFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PublishInvByDate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PublishInvByDate(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal FromDate As String, ByVal ToDate As String) As String
            ' FromDate and ToDate are sent as plain strings with no parsing or checking here, so
            ' their format is decided entirely by the caller.
            Dim results() As Object = Me.Invoke("PublishInvByDate", New Object() {Account, ACpass, username, password, FromDate, ToDate})
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub PublishInvByDateAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal FromDate As String, ByVal ToDate As String)
            ' Forwards with a Nothing token.
            Me.PublishInvByDateAsync(Account, ACpass, username, password, FromDate, ToDate, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub PublishInvByDateAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal FromDate As String, ByVal ToDate As String, ByVal userState As Object)
            If (Me.PublishInvByDateOperationCompleted Is Nothing) Then
                Me.PublishInvByDateOperationCompleted = AddressOf Me.OnPublishInvByDateOperationCompleted
            End If
            ' The six values keep the order Account, ACpass, username, password, FromDate, ToDate.
            Me.InvokeAsync("PublishInvByDate", New Object() {Account, ACpass, username, password, FromDate, ToDate}, Me.PublishInvByDateOperationCompleted, userState)
        End Sub

        Private Sub OnPublishInvByDateOperationCompleted(ByVal arg As Object)
            ' The handler returns at once without a subscriber to PublishInvByDateCompleted.
            If (Not (Me.PublishInvByDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PublishInvByDateCompleted(Me, New PublishInvByDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateCus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateCus(ByVal XMLCusData As String, ByVal username As String, ByVal pass As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal convert As System.Nullable(Of Integer)) As Integer
            ' Here convert is Nullable(Of Integer). IsNullable True makes a Nothing value
            ' serialize as an element marked xsi:nil instead of being left out, so unlike the
            ' other operations a caller may send no number.
            Dim results() As Object = Me.Invoke("UpdateCus", New Object() {XMLCusData, username, pass, convert})
            ' The reply is unboxed from Object to Integer rather than cast to String.
            Return CType(results(0),Integer)
        End Function

        '''<remarks/>
        Public Overloads Sub UpdateCusAsync(ByVal XMLCusData As String, ByVal username As String, ByVal pass As String, ByVal convert As System.Nullable(Of Integer))
            ' The Nullable convert is passed through unchanged, including when it has no value.
            Me.UpdateCusAsync(XMLCusData, username, pass, convert, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub UpdateCusAsync(ByVal XMLCusData As String, ByVal username As String, ByVal pass As String, ByVal convert As System.Nullable(Of Integer), ByVal userState As Object)
            If (Me.UpdateCusOperationCompleted Is Nothing) Then
                Me.UpdateCusOperationCompleted = AddressOf Me.OnUpdateCusOperationCompleted
            End If
            ' A Nullable with no value is boxed as Nothing in the Object array; a value of 3 boxes
            ' as a plain Integer 3.
            Me.InvokeAsync("UpdateCus", New Object() {XMLCusData, username, pass, convert}, Me.UpdateCusOperationCompleted, userState)
        End Sub

        Private Sub OnUpdateCusOperationCompleted(ByVal arg As Object)
            ' The handler skips raising when nothing is subscribed to UpdateCusCompleted.
            If (Not (Me.UpdateCusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the boxed Integer reply; Error is set instead if the call failed.
                RaiseEvent UpdateCusCompleted(Me, New UpdateCusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/setCusCert", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function setCusCert(ByVal certSerial As String, ByVal certString As String, ByVal cusCode As String, ByVal username As String, ByVal pass As String) As Integer
            ' Five String values go out and an Integer comes back, unboxed from index 0 of the
            ' reply.
            Dim results() As Object = Me.Invoke("setCusCert", New Object() {certSerial, certString, cusCode, username, pass})
            Return CType(results(0),Integer)
        End Function

        '''<remarks/>
        Public Overloads Sub setCusCertAsync(ByVal certSerial As String, ByVal certString As String, ByVal cusCode As String, ByVal username As String, ByVal pass As String)
            ' The short overload forwards with a Nothing token.
            Me.setCusCertAsync(certSerial, certString, cusCode, username, pass, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub setCusCertAsync(ByVal certSerial As String, ByVal certString As String, ByVal cusCode As String, ByVal username As String, ByVal pass As String, ByVal userState As Object)
            If (Me.setCusCertOperationCompleted Is Nothing) Then
                Me.setCusCertOperationCompleted = AddressOf Me.OnsetCusCertOperationCompleted
            End If
            ' The order certSerial, certString, cusCode, username, pass must match the synchronous
            ' setCusCert parameters.
            Me.InvokeAsync("setCusCert", New Object() {certSerial, certString, cusCode, username, pass}, Me.setCusCertOperationCompleted, userState)
        End Sub

        Private Sub OnsetCusCertOperationCompleted(ByVal arg As Object)
            ' The handler does nothing when setCusCertCompleted has no handlers.
            If (Not (Me.setCusCertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent setCusCertCompleted(Me, New setCusCertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCertInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCertInfo(ByVal userName As String, ByVal password As String) As String
            ' The smallest request in this group: only userName and password, in that order.
            Dim results() As Object = Me.Invoke("GetCertInfo", New Object() {userName, password})
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetCertInfoAsync(ByVal userName As String, ByVal password As String)
            ' The short overload passes Nothing as userState.
            Me.GetCertInfoAsync(userName, password, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetCertInfoAsync(ByVal userName As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetCertInfoOperationCompleted Is Nothing) Then
                Me.GetCertInfoOperationCompleted = AddressOf Me.OnGetCertInfoOperationCompleted
            End If
            ' The two values keep the order of the synchronous GetCertInfo parameters.
            Me.InvokeAsync("GetCertInfo", New Object() {userName, password}, Me.GetCertInfoOperationCompleted, userState)
        End Sub

        Private Sub OnGetCertInfoOperationCompleted(ByVal arg As Object)
            ' The handler returns without work when nothing is subscribed to GetCertInfoCompleted.
            If (Not (Me.GetCertInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCertInfoCompleted(Me, New GetCertInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/syncInfomation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function syncInfomation(ByVal Account As String, ByVal ACpass As String, ByVal req As String) As String
            ' The string must keep the exact spelling of the method name, because Invoke looks the
            ' method up by it. The req value is sent as one String after the account pair, without
            ' checks here.
            Dim results() As Object = Me.Invoke("syncInfomation", New Object() {Account, ACpass, req})
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub syncInfomationAsync(ByVal Account As String, ByVal ACpass As String, ByVal req As String)
            ' Forwards with a Nothing token to the overload that takes a userState.
            Me.syncInfomationAsync(Account, ACpass, req, Nothing)
        End Sub

    End Class

End Namespace
