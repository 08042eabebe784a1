' Wraps a SOAP service contract in a WCF client so callers can invoke each remote operation either
' with a full request message or with plain arguments. Every operation comes in two overloads. The
' message overload hands the request straight to the channel that ClientBase keeps. The argument
' overload builds a request and its body, sends it through the message overload, and returns the
' single result string from the reply body. All calls on one instance share that channel, so the
' endpoint and binding fixed by the chosen constructor apply to every operation, and no argument
' is checked or altered on the way, so empty or Nothing values reach the request body as given.
Namespace bssv
    
    ''' <summary>
    ''' Client for the bssv.BusinessServiceSoap contract; ClientBase opens the underlying channel on
    ''' the first call and reuses it for later ones. Once a call fails with a communication error
    ''' the channel becomes Faulted and Close would throw, so callers should Abort this instance and
    ''' build a new one. Changes to the inherited Endpoint, such as added behaviors, must be made
    ''' before the first call, because the channel factory is opened at that point.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class BusinessServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of bssv.BusinessServiceSoap)
        Implements bssv.BusinessServiceSoap
        
        ''' <summary>
        ''' Reads the endpoint for this contract from the application configuration; ClientBase
        ''' throws InvalidOperationException when no endpoint matches the contract, or when several
        ''' do and no name is given to choose between them.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the client endpoint element whose name equals endpointConfigurationName, taking
        ''' both binding and address from configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the named configuration for binding and behaviors but replaces its address; the
        ''' string is turned into an EndpointAddress, so a malformed URI fails here rather than on
        ''' the first call.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string form, but takes a ready EndpointAddress, which can also carry an
        ''' identity or headers that a plain string cannot.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code from binding and remoteAddress and reads nothing from
        ''' configuration, so it works even when the configuration file has no endpoint for this
        ''' contract.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Message-level form of replaceInv: hands the whole request to the shared channel and
        ''' returns the reply unchanged. EditorBrowsable Advanced only hides it from default
        ''' IntelliSense lists; it stays public and callable. The argument overload below depends on
        ''' it, so it must keep returning the full response object.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function replaceInv(ByVal request As bssv.replaceInvRequest) As bssv.replaceInvResponse Implements bssv.BusinessServiceSoap.replaceInv
            Return MyBase.Channel.replaceInv(request)
        End Function
        
        ''' <summary>
        ''' Fills a replaceInvRequestBody field by field from the arguments and returns
        ''' replaceInvResult from the reply, so a caller never handles the message types. Account
        ''' and ACpass travel beside username and pass as separate fields; swapping the two pairs
        ''' would still compile because all four are strings.
        ''' </summary>
        Public Function replaceInv(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal convert As System.Nullable(Of Integer)) As String
            ' The request wrapper and its Body are created separately; Body must be assigned
            ' before any field is set, or the next line throws NullReferenceException.
            Dim inValue As bssv.replaceInvRequest = New bssv.replaceInvRequest
            inValue.Body = New bssv.replaceInvRequestBody
            inValue.Body.Account = Account
            inValue.Body.ACpass = ACpass
            inValue.Body.xmlInvData = xmlInvData
            inValue.Body.username = username
            inValue.Body.pass = pass
            inValue.Body.fkey = fkey
            ' convert is Nullable(Of Integer), so passing Nothing leaves the field without a value
            ' instead of sending zero.
            inValue.Body.convert = convert
            ' Casting Me to the contract interface sends the call through the message overload
            ' above, so both overloads share one path to the channel; a fault or timeout raised
            ' there surfaces here as an exception and no string is returned.
            Dim retVal As bssv.replaceInvResponse = CType(Me,bssv.BusinessServiceSoap).replaceInv(inValue)
            ' Only the single result string is kept; if the reply arrives with no Body, reading it
            ' throws NullReferenceException.
            Return retVal.Body.replaceInvResult
        End Function
        
        ''' <summary>
        ''' Message-level form of ReplaceInvoiceAction, forwarded to the channel as is.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ReplaceInvoiceAction(ByVal request As bssv.ReplaceInvoiceActionRequest) As bssv.ReplaceInvoiceActionResponse Implements bssv.BusinessServiceSoap.ReplaceInvoiceAction
            Return MyBase.Channel.ReplaceInvoiceAction(request)
        End Function
        
        ''' <summary>
        ''' Extends the replaceInv argument set with Attachfile, pattern and serial, all copied into
        ''' the body unchanged; convert sits between Attachfile and pattern, so callers passing
        ''' arguments by position must keep that order.
        ''' </summary>
        Public Function ReplaceInvoiceAction(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal Attachfile As String, ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String) As String
            Dim inValue As bssv.ReplaceInvoiceActionRequest = New bssv.ReplaceInvoiceActionRequest
            inValue.Body = New bssv.ReplaceInvoiceActionRequestBody
            inValue.Body.Account = Account
            inValue.Body.ACpass = ACpass
            inValue.Body.xmlInvData = xmlInvData
            inValue.Body.username = username
            inValue.Body.pass = pass
            inValue.Body.fkey = fkey
            inValue.Body.Attachfile = Attachfile
            inValue.Body.convert = convert
            inValue.Body.pattern = pattern
            inValue.Body.serial = serial
            ' Same interface-cast routing as in replaceInv; the value returned is
            ' ReplaceInvoiceActionResult from the reply body.
            Dim retVal As bssv.ReplaceInvoiceActionResponse = CType(Me,bssv.BusinessServiceSoap).ReplaceInvoiceAction(inValue)
            Return retVal.Body.ReplaceInvoiceActionResult
        End Function
        
        ''' <summary>
        ''' Message-level form of ReplaceInvoie, named exactly as the contract member it implements.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ReplaceInvoie(ByVal request As bssv.ReplaceInvoieRequest) As bssv.ReplaceInvoieResponse Implements bssv.BusinessServiceSoap.ReplaceInvoie
            Return MyBase.Channel.ReplaceInvoie(request)
        End Function
        
        ''' <summary>
        ''' Takes the replaceInv arguments plus AttachFile but, unlike ReplaceInvoiceAction, has no
        ''' pattern or serial, so those fields are never set by this overload.
        ''' </summary>
        Public Function ReplaceInvoie(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal AttachFile As String, ByVal convert As System.Nullable(Of Integer)) As String
            Dim inValue As bssv.ReplaceInvoieRequest = New bssv.ReplaceInvoieRequest
            inValue.Body = New bssv.ReplaceInvoieRequestBody
            inValue.Body.Account = Account
            inValue.Body.ACpass = ACpass
            inValue.Body.xmlInvData = xmlInvData
            inValue.Body.username = username
            inValue.Body.pass = pass
            inValue.Body.fkey = fkey
            inValue.Body.AttachFile = AttachFile
            inValue.Body.convert = convert
            Dim retVal As bssv.ReplaceInvoieResponse = CType(Me,bssv.BusinessServiceSoap).ReplaceInvoie(inValue)
            Return retVal.Body.ReplaceInvoieResult
        End Function
        
        ''' <summary>
        ''' Message-level form of adjustInv, passed to the channel without change.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function adjustInv(ByVal request As bssv.adjustInvRequest) As bssv.adjustInvResponse Implements bssv.BusinessServiceSoap.adjustInv
            Return MyBase.Channel.adjustInv(request)
        End Function
        
        ''' <summary>
        ''' Same seven arguments and the same body layout as replaceInv; only the request and
        ''' response types and the operation invoked on the channel differ.
        ''' </summary>
        Public Function adjustInv(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal convert As System.Nullable(Of Integer)) As String
            Dim inValue As bssv.adjustInvRequest = New bssv.adjustInvRequest
            inValue.Body = New bssv.adjustInvRequestBody
            inValue.Body.Account = Account
            inValue.Body.ACpass = ACpass
            inValue.Body.xmlInvData = xmlInvData
            inValue.Body.username = username
            inValue.Body.pass = pass
            inValue.Body.fkey = fkey
            inValue.Body.convert = convert
            Dim retVal As bssv.adjustInvResponse = CType(Me,bssv.BusinessServiceSoap).adjustInv(inValue)
            Return retVal.Body.adjustInvResult
        End Function
        
        ''' <summary>
        ''' Message-level form of AdjustInvoiceAction.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function AdjustInvoiceAction(ByVal request As bssv.AdjustInvoiceActionRequest) As bssv.AdjustInvoiceActionResponse Implements bssv.BusinessServiceSoap.AdjustInvoiceAction
            Return MyBase.Channel.AdjustInvoiceAction(request)
        End Function
        
        ''' <summary>
        ''' Mirrors ReplaceInvoiceAction argument for argument, filling an
        ''' AdjustInvoiceActionRequestBody and returning AdjustInvoiceActionResult.
        ''' </summary>
        Public Function AdjustInvoiceAction(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal AttachFile As String, ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String) As String
            Dim inValue As bssv.AdjustInvoiceActionRequest = New bssv.AdjustInvoiceActionRequest
            inValue.Body = New bssv.AdjustInvoiceActionRequestBody
            inValue.Body.Account = Account
            inValue.Body.ACpass = ACpass
            inValue.Body.xmlInvData = xmlInvData
            inValue.Body.username = username
            inValue.Body.pass = pass
            inValue.Body.fkey = fkey
            inValue.Body.AttachFile = AttachFile
            inValue.Body.convert = convert
            inValue.Body.pattern = pattern
            inValue.Body.serial = serial
            Dim retVal As bssv.AdjustInvoiceActionResponse = CType(Me,bssv.BusinessServiceSoap).AdjustInvoiceAction(inValue)
            Return retVal.Body.AdjustInvoiceActionResult
        End Function
        
        ''' <summary>
        ''' Message-level form of AdjustInvoice.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function AdjustInvoice(ByVal request As bssv.AdjustInvoiceRequest) As bssv.AdjustInvoiceResponse Implements bssv.BusinessServiceSoap.AdjustInvoice
            Return MyBase.Channel.AdjustInvoice(request)
        End Function
        
        ''' <summary>
        ''' Mirrors ReplaceInvoie: the adjustInv arguments plus AttachFile, with no pattern or
        ''' serial.
        ''' </summary>
        Public Function AdjustInvoice(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal AttachFile As String, ByVal convert As System.Nullable(Of Integer)) As String
            Dim inValue As bssv.AdjustInvoiceRequest = New bssv.AdjustInvoiceRequest
            inValue.Body = New bssv.AdjustInvoiceRequestBody
            inValue.Body.Account = Account
            inValue.Body.ACpass = ACpass
            inValue.Body.xmlInvData = xmlInvData
            inValue.Body.username = username
            inValue.Body.pass = pass
            inValue.Body.fkey = fkey
            inValue.Body.AttachFile = AttachFile
            inValue.Body.convert = convert
            Dim retVal As bssv.AdjustInvoiceResponse = CType(Me,bssv.BusinessServiceSoap).AdjustInvoice(inValue)
            Return retVal.Body.AdjustInvoiceResult
        End Function
        
        ''' <summary>
        ''' Message-level form of cancelInv.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function cancelInv(ByVal request As bssv.cancelInvRequest) As bssv.cancelInvResponse Implements bssv.BusinessServiceSoap.cancelInv
            Return MyBase.Channel.cancelInv(request)
        End Function
        
        ''' <summary>
        ''' Unlike the replace and adjust overloads it takes no xmlInvData or convert, its
        ''' credentials are named userName and userPass, and fkey comes before them, so positional
        ''' callers must not reuse the replace argument order.
        ''' </summary>
        Public Function cancelInv(ByVal Account As String, ByVal ACpass As String, ByVal fkey As String, ByVal userName As String, ByVal userPass As String) As String
            Dim inValue As bssv.cancelInvRequest = New bssv.cancelInvRequest
            inValue.Body = New bssv.cancelInvRequestBody
            inValue.Body.Account = Account
            inValue.Body.ACpass = ACpass
            inValue.Body.fkey = fkey
            inValue.Body.userName = userName
            inValue.Body.userPass = userPass
            Dim retVal As bssv.cancelInvResponse = CType(Me,bssv.BusinessServiceSoap).cancelInv(inValue)
            Return retVal.Body.cancelInvResult
        End Function
        
        ''' <summary>
        ''' Message-level form of poolingInv.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function poolingInv(ByVal request As bssv.poolingInvRequest) As bssv.poolingInvResponse Implements bssv.BusinessServiceSoap.poolingInv
            Return MyBase.Channel.poolingInv(request)
        End Function
        
        ''' <summary>
        ''' The only overload that sends binary data: invData is a Byte array placed on the body,
        ''' the credentials here are userName and passWord, and no Account or ACpass pair is sent;
        ''' an empty or Nothing array is passed along unchecked.
        ''' </summary>
        Public Function poolingInv(ByVal userName As String, ByVal passWord As String, ByVal invData() As Byte, ByVal pattern As String) As String
            Dim inValue As bssv.poolingInvRequest = New bssv.poolingInvRequest
            inValue.Body = New bssv.poolingInvRequestBody
            inValue.Body.userName = userName
            inValue.Body.passWord = passWord
            inValue.Body.invData = invData
            inValue.Body.pattern = pattern
            Dim retVal As bssv.poolingInvResponse = CType(Me,bssv.BusinessServiceSoap).poolingInv(inValue)
            Return retVal.Body.poolingInvResult
        End Function
        
        ''' <summary>
        ''' Message-level form of GetInvbyFkey.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetInvbyFkey(ByVal request As bssv.GetInvbyFkeyRequest) As bssv.GetInvbyFkeyResponse Implements bssv.BusinessServiceSoap.GetInvbyFkey
            Return MyBase.Channel.GetInvbyFkey(request)
        End Function
        
        ''' <summary>
        ''' Takes only fkey and one credential pair, with fkey first; GetInvbyFkeyResult is returned
        ''' as the raw string, without parsing.
        ''' </summary>
        Public Function GetInvbyFkey(ByVal fkey As String, ByVal username As String, ByVal pass As String) As String
            Dim inValue As bssv.GetInvbyFkeyRequest = New bssv.GetInvbyFkeyRequest
            inValue.Body = New bssv.GetInvbyFkeyRequestBody
            inValue.Body.fkey = fkey
            inValue.Body.username = username
            inValue.Body.pass = pass
            Dim retVal As bssv.GetInvbyFkeyResponse = CType(Me,bssv.BusinessServiceSoap).GetInvbyFkey(inValue)
            Return retVal.Body.GetInvbyFkeyResult
        End Function
        
        ''' <summary>
        ''' Message-level form of reportInvUsed.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function reportInvUsed(ByVal request As bssv.reportInvUsedRequest) As bssv.reportInvUsedResponse Implements bssv.BusinessServiceSoap.reportInvUsed
            Return MyBase.Channel.reportInvUsed(request)
        End Function
        
        ''' <summary>
        ''' year, quarter and currentQuater are plain Integers with no range check, so any value,
        ''' including zero or a negative, goes into the body as given; as value types they are
        ''' always sent, never left empty.
        ''' </summary>
        Public Function reportInvUsed(ByVal year As Integer, ByVal quarter As Integer, ByVal currentQuater As Integer, ByVal username As String, ByVal pass As String) As String
            Dim inValue As bssv.reportInvUsedRequest = New bssv.reportInvUsedRequest
            inValue.Body = New bssv.reportInvUsedRequestBody
            inValue.Body.year = year
            inValue.Body.quarter = quarter
            inValue.Body.currentQuater = currentQuater
            inValue.Body.username = username
            inValue.Body.pass = pass
            Dim retVal As bssv.reportInvUsedResponse = CType(Me,bssv.BusinessServiceSoap).reportInvUsed(inValue)
            Return retVal.Body.reportInvUsedResult
        End Function
        
        ''' <summary>
        ''' Message-level form of reportMonth.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function reportMonth(ByVal request As bssv.reportMonthRequest) As bssv.reportMonthResponse Implements bssv.BusinessServiceSoap.reportMonth
            Return MyBase.Channel.reportMonth(request)
        End Function
        
        ''' <summary>
        ''' month is sent without any 1 to 12 check in this client, and reportMonthResult comes back
        ''' as a raw string for the caller to interpret.
        ''' </summary>
        Public Function reportMonth(ByVal year As Integer, ByVal month As Integer, ByVal username As String, ByVal pass As String) As String
            Dim inValue As bssv.reportMonthRequest = New bssv.reportMonthRequest
            inValue.Body = New bssv.reportMonthRequestBody
            inValue.Body.year = year
            inValue.Body.month = month
            inValue.Body.username = username
            inValue.Body.pass = pass
            Dim retVal As bssv.reportMonthResponse = CType(Me,bssv.BusinessServiceSoap).reportMonth(inValue)
            Return retVal.Body.reportMonthResult
        End Function
        
        ''' <summary>
        ''' Message-level form of deliverInvFkey.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function deliverInvFkey(ByVal request As bssv.deliverInvFkeyRequest) As bssv.deliverInvFkeyResponse Implements bssv.BusinessServiceSoap.deliverInvFkey
            Return MyBase.Channel.deliverInvFkey(request)
        End Function
        
        ''' <summary>
        ''' lstFkey is one string, not a collection; any separator used to list several keys is up
        ''' to the caller, since nothing here splits or joins it.
        ''' </summary>
        Public Function deliverInvFkey(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String) As String
            Dim inValue As bssv.deliverInvFkeyRequest = New bssv.deliverInvFkeyRequest
            inValue.Body = New bssv.deliverInvFkeyRequestBody
            inValue.Body.lstFkey = lstFkey
            inValue.Body.userName = userName
            inValue.Body.userPass = userPass
            Dim retVal As bssv.deliverInvFkeyResponse = CType(Me,bssv.BusinessServiceSoap).deliverInvFkey(inValue)
            Return retVal.Body.deliverInvFkeyResult
        End Function
        
        ''' <summary>
        ''' Message-level form of deliverInv.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function deliverInv(ByVal request As bssv.deliverInvRequest) As bssv.deliverInvResponse Implements bssv.BusinessServiceSoap.deliverInv
            Return MyBase.Channel.deliverInv(request)
        End Function
        
        ''' <summary>
        ''' Same shape as deliverInvFkey, but the single list argument is lstInvToken and it goes
        ''' into a deliverInvRequestBody.
        ''' </summary>
        Public Function deliverInv(ByVal lstInvToken As String, ByVal userName As String, ByVal userPass As String) As String
            Dim inValue As bssv.deliverInvRequest = New bssv.deliverInvRequest
            inValue.Body = New bssv.deliverInvRequestBody
            inValue.Body.lstInvToken = lstInvToken
            inValue.Body.userName = userName
            inValue.Body.userPass = userPass
            Dim retVal As bssv.deliverInvResponse = CType(Me,bssv.BusinessServiceSoap).deliverInv(inValue)
            Return retVal.Body.deliverInvResult
        End Function
        
        ''' <summary>
        ''' Message-level form of confirmPayment.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function confirmPayment(ByVal request As bssv.confirmPaymentRequest) As bssv.confirmPaymentResponse Implements bssv.BusinessServiceSoap.confirmPayment
            Return MyBase.Channel.confirmPayment(request)
        End Function
        
        ''' <summary>
        ''' One of several three-argument overloads taking a list string plus userName and userPass;
        ''' the confirm, unconfirm and deliver families differ only in which body type and operation
        ''' they use.
        ''' </summary>
        Public Function confirmPayment(ByVal lstInvToken As String, ByVal userName As String, ByVal userPass As String) As String
            Dim inValue As bssv.confirmPaymentRequest = New bssv.confirmPaymentRequest
            inValue.Body = New bssv.confirmPaymentRequestBody
            inValue.Body.lstInvToken = lstInvToken
            inValue.Body.userName = userName
            inValue.Body.userPass = userPass
            Dim retVal As bssv.confirmPaymentResponse = CType(Me,bssv.BusinessServiceSoap).confirmPayment(inValue)
            Return retVal.Body.confirmPaymentResult
        End Function
        
        ''' <summary>
        ''' Message-level form of confirmPaymentDetail.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function confirmPaymentDetail(ByVal request As bssv.confirmPaymentDetailRequest) As bssv.confirmPaymentDetailResponse Implements bssv.BusinessServiceSoap.confirmPaymentDetail
            Return MyBase.Channel.confirmPaymentDetail(request)
        End Function
        
        ''' <summary>
        ''' Identical in shape to confirmPayment; only the operation called and the result field,
        ''' confirmPaymentDetailResult, change.
        ''' </summary>
        Public Function confirmPaymentDetail(ByVal lstInvToken As String, ByVal userName As String, ByVal userPass As String) As String
            Dim inValue As bssv.confirmPaymentDetailRequest = New bssv.confirmPaymentDetailRequest
            inValue.Body = New bssv.confirmPaymentDetailRequestBody
            inValue.Body.lstInvToken = lstInvToken
            inValue.Body.userName = userName
            inValue.Body.userPass = userPass
            Dim retVal As bssv.confirmPaymentDetailResponse = CType(Me,bssv.BusinessServiceSoap).confirmPaymentDetail(inValue)
            Return retVal.Body.confirmPaymentDetailResult
        End Function
        
        ''' <summary>
        ''' Message-level form of unConfirmPayment.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function unConfirmPayment(ByVal request As bssv.unConfirmPaymentRequest) As bssv.unConfirmPaymentResponse Implements bssv.BusinessServiceSoap.unConfirmPayment
            Return MyBase.Channel.unConfirmPayment(request)
        End Function
        
        ''' <summary>
        ''' Takes lstInvToken like confirmPayment; its counterpart UnConfirmPaymentFkey takes
        ''' lstFkey instead.
        ''' </summary>
        Public Function unConfirmPayment(ByVal lstInvToken As String, ByVal userName As String, ByVal userPass As String) As String
            Dim inValue As bssv.unConfirmPaymentRequest = New bssv.unConfirmPaymentRequest
            inValue.Body = New bssv.unConfirmPaymentRequestBody
            inValue.Body.lstInvToken = lstInvToken
            inValue.Body.userName = userName
            inValue.Body.userPass = userPass
            Dim retVal As bssv.unConfirmPaymentResponse = CType(Me,bssv.BusinessServiceSoap).unConfirmPayment(inValue)
            Return retVal.Body.unConfirmPaymentResult
        End Function
        
        ''' <summary>
        ''' Message-level form of confirmPaymentFkey.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function confirmPaymentFkey(ByVal request As bssv.confirmPaymentFkeyRequest) As bssv.confirmPaymentFkeyResponse Implements bssv.BusinessServiceSoap.confirmPaymentFkey
            Return MyBase.Channel.confirmPaymentFkey(request)
        End Function
        
        ''' <summary>
        ''' The lstFkey counterpart of confirmPayment; callers choose between the token and fkey
        ''' families by which kind of list string they pass.
        ''' </summary>
        Public Function confirmPaymentFkey(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String) As String
            Dim inValue As bssv.confirmPaymentFkeyRequest = New bssv.confirmPaymentFkeyRequest
            inValue.Body = New bssv.confirmPaymentFkeyRequestBody
            inValue.Body.lstFkey = lstFkey
            inValue.Body.userName = userName
            inValue.Body.userPass = userPass
            Dim retVal As bssv.confirmPaymentFkeyResponse = CType(Me,bssv.BusinessServiceSoap).confirmPaymentFkey(inValue)
            Return retVal.Body.confirmPaymentFkeyResult
        End Function
        
        ''' <summary>
        ''' Message-level form of confirmPaymentDetailFkey.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function confirmPaymentDetailFkey(ByVal request As bssv.confirmPaymentDetailFkeyRequest) As bssv.confirmPaymentDetailFkeyResponse Implements bssv.BusinessServiceSoap.confirmPaymentDetailFkey
            Return MyBase.Channel.confirmPaymentDetailFkey(request)
        End Function
        
        ''' <summary>
        ''' Same three-string shape, filling a confirmPaymentDetailFkeyRequestBody and returning its
        ''' result field.
        ''' </summary>
        Public Function confirmPaymentDetailFkey(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String) As String
            Dim inValue As bssv.confirmPaymentDetailFkeyRequest = New bssv.confirmPaymentDetailFkeyRequest
            inValue.Body = New bssv.confirmPaymentDetailFkeyRequestBody
            inValue.Body.lstFkey = lstFkey
            inValue.Body.userName = userName
            inValue.Body.userPass = userPass
            Dim retVal As bssv.confirmPaymentDetailFkeyResponse = CType(Me,bssv.BusinessServiceSoap).confirmPaymentDetailFkey(inValue)
            Return retVal.Body.confirmPaymentDetailFkeyResult
        End Function
        
        ''' <summary>
        ''' Message-level form of confirmPaymentFkeyVNP.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function confirmPaymentFkeyVNP(ByVal request As bssv.confirmPaymentFkeyVNPRequest) As bssv.confirmPaymentFkeyVNPResponse Implements bssv.BusinessServiceSoap.confirmPaymentFkeyVNP
            Return MyBase.Channel.confirmPaymentFkeyVNP(request)
        End Function
        
        ''' <summary>
        ''' Adds the Boolean isEmail between lstFkey and the credentials; it is the only argument
        ''' overload with a Boolean, and as a value type the body always carries either True or
        ''' False.
        ''' </summary>
        Public Function confirmPaymentFkeyVNP(ByVal lstFkey As String, ByVal isEmail As Boolean, ByVal userName As String, ByVal userPass As String) As String
            Dim inValue As bssv.confirmPaymentFkeyVNPRequest = New bssv.confirmPaymentFkeyVNPRequest
            inValue.Body = New bssv.confirmPaymentFkeyVNPRequestBody
            inValue.Body.lstFkey = lstFkey
            inValue.Body.isEmail = isEmail
            inValue.Body.userName = userName
            inValue.Body.userPass = userPass
            Dim retVal As bssv.confirmPaymentFkeyVNPResponse = CType(Me,bssv.BusinessServiceSoap).confirmPaymentFkeyVNP(inValue)
            Return retVal.Body.confirmPaymentFkeyVNPResult
        End Function
        
        ''' <summary>
        ''' Message-level form of UnConfirmPaymentFkey.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UnConfirmPaymentFkey(ByVal request As bssv.UnConfirmPaymentFkeyRequest) As bssv.UnConfirmPaymentFkeyResponse Implements bssv.BusinessServiceSoap.UnConfirmPaymentFkey
            Return MyBase.Channel.UnConfirmPaymentFkey(request)
        End Function
        
        ''' <summary>
        ''' Same three-string shape as confirmPaymentFkey, routed to the UnConfirmPaymentFkey
        ''' operation.
        ''' </summary>
        Public Function UnConfirmPaymentFkey(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String) As String
            Dim inValue As bssv.UnConfirmPaymentFkeyRequest = New bssv.UnConfirmPaymentFkeyRequest
            inValue.Body = New bssv.UnConfirmPaymentFkeyRequestBody
            inValue.Body.lstFkey = lstFkey
            inValue.Body.userName = userName
            inValue.Body.userPass = userPass
            Dim retVal As bssv.UnConfirmPaymentFkeyResponse = CType(Me,bssv.BusinessServiceSoap).UnConfirmPaymentFkey(inValue)
            Return retVal.Body.UnConfirmPaymentFkeyResult
        End Function
        
        ''' <summary>
        ''' Message-level form of UnConfirmPaymentFkeyVNP.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UnConfirmPaymentFkeyVNP(ByVal request As bssv.UnConfirmPaymentFkeyVNPRequest) As bssv.UnConfirmPaymentFkeyVNPResponse Implements bssv.BusinessServiceSoap.UnConfirmPaymentFkeyVNP
            Return MyBase.Channel.UnConfirmPaymentFkeyVNP(request)
        End Function
        
        ''' <summary>
        ''' Unlike confirmPaymentFkeyVNP this overload has no isEmail argument, so only lstFkey and
        ''' the credentials are set on the body.
        ''' </summary>
        Public Function UnConfirmPaymentFkeyVNP(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String) As String
            Dim inValue As bssv.UnConfirmPaymentFkeyVNPRequest = New bssv.UnConfirmPaymentFkeyVNPRequest
            inValue.Body = New bssv.UnConfirmPaymentFkeyVNPRequestBody
            inValue.Body.lstFkey = lstFkey
            inValue.Body.userName = userName
            inValue.Body.userPass = userPass
            Dim retVal As bssv.UnConfirmPaymentFkeyVNPResponse = CType(Me,bssv.BusinessServiceSoap).UnConfirmPaymentFkeyVNP(inValue)
            Return retVal.Body.UnConfirmPaymentFkeyVNPResult
        End Function
        
        ''' <summary>
        ''' Message-level form of ResetTem, the last operation on the contract.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ResetTem(ByVal request As bssv.ResetTemRequest) As bssv.ResetTemResponse Implements bssv.BusinessServiceSoap.ResetTem
            Return MyBase.Channel.ResetTem(request)
        End Function
        
        ''' <summary>
        ''' Takes only a username and password, with no list or key, and returns ResetTemResult as
        ''' the raw reply string.
        ''' </summary>
        Public Function ResetTem(ByVal username As String, ByVal password As String) As String
            Dim inValue As bssv.ResetTemRequest = New bssv.ResetTemRequest
            inValue.Body = New bssv.ResetTemRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            Dim retVal As bssv.ResetTemResponse = CType(Me,bssv.BusinessServiceSoap).ResetTem(inValue)
            Return retVal.Body.ResetTemResult
        End Function
    End Class
End Namespace
