' Acts as a client proxy for a SOAP web service. Each remote operation has a blocking function
' that sends its arguments in order through Invoke and casts the first returned object to String.
' Each operation also has a pair of Async overloads that start the same request through
' InvokeAsync and report back through a Completed event. One callback field per operation is
' created lazily and shared by every asynchronous call of that operation; it turns the base
' class's InvokeCompletedEventArgs into an operation-specific args object and raises the event
' only when a handler is attached, so handlers must be subscribed before the call completes. The
' event-args classes at the end hold a results array and rethrow the stored error or cancellation
' when Result is read.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace business
    
    Partial Public Class BusinessService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts as Nothing and is set the first time UnConfirmPaymentFkeyPatternAsync runs; after
        ''' that the same delegate serves every asynchronous call of this operation. The fields
        ''' below follow the same rule, each paired with its own On...OperationCompleted method.
        ''' </summary>
        Private UnConfirmPaymentFkeyPatternOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AdjustReplaceInvSmartCAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private cancelInvDetailFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UnconfirmPaymentDetailFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetHashWithOutInvTokenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetHashWithOutInvSmartCAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AdjustReplaceWithOutInvTokenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AdjustReplaceWithOutInvSmartCAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getCompanyConfigOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The attribute supplies the SOAP action and the request and response namespaces. Wrapped
        ''' with Literal means the five arguments are written as child elements of one element named
        ''' after the operation, named after the parameters here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UnConfirmPaymentFkeyPattern", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UnConfirmPaymentFkeyPattern(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String, ByVal pattern As String, ByVal serial As String) As String
            ' Invoke finds the attribute through the method name given as a string, so the string
            ' must match this function's name. The array must list values in the same order as the
            ' parameter list, because the base class pairs them by position. SOAP faults and
            ' transport errors come out of this call as exceptions.
            Dim results() As Object = Me.Invoke("UnConfirmPaymentFkeyPattern", New Object() {lstFkey, userName, userPass, pattern, serial})
            ' results(0) is the deserialized return element. A Nothing element gives Nothing, and
            ' a non-string value raises InvalidCastException.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so handlers of the completion event get no token to tell
        ''' concurrent calls of this operation apart.
        ''' </summary>
        Public Overloads Sub UnConfirmPaymentFkeyPatternAsync(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String, ByVal pattern As String, ByVal serial As String)
            Me.UnConfirmPaymentFkeyPatternAsync(lstFkey, userName, userPass, pattern, serial, Nothing)
        End Sub
        
        Public Overloads Sub UnConfirmPaymentFkeyPatternAsync(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String, ByVal pattern As String, ByVal serial As String, ByVal userState As Object)
            ' Creates the delegate once so later calls reuse it instead of building a new one each
            ' time.
            If (Me.UnConfirmPaymentFkeyPatternOperationCompleted Is Nothing) Then
                Me.UnConfirmPaymentFkeyPatternOperationCompleted = AddressOf Me.OnUnConfirmPaymentFkeyPatternOperationCompleted
            End If
            ' Returns at once. When the exchange ends, the base class calls the stored callback
            ' with an InvokeCompletedEventArgs holding the results array, any error, the cancelled
            ' flag and the userState given here, which is also the key CancelAsync uses to find
            ' this call.
            Me.InvokeAsync("UnConfirmPaymentFkeyPattern", New Object() {lstFkey, userName, userPass, pattern, serial}, Me.UnConfirmPaymentFkeyPatternOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs built by the base class and arrives typed as Object
        ''' because the delegate is a SendOrPostCallback.
        ''' </summary>
        Private Sub OnUnConfirmPaymentFkeyPatternOperationCompleted(ByVal arg As Object)
            ' UnConfirmPaymentFkeyPatternCompletedEvent is the hidden backing field VB creates for
            ' the event declared below. With no handler attached it is Nothing, and the outcome,
            ' including any error, is dropped without notice.
            If (Not (Me.UnConfirmPaymentFkeyPatternCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error and cancelled flag are handed on instead of thrown here, so an
                ' asynchronous failure never escapes from the callback and is seen only through
                ' the args object.
                RaiseEvent UnConfirmPaymentFkeyPatternCompleted(Me, New UnConfirmPaymentFkeyPatternCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Handlers run through the synchronization context that was current when the Async call
        ''' started, so in a UI application they run on the thread that made the call.
        ''' </summary>
        Public Event UnConfirmPaymentFkeyPatternCompleted As UnConfirmPaymentFkeyPatternCompletedEventHandler
        
        ''' <summary>
        ''' Eight values travel in this order, with type sent as an XML integer. Changing the
        ''' parameter list without making the same change in the array below would put values under
        ''' the wrong element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AdjustReplaceInvSmartCA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AdjustReplaceInvSmartCA(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal type As Integer, ByVal pattern As String, ByVal serial As String) As String
            ' Same blocking pattern: the string names this function, and the array mirrors the
            ' parameter order.
            Dim results() As Object = Me.Invoke("AdjustReplaceInvSmartCA", New Object() {Account, ACpass, xmlInvData, username, password, type, pattern, serial})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub AdjustReplaceInvSmartCAAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal type As Integer, ByVal pattern As String, ByVal serial As String)
            Me.AdjustReplaceInvSmartCAAsync(Account, ACpass, xmlInvData, username, password, type, pattern, serial, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses the operation's shared callback and passes userState through unchanged, so a
        ''' handler can match the result to the call that started it.
        ''' </summary>
        Public Overloads Sub AdjustReplaceInvSmartCAAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal type As Integer, ByVal pattern As String, ByVal serial As String, ByVal userState As Object)
            If (Me.AdjustReplaceInvSmartCAOperationCompleted Is Nothing) Then
                Me.AdjustReplaceInvSmartCAOperationCompleted = AddressOf Me.OnAdjustReplaceInvSmartCAOperationCompleted
            End If
            Me.InvokeAsync("AdjustReplaceInvSmartCA", New Object() {Account, ACpass, xmlInvData, username, password, type, pattern, serial}, Me.AdjustReplaceInvSmartCAOperationCompleted, userState)
        End Sub

        Private Sub OnAdjustReplaceInvSmartCAOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing field so the args object is built only when someone will
            ' receive it.
            If (Not (Me.AdjustReplaceInvSmartCACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AdjustReplaceInvSmartCACompleted(Me, New AdjustReplaceInvSmartCACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        Public Event AdjustReplaceInvSmartCACompleted As AdjustReplaceInvSmartCACompletedEventHandler
        
        ''' <summary>
        ''' checkPayment is a Boolean and is written as an XML boolean. The other five arguments are
        ''' strings carried as separate elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/cancelInvDetailFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cancelInvDetailFkey(ByVal Account As String, ByVal ACpass As String, ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String, ByVal checkPayment As Boolean) As String
            ' The results array holds the return value first. This operation has no ByRef
            ' parameters, so there are no further entries to read.
            Dim results() As Object = Me.Invoke("cancelInvDetailFkey", New Object() {Account, ACpass, lstFkey, userName, userPass, checkPayment})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub cancelInvDetailFkeyAsync(ByVal Account As String, ByVal ACpass As String, ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String, ByVal checkPayment As Boolean)
            Me.cancelInvDetailFkeyAsync(Account, ACpass, lstFkey, userName, userPass, checkPayment, Nothing)
        End Sub
        
        ''' <summary>
        ''' Calls started before any handler is attached still run to completion; their outcome is
        ''' lost only if no handler exists when the callback fires.
        ''' </summary>
        Public Overloads Sub cancelInvDetailFkeyAsync(ByVal Account As String, ByVal ACpass As String, ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String, ByVal checkPayment As Boolean, ByVal userState As Object)
            If (Me.cancelInvDetailFkeyOperationCompleted Is Nothing) Then
                Me.cancelInvDetailFkeyOperationCompleted = AddressOf Me.OncancelInvDetailFkeyOperationCompleted
            End If
            Me.InvokeAsync("cancelInvDetailFkey", New Object() {Account, ACpass, lstFkey, userName, userPass, checkPayment}, Me.cancelInvDetailFkeyOperationCompleted, userState)
        End Sub

        Private Sub OncancelInvDetailFkeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.cancelInvDetailFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent cancelInvDetailFkeyCompleted(Me, New cancelInvDetailFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        Public Event cancelInvDetailFkeyCompleted As cancelInvDetailFkeyCompletedEventHandler
        
        ''' <summary>
        ''' Takes only three strings and, unlike cancelInvDetailFkey, no Account or ACpass pair, so
        ''' the request body has just these three elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UnconfirmPaymentDetailFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UnconfirmPaymentDetailFkey(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String) As String
            Dim results() As Object = Me.Invoke("UnconfirmPaymentDetailFkey", New Object() {lstFkey, userName, userPass})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UnconfirmPaymentDetailFkeyAsync(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String)
            Me.UnconfirmPaymentDetailFkeyAsync(lstFkey, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' All overloads of this operation funnel into this one, which alone touches the callback
        ''' field.
        ''' </summary>
        Public Overloads Sub UnconfirmPaymentDetailFkeyAsync(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.UnconfirmPaymentDetailFkeyOperationCompleted Is Nothing) Then
                Me.UnconfirmPaymentDetailFkeyOperationCompleted = AddressOf Me.OnUnconfirmPaymentDetailFkeyOperationCompleted
            End If
            Me.InvokeAsync("UnconfirmPaymentDetailFkey", New Object() {lstFkey, userName, userPass}, Me.UnconfirmPaymentDetailFkeyOperationCompleted, userState)
        End Sub

        Private Sub OnUnconfirmPaymentDetailFkeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.UnconfirmPaymentDetailFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UnconfirmPaymentDetailFkeyCompleted(Me, New UnconfirmPaymentDetailFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        Public Event UnconfirmPaymentDetailFkeyCompleted As UnconfirmPaymentDetailFkeyCompletedEventHandler
        
        ''' <summary>
        ''' Fifteen values are sent: strings, the Decimal oldNo and the Integers type, oldInvType
        ''' and convert. strOldArisingDate is a plain string, so its format is whatever the caller
        ''' builds, and no date conversion happens here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetHashWithOutInvToken", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHashWithOutInvToken(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal serialCert As String, ByVal type As Integer, ByVal oldPattern As String, ByVal oldSerial As String, ByVal oldNo As Decimal, ByVal strOldArisingDate As String, ByVal oldInvType As Integer, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer) As String
            ' With fifteen positional entries, a swap between two same-typed neighbours such as
            ' oldPattern and oldSerial would still serialize and would go unnoticed until the
            ' service answered.
            Dim results() As Object = Me.Invoke("GetHashWithOutInvToken", New Object() {Account, ACpass, xmlInvData, username, password, serialCert, type, oldPattern, oldSerial, oldNo, strOldArisingDate, oldInvType, pattern, serial, convert})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetHashWithOutInvTokenAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal serialCert As String, ByVal type As Integer, ByVal oldPattern As String, ByVal oldSerial As String, ByVal oldNo As Decimal, ByVal strOldArisingDate As String, ByVal oldInvType As Integer, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer)
            Me.GetHashWithOutInvTokenAsync(Account, ACpass, xmlInvData, username, password, serialCert, type, oldPattern, oldSerial, oldNo, strOldArisingDate, oldInvType, pattern, serial, convert, Nothing)
        End Sub
        
        ''' <summary>
        ''' The sixteenth argument, userState, is not sent to the service; it stays local and comes
        ''' back in the completion args.
        ''' </summary>
        Public Overloads Sub GetHashWithOutInvTokenAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal serialCert As String, ByVal type As Integer, ByVal oldPattern As String, ByVal oldSerial As String, ByVal oldNo As Decimal, ByVal strOldArisingDate As String, ByVal oldInvType As Integer, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer, ByVal userState As Object)
            If (Me.GetHashWithOutInvTokenOperationCompleted Is Nothing) Then
                Me.GetHashWithOutInvTokenOperationCompleted = AddressOf Me.OnGetHashWithOutInvTokenOperationCompleted
            End If
            Me.InvokeAsync("GetHashWithOutInvToken", New Object() {Account, ACpass, xmlInvData, username, password, serialCert, type, oldPattern, oldSerial, oldNo, strOldArisingDate, oldInvType, pattern, serial, convert}, Me.GetHashWithOutInvTokenOperationCompleted, userState)
        End Sub

        Private Sub OnGetHashWithOutInvTokenOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHashWithOutInvTokenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHashWithOutInvTokenCompleted(Me, New GetHashWithOutInvTokenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        Public Event GetHashWithOutInvTokenCompleted As GetHashWithOutInvTokenCompletedEventHandler
        
        ''' <summary>
        ''' Has exactly the same signature as GetHashWithOutInvToken, so only the operation name
        ''' separates them. A wrong name string here would send an identical payload to the other
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetHashWithOutInvSmartCA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHashWithOutInvSmartCA(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal serialCert As String, ByVal type As Integer, ByVal oldPattern As String, ByVal oldSerial As String, ByVal oldNo As Decimal, ByVal strOldArisingDate As String, ByVal oldInvType As Integer, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer) As String
            Dim results() As Object = Me.Invoke("GetHashWithOutInvSmartCA", New Object() {Account, ACpass, xmlInvData, username, password, serialCert, type, oldPattern, oldSerial, oldNo, strOldArisingDate, oldInvType, pattern, serial, convert})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetHashWithOutInvSmartCAAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal serialCert As String, ByVal type As Integer, ByVal oldPattern As String, ByVal oldSerial As String, ByVal oldNo As Decimal, ByVal strOldArisingDate As String, ByVal oldInvType As Integer, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer)
            Me.GetHashWithOutInvSmartCAAsync(Account, ACpass, xmlInvData, username, password, serialCert, type, oldPattern, oldSerial, oldNo, strOldArisingDate, oldInvType, pattern, serial, convert, Nothing)
        End Sub
        
        ''' <summary>
        ''' Keeps a callback separate from the token variant, so completions of the two operations
        ''' raise different events even though their arguments match.
        ''' </summary>
        Public Overloads Sub GetHashWithOutInvSmartCAAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal serialCert As String, ByVal type As Integer, ByVal oldPattern As String, ByVal oldSerial As String, ByVal oldNo As Decimal, ByVal strOldArisingDate As String, ByVal oldInvType As Integer, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer, ByVal userState As Object)
            If (Me.GetHashWithOutInvSmartCAOperationCompleted Is Nothing) Then
                Me.GetHashWithOutInvSmartCAOperationCompleted = AddressOf Me.OnGetHashWithOutInvSmartCAOperationCompleted
            End If
            Me.InvokeAsync("GetHashWithOutInvSmartCA", New Object() {Account, ACpass, xmlInvData, username, password, serialCert, type, oldPattern, oldSerial, oldNo, strOldArisingDate, oldInvType, pattern, serial, convert}, Me.GetHashWithOutInvSmartCAOperationCompleted, userState)
        End Sub

        Private Sub OnGetHashWithOutInvSmartCAOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHashWithOutInvSmartCACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHashWithOutInvSmartCACompleted(Me, New GetHashWithOutInvSmartCACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        Public Event GetHashWithOutInvSmartCACompleted As GetHashWithOutInvSmartCACompletedEventHandler
        
        ''' <summary>
        ''' Same eight-value shape as AdjustReplaceInvSmartCA, sent under this operation's own SOAP
        ''' action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AdjustReplaceWithOutInvToken", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AdjustReplaceWithOutInvToken(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal type As Integer, ByVal pattern As String, ByVal serial As String) As String
            Dim results() As Object = Me.Invoke("AdjustReplaceWithOutInvToken", New Object() {Account, ACpass, xmlInvData, username, password, type, pattern, serial})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub AdjustReplaceWithOutInvTokenAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal type As Integer, ByVal pattern As String, ByVal serial As String)
            Me.AdjustReplaceWithOutInvTokenAsync(Account, ACpass, xmlInvData, username, password, type, pattern, serial, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each Async overload pair in this class differs only in its name strings and event types,
        ''' so changes to one pattern usually need repeating in the others.
        ''' </summary>
        Public Overloads Sub AdjustReplaceWithOutInvTokenAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal type As Integer, ByVal pattern As String, ByVal serial As String, ByVal userState As Object)
            If (Me.AdjustReplaceWithOutInvTokenOperationCompleted Is Nothing) Then
                Me.AdjustReplaceWithOutInvTokenOperationCompleted = AddressOf Me.OnAdjustReplaceWithOutInvTokenOperationCompleted
            End If
            Me.InvokeAsync("AdjustReplaceWithOutInvToken", New Object() {Account, ACpass, xmlInvData, username, password, type, pattern, serial}, Me.AdjustReplaceWithOutInvTokenOperationCompleted, userState)
        End Sub

        Private Sub OnAdjustReplaceWithOutInvTokenOperationCompleted(ByVal arg As Object)
            If (Not (Me.AdjustReplaceWithOutInvTokenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AdjustReplaceWithOutInvTokenCompleted(Me, New AdjustReplaceWithOutInvTokenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        Public Event AdjustReplaceWithOutInvTokenCompleted As AdjustReplaceWithOutInvTokenCompletedEventHandler
        
        ''' <summary>
        ''' Twin of AdjustReplaceWithOutInvToken with an identical argument list.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AdjustReplaceWithOutInvSmartCA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AdjustReplaceWithOutInvSmartCA(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal type As Integer, ByVal pattern As String, ByVal serial As String) As String
            Dim results() As Object = Me.Invoke("AdjustReplaceWithOutInvSmartCA", New Object() {Account, ACpass, xmlInvData, username, password, type, pattern, serial})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub AdjustReplaceWithOutInvSmartCAAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal type As Integer, ByVal pattern As String, ByVal serial As String)
            Me.AdjustReplaceWithOutInvSmartCAAsync(Account, ACpass, xmlInvData, username, password, type, pattern, serial, Nothing)
        End Sub
        
        Public Overloads Sub AdjustReplaceWithOutInvSmartCAAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal type As Integer, ByVal pattern As String, ByVal serial As String, ByVal userState As Object)
            If (Me.AdjustReplaceWithOutInvSmartCAOperationCompleted Is Nothing) Then
                Me.AdjustReplaceWithOutInvSmartCAOperationCompleted = AddressOf Me.OnAdjustReplaceWithOutInvSmartCAOperationCompleted
            End If
            Me.InvokeAsync("AdjustReplaceWithOutInvSmartCA", New Object() {Account, ACpass, xmlInvData, username, password, type, pattern, serial}, Me.AdjustReplaceWithOutInvSmartCAOperationCompleted, userState)
        End Sub

        Private Sub OnAdjustReplaceWithOutInvSmartCAOperationCompleted(ByVal arg As Object)
            ' A handler attached to AdjustReplaceWithOutInvTokenCompleted does not see these
            ' completions; each operation raises only its own event.
            If (Not (Me.AdjustReplaceWithOutInvSmartCACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AdjustReplaceWithOutInvSmartCACompleted(Me, New AdjustReplaceWithOutInvSmartCACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        Public Event AdjustReplaceWithOutInvSmartCACompleted As AdjustReplaceWithOutInvSmartCACompletedEventHandler
        
        ''' <summary>
        ''' Takes the account pair and a configKey and returns the service's answer as one string,
        ''' which callers must parse themselves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getCompanyConfig", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getCompanyConfig(ByVal Account As String, ByVal ACpass As String, ByVal configKey As String) As String
            Dim results() As Object = Me.Invoke("getCompanyConfig", New Object() {Account, ACpass, configKey})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getCompanyConfigAsync(ByVal Account As String, ByVal ACpass As String, ByVal configKey As String)
            Me.getCompanyConfigAsync(Account, ACpass, configKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState works as with the other operations, so a caller can ask for several keys at
        ''' once and match each answer to its key through userState.
        ''' </summary>
        Public Overloads Sub getCompanyConfigAsync(ByVal Account As String, ByVal ACpass As String, ByVal configKey As String, ByVal userState As Object)
            If (Me.getCompanyConfigOperationCompleted Is Nothing) Then
                Me.getCompanyConfigOperationCompleted = AddressOf Me.OngetCompanyConfigOperationCompleted
            End If
            Me.InvokeAsync("getCompanyConfig", New Object() {Account, ACpass, configKey}, Me.getCompanyConfigOperationCompleted, userState)
        End Sub

        Private Sub OngetCompanyConfigOperationCompleted(ByVal arg As Object)
            If (Not (Me.getCompanyConfigCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getCompanyConfigCompleted(Me, New getCompanyConfigCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        Public Event getCompanyConfigCompleted As getCompanyConfigCompletedEventHandler
        
        ''' <summary>
        ''' Hides the base method with an identical call. The userState given must be the same
        ''' object passed to the Async overload; a cancelled call still completes, and its args
        ''' carry Cancelled set to True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for a URL whose host is localhost, compared without case, on a port of
        ''' 1024 or higher. For example, port 8080 gives True and port 80 gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or an empty string returns False before any parsing is tried.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The System.Uri constructor throws UriFormatException for text that is not an
            ' absolute URI, so the function does not return False for malformed input.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' A URL with no explicit port takes its scheme default, which is 80 for HTTP and 443
            ' for HTTPS, so it fails the port test.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Carries the outcome of an asynchronous replaceInv call, keeping the raw results array next
    ''' to the error, cancelled flag and userState stored by the base class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class replaceInvCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array comes from the protocol layer; element 0 is the operation's return value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend so that only code in this assembly can build it, with values taken straight from
        ''' an InvokeCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result is the point where an asynchronous failure turns into an exception for
        ''' the handler.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Throws TargetInvocationException wrapping Error when the call failed, or
                ' InvalidOperationException when it was cancelled, so results(0) is read only
                ' after a successful call.
                Me.RaiseExceptionIfNecessary
                ' Cast as in the blocking functions: a Nothing element gives Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same layout as replaceInvCompletedEventArgs, used for the ReplaceInvoiceAction completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ReplaceInvoiceActionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Checking Error and Cancelled before reading this property avoids the exception thrown
        ''' for failed or cancelled calls.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the ReplaceActionAssignedNo completion with the same single string result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ReplaceActionAssignedNoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array reference as passed, without copying it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result args for the ReplaceInvoice completion, read the same way as the classes above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ReplaceInvoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' userState stays readable from the base class even when this line throws, so a
                ' handler can still identify which call failed.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result args for adjustInv. Like the others, it exposes only element 0 of the results array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class adjustInvCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Same guard as in the other args classes: a failed or cancelled call never
                ' reaches the cast below.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
