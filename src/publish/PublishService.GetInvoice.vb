' Gives callers synchronous and asynchronous SOAP access to eleven invoice-related web operations,
' plus the completion handler for getStatusInv. Every operation follows the same chain: the
' synchronous function passes its arguments in order to the base class Invoke and returns the
' first result as a String. The short Async overload forwards with a Nothing user state. The full
' Async overload caches a completion delegate in a per-operation field and calls InvokeAsync. The
' base class then calls the private On…OperationCompleted method, which re-raises the outcome as
' that operation's typed Completed event.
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
        ''' Completion callback for the asynchronous getStatusInv call; InvokeAsync calls it through
        ''' the cached delegate once the response, a fault or a cancellation is known.
        ''' </summary>
        Private Sub OngetStatusInvOperationCompleted(ByVal arg As Object)
            ' The hidden event backing field is Nothing when no handler is attached, so the result
            ' is dropped and no event-args object is built.
            If (Not (Me.getStatusInvCompletedEvent) Is Nothing) Then
                ' The base class always hands the callback an InvokeCompletedEventArgs boxed as
                ' Object, so this cast recovers Results, Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw results array through unchanged; the typed args class picks the
                ' return value out of it, and a fault arrives in Error rather than being thrown
                ' here.
                RaiseEvent getStatusInvCompleted(Me, New getStatusInvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getHashInv", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getHashInv(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal serialCert As String, ByVal xmlFkeyInv As String, ByVal pattern As String) As <System.Xml.Serialization.XmlElementAttribute("getHashInvResult")> String
            ' Invoke finds this method by the name string, so the string must match the function
            ' name exactly. The array must follow the parameter order, because each value is
            ' serialized as a child of the wrapped request element in that order. A SOAP fault
            ' surfaces here as an exception.
            Dim results() As Object = Me.Invoke("getHashInv", New Object() {Account, ACpass, username, password, serialCert, xmlFkeyInv, pattern})
            ' Results holds the return value first, read from the getHashInvResult element; if
            ' that element is missing the cast gives Nothing rather than failing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getHashInvAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal serialCert As String, ByVal xmlFkeyInv As String, ByVal pattern As String)
            ' Forwards with a Nothing user state, so completions of overlapping calls started this
            ' way cannot be told apart in the event args.
            Me.getHashInvAsync(Account, ACpass, username, password, serialCert, xmlFkeyInv, pattern, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getHashInvAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal serialCert As String, ByVal xmlFkeyInv As String, ByVal pattern As String, ByVal userState As Object)
            ' The delegate is created once and then reused, so repeated async calls do not
            ' allocate a new callback each time.
            If (Me.getHashInvOperationCompleted Is Nothing) Then
                Me.getHashInvOperationCompleted = AddressOf Me.OngetHashInvOperationCompleted
            End If
            ' Returns at once; the response is later delivered to OngetHashInvOperationCompleted
            ' through the synchronization context captured when this call starts. A non-Nothing
            ' userState still in use by a pending call is refused by the base class.
            Me.InvokeAsync("getHashInv", New Object() {Account, ACpass, username, password, serialCert, xmlFkeyInv, pattern}, Me.getHashInvOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the generic completion of getHashInv into getHashInvCompleted for subscribers;
        ''' nothing happens if no handler is attached.
        ''' </summary>
        Private Sub OngetHashInvOperationCompleted(ByVal arg As Object)
            If (Not (Me.getHashInvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is copied from the value given to getHashInvAsync, so a handler can
                ' match this completion to the call that started it.
                RaiseEvent getHashInvCompleted(Me, New getHashInvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInvoiceByFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInvoiceByFkey(ByVal username As String, ByVal password As String, ByVal comtaxcode As String, ByVal pattern As String, ByVal serial As String, ByVal notax As String, ByVal fkey As String) As <System.Xml.Serialization.XmlElementAttribute("GetInvoiceByFkeyResult")> String
            ' Seven string values in this order make up the wrapped GetInvoiceByFkey request;
            ' swapping two same-typed arguments still compiles but sends each value under the
            ' wrong element.
            Dim results() As Object = Me.Invoke("GetInvoiceByFkey", New Object() {username, password, comtaxcode, pattern, serial, notax, fkey})
            ' The reply arrives as a single string from GetInvoiceByFkeyResult and is returned as
            ' is, without parsing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInvoiceByFkeyAsync(ByVal username As String, ByVal password As String, ByVal comtaxcode As String, ByVal pattern As String, ByVal serial As String, ByVal notax As String, ByVal fkey As String)
            ' Without a user state, a caller that runs several GetInvoiceByFkey requests at once
            ' must tell the results apart by content alone.
            Me.GetInvoiceByFkeyAsync(username, password, comtaxcode, pattern, serial, notax, fkey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInvoiceByFkeyAsync(ByVal username As String, ByVal password As String, ByVal comtaxcode As String, ByVal pattern As String, ByVal serial As String, ByVal notax As String, ByVal fkey As String, ByVal userState As Object)
            ' The callback field is set on first use, so every later GetInvoiceByFkeyAsync call
            ' shares the same delegate instance.
            If (Me.GetInvoiceByFkeyOperationCompleted Is Nothing) Then
                Me.GetInvoiceByFkeyOperationCompleted = AddressOf Me.OnGetInvoiceByFkeyOperationCompleted
            End If
            ' The argument array must mirror GetInvoiceByFkey exactly, since the serialization
            ' rules come from that function's attributes and signature.
            Me.InvokeAsync("GetInvoiceByFkey", New Object() {username, password, comtaxcode, pattern, serial, notax, fkey}, Me.GetInvoiceByFkeyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetInvoiceByFkeyAsync; it runs on the context captured when the
        ''' call started, so a UI thread caller gets the event on that thread.
        ''' </summary>
        Private Sub OnGetInvoiceByFkeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInvoiceByFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps results, error, cancellation flag and user state into
                ' GetInvoiceByFkeyCompletedEventArgs before raising the event.
                RaiseEvent GetInvoiceByFkeyCompleted(Me, New GetInvoiceByFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInvoiceByFkeys", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInvoiceByFkeys(ByVal username As String, ByVal password As String, ByVal comtaxcode As String, ByVal fkeys() As String) As <System.Xml.Serialization.XmlElementAttribute("GetInvoiceByFkeysResult")> String
            ' The string array goes in as one element of the argument list; for example three keys
            ' give a four-element array whose last entry is the whole array, serialized as one
            ' fkeys element holding three items.
            Dim results() As Object = Me.Invoke("GetInvoiceByFkeys", New Object() {username, password, comtaxcode, fkeys})
            ' A single combined string comes back for all the requested keys; splitting it up is
            ' left to the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInvoiceByFkeysAsync(ByVal username As String, ByVal password As String, ByVal comtaxcode As String, ByVal fkeys() As String)
            ' Same as the full overload with userState set to Nothing; the fkeys array is passed
            ' by reference, so changing it before the request is serialized changes what is sent.
            Me.GetInvoiceByFkeysAsync(username, password, comtaxcode, fkeys, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInvoiceByFkeysAsync(ByVal username As String, ByVal password As String, ByVal comtaxcode As String, ByVal fkeys() As String, ByVal userState As Object)
            ' The completion delegate is cached in a field so
            ' OnGetInvoiceByFkeysOperationCompleted is bound only once per proxy instance.
            If (Me.GetInvoiceByFkeysOperationCompleted Is Nothing) Then
                Me.GetInvoiceByFkeysOperationCompleted = AddressOf Me.OnGetInvoiceByFkeysOperationCompleted
            End If
            ' Four values are queued for the background send: three strings and the key array, in
            ' the same order as GetInvoiceByFkeys.
            Me.InvokeAsync("GetInvoiceByFkeys", New Object() {username, password, comtaxcode, fkeys}, Me.GetInvoiceByFkeysOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on completion of GetInvoiceByFkeysAsync; if nothing subscribes to
        ''' GetInvoiceByFkeysCompleted, errors from that call go unseen.
        ''' </summary>
        Private Sub OnGetInvoiceByFkeysOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInvoiceByFkeysCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Any exception from the request is carried in the Error argument instead of being
                ' thrown, so handlers must check it before using the result.
                RaiseEvent GetInvoiceByFkeysCompleted(Me, New GetInvoiceByFkeysCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInForPublishCom", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInForPublishCom(ByVal usernameService As String, ByVal passwordService As String, ByVal Pattern As String, ByVal Serial As String, ByVal DateFrom As String, ByVal DateTo As String) As <System.Xml.Serialization.XmlElementAttribute("GetInForPublishComResult")> String
            ' DateFrom and DateTo are sent as plain strings with no conversion here, so the date
            ' format the service expects must be produced by the caller.
            Dim results() As Object = Me.Invoke("GetInForPublishCom", New Object() {usernameService, passwordService, Pattern, Serial, DateFrom, DateTo})
            ' Returns the GetInForPublishComResult text unchanged; Nothing means the response had
            ' no result element.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInForPublishComAsync(ByVal usernameService As String, ByVal passwordService As String, ByVal Pattern As String, ByVal Serial As String, ByVal DateFrom As String, ByVal DateTo As String)
            ' Forwards the six arguments and a Nothing user state to the full overload.
            Me.GetInForPublishComAsync(usernameService, passwordService, Pattern, Serial, DateFrom, DateTo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInForPublishComAsync(ByVal usernameService As String, ByVal passwordService As String, ByVal Pattern As String, ByVal Serial As String, ByVal DateFrom As String, ByVal DateTo As String, ByVal userState As Object)
            ' The callback is assigned lazily here rather than in a constructor, so the field
            ' stays Nothing until the first async call.
            If (Me.GetInForPublishComOperationCompleted Is Nothing) Then
                Me.GetInForPublishComOperationCompleted = AddressOf Me.OnGetInForPublishComOperationCompleted
            End If
            ' Starts GetInForPublishCom in the background with the same six-value order as the
            ' synchronous function and returns immediately.
            Me.InvokeAsync("GetInForPublishCom", New Object() {usernameService, passwordService, Pattern, Serial, DateFrom, DateTo}, Me.GetInForPublishComOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetInForPublishComCompleted only when at least one handler is attached; the cast
        ''' below relies on the base class argument type.
        ''' </summary>
        Private Sub OnGetInForPublishComOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInForPublishComCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is set when the pending call was cancelled through the base class, in
                ' which case the results are not meaningful.
                RaiseEvent GetInForPublishComCompleted(Me, New GetInForPublishComCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendAgainEmailServ", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendAgainEmailServ(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal xmlDataInvoiceEmail As String, ByVal hdPattern As String, ByVal Serial As String) As <System.Xml.Serialization.XmlElementAttribute("SendAgainEmailServResult")> String
            ' Sends seven strings in order, with the XML payload fifth; the payload is sent as
            ' text inside its element, not as nested XML.
            Dim results() As Object = Me.Invoke("SendAgainEmailServ", New Object() {Account, ACpass, username, password, xmlDataInvoiceEmail, hdPattern, Serial})
            ' The service reply to SendAgainEmailServ comes back as one string from
            ' SendAgainEmailServResult.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendAgainEmailServAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal xmlDataInvoiceEmail As String, ByVal hdPattern As String, ByVal Serial As String)
            ' No user state is attached, so a handler cannot match a completion to one particular
            ' resend request.
            Me.SendAgainEmailServAsync(Account, ACpass, username, password, xmlDataInvoiceEmail, hdPattern, Serial, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendAgainEmailServAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal xmlDataInvoiceEmail As String, ByVal hdPattern As String, ByVal Serial As String, ByVal userState As Object)
            ' Caches the completion delegate so each SendAgainEmailServAsync call after the first
            ' reuses it.
            If (Me.SendAgainEmailServOperationCompleted Is Nothing) Then
                Me.SendAgainEmailServOperationCompleted = AddressOf Me.OnSendAgainEmailServOperationCompleted
            End If
            ' The argument order must match SendAgainEmailServ, because InvokeAsync serializes
            ' against that function's signature.
            Me.InvokeAsync("SendAgainEmailServ", New Object() {Account, ACpass, username, password, xmlDataInvoiceEmail, hdPattern, Serial}, Me.SendAgainEmailServOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Delivers the result of SendAgainEmailServAsync through SendAgainEmailServCompleted; it
        ''' does nothing when no handler is attached.
        ''' </summary>
        Private Sub OnSendAgainEmailServOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendAgainEmailServCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds SendAgainEmailServCompletedEventArgs from the four fields of the generic
                ' completion and raises it with this proxy as sender.
                RaiseEvent SendAgainEmailServCompleted(Me, New SendAgainEmailServCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDataInvHsm", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDataInvHsm(ByVal Account As String, ByVal ACpass As String, ByVal pattern As String, ByVal serial As String, ByVal no As Decimal, ByVal noNew As Decimal, ByVal publishDate As String, ByVal arisingDate As String, ByVal serialO As String, ByVal noO As Integer, ByVal type As Integer, ByVal key As String, ByVal isUpdate As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetDataInvHsmResult")> String
            ' Thirteen values go in order: no and noNew box as Decimal, and noO, type and isUpdate
            ' as Integer, so the XML carries numeric text for them; reordering same-typed
            ' neighbours would send wrong values silently.
            Dim results() As Object = Me.Invoke("GetDataInvHsm", New Object() {Account, ACpass, pattern, serial, no, noNew, publishDate, arisingDate, serialO, noO, type, key, isUpdate})
            ' The first result is the GetDataInvHsmResult string; the numeric arguments are only
            ' sent and are not returned.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDataInvHsmAsync(ByVal Account As String, ByVal ACpass As String, ByVal pattern As String, ByVal serial As String, ByVal no As Decimal, ByVal noNew As Decimal, ByVal publishDate As String, ByVal arisingDate As String, ByVal serialO As String, ByVal noO As Integer, ByVal type As Integer, ByVal key As String, ByVal isUpdate As Integer)
            ' Forwards all thirteen arguments unchanged, with Nothing appended as the user state.
            Me.GetDataInvHsmAsync(Account, ACpass, pattern, serial, no, noNew, publishDate, arisingDate, serialO, noO, type, key, isUpdate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDataInvHsmAsync(ByVal Account As String, ByVal ACpass As String, ByVal pattern As String, ByVal serial As String, ByVal no As Decimal, ByVal noNew As Decimal, ByVal publishDate As String, ByVal arisingDate As String, ByVal serialO As String, ByVal noO As Integer, ByVal type As Integer, ByVal key As String, ByVal isUpdate As Integer, ByVal userState As Object)
            ' Binds OnGetDataInvHsmOperationCompleted once and keeps it in a field for every later
            ' call.
            If (Me.GetDataInvHsmOperationCompleted Is Nothing) Then
                Me.GetDataInvHsmOperationCompleted = AddressOf Me.OnGetDataInvHsmOperationCompleted
            End If
            ' Because the Decimal and Integer arguments are boxed into the Object array here,
            ' their values are fixed when this call is made.
            Me.InvokeAsync("GetDataInvHsm", New Object() {Account, ACpass, pattern, serial, no, noNew, publishDate, arisingDate, serialO, noO, type, key, isUpdate}, Me.GetDataInvHsmOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for GetDataInvHsmAsync; it leaves the typed event unraised when no
        ''' handler is attached.
        ''' </summary>
        Private Sub OnGetDataInvHsmOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDataInvHsmCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event args receive the raw results array, so the result string comes
                ' from its first element, as in the synchronous path.
                RaiseEvent GetDataInvHsmCompleted(Me, New GetDataInvHsmCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ImportAndPublishInvSignService", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImportAndPublishInvSignService(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal type As Integer, ByVal invToken As String, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer) As <System.Xml.Serialization.XmlElementAttribute("ImportAndPublishInvSignServiceResult")> String
            ' Ten values in parameter order; type and convert are Integers and the rest are
            ' strings, with the invoice XML third.
            Dim results() As Object = Me.Invoke("ImportAndPublishInvSignService", New Object() {Account, ACpass, xmlInvData, username, password, type, invToken, pattern, serial, convert})
            ' Returns the ImportAndPublishInvSignServiceResult text as sent by the service, with
            ' no checking of its content.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ImportAndPublishInvSignServiceAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal type As Integer, ByVal invToken As String, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer)
            ' The user state is Nothing here, so concurrent import calls started this way can only
            ' be told apart by their results.
            Me.ImportAndPublishInvSignServiceAsync(Account, ACpass, xmlInvData, username, password, type, invToken, pattern, serial, convert, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ImportAndPublishInvSignServiceAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal type As Integer, ByVal invToken As String, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer, ByVal userState As Object)
            ' Creates the delegate for OnImportAndPublishInvSignServiceOperationCompleted on first
            ' use and reuses it afterwards.
            If (Me.ImportAndPublishInvSignServiceOperationCompleted Is Nothing) Then
                Me.ImportAndPublishInvSignServiceOperationCompleted = AddressOf Me.OnImportAndPublishInvSignServiceOperationCompleted
            End If
            ' Queues the same ten values as ImportAndPublishInvSignService; an exception raised
            ' while sending is reported in the completion rather than thrown here.
            Me.InvokeAsync("ImportAndPublishInvSignService", New Object() {Account, ACpass, xmlInvData, username, password, type, invToken, pattern, serial, convert}, Me.ImportAndPublishInvSignServiceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Reports completion of ImportAndPublishInvSignServiceAsync; the check below skips all
        ''' work when nobody subscribes.
        ''' </summary>
        Private Sub OnImportAndPublishInvSignServiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.ImportAndPublishInvSignServiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Error and Cancelled through so a handler can tell a failed or cancelled
                ' import from a successful one.
                RaiseEvent ImportAndPublishInvSignServiceCompleted(Me, New ImportAndPublishInvSignServiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMCCQThueByInvTokens", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMCCQThueByInvTokens(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal invTokens As String) As <System.Xml.Serialization.XmlElementAttribute("GetMCCQThueByInvTokensResult")> String
            ' invTokens is a single string, not an array, so several tokens must already be joined
            ' into it by the caller.
            Dim results() As Object = Me.Invoke("GetMCCQThueByInvTokens", New Object() {Account, ACpass, username, password, invTokens})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMCCQThueByInvTokensAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal invTokens As String)
            ' Adds a Nothing user state and calls the full GetMCCQThueByInvTokensAsync overload.
            Me.GetMCCQThueByInvTokensAsync(Account, ACpass, username, password, invTokens, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMCCQThueByInvTokensAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal invTokens As String, ByVal userState As Object)
            ' The callback field starts as Nothing and is filled here on the first asynchronous
            ' call.
            If (Me.GetMCCQThueByInvTokensOperationCompleted Is Nothing) Then
                Me.GetMCCQThueByInvTokensOperationCompleted = AddressOf Me.OnGetMCCQThueByInvTokensOperationCompleted
            End If
            ' The values must stay in the order of GetMCCQThueByInvTokens, with invTokens last.
            Me.InvokeAsync("GetMCCQThueByInvTokens", New Object() {Account, ACpass, username, password, invTokens}, Me.GetMCCQThueByInvTokensOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the finished GetMCCQThueByInvTokensAsync call to GetMCCQThueByInvTokensCompleted
        ''' subscribers.
        ''' </summary>
        Private Sub OnGetMCCQThueByInvTokensOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMCCQThueByInvTokensCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMCCQThueByInvTokensCompleted(Me, New GetMCCQThueByInvTokensCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMCCQThueByFkeys", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMCCQThueByFkeys(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal fkeys As String) As <System.Xml.Serialization.XmlElementAttribute("GetMCCQThueByFkeysResult")> String
            ' Unlike GetInvoiceByFkeys, fkeys here is one string, sent as one element after
            ' pattern.
            Dim results() As Object = Me.Invoke("GetMCCQThueByFkeys", New Object() {Account, ACpass, username, password, pattern, fkeys})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMCCQThueByFkeysAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal fkeys As String)
            ' Same six arguments as the synchronous call, plus a Nothing user state.
            Me.GetMCCQThueByFkeysAsync(Account, ACpass, username, password, pattern, fkeys, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMCCQThueByFkeysAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal fkeys As String, ByVal userState As Object)
            ' Caches the completion callback for GetMCCQThueByFkeys in its own field, separate
            ' from the other operations.
            If (Me.GetMCCQThueByFkeysOperationCompleted Is Nothing) Then
                Me.GetMCCQThueByFkeysOperationCompleted = AddressOf Me.OnGetMCCQThueByFkeysOperationCompleted
            End If
            ' Begins the background request; the result is delivered only through
            ' GetMCCQThueByFkeysCompleted.
            Me.InvokeAsync("GetMCCQThueByFkeys", New Object() {Account, ACpass, username, password, pattern, fkeys}, Me.GetMCCQThueByFkeysOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion for GetMCCQThueByFkeysAsync; nothing is raised when the event has no
        ''' handlers.
        ''' </summary>
        Private Sub OnGetMCCQThueByFkeysOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMCCQThueByFkeysCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMCCQThueByFkeysCompleted(Me, New GetMCCQThueByFkeysCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMCCQThueByInvTokensNoXMLSign", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMCCQThueByInvTokensNoXMLSign(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal invTokens As String) As <System.Xml.Serialization.XmlElementAttribute("GetMCCQThueByInvTokensNoXMLSignResult")> String
            ' Same five-argument shape as GetMCCQThueByInvTokens, but the operation name sent
            ' differs, so the service treats the two calls as distinct operations.
            Dim results() As Object = Me.Invoke("GetMCCQThueByInvTokensNoXMLSign", New Object() {Account, ACpass, username, password, invTokens})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMCCQThueByInvTokensNoXMLSignAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal invTokens As String)
            ' Forwards to the full overload with Nothing as the user state.
            Me.GetMCCQThueByInvTokensNoXMLSignAsync(Account, ACpass, username, password, invTokens, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMCCQThueByInvTokensNoXMLSignAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal invTokens As String, ByVal userState As Object)
            ' Binds OnGetMCCQThueByInvTokensNoXMLSignOperationCompleted once and keeps it for
            ' later calls.
            If (Me.GetMCCQThueByInvTokensNoXMLSignOperationCompleted Is Nothing) Then
                Me.GetMCCQThueByInvTokensNoXMLSignOperationCompleted = AddressOf Me.OnGetMCCQThueByInvTokensNoXMLSignOperationCompleted
            End If
            ' The operation name string must match the synchronous function's name, or the base
            ' class cannot find the serialization rules.
            Me.InvokeAsync("GetMCCQThueByInvTokensNoXMLSign", New Object() {Account, ACpass, username, password, invTokens}, Me.GetMCCQThueByInvTokensNoXMLSignOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the generic completion of the NoXMLSign token call into its typed Completed event.
        ''' </summary>
        Private Sub OnGetMCCQThueByInvTokensNoXMLSignOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMCCQThueByInvTokensNoXMLSignCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMCCQThueByInvTokensNoXMLSignCompleted(Me, New GetMCCQThueByInvTokensNoXMLSignCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMCCQThueByFkeysNoXMLSign", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMCCQThueByFkeysNoXMLSign(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal fkeys As String) As <System.Xml.Serialization.XmlElementAttribute("GetMCCQThueByFkeysNoXMLSignResult")> String
            ' Six strings in the same order as GetMCCQThueByFkeys; only the operation name and the
            ' result element differ.
            Dim results() As Object = Me.Invoke("GetMCCQThueByFkeysNoXMLSign", New Object() {Account, ACpass, username, password, pattern, fkeys})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMCCQThueByFkeysNoXMLSignAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal fkeys As String)
            ' Calls the full overload with no user state.
            Me.GetMCCQThueByFkeysNoXMLSignAsync(Account, ACpass, username, password, pattern, fkeys, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMCCQThueByFkeysNoXMLSignAsync(ByVal Account As String, ByVal ACpass As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal fkeys As String, ByVal userState As Object)
            ' Lazily creates and caches the completion delegate for this operation.
            If (Me.GetMCCQThueByFkeysNoXMLSignOperationCompleted Is Nothing) Then
                Me.GetMCCQThueByFkeysNoXMLSignOperationCompleted = AddressOf Me.OnGetMCCQThueByFkeysNoXMLSignOperationCompleted
            End If
            ' Starts the request without blocking; the base class posts the completion back to
            ' OnGetMCCQThueByFkeysNoXMLSignOperationCompleted.
            Me.InvokeAsync("GetMCCQThueByFkeysNoXMLSign", New Object() {Account, ACpass, username, password, pattern, fkeys}, Me.GetMCCQThueByFkeysNoXMLSignOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Last completion handler in the class; it follows the same check, cast and raise steps as
        ''' the others.
        ''' </summary>
        Private Sub OnGetMCCQThueByFkeysNoXMLSignOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMCCQThueByFkeysNoXMLSignCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Sender is this proxy, so one handler attached to several proxies can tell which
                ' instance finished.
                RaiseEvent GetMCCQThueByFkeysNoXMLSignCompleted(Me, New GetMCCQThueByFkeysNoXMLSignCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
