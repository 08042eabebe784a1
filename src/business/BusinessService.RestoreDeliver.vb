' Forwards each operation to a remote SOAP web service through the inherited
' SoapHttpClientProtocol, offering it in two forms: a blocking function, and an Async pair that
' reports back through an event. A blocking function packs its arguments into an Object array,
' calls Invoke, and returns the first response value cast to String. For each Async pair, the
' overload without userState delegates to the one with it. That overload stores a completion
' callback on first use and hands the same kind of array to InvokeAsync; when the call ends, the
' matching private On...Completed handler turns the generic InvokeCompletedEventArgs into a typed
' event. State shared between calls is limited to the per-operation callback fields, the event
' handler lists, and whatever settings the base class holds. Arguments travel by position, so each
' array must list its values in the declared parameter order of the operation it names.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace business

    Partial Public Class BusinessService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Starts cancelInvSignFileNoPay without blocking the caller; the outcome arrives later
        ''' through the cancelInvSignFileNoPayCompleted event instead of a return value, and
        ''' userState comes back unchanged in that event so callers can match replies to requests.
        ''' </summary>
        Public Overloads Sub cancelInvSignFileNoPayAsync(ByVal Account As String, ByVal ACpass As String, ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal note As String, ByVal userState As Object)
            ' The callback delegate is created only on the first call and then kept in the field,
            ' so every later call on this instance reuses the same delegate instead of building a
            ' new one.
            If (Me.cancelInvSignFileNoPayOperationCompleted Is Nothing) Then
                Me.cancelInvSignFileNoPayOperationCompleted = AddressOf Me.OncancelInvSignFileNoPayOperationCompleted
            End If
            ' The base class looks up the message layout by this name string, so it must equal the
            ' name of a method in this class carrying a SOAP method attribute. A non-null
            ' userState must also be unique among calls still pending on this instance, because
            ' the base class rejects a duplicate.
            Me.InvokeAsync("cancelInvSignFileNoPay", New Object() {Account, ACpass, fkey, userName, userPass, note}, Me.cancelInvSignFileNoPayOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Called by the base class once the asynchronous request ends, whether it succeeded,
        ''' failed or was cancelled, and posted through the synchronization context captured when
        ''' InvokeAsync started, so a UI caller gets it back on its own thread.
        ''' </summary>
        Private Sub OncancelInvSignFileNoPayOperationCompleted(ByVal arg As Object)
            ' VB keeps an event's handler list in a hidden field named after the event with Event
            ' appended. When no handler is attached that field is Nothing, and the result,
            ' including any error, is discarded without notice.
            If (Not (Me.cancelInvSignFileNoPayCompletedEvent) Is Nothing) Then
                ' The parameter is typed Object because the callback is a general
                ' SendOrPostCallback; the cast is needed to reach Results, Error, Cancelled and
                ' UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four completion values are copied unchanged into the typed arguments. A SOAP
                ' fault or transport failure travels in Error rather than being thrown, so
                ' handlers must check Error and Cancelled before using the result.
                RaiseEvent cancelInvSignFileNoPayCompleted(Me, New cancelInvSignFileNoPayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The first attribute argument becomes the SOAPAction header. Literal use with Wrapped
        ''' style serializes the parameters as child elements of one element named after the
        ''' operation, in the given request and response namespaces, so changing any of these values
        ''' breaks agreement with the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/restoreCancelInvFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function restoreCancelInvFkey(ByVal Account As String, ByVal ACpass As String, ByVal fkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' Invoke blocks the calling thread until the response arrives or the base class
            ' Timeout expires; a SOAP fault returned by the service surfaces here as an exception
            ' instead of a return value.
            Dim results() As Object = Me.Invoke("restoreCancelInvFkey", New Object() {Account, ACpass, fkey, userName, userPass})
            ' Element 0 of the results array holds the operation's return value; if the response
            ' carries no value, it is Nothing and the function returns Nothing rather than an
            ' empty string.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Convenience overload that passes Nothing as userState; handlers then see Nothing in
        ''' UserState and cannot tell two concurrent restoreCancelInvFkey calls apart by state.
        ''' </summary>
        Public Overloads Sub restoreCancelInvFkeyAsync(ByVal Account As String, ByVal ACpass As String, ByVal fkey As String, ByVal userName As String, ByVal userPass As String)
            Me.restoreCancelInvFkeyAsync(Account, ACpass, fkey, userName, userPass, Nothing)
        End Sub

        ''' <summary>
        ''' Same pattern as cancelInvSignFileNoPayAsync, but with five values, since this operation
        ''' takes no note argument.
        ''' </summary>
        Public Overloads Sub restoreCancelInvFkeyAsync(ByVal Account As String, ByVal ACpass As String, ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.restoreCancelInvFkeyOperationCompleted Is Nothing) Then
                Me.restoreCancelInvFkeyOperationCompleted = AddressOf Me.OnrestoreCancelInvFkeyOperationCompleted
            End If
            ' Positions follow the declared parameters of restoreCancelInvFkey: 0 Account, 1
            ' ACpass, 2 fkey, 3 userName, 4 userPass. Reordering the array would send each value
            ' under another element name, and nothing on this side would notice.
            Me.InvokeAsync("restoreCancelInvFkey", New Object() {Account, ACpass, fkey, userName, userPass}, Me.restoreCancelInvFkeyOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs when a restoreCancelInvFkey request finishes, and follows the same relay pattern as
        ''' the cancelInvSignFileNoPay handler.
        ''' </summary>
        Private Sub OnrestoreCancelInvFkeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.restoreCancelInvFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event only after the handler-list check above, so this line
                ' never runs with no subscriber.
                RaiseEvent restoreCancelInvFkeyCompleted(Me, New restoreCancelInvFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' restoreCancelInvToken has the same shape as restoreCancelInvFkey; the two differ only in
        ''' the operation name and in the third element, which carries token instead of fkey.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/restoreCancelInvToken", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function restoreCancelInvToken(ByVal Account As String, ByVal ACpass As String, ByVal token As String, ByVal userName As String, ByVal userPass As String) As String
            ' The third array slot is token. The wrapped style names each element after its
            ' parameter, so renaming token here would change the XML element that is sent.
            Dim results() As Object = Me.Invoke("restoreCancelInvToken", New Object() {Account, ACpass, token, userName, userPass})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState; use the longer overload when several token restores may be
        ''' pending at once.
        ''' </summary>
        Public Overloads Sub restoreCancelInvTokenAsync(ByVal Account As String, ByVal ACpass As String, ByVal token As String, ByVal userName As String, ByVal userPass As String)
            Me.restoreCancelInvTokenAsync(Account, ACpass, token, userName, userPass, Nothing)
        End Sub

        ''' <summary>
        ''' The callback field is separate from the one used by restoreCancelInvFkey, so each
        ''' operation's completions reach only its own event.
        ''' </summary>
        Public Overloads Sub restoreCancelInvTokenAsync(ByVal Account As String, ByVal ACpass As String, ByVal token As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.restoreCancelInvTokenOperationCompleted Is Nothing) Then
                Me.restoreCancelInvTokenOperationCompleted = AddressOf Me.OnrestoreCancelInvTokenOperationCompleted
            End If
            ' Five values in declared order; the operation name string selects both the message
            ' layout and the SOAPAction.
            Me.InvokeAsync("restoreCancelInvToken", New Object() {Account, ACpass, token, userName, userPass}, Me.restoreCancelInvTokenOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Relays the restoreCancelInvToken completion into its typed event, with the same
        ''' subscriber check and error handling as the other handlers.
        ''' </summary>
        Private Sub OnrestoreCancelInvTokenOperationCompleted(ByVal arg As Object)
            If (Not (Me.restoreCancelInvTokenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent restoreCancelInvTokenCompleted(Me, New restoreCancelInvTokenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' restoreReplacedInvFkey sends six values, with two keys in a row: fkeyReplaced at index 2
        ''' and fkeyReplacedOld at index 3.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/restoreReplacedInvFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function restoreReplacedInvFkey(ByVal Account As String, ByVal ACpass As String, ByVal fkeyReplaced As String, ByVal fkeyReplacedOld As String, ByVal userName As String, ByVal userPass As String) As String
            ' Because mapping is positional, swapping the two fkey arguments in the array would
            ' send the new key as the old one and the reverse, with no error raised here.
            Dim results() As Object = Me.Invoke("restoreReplacedInvFkey", New Object() {Account, ACpass, fkeyReplaced, fkeyReplacedOld, userName, userPass})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Overload without state; delegates with Nothing so the lazy callback setup stays in one
        ''' place.
        ''' </summary>
        Public Overloads Sub restoreReplacedInvFkeyAsync(ByVal Account As String, ByVal ACpass As String, ByVal fkeyReplaced As String, ByVal fkeyReplacedOld As String, ByVal userName As String, ByVal userPass As String)
            Me.restoreReplacedInvFkeyAsync(Account, ACpass, fkeyReplaced, fkeyReplacedOld, userName, userPass, Nothing)
        End Sub

        ''' <summary>
        ''' Same lazy callback setup as the other operations, keyed to its own field, so the first
        ''' async call of this operation allocates the delegate.
        ''' </summary>
        Public Overloads Sub restoreReplacedInvFkeyAsync(ByVal Account As String, ByVal ACpass As String, ByVal fkeyReplaced As String, ByVal fkeyReplacedOld As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.restoreReplacedInvFkeyOperationCompleted Is Nothing) Then
                Me.restoreReplacedInvFkeyOperationCompleted = AddressOf Me.OnrestoreReplacedInvFkeyOperationCompleted
            End If
            ' The six-element array must mirror restoreReplacedInvFkey's parameter list exactly,
            ' including the order of the replaced and old keys.
            Me.InvokeAsync("restoreReplacedInvFkey", New Object() {Account, ACpass, fkeyReplaced, fkeyReplacedOld, userName, userPass}, Me.restoreReplacedInvFkeyOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Relays the restoreReplacedInvFkey completion; the returned string reaches handlers
        ''' inside Results.
        ''' </summary>
        Private Sub OnrestoreReplacedInvFkeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.restoreReplacedInvFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent restoreReplacedInvFkeyCompleted(Me, New restoreReplacedInvFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Token counterpart of restoreReplacedInvFkey, with tokenReplaced at index 2 and
        ''' tokenReplacedOld at index 3.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/restoreReplacedInvToken", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function restoreReplacedInvToken(ByVal Account As String, ByVal ACpass As String, ByVal tokenReplaced As String, ByVal tokenReplacedOld As String, ByVal userName As String, ByVal userPass As String) As String
            ' Like the fkey version, a swapped pair here would pass unnoticed on the client side.
            Dim results() As Object = Me.Invoke("restoreReplacedInvToken", New Object() {Account, ACpass, tokenReplaced, tokenReplacedOld, userName, userPass})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Stateless overload; handlers will receive Nothing as UserState.
        ''' </summary>
        Public Overloads Sub restoreReplacedInvTokenAsync(ByVal Account As String, ByVal ACpass As String, ByVal tokenReplaced As String, ByVal tokenReplacedOld As String, ByVal userName As String, ByVal userPass As String)
            Me.restoreReplacedInvTokenAsync(Account, ACpass, tokenReplaced, tokenReplacedOld, userName, userPass, Nothing)
        End Sub

        ''' <summary>
        ''' Uses its own callback field, so restoreReplacedInvToken and restoreReplacedInvFkey
        ''' completions never cross.
        ''' </summary>
        Public Overloads Sub restoreReplacedInvTokenAsync(ByVal Account As String, ByVal ACpass As String, ByVal tokenReplaced As String, ByVal tokenReplacedOld As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.restoreReplacedInvTokenOperationCompleted Is Nothing) Then
                Me.restoreReplacedInvTokenOperationCompleted = AddressOf Me.OnrestoreReplacedInvTokenOperationCompleted
            End If
            ' Six values in declared order; the string must stay identical to the method name
            ' above.
            Me.InvokeAsync("restoreReplacedInvToken", New Object() {Account, ACpass, tokenReplaced, tokenReplacedOld, userName, userPass}, Me.restoreReplacedInvTokenOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Turns the restoreReplacedInvToken completion into its typed event when at least one
        ''' handler is attached.
        ''' </summary>
        Private Sub OnrestoreReplacedInvTokenOperationCompleted(ByVal arg As Object)
            If (Not (Me.restoreReplacedInvTokenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent restoreReplacedInvTokenCompleted(Me, New restoreReplacedInvTokenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The XmlElement attribute with base64Binary makes the byte array travel as base64 text
        ''' inside the XML. For example, 3 bytes become 4 characters, so the payload grows by about
        ''' a third.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/poolingInv", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function poolingInv(ByVal userName As String, ByVal passWord As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal invData() As Byte, ByVal pattern As String) As String
            ' This operation takes only four values and authenticates with userName and passWord
            ' alone, unlike the restore operations, which also send Account and ACpass.
            Dim results() As Object = Me.Invoke("poolingInv", New Object() {userName, passWord, invData, pattern})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Delegates with Nothing as userState; the byte array is passed by reference into the
        ''' async request, so it should not be changed before completion.
        ''' </summary>
        Public Overloads Sub poolingInvAsync(ByVal userName As String, ByVal passWord As String, ByVal invData() As Byte, ByVal pattern As String)
            Me.poolingInvAsync(userName, passWord, invData, pattern, Nothing)
        End Sub

        ''' <summary>
        ''' The attribute on poolingInv's invData parameter also governs this async path, because
        ''' InvokeAsync reads the layout from the named method.
        ''' </summary>
        Public Overloads Sub poolingInvAsync(ByVal userName As String, ByVal passWord As String, ByVal invData() As Byte, ByVal pattern As String, ByVal userState As Object)
            If (Me.poolingInvOperationCompleted Is Nothing) Then
                Me.poolingInvOperationCompleted = AddressOf Me.OnpoolingInvOperationCompleted
            End If
            ' invData sits at index 2 and pattern at index 3, matching poolingInv's declaration.
            Me.InvokeAsync("poolingInv", New Object() {userName, passWord, invData, pattern}, Me.poolingInvOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Relays the poolingInv completion; a failed upload shows up in Error, not as an
        ''' exception.
        ''' </summary>
        Private Sub OnpoolingInvOperationCompleted(ByVal arg As Object)
            If (Not (Me.poolingInvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent poolingInvCompleted(Me, New poolingInvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' GetInvbyFkey takes fkey first and credentials after it. Its parameters are named
        ''' username and pass, and under the wrapped style those names become the XML element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInvbyFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetInvbyFkey(ByVal fkey As String, ByVal username As String, ByVal pass As String) As String
            ' Three values: 0 fkey, 1 username, 2 pass. An empty fkey is sent as an empty element,
            ' with no check on this side.
            Dim results() As Object = Me.Invoke("GetInvbyFkey", New Object() {fkey, username, pass})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Stateless overload for GetInvbyFkey.
        ''' </summary>
        Public Overloads Sub GetInvbyFkeyAsync(ByVal fkey As String, ByVal username As String, ByVal pass As String)
            Me.GetInvbyFkeyAsync(fkey, username, pass, Nothing)
        End Sub

        ''' <summary>
        ''' First call stores the GetInvbyFkey callback; later calls reuse it.
        ''' </summary>
        Public Overloads Sub GetInvbyFkeyAsync(ByVal fkey As String, ByVal username As String, ByVal pass As String, ByVal userState As Object)
            If (Me.GetInvbyFkeyOperationCompleted Is Nothing) Then
                Me.GetInvbyFkeyOperationCompleted = AddressOf Me.OnGetInvbyFkeyOperationCompleted
            End If
            ' The array order follows GetInvbyFkey's declaration, with the key first, unlike the
            ' restore operations, which start with Account.
            Me.InvokeAsync("GetInvbyFkey", New Object() {fkey, username, pass}, Me.GetInvbyFkeyOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Relays the GetInvbyFkey completion; handlers should check Error before reading the
        ''' result.
        ''' </summary>
        Private Sub OnGetInvbyFkeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInvbyFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInvbyFkeyCompleted(Me, New GetInvbyFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' year, quarter and currentQuater are Integers, so they are boxed into the array and
        ''' serialized as numbers. No range check happens here, so a quarter of 5 or 0 is sent
        ''' unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/reportInvUsed", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function reportInvUsed(ByVal year As Integer, ByVal quarter As Integer, ByVal currentQuater As Integer, ByVal username As String, ByVal pass As String) As String
            ' Values at indexes 0–2 are numeric and 3–4 are credentials; a wrong order would not
            ' fail to compile, because the array is typed Object.
            Dim results() As Object = Me.Invoke("reportInvUsed", New Object() {year, quarter, currentQuater, username, pass})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Stateless overload; the three integers are passed through unchanged.
        ''' </summary>
        Public Overloads Sub reportInvUsedAsync(ByVal year As Integer, ByVal quarter As Integer, ByVal currentQuater As Integer, ByVal username As String, ByVal pass As String)
            Me.reportInvUsedAsync(year, quarter, currentQuater, username, pass, Nothing)
        End Sub

        ''' <summary>
        ''' Same lazy callback pattern, bound to reportInvUsed's own field.
        ''' </summary>
        Public Overloads Sub reportInvUsedAsync(ByVal year As Integer, ByVal quarter As Integer, ByVal currentQuater As Integer, ByVal username As String, ByVal pass As String, ByVal userState As Object)
            If (Me.reportInvUsedOperationCompleted Is Nothing) Then
                Me.reportInvUsedOperationCompleted = AddressOf Me.OnreportInvUsedOperationCompleted
            End If
            ' The array order must match reportInvUsed's parameters exactly, as with the blocking
            ' call.
            Me.InvokeAsync("reportInvUsed", New Object() {year, quarter, currentQuater, username, pass}, Me.reportInvUsedOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Relays the reportInvUsed completion into its typed event.
        ''' </summary>
        Private Sub OnreportInvUsedOperationCompleted(ByVal arg As Object)
            If (Not (Me.reportInvUsedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent reportInvUsedCompleted(Me, New reportInvUsedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' reportMonth sends year and month as integers without validation, so a month of 13
        ''' reaches the service as is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/reportMonth", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function reportMonth(ByVal year As Integer, ByVal month As Integer, ByVal username As String, ByVal pass As String) As String
            ' Four values: 0 year, 1 month, 2 username, 3 pass.
            Dim results() As Object = Me.Invoke("reportMonth", New Object() {year, month, username, pass})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Stateless overload for reportMonth.
        ''' </summary>
        Public Overloads Sub reportMonthAsync(ByVal year As Integer, ByVal month As Integer, ByVal username As String, ByVal pass As String)
            Me.reportMonthAsync(year, month, username, pass, Nothing)
        End Sub

        ''' <summary>
        ''' Stores the reportMonth callback on first use.
        ''' </summary>
        Public Overloads Sub reportMonthAsync(ByVal year As Integer, ByVal month As Integer, ByVal username As String, ByVal pass As String, ByVal userState As Object)
            If (Me.reportMonthOperationCompleted Is Nothing) Then
                Me.reportMonthOperationCompleted = AddressOf Me.OnreportMonthOperationCompleted
            End If
            ' Same four values in the same order as the blocking call.
            Me.InvokeAsync("reportMonth", New Object() {year, month, username, pass}, Me.reportMonthOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Relays the reportMonth completion; cancellation is reported through Cancelled.
        ''' </summary>
        Private Sub OnreportMonthOperationCompleted(ByVal arg As Object)
            If (Not (Me.reportMonthCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent reportMonthCompleted(Me, New reportMonthCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' lstFkey is a single String, so any list format inside it is built by the caller and
        ''' passed through untouched.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/deliverInvFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function deliverInvFkey(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' Three values: the key list first, then the credentials.
            Dim results() As Object = Me.Invoke("deliverInvFkey", New Object() {lstFkey, userName, userPass})
            Return CType(results(0), String)
        End Function

        Public Overloads Sub deliverInvFkeyAsync(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String)
            Me.deliverInvFkeyAsync(lstFkey, userName, userPass, Nothing)
        End Sub

        ''' <summary>
        ''' Uses the deliverInvFkey callback field, created on first use.
        ''' </summary>
        Public Overloads Sub deliverInvFkeyAsync(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.deliverInvFkeyOperationCompleted Is Nothing) Then
                Me.deliverInvFkeyOperationCompleted = AddressOf Me.OndeliverInvFkeyOperationCompleted
            End If
            ' The order must match deliverInvFkey: list, userName, userPass.
            Me.InvokeAsync("deliverInvFkey", New Object() {lstFkey, userName, userPass}, Me.deliverInvFkeyOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Relays the deliverInvFkey completion into its typed event.
        ''' </summary>
        Private Sub OndeliverInvFkeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.deliverInvFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent deliverInvFkeyCompleted(Me, New deliverInvFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same shape as deliverInvFkey, differing only in the operation name and in the first
        ''' element, lstInvToken.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/deliverInv", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function deliverInv(ByVal lstInvToken As String, ByVal userName As String, ByVal userPass As String) As String
            ' Sends the token list string unchanged, as the first of three values.
            Dim results() As Object = Me.Invoke("deliverInv", New Object() {lstInvToken, userName, userPass})
            Return CType(results(0), String)
        End Function

        Public Overloads Sub deliverInvAsync(ByVal lstInvToken As String, ByVal userName As String, ByVal userPass As String)
            Me.deliverInvAsync(lstInvToken, userName, userPass, Nothing)
        End Sub

        ''' <summary>
        ''' Separate callback field for deliverInv, so its completions do not trigger the
        ''' deliverInvFkey event.
        ''' </summary>
        Public Overloads Sub deliverInvAsync(ByVal lstInvToken As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.deliverInvOperationCompleted Is Nothing) Then
                Me.deliverInvOperationCompleted = AddressOf Me.OndeliverInvOperationCompleted
            End If
            Me.InvokeAsync("deliverInv", New Object() {lstInvToken, userName, userPass}, Me.deliverInvOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Relays the deliverInv completion; a missing handler drops the result.
        ''' </summary>
        Private Sub OndeliverInvOperationCompleted(ByVal arg As Object)
            If (Not (Me.deliverInvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent deliverInvCompleted(Me, New deliverInvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' confirmPayment has the same argument list as deliverInv but targets a different
        ''' operation name and SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/confirmPayment", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function confirmPayment(ByVal lstInvToken As String, ByVal userName As String, ByVal userPass As String) As String
            ' Three values: the token list, then the credentials.
            Dim results() As Object = Me.Invoke("confirmPayment", New Object() {lstInvToken, userName, userPass})
            Return CType(results(0), String)
        End Function

        Public Overloads Sub confirmPaymentAsync(ByVal lstInvToken As String, ByVal userName As String, ByVal userPass As String)
            Me.confirmPaymentAsync(lstInvToken, userName, userPass, Nothing)
        End Sub

        ''' <summary>
        ''' Lazy callback setup keyed to confirmPayment.
        ''' </summary>
        Public Overloads Sub confirmPaymentAsync(ByVal lstInvToken As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.confirmPaymentOperationCompleted Is Nothing) Then
                Me.confirmPaymentOperationCompleted = AddressOf Me.OnconfirmPaymentOperationCompleted
            End If
            Me.InvokeAsync("confirmPayment", New Object() {lstInvToken, userName, userPass}, Me.confirmPaymentOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Relays the confirmPayment completion into its typed event.
        ''' </summary>
        Private Sub OnconfirmPaymentOperationCompleted(ByVal arg As Object)
            If (Not (Me.confirmPaymentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent confirmPaymentCompleted(Me, New confirmPaymentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' confirmPaymentDetail takes the same three arguments as confirmPayment; only the
        ''' operation name and SOAPAction differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/confirmPaymentDetail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function confirmPaymentDetail(ByVal lstInvToken As String, ByVal userName As String, ByVal userPass As String) As String
            ' Three values in declared order; the result comes back as the first response element.
            Dim results() As Object = Me.Invoke("confirmPaymentDetail", New Object() {lstInvToken, userName, userPass})
            Return CType(results(0), String)
        End Function

        Public Overloads Sub confirmPaymentDetailAsync(ByVal lstInvToken As String, ByVal userName As String, ByVal userPass As String)
            Me.confirmPaymentDetailAsync(lstInvToken, userName, userPass, Nothing)
        End Sub

        ''' <summary>
        ''' Uses its own callback field, separate from confirmPayment's.
        ''' </summary>
        Public Overloads Sub confirmPaymentDetailAsync(ByVal lstInvToken As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.confirmPaymentDetailOperationCompleted Is Nothing) Then
                Me.confirmPaymentDetailOperationCompleted = AddressOf Me.OnconfirmPaymentDetailOperationCompleted
            End If
            Me.InvokeAsync("confirmPaymentDetail", New Object() {lstInvToken, userName, userPass}, Me.confirmPaymentDetailOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Relays the confirmPaymentDetail completion into its typed event.
        ''' </summary>
        Private Sub OnconfirmPaymentDetailOperationCompleted(ByVal arg As Object)
            If (Not (Me.confirmPaymentDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent confirmPaymentDetailCompleted(Me, New confirmPaymentDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' unConfirmPayment takes the same three arguments as confirmPayment and is sent under its
        ''' own SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/unConfirmPayment", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function unConfirmPayment(ByVal lstInvToken As String, ByVal userName As String, ByVal userPass As String) As String
            ' Blocks until the service replies; a fault is raised as an exception.
            Dim results() As Object = Me.Invoke("unConfirmPayment", New Object() {lstInvToken, userName, userPass})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Stateless overload; delegates with Nothing as userState.
        ''' </summary>
        Public Overloads Sub unConfirmPaymentAsync(ByVal lstInvToken As String, ByVal userName As String, ByVal userPass As String)
            Me.unConfirmPaymentAsync(lstInvToken, userName, userPass, Nothing)
        End Sub

        ''' <summary>
        ''' Stores OnunConfirmPaymentOperationCompleted in its field on first use, so later calls on
        ''' this instance reuse it.
        ''' </summary>
        Public Overloads Sub unConfirmPaymentAsync(ByVal lstInvToken As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.unConfirmPaymentOperationCompleted Is Nothing) Then
                Me.unConfirmPaymentOperationCompleted = AddressOf Me.OnunConfirmPaymentOperationCompleted
            End If
            ' Three values in the order of unConfirmPayment's parameters; the name string selects
            ' the operation.
            Me.InvokeAsync("unConfirmPayment", New Object() {lstInvToken, userName, userPass}, Me.unConfirmPaymentOperationCompleted, userState)
        End Sub

    End Class

End Namespace
