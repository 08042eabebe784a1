' Generated types of the BusinessServiceSoapClient (WCF) proxy that no file held: the
' BusinessServiceSoap service contract and the missing request/response message and body classes.

Namespace bssv
    
    ''' <summary>
    ''' Defines the SOAP operations a WCF client of this service can call. ConfigurationName ties
    ''' the contract to an endpoint entry whose contract attribute must read exactly
    ''' "bssv.BusinessServiceSoap". Each operation takes one request message object and returns one
    ''' response message object, so callers build a Body, wrap it, call, and read the result from
    ''' the response's Body.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="bssv.BusinessServiceSoap")>  _
    Public Interface BusinessServiceSoap
        
        ''' <summary>
        ''' Each Action here is the service namespace followed by the method name, and it is sent as
        ''' the SOAP action header. The server routes on that text, so it must match character for
        ''' character. ReplyAction "*" on each operation means the client accepts a reply whatever
        ''' action it carries.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/replaceInv", ReplyAction:="*")>  _
        Function replaceInv(ByVal request As bssv.replaceInvRequest) As bssv.replaceInvResponse
        
        ''' <summary>
        ''' ReplaceInvoiceAction and ReplaceInvoie are separate operations with their own action
        ''' strings and message types. Renaming either method in .NET does not change what is sent
        ''' while its Action stays. Changing the Action string breaks the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ReplaceInvoiceAction", ReplyAction:="*")>  _
        Function ReplaceInvoiceAction(ByVal request As bssv.ReplaceInvoiceActionRequest) As bssv.ReplaceInvoiceActionResponse
        
        ''' <summary>
        ''' ReplaceInvoie is spelled as the server's action expects. Correcting the spelling in the
        ''' Action would make the request unroutable.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ReplaceInvoie", ReplyAction:="*")>  _
        Function ReplaceInvoie(ByVal request As bssv.ReplaceInvoieRequest) As bssv.ReplaceInvoieResponse
        
        ''' <summary>
        ''' adjustInv, AdjustInvoiceAction and AdjustInvoice follow the same pattern as the three
        ''' replace operations: three distinct actions, each with its own request and response pair.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/adjustInv", ReplyAction:="*")>  _
        Function adjustInv(ByVal request As bssv.adjustInvRequest) As bssv.adjustInvResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AdjustInvoiceAction", ReplyAction:="*")>  _
        Function AdjustInvoiceAction(ByVal request As bssv.AdjustInvoiceActionRequest) As bssv.AdjustInvoiceActionResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AdjustInvoice", ReplyAction:="*")>  _
        Function AdjustInvoice(ByVal request As bssv.AdjustInvoiceRequest) As bssv.AdjustInvoiceResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/cancelInv", ReplyAction:="*")>  _
        Function cancelInv(ByVal request As bssv.cancelInvRequest) As bssv.cancelInvResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/poolingInv", ReplyAction:="*")>  _
        Function poolingInv(ByVal request As bssv.poolingInvRequest) As bssv.poolingInvResponse
        
        ''' <summary>
        ''' GetInvbyFkey takes its own request message type. Like every operation in this contract,
        ''' any failure reported by the server surfaces to the caller as an exception thrown from
        ''' the call, not as a return value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetInvbyFkey", ReplyAction:="*")>  _
        Function GetInvbyFkey(ByVal request As bssv.GetInvbyFkeyRequest) As bssv.GetInvbyFkeyResponse
        
        ''' <summary>
        ''' reportInvUsed sends a reportInvUsedRequest, whose body carries year, quarter,
        ''' currentQuater, username and pass. It returns a reportInvUsedResponse whose body holds a
        ''' single String result. Both wrapper classes and both body classes are defined below.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/reportInvUsed", ReplyAction:="*")>  _
        Function reportInvUsed(ByVal request As bssv.reportInvUsedRequest) As bssv.reportInvUsedResponse
        
        ''' <summary>
        ''' reportMonth's request body, defined below, carries year, month, username and pass.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/reportMonth", ReplyAction:="*")>  _
        Function reportMonth(ByVal request As bssv.reportMonthRequest) As bssv.reportMonthResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/deliverInvFkey", ReplyAction:="*")>  _
        Function deliverInvFkey(ByVal request As bssv.deliverInvFkeyRequest) As bssv.deliverInvFkeyResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/deliverInv", ReplyAction:="*")>  _
        Function deliverInv(ByVal request As bssv.deliverInvRequest) As bssv.deliverInvResponse
        
        ''' <summary>
        ''' confirmPayment, confirmPaymentDetail and unConfirmPayment have request bodies of
        ''' identical shape: lstInvToken, userName and userPass, all strings. Only the action and
        ''' the message element names tell the server which of the three is meant.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/confirmPayment", ReplyAction:="*")>  _
        Function confirmPayment(ByVal request As bssv.confirmPaymentRequest) As bssv.confirmPaymentResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/confirmPaymentDetail", ReplyAction:="*")>  _
        Function confirmPaymentDetail(ByVal request As bssv.confirmPaymentDetailRequest) As bssv.confirmPaymentDetailResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/unConfirmPayment", ReplyAction:="*")>  _
        Function unConfirmPayment(ByVal request As bssv.unConfirmPaymentRequest) As bssv.unConfirmPaymentResponse
        
        ''' <summary>
        ''' The operations from here to UnConfirmPaymentFkeyVNP take their own request types. The
        ''' bodies shown below for deliverInvFkey, confirmPaymentDetailFkey and
        ''' UnConfirmPaymentFkeyVNP carry lstFkey instead of lstInvToken.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/confirmPaymentFkey", ReplyAction:="*")>  _
        Function confirmPaymentFkey(ByVal request As bssv.confirmPaymentFkeyRequest) As bssv.confirmPaymentFkeyResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/confirmPaymentDetailFkey", ReplyAction:="*")>  _
        Function confirmPaymentDetailFkey(ByVal request As bssv.confirmPaymentDetailFkeyRequest) As bssv.confirmPaymentDetailFkeyResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/confirmPaymentFkeyVNP", ReplyAction:="*")>  _
        Function confirmPaymentFkeyVNP(ByVal request As bssv.confirmPaymentFkeyVNPRequest) As bssv.confirmPaymentFkeyVNPResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UnConfirmPaymentFkey", ReplyAction:="*")>  _
        Function UnConfirmPaymentFkey(ByVal request As bssv.UnConfirmPaymentFkeyRequest) As bssv.UnConfirmPaymentFkeyResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UnConfirmPaymentFkeyVNP", ReplyAction:="*")>  _
        Function UnConfirmPaymentFkeyVNP(ByVal request As bssv.UnConfirmPaymentFkeyVNPRequest) As bssv.UnConfirmPaymentFkeyVNPResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ResetTem", ReplyAction:="*")>  _
        Function ResetTem(ByVal request As bssv.ResetTemRequest) As bssv.ResetTemResponse
    End Interface
    
    ''' <summary>
    ''' IsWrapped:=false puts the Body member straight into the SOAP body, with no extra wrapper
    ''' element. The element named in the Body attribute therefore stands in as the operation
    ''' element the server reads, and it must match the server's expected name and namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class reportInvUsedRequest
        
        ''' <summary>
        ''' Serialized as the element "reportInvUsed" in the namespace given. If Body is Nothing,
        ''' that element is absent and the server receives no parameters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="reportInvUsed", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.reportInvUsedRequestBody
        
        ''' <summary>
        ''' Leaves Body as Nothing, so Body must be assigned before the request is sent.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body object as it is, so later changes to that object's fields before
        ''' the call are what get sent.
        ''' </summary>
        Public Sub New(ByVal Body As bssv.reportInvUsedRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Serialized with DataContract rules: members are written in ascending Order, and each field
    ''' name becomes the XML element name. Renaming a field therefore changes the wire format, even
    ''' if no .NET caller notices.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class reportInvUsedRequestBody
        
        ''' <summary>
        ''' The three Integer members do not set EmitDefaultValue:=false, so each is always written.
        ''' For example, a quarter left at 0 still produces a quarter element holding 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public year As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public quarter As Integer
        
        ''' <summary>
        ''' currentQuater keeps this spelling because the server's element carries it. Correcting it
        ''' would make the server miss the value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public currentQuater As Integer
        
        ''' <summary>
        ''' With EmitDefaultValue:=false, a username of Nothing produces no element at all rather
        ''' than a nil element. An empty string is still written as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public pass As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns all five members in declaration order. Passing Nothing for username or pass
        ''' leaves those elements out of the message.
        ''' </summary>
        Public Sub New(ByVal year As Integer, ByVal quarter As Integer, ByVal currentQuater As Integer, ByVal username As String, ByVal pass As String)
            MyBase.New
            Me.year = year
            Me.quarter = quarter
            Me.currentQuater = currentQuater
            Me.username = username
            Me.pass = pass
        End Sub
    End Class
    
    ''' <summary>
    ''' Same unwrapped layout as the request. On receipt, WCF reads the element named
    ''' reportInvUsedResponse from the SOAP body into Body.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class reportInvUsedResponse
        
        ''' <summary>
        ''' If the reply lacks this element or names it differently, Body stays Nothing and reading
        ''' Body.reportInvUsedResult throws a NullReferenceException.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="reportInvUsedResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.reportInvUsedResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.reportInvUsedResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class reportInvUsedResponseBody
        
        ''' <summary>
        ''' The whole reply arrives as one String. If the server omits the element, the field stays
        ''' Nothing, so callers need to handle Nothing as well as text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public reportInvUsedResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal reportInvUsedResult As String)
            MyBase.New
            Me.reportInvUsedResult = reportInvUsedResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Same shape as reportInvUsedRequestBody, with month in place of quarter and currentQuater.
    ''' Year and month are always written, even when 0, while username and pass are dropped when
    ''' Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class reportMonthRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public year As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public month As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public pass As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal year As Integer, ByVal month As Integer, ByVal username As String, ByVal pass As String)
            MyBase.New
            Me.year = year
            Me.month = month
            Me.username = username
            Me.pass = pass
        End Sub
    End Class
    
    ''' <summary>
    ''' Element names here are userName and userPass, while the report bodies use username and pass.
    ''' XML element names are case-sensitive, so each body must keep its own casing for its own
    ''' operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class deliverInvFkeyRequestBody
        
        ''' <summary>
        ''' lstFkey is one String, not a collection. Whatever list it stands for travels as the text
        ''' the caller builds.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public lstFkey As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public userPass As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String)
            MyBase.New
            Me.lstFkey = lstFkey
            Me.userName = userName
            Me.userPass = userPass
        End Sub
    End Class
    
    ''' <summary>
    ''' All three members are strings with EmitDefaultValue:=false, so a body built with the
    ''' parameterless constructor and never filled serializes as an empty element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class confirmPaymentRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public lstInvToken As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public userPass As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal lstInvToken As String, ByVal userName As String, ByVal userPass As String)
            MyBase.New
            Me.lstInvToken = lstInvToken
            Me.userName = userName
            Me.userPass = userPass
        End Sub
    End Class
    
    ''' <summary>
    ''' Identical in members and order to confirmPaymentRequestBody. The two stay separate types
    ''' because each is bound to its own operation's element name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class confirmPaymentDetailRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public lstInvToken As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public userPass As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal lstInvToken As String, ByVal userName As String, ByVal userPass As String)
            MyBase.New
            Me.lstInvToken = lstInvToken
            Me.userName = userName
            Me.userPass = userPass
        End Sub
    End Class
    
    ''' <summary>
    ''' Same members as the two confirm bodies above. Only the operation it is sent with
    ''' distinguishes an unconfirm from a confirm.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class unConfirmPaymentRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public lstInvToken As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public userPass As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal lstInvToken As String, ByVal userName As String, ByVal userPass As String)
            MyBase.New
            Me.lstInvToken = lstInvToken
            Me.userName = userName
            Me.userPass = userPass
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries lstFkey rather than lstInvToken, in Order 0, followed by userName and userPass.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class confirmPaymentDetailFkeyRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public lstFkey As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public userPass As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String)
            MyBase.New
            Me.lstFkey = lstFkey
            Me.userName = userName
            Me.userPass = userPass
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds the single String result of confirmPaymentDetailFkey. It is Nothing when the reply has
    ''' no such element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class confirmPaymentDetailFkeyResponseBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public confirmPaymentDetailFkeyResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal confirmPaymentDetailFkeyResult As String)
            MyBase.New
            Me.confirmPaymentDetailFkeyResult = confirmPaymentDetailFkeyResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Unwrapped response whose Body is read from the element UnConfirmPaymentFkeyResponse. A reply
    ''' under any other element name leaves Body as Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class UnConfirmPaymentFkeyResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UnConfirmPaymentFkeyResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.UnConfirmPaymentFkeyResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.UnConfirmPaymentFkeyResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Body is written as the element UnConfirmPaymentFkeyVNP, which must match the operation
    ''' element the server expects for the UnConfirmPaymentFkeyVNP action.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class UnConfirmPaymentFkeyVNPRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UnConfirmPaymentFkeyVNP", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.UnConfirmPaymentFkeyVNPRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.UnConfirmPaymentFkeyVNPRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Same three string members and order as the other lstFkey bodies. Any member left as Nothing
    ''' is omitted from the message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class UnConfirmPaymentFkeyVNPRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public lstFkey As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public userPass As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String)
            MyBase.New
            Me.lstFkey = lstFkey
            Me.userName = userName
            Me.userPass = userPass
        End Sub
    End Class
    
    ''' <summary>
    ''' The reply's only content is this String. A missing element leaves it Nothing, and the caller
    ''' must tell that apart from an empty string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class UnConfirmPaymentFkeyVNPResponseBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public UnConfirmPaymentFkeyVNPResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal UnConfirmPaymentFkeyVNPResult As String)
            MyBase.New
            Me.UnConfirmPaymentFkeyVNPResult = UnConfirmPaymentFkeyVNPResult
        End Sub
    End Class
End Namespace
