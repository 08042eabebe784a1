' Wraps remote SOAP operations that replace invoices, so callers can invoke each one either
' blocking or in the background. Each operation comes as a synchronous function, a pair of
' asynchronous overloads and a private completion handler, all keyed by the same operation name
' string. A blocking call goes through Invoke and returns the first result as a String. An
' asynchronous call stores its completion delegate in a field, starts InvokeAsync, and later
' raises the operation's Completed event carrying the results, error, cancellation flag and caller
' state.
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
        
        '''<remarks/>
        Public Event confirmPaymentFkeyCompleted As confirmPaymentFkeyCompletedEventHandler
        
        '''<remarks/>
        Public Event confirmPaymentDetailFkeyCompleted As confirmPaymentDetailFkeyCompletedEventHandler
        
        '''<remarks/>
        Public Event confirmPaymentFkeyVNPCompleted As confirmPaymentFkeyVNPCompletedEventHandler
        
        '''<remarks/>
        Public Event UnConfirmPaymentFkeyCompleted As UnConfirmPaymentFkeyCompletedEventHandler
        
        '''<remarks/>
        Public Event UnConfirmPaymentFkeyVNPCompleted As UnConfirmPaymentFkeyVNPCompletedEventHandler
        
        '''<remarks/>
        Public Event ResetTemCompleted As ResetTemCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAllRolesbyAccCompleted As GetAllRolesbyAccCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateNewUserbyAccCompleted As CreateNewUserbyAccCompletedEventHandler
        
        '''<remarks/>
        Public Event getSerialByPatternCompleted As getSerialByPatternCompletedEventHandler
        
        '''<remarks/>
        Public Event getPublishInvsCompleted As getPublishInvsCompletedEventHandler
        
        '''<remarks/>
        Public Event ReplaceInvoiceNoPublishCompleted As ReplaceInvoiceNoPublishCompletedEventHandler
        
        '''<remarks/>
        Public Event AdjustInvoiceNoPublishCompleted As AdjustInvoiceNoPublishCompletedEventHandler
        
        '''<remarks/>
        Public Event AdjustInvoiceMultiCompleted As AdjustInvoiceMultiCompletedEventHandler
        
        '''<remarks/>
        Public Event ImportAttachmentByNoCompleted As ImportAttachmentByNoCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFileCompleted As GetFileCompletedEventHandler
        
        '''<remarks/>
        Public Event ReplaceAssignedNoNewPatternCompleted As ReplaceAssignedNoNewPatternCompletedEventHandler
        
        '''<remarks/>
        Public Event AdjustAssignedNoNewPatternCompleted As AdjustAssignedNoNewPatternCompletedEventHandler
        
        '''<remarks/>
        Public Event AdjustInvoiceNewPatternCompleted As AdjustInvoiceNewPatternCompletedEventHandler
        
        '''<remarks/>
        Public Event ReplaceInvoiceNewPatternCompleted As ReplaceInvoiceNewPatternCompletedEventHandler
        
        '''<remarks/>
        Public Event ImportAttachmentByFkeyCompleted As ImportAttachmentByFkeyCompletedEventHandler
        
        '''<remarks/>
        Public Event MessageReceivedCompleted As MessageReceivedCompletedEventHandler
        
        '''<remarks/>
        Public Event RetrySendInvCompleted As RetrySendInvCompletedEventHandler
        
        '''<remarks/>
        Public Event confirmPaymentFkeyPatternCompleted As confirmPaymentFkeyPatternCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/replaceInv", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function replaceInv(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal convert As System.Nullable(Of Integer)) As String
            ' Invoke blocks until the response arrives and finds the SOAP metadata by the name
            ' "replaceInv", so the string must match this method's name. The array is serialized
            ' by position, so its order must match the parameter list exactly. A server fault
            ' comes back as a thrown SoapException, not as a return value.
            Dim results() As Object = Me.Invoke("replaceInv", New Object() {Account, ACpass, xmlInvData, username, pass, fkey, convert})
            ' results(0) is the single return element of the wrapped literal response. If that
            ' element is nil or missing, the cast yields Nothing rather than throwing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub replaceInvAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal convert As System.Nullable(Of Integer))
            ' Passes Nothing as the user state, so Completed handlers cannot tell overlapping
            ' calls of this overload apart.
            Me.replaceInvAsync(Account, ACpass, xmlInvData, username, pass, fkey, convert, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub replaceInvAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal convert As System.Nullable(Of Integer), ByVal userState As Object)
            ' The delegate is made on the first asynchronous call and reused afterwards, so
            ' repeated calls share one callback instead of allocating a new one each time.
            If (Me.replaceInvOperationCompleted Is Nothing) Then
                Me.replaceInvOperationCompleted = AddressOf Me.OnreplaceInvOperationCompleted
            End If
            ' Returns at once. The callback runs when the request finishes, fails or is cancelled,
            ' and userState travels through unchanged so the event handler can match the result to
            ' this call.
            Me.InvokeAsync("replaceInv", New Object() {Account, ACpass, xmlInvData, username, pass, fkey, convert}, Me.replaceInvOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the framework's completion object and turns it into the operation-specific
        ''' event arguments.
        ''' </summary>
        Private Sub OnreplaceInvOperationCompleted(ByVal arg As Object)
            ' replaceInvCompletedEvent is the backing field Visual Basic creates for the
            ' replaceInvCompleted event. When no handler is attached, the result is dropped
            ' without building event arguments.
            If (Not (Me.replaceInvCompletedEvent) Is Nothing) Then
                ' The framework always passes an InvokeCompletedEventArgs here, so the cast only
                ' restores the concrete type from the Object parameter.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results, Error, Cancelled and UserState values are copied as received. A
                ' failed call still raises the event, with Error set, so handlers should check
                ' Error and Cancelled before reading the result.
                RaiseEvent replaceInvCompleted(Me, New replaceInvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReplaceInvoiceAction", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReplaceInvoiceAction(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal Attachfile As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String) As String
            ' Sends ten values in the declared order: credentials, invoice XML, fkey, attachment,
            ' convert, then pattern and serial. Because convert is marked IsNullable, a Nothing
            ' value goes out as a nil element rather than being left out.
            Dim results() As Object = Me.Invoke("ReplaceInvoiceAction", New Object() {Account, ACpass, xmlInvData, username, pass, fkey, Attachfile, convert, pattern, serial})
            ' Same extraction as replaceInv. The operation returns one string, and Nothing comes
            ' back when the response element is nil.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ReplaceInvoiceActionAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal Attachfile As String, ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String)
            ' Convenience overload that forwards every argument unchanged and uses Nothing as the
            ' user state.
            Me.ReplaceInvoiceActionAsync(Account, ACpass, xmlInvData, username, pass, fkey, Attachfile, convert, pattern, serial, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ReplaceInvoiceActionAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal Attachfile As String, ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String, ByVal userState As Object)
            ' Lazily binds the completion delegate for ReplaceInvoiceAction, following the same
            ' one-time pattern as replaceInv.
            If (Me.ReplaceInvoiceActionOperationCompleted Is Nothing) Then
                Me.ReplaceInvoiceActionOperationCompleted = AddressOf Me.OnReplaceInvoiceActionOperationCompleted
            End If
            ' The operation name and the argument order must match the synchronous
            ' ReplaceInvoiceAction call. Otherwise the background request would serialize a
            ' different message than the blocking one.
            Me.InvokeAsync("ReplaceInvoiceAction", New Object() {Account, ACpass, xmlInvData, username, pass, fkey, Attachfile, convert, pattern, serial}, Me.ReplaceInvoiceActionOperationCompleted, userState)
        End Sub
        
        Private Sub OnReplaceInvoiceActionOperationCompleted(ByVal arg As Object)
            ' Skips the work when nothing is subscribed to ReplaceInvoiceActionCompleted.
            If (Not (Me.ReplaceInvoiceActionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the operation-specific argument object so handlers receive this
                ' operation's own event type instead of the generic framework arguments.
                RaiseEvent ReplaceInvoiceActionCompleted(Me, New ReplaceInvoiceActionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReplaceActionAssignedNo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReplaceActionAssignedNo(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal Attachfile As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String) As String
            ' Same ten-value shape as ReplaceInvoiceAction, but sent under the separate operation
            ' name "ReplaceActionAssignedNo". Mixing up the two names would call the other server
            ' operation with identical arguments.
            Dim results() As Object = Me.Invoke("ReplaceActionAssignedNo", New Object() {Account, ACpass, xmlInvData, username, pass, fkey, Attachfile, convert, pattern, serial})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ReplaceActionAssignedNoAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal Attachfile As String, ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String)
            ' Forwards with Nothing as the user state.
            Me.ReplaceActionAssignedNoAsync(Account, ACpass, xmlInvData, username, pass, fkey, Attachfile, convert, pattern, serial, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ReplaceActionAssignedNoAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal Attachfile As String, ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String, ByVal userState As Object)
            ' The delegate for ReplaceActionAssignedNo is created once, on the first asynchronous
            ' call.
            If (Me.ReplaceActionAssignedNoOperationCompleted Is Nothing) Then
                Me.ReplaceActionAssignedNoOperationCompleted = AddressOf Me.OnReplaceActionAssignedNoOperationCompleted
            End If
            ' The name and argument order here must match the synchronous ReplaceActionAssignedNo
            ' call.
            Me.InvokeAsync("ReplaceActionAssignedNo", New Object() {Account, ACpass, xmlInvData, username, pass, fkey, Attachfile, convert, pattern, serial}, Me.ReplaceActionAssignedNoOperationCompleted, userState)
        End Sub
        
        Private Sub OnReplaceActionAssignedNoOperationCompleted(ByVal arg As Object)
            ' Tests the backing field of ReplaceActionAssignedNoCompleted, so no arguments are
            ' built when nobody listens.
            If (Not (Me.ReplaceActionAssignedNoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors and cancellation reach the handler through these arguments. Nothing is
                ' thrown on the callback thread.
                RaiseEvent ReplaceActionAssignedNoCompleted(Me, New ReplaceActionAssignedNoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReplaceInvoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReplaceInvoice(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal AttachFile As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal convert As System.Nullable(Of Integer)) As String
            ' Sends eight values: the ten-value shape without pattern and serial, with AttachFile
            ' placed before convert. Positional serialization means swapping AttachFile and
            ' convert would put the wrong value in each element.
            Dim results() As Object = Me.Invoke("ReplaceInvoice", New Object() {Account, ACpass, xmlInvData, username, pass, fkey, AttachFile, convert})
            ' Returns the single string result, or Nothing when the server sends a nil element.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ReplaceInvoiceAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal AttachFile As String, ByVal convert As System.Nullable(Of Integer))
            ' Forwards to the user-state overload with Nothing, so overlapping ReplaceInvoice
            ' calls made through here share the same empty state.
            Me.ReplaceInvoiceAsync(Account, ACpass, xmlInvData, username, pass, fkey, AttachFile, convert, Nothing)
        End Sub
        
    End Class
    
End Namespace
