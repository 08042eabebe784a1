' Client-side SOAP proxy operations for adjusting, replacing and cancelling invoices. Most
' operations come as a blocking call plus two event-based asynchronous overloads on the shared
' BusinessService class. A blocking call packs its arguments into an object array in parameter
' order, passes it to the inherited Invoke under the operation's method name, and returns the
' first result cast to String. An asynchronous call lazily creates a reusable completion callback
' and starts InvokeAsync with the same array and an optional userState. When the call ends, that
' callback wraps the base class's InvokeCompletedEventArgs in the operation's own completed-event
' arguments and raises the matching event if anyone has subscribed. The callback delegate fields
' and Completed events are instance state shared by every call on the proxy, so attach handlers
' before starting an asynchronous call.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace business
    
    Partial Public Class BusinessService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts ReplaceInvoice without blocking. The eight values go in the operation's declared
        ''' order, with AttachFile before convert, and userState comes back untouched in the
        ''' completed-event arguments so a caller can match replies to requests.
        ''' </summary>
        Public Overloads Sub ReplaceInvoiceAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal AttachFile As String, ByVal convert As System.Nullable(Of Integer), ByVal userState As Object)
            ' The delegate is built on the first call and then reused for every later
            ' ReplaceInvoice call on this instance, rather than being allocated each time.
            If (Me.ReplaceInvoiceOperationCompleted Is Nothing) Then
                Me.ReplaceInvoiceOperationCompleted = AddressOf Me.OnReplaceInvoiceOperationCompleted
            End If
            ' Invoke and InvokeAsync look up the operation's SOAP metadata by this method-name
            ' string, so it must equal the name of the attributed proxy method. The array must
            ' follow that method's parameter order. The base class rejects a userState that is
            ' still in use by a pending call.
            Me.InvokeAsync("ReplaceInvoice", New Object() {Account, ACpass, xmlInvData, username, pass, fkey, AttachFile, convert}, Me.ReplaceInvoiceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once the request has finished, whether it succeeded, failed or was cancelled. The
        ''' base class posts it through the synchronization context captured when the call started,
        ''' so in a UI application the event fires on the starting thread.
        ''' </summary>
        Private Sub OnReplaceInvoiceOperationCompleted(ByVal arg As Object)
            ' ReplaceInvoiceCompletedEvent is the hidden backing field Visual Basic creates for
            ' the ReplaceInvoiceCompleted event. When nobody has subscribed, the outcome,
            ' including any error, is dropped without notice.
            If (Not (Me.ReplaceInvoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged. The reply string
                ' sits in Results(0) and is meaningful only when Error is Nothing and Cancelled is
                ' False.
                RaiseEvent ReplaceInvoiceCompleted(Me, New ReplaceInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binds the method to the adjustInv action with document/literal wrapped messages in the
        ''' tempuri.org namespace, so the request element and its children take the method and
        ''' parameter names. Renaming a parameter changes the wire format. This operation takes no
        ''' AttachFile.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/adjustInv", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function adjustInv(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal convert As System.Nullable(Of Integer)) As String
            ' Because convert is marked IsNullable, XmlSerializer writes a nil element when it has
            ' no value instead of leaving it out. A SOAP fault from the service surfaces here as a
            ' SoapException, and nothing is returned.
            Dim results() As Object = Me.Invoke("adjustInv", New Object() {Account, ACpass, xmlInvData, username, pass, fkey, convert})
            ' Results(0) holds the return element. The cast yields Nothing when the service sends
            ' a nil or missing return value, so callers should check before using it.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the completed event cannot tell concurrent adjustInv
        ''' calls apart by their state.
        ''' </summary>
        Public Overloads Sub adjustInvAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal convert As System.Nullable(Of Integer))
            Me.adjustInvAsync(Account, ACpass, xmlInvData, username, pass, fkey, convert, Nothing)
        End Sub
        
        ''' <summary>
        ''' Sends the same seven values, in the same order, as the blocking adjustInv. userState is
        ''' handed back in adjustInvCompletedEventArgs and can also be given to the inherited
        ''' CancelAsync to abandon this particular call.
        ''' </summary>
        Public Overloads Sub adjustInvAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal convert As System.Nullable(Of Integer), ByVal userState As Object)
            If (Me.adjustInvOperationCompleted Is Nothing) Then
                Me.adjustInvOperationCompleted = AddressOf Me.OnadjustInvOperationCompleted
            End If
            ' Returns as soon as the request is queued. Transport errors and faults do not throw
            ' here; they arrive later in the event's Error property.
            Me.InvokeAsync("adjustInv", New Object() {Account, ACpass, xmlInvData, username, pass, fkey, convert}, Me.adjustInvOperationCompleted, userState)
        End Sub
        
        Private Sub OnadjustInvOperationCompleted(ByVal arg As Object)
            ' Skipping the cast when no handler is attached avoids building event arguments that
            ' nobody would read.
            If (Not (Me.adjustInvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The cast assumes InvokeAsync always supplies InvokeCompletedEventArgs, which
                ' holds for callbacks registered through it.
                RaiseEvent adjustInvCompleted(Me, New adjustInvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This variant takes ten arguments, adding pattern and serial after convert alongside
        ''' AttachFile. The array below must track this parameter list exactly, because Invoke
        ''' matches values by position.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AdjustInvoiceAction", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AdjustInvoiceAction(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal AttachFile As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String) As String
            ' The array is typed Object, so nothing catches a reordering at compile time. Swapping
            ' pattern and serial, for example, would send each value under the other's element
            ' name.
            Dim results() As Object = Me.Invoke("AdjustInvoiceAction", New Object() {Account, ACpass, xmlInvData, username, pass, fkey, AttachFile, convert, pattern, serial})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all ten values with a Nothing userState.
        ''' </summary>
        Public Overloads Sub AdjustInvoiceActionAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal AttachFile As String, ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String)
            Me.AdjustInvoiceActionAsync(Account, ACpass, xmlInvData, username, pass, fkey, AttachFile, convert, pattern, serial, Nothing)
        End Sub
        
        ''' <summary>
        ''' The ten values must appear here in the same order as in the blocking
        ''' AdjustInvoiceAction, since both paths share the same operation metadata.
        ''' </summary>
        Public Overloads Sub AdjustInvoiceActionAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal AttachFile As String, ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String, ByVal userState As Object)
            ' The callback is created once and cached, so it survives across calls for the life of
            ' the proxy.
            If (Me.AdjustInvoiceActionOperationCompleted Is Nothing) Then
                Me.AdjustInvoiceActionOperationCompleted = AddressOf Me.OnAdjustInvoiceActionOperationCompleted
            End If
            Me.InvokeAsync("AdjustInvoiceAction", New Object() {Account, ACpass, xmlInvData, username, pass, fkey, AttachFile, convert, pattern, serial}, Me.AdjustInvoiceActionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for AdjustInvoiceAction completions. It reports through
        ''' AdjustInvoiceActionCompleted only.
        ''' </summary>
        Private Sub OnAdjustInvoiceActionOperationCompleted(ByVal arg As Object)
            If (Not (Me.AdjustInvoiceActionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event sender is the proxy itself, so one handler can serve several proxy
                ' instances by checking the sender.
                RaiseEvent AdjustInvoiceActionCompleted(Me, New AdjustInvoiceActionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the fkey-based operations, this one identifies the earlier invoice by oldPattern,
        ''' oldSerial, oldNo and strOldArisingDate, and sends fourteen values. oldNo (Decimal) and
        ''' relatedInvType (Integer) are value types and are always serialized; only convert can be
        ''' nil.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AdjustWithoutInv", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AdjustWithoutInv(ByVal account As String, ByVal accPass As String, ByVal invXml As String, ByVal userName As String, ByVal userPass As String, ByVal oldPattern As String, ByVal oldSerial As String, ByVal oldNo As Decimal, ByVal strOldArisingDate As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String, ByVal relatedInvType As Integer, ByVal feature As String) As String
            ' strOldArisingDate travels as text, so its format is whatever the caller supplies;
            ' nothing here parses or normalises it.
            Dim results() As Object = Me.Invoke("AdjustWithoutInv", New Object() {account, accPass, invXml, userName, userPass, oldPattern, oldSerial, oldNo, strOldArisingDate, convert, pattern, serial, relatedInvType, feature})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all fourteen values with a Nothing userState to the full overload below.
        ''' </summary>
        Public Overloads Sub AdjustWithoutInvAsync(ByVal account As String, ByVal accPass As String, ByVal invXml As String, ByVal userName As String, ByVal userPass As String, ByVal oldPattern As String, ByVal oldSerial As String, ByVal oldNo As Decimal, ByVal strOldArisingDate As String, ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String, ByVal relatedInvType As Integer, ByVal feature As String)
            Me.AdjustWithoutInvAsync(account, accPass, invXml, userName, userPass, oldPattern, oldSerial, oldNo, strOldArisingDate, convert, pattern, serial, relatedInvType, feature, Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes the same parameter list as the blocking AdjustWithoutInv plus userState. Any
        ''' parameter added there must be added here and to both arrays.
        ''' </summary>
        Public Overloads Sub AdjustWithoutInvAsync(ByVal account As String, ByVal accPass As String, ByVal invXml As String, ByVal userName As String, ByVal userPass As String, ByVal oldPattern As String, ByVal oldSerial As String, ByVal oldNo As Decimal, ByVal strOldArisingDate As String, ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String, ByVal relatedInvType As Integer, ByVal feature As String, ByVal userState As Object)
            If (Me.AdjustWithoutInvOperationCompleted Is Nothing) Then
                Me.AdjustWithoutInvOperationCompleted = AddressOf Me.OnAdjustWithoutInvOperationCompleted
            End If
            ' The array repeats the blocking call's order: old invoice fields first, then convert,
            ' pattern, serial, relatedInvType and feature.
            Me.InvokeAsync("AdjustWithoutInv", New Object() {account, accPass, invXml, userName, userPass, oldPattern, oldSerial, oldNo, strOldArisingDate, convert, pattern, serial, relatedInvType, feature}, Me.AdjustWithoutInvOperationCompleted, userState)
        End Sub
        
        Private Sub OnAdjustWithoutInvOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the reply is lost, because the asynchronous path has no
            ' other way to hand back the result.
            If (Not (Me.AdjustWithoutInvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AdjustWithoutInvCompleted(Me, New AdjustWithoutInvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same fourteen parameters in the same order as AdjustWithoutInv but targets the
        ''' ReplaceWithoutInv action. A change to one signature does not carry over to the other.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReplaceWithoutInv", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReplaceWithoutInv(ByVal account As String, ByVal accPass As String, ByVal invXml As String, ByVal userName As String, ByVal userPass As String, ByVal oldPattern As String, ByVal oldSerial As String, ByVal oldNo As Decimal, ByVal strOldArisingDate As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String, ByVal relatedInvType As Integer, ByVal feature As String) As String
            ' convert sits tenth, between strOldArisingDate and pattern. When it is Nothing, that
            ' slot serializes as a nil element, so the later values keep their place.
            Dim results() As Object = Me.Invoke("ReplaceWithoutInv", New Object() {account, accPass, invXml, userName, userPass, oldPattern, oldSerial, oldNo, strOldArisingDate, convert, pattern, serial, relatedInvType, feature})
            ' The cast returns Nothing when the service gives a nil or missing return value.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState, so replies to overlapping calls can only be matched
        ''' by their order of arrival.
        ''' </summary>
        Public Overloads Sub ReplaceWithoutInvAsync(ByVal account As String, ByVal accPass As String, ByVal invXml As String, ByVal userName As String, ByVal userPass As String, ByVal oldPattern As String, ByVal oldSerial As String, ByVal oldNo As Decimal, ByVal strOldArisingDate As String, ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String, ByVal relatedInvType As Integer, ByVal feature As String)
            Me.ReplaceWithoutInvAsync(account, accPass, invXml, userName, userPass, oldPattern, oldSerial, oldNo, strOldArisingDate, convert, pattern, serial, relatedInvType, feature, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed back in ReplaceWithoutInvCompletedEventArgs and identifies this call
        ''' to CancelAsync.
        ''' </summary>
        Public Overloads Sub ReplaceWithoutInvAsync(ByVal account As String, ByVal accPass As String, ByVal invXml As String, ByVal userName As String, ByVal userPass As String, ByVal oldPattern As String, ByVal oldSerial As String, ByVal oldNo As Decimal, ByVal strOldArisingDate As String, ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String, ByVal relatedInvType As Integer, ByVal feature As String, ByVal userState As Object)
            If (Me.ReplaceWithoutInvOperationCompleted Is Nothing) Then
                Me.ReplaceWithoutInvOperationCompleted = AddressOf Me.OnReplaceWithoutInvOperationCompleted
            End If
            ' Same fourteen-value array as the blocking ReplaceWithoutInv; both must change
            ' together.
            Me.InvokeAsync("ReplaceWithoutInv", New Object() {account, accPass, invXml, userName, userPass, oldPattern, oldSerial, oldNo, strOldArisingDate, convert, pattern, serial, relatedInvType, feature}, Me.ReplaceWithoutInvOperationCompleted, userState)
        End Sub
        
        Private Sub OnReplaceWithoutInvOperationCompleted(ByVal arg As Object)
            ' A Nothing backing field means no subscriber, so the result is discarded.
            If (Not (Me.ReplaceWithoutInvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The wrapper carries the same four values the base class produced, unchanged.
                RaiseEvent ReplaceWithoutInvCompleted(Me, New ReplaceWithoutInvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation here with no convert parameter, so all eight values are plain strings
        ''' and none is marked nillable. XmlSerializer leaves a Nothing string out of the request
        ''' instead of writing nil.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AdjustInvoiceNote", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AdjustInvoiceNote(ByVal account As String, ByVal accPass As String, ByVal xmlInvData As String, ByVal userName As String, ByVal userPass As String, ByVal fkey As String, ByVal attachFile As String, ByVal pattern As String) As String
            ' The values go as account, accPass, xmlInvData, userName, userPass, fkey, attachFile,
            ' pattern; keep this order in step with the signature.
            Dim results() As Object = Me.Invoke("AdjustInvoiceNote", New Object() {account, accPass, xmlInvData, userName, userPass, fkey, attachFile, pattern})
            ' The reply is returned as received, with no check of its content here.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload with a Nothing userState.
        ''' </summary>
        Public Overloads Sub AdjustInvoiceNoteAsync(ByVal account As String, ByVal accPass As String, ByVal xmlInvData As String, ByVal userName As String, ByVal userPass As String, ByVal fkey As String, ByVal attachFile As String, ByVal pattern As String)
            Me.AdjustInvoiceNoteAsync(account, accPass, xmlInvData, userName, userPass, fkey, attachFile, pattern, Nothing)
        End Sub
        
        ''' <summary>
        ''' Mirrors the blocking AdjustInvoiceNote's eight parameters and adds userState for
        ''' matching the reply.
        ''' </summary>
        Public Overloads Sub AdjustInvoiceNoteAsync(ByVal account As String, ByVal accPass As String, ByVal xmlInvData As String, ByVal userName As String, ByVal userPass As String, ByVal fkey As String, ByVal attachFile As String, ByVal pattern As String, ByVal userState As Object)
            If (Me.AdjustInvoiceNoteOperationCompleted Is Nothing) Then
                Me.AdjustInvoiceNoteOperationCompleted = AddressOf Me.OnAdjustInvoiceNoteOperationCompleted
            End If
            ' Queues the call and returns at once. Failures surface only through
            ' AdjustInvoiceNoteCompleted.
            Me.InvokeAsync("AdjustInvoiceNote", New Object() {account, accPass, xmlInvData, userName, userPass, fkey, attachFile, pattern}, Me.AdjustInvoiceNoteOperationCompleted, userState)
        End Sub
        
        Private Sub OnAdjustInvoiceNoteOperationCompleted(ByVal arg As Object)
            ' The outcome is reported only when a handler is attached.
            If (Not (Me.AdjustInvoiceNoteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AdjustInvoiceNoteCompleted(Me, New AdjustInvoiceNoteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same ten parameters, in the same order, as AdjustInvoiceAction but is bound to
        ''' its own action name. On the wire, the two operations differ only by that name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AdjustActionAssignedNo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AdjustActionAssignedNo(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal AttachFile As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String) As String
            ' The method-name string here and the SOAP action above must stay in step with the
            ' method name for the base class to find this operation.
            Dim results() As Object = Me.Invoke("AdjustActionAssignedNo", New Object() {Account, ACpass, xmlInvData, username, pass, fkey, AttachFile, convert, pattern, serial})
            ' Results(0) is the return element. It is cast without a type check, so a non-string
            ' return would throw InvalidCastException.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing for userState.
        ''' </summary>
        Public Overloads Sub AdjustActionAssignedNoAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal AttachFile As String, ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String)
            Me.AdjustActionAssignedNoAsync(Account, ACpass, xmlInvData, username, pass, fkey, AttachFile, convert, pattern, serial, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState can be any object that is unique among pending calls. It is returned in
        ''' AdjustActionAssignedNoCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub AdjustActionAssignedNoAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal AttachFile As String, ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String, ByVal userState As Object)
            If (Me.AdjustActionAssignedNoOperationCompleted Is Nothing) Then
                Me.AdjustActionAssignedNoOperationCompleted = AddressOf Me.OnAdjustActionAssignedNoOperationCompleted
            End If
            ' Sends the same ten-value array as the blocking AdjustActionAssignedNo.
            Me.InvokeAsync("AdjustActionAssignedNo", New Object() {Account, ACpass, xmlInvData, username, pass, fkey, AttachFile, convert, pattern, serial}, Me.AdjustActionAssignedNoOperationCompleted, userState)
        End Sub
        
        Private Sub OnAdjustActionAssignedNoOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is attached; otherwise the result is
            ' dropped.
            If (Not (Me.AdjustActionAssignedNoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AdjustActionAssignedNoCompleted(Me, New AdjustActionAssignedNoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' An eight-argument adjustment with AttachFile before convert. Its argument list matches
        ''' ReplaceInvoiceAsync's value for value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AdjustInvoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AdjustInvoice(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal AttachFile As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal convert As System.Nullable(Of Integer)) As String
            ' A nil convert is written as a nil element because of the IsNullable attribute on the
            ' parameter.
            Dim results() As Object = Me.Invoke("AdjustInvoice", New Object() {Account, ACpass, xmlInvData, username, pass, fkey, AttachFile, convert})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub AdjustInvoiceAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal AttachFile As String, ByVal convert As System.Nullable(Of Integer))
            Me.AdjustInvoiceAsync(Account, ACpass, xmlInvData, username, pass, fkey, AttachFile, convert, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same eight values as the blocking AdjustInvoice, plus userState for matching the
        ''' completed event to this call.
        ''' </summary>
        Public Overloads Sub AdjustInvoiceAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal AttachFile As String, ByVal convert As System.Nullable(Of Integer), ByVal userState As Object)
            If (Me.AdjustInvoiceOperationCompleted Is Nothing) Then
                Me.AdjustInvoiceOperationCompleted = AddressOf Me.OnAdjustInvoiceOperationCompleted
            End If
            ' Returns once the request is queued; the reply arrives through
            ' AdjustInvoiceCompleted.
            Me.InvokeAsync("AdjustInvoice", New Object() {Account, ACpass, xmlInvData, username, pass, fkey, AttachFile, convert}, Me.AdjustInvoiceOperationCompleted, userState)
        End Sub
        
        Private Sub OnAdjustInvoiceOperationCompleted(ByVal arg As Object)
            ' A Nothing backing field means no subscriber.
            If (Not (Me.AdjustInvoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AdjustInvoiceCompleted(Me, New AdjustInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancellation needs only five strings. Here fkey comes third, ahead of userName and
        ''' userPass, not after them as in the adjust calls, so keep that order when editing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/cancelInv", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cancelInv(ByVal Account As String, ByVal ACpass As String, ByVal fkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' No nillable value is involved: any Nothing string is left out of the request.
            Dim results() As Object = Me.Invoke("cancelInv", New Object() {Account, ACpass, fkey, userName, userPass})
            ' The service's reply string is returned as it arrives, and the caller must interpret
            ' it.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload with a Nothing userState.
        ''' </summary>
        Public Overloads Sub cancelInvAsync(ByVal Account As String, ByVal ACpass As String, ByVal fkey As String, ByVal userName As String, ByVal userPass As String)
            Me.cancelInvAsync(Account, ACpass, fkey, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Sends the same five values as the blocking cancelInv. userState comes back in
        ''' cancelInvCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub cancelInvAsync(ByVal Account As String, ByVal ACpass As String, ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.cancelInvOperationCompleted Is Nothing) Then
                Me.cancelInvOperationCompleted = AddressOf Me.OncancelInvOperationCompleted
            End If
            ' Completion runs OncancelInvOperationCompleted through the cached delegate.
            Me.InvokeAsync("cancelInv", New Object() {Account, ACpass, fkey, userName, userPass}, Me.cancelInvOperationCompleted, userState)
        End Sub
        
        Private Sub OncancelInvOperationCompleted(ByVal arg As Object)
            ' Nothing is reported when cancelInvCompleted has no handler.
            If (Not (Me.cancelInvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent cancelInvCompleted(Me, New cancelInvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same five parameters, in the same order, as cancelInv, but bound to the cancelInvNoPay
        ''' action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/cancelInvNoPay", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cancelInvNoPay(ByVal Account As String, ByVal ACpass As String, ByVal fkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' The array order is Account, ACpass, fkey, userName, userPass, exactly as in the
            ' signature.
            Dim results() As Object = Me.Invoke("cancelInvNoPay", New Object() {Account, ACpass, fkey, userName, userPass})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload with a Nothing userState.
        ''' </summary>
        Public Overloads Sub cancelInvNoPayAsync(ByVal Account As String, ByVal ACpass As String, ByVal fkey As String, ByVal userName As String, ByVal userPass As String)
            Me.cancelInvNoPayAsync(Account, ACpass, fkey, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Mirrors the blocking cancelInvNoPay and adds userState.
        ''' </summary>
        Public Overloads Sub cancelInvNoPayAsync(ByVal Account As String, ByVal ACpass As String, ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.cancelInvNoPayOperationCompleted Is Nothing) Then
                Me.cancelInvNoPayOperationCompleted = AddressOf Me.OncancelInvNoPayOperationCompleted
            End If
            ' Queues the request; errors are reported later through cancelInvNoPayCompleted.
            Me.InvokeAsync("cancelInvNoPay", New Object() {Account, ACpass, fkey, userName, userPass}, Me.cancelInvNoPayOperationCompleted, userState)
        End Sub
        
        Private Sub OncancelInvNoPayOperationCompleted(ByVal arg As Object)
            ' When there is no subscriber, the result and any error are discarded.
            If (Not (Me.cancelInvNoPayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent cancelInvNoPayCompleted(Me, New cancelInvNoPayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds a sixth value, note, after userPass. A Nothing note is left out of the request, not
        ''' sent as nil.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/cancelInvSignFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cancelInvSignFile(ByVal Account As String, ByVal ACpass As String, ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal note As String) As String
            ' note is the last array element; new parameters must be added to the signature and to
            ' this array in the same position.
            Dim results() As Object = Me.Invoke("cancelInvSignFile", New Object() {Account, ACpass, fkey, userName, userPass, note})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub cancelInvSignFileAsync(ByVal Account As String, ByVal ACpass As String, ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal note As String)
            Me.cancelInvSignFileAsync(Account, ACpass, fkey, userName, userPass, note, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same six values as the blocking cancelInvSignFile, plus userState for matching the
        ''' reply.
        ''' </summary>
        Public Overloads Sub cancelInvSignFileAsync(ByVal Account As String, ByVal ACpass As String, ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal note As String, ByVal userState As Object)
            If (Me.cancelInvSignFileOperationCompleted Is Nothing) Then
                Me.cancelInvSignFileOperationCompleted = AddressOf Me.OncancelInvSignFileOperationCompleted
            End If
            ' Returns immediately; the outcome arrives through cancelInvSignFileCompleted.
            Me.InvokeAsync("cancelInvSignFile", New Object() {Account, ACpass, fkey, userName, userPass, note}, Me.cancelInvSignFileOperationCompleted, userState)
        End Sub
        
        Private Sub OncancelInvSignFileOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is attached.
            If (Not (Me.cancelInvSignFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent cancelInvSignFileCompleted(Me, New cancelInvSignFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same six parameters as cancelInvSignFile, with note last, bound to the
        ''' cancelInvSignFileNoPay action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/cancelInvSignFileNoPay", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cancelInvSignFileNoPay(ByVal Account As String, ByVal ACpass As String, ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal note As String) As String
            ' The array must keep note in sixth place to match the signature.
            Dim results() As Object = Me.Invoke("cancelInvSignFileNoPay", New Object() {Account, ACpass, fkey, userName, userPass, note})
            ' Returns the reply string, or Nothing for a nil or missing return value.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState to the overload that also takes one, so overlapping calls
        ''' cannot be told apart by state.
        ''' </summary>
        Public Overloads Sub cancelInvSignFileNoPayAsync(ByVal Account As String, ByVal ACpass As String, ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal note As String)
            Me.cancelInvSignFileNoPayAsync(Account, ACpass, fkey, userName, userPass, note, Nothing)
        End Sub
        
    End Class
    
End Namespace
