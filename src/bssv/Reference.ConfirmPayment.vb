' Defines the SOAP message shapes a client uses to call invoice and payment operations: confirming
' and unconfirming payments, confirming payment details, delivering invoices, fetching invoices by
' ID, month or fkey, and a monthly report. Request wrappers hold a single Body field that points
' to a request body of keys and credentials, and response wrappers hold a Body with one string
' result field. A caller fills a request body, hands it to the matching request wrapper's
' constructor, and the service channel writes Body directly as the SOAP body content. The reply is
' read back into the matching response wrapper and its body. Every class keeps a parameterless
' constructor so the serialization infrastructure can create instances before filling their
' fields.
Option Strict On
Option Explicit On


Namespace bssv
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class confirmPaymentDetailFkeyRequest
        
        ''' <summary>
        ''' Because the contract is unwrapped (IsWrapped false), Body is written as the direct child
        ''' of the SOAP body under the element name confirmPaymentDetailFkey in the tempuri.org
        ''' namespace. That name and namespace are what the service matches on, so renaming the
        ''' field does not change the wire format, but editing Name or Namespace does.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="confirmPaymentDetailFkey", Namespace:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.confirmPaymentDetailFkeyRequestBody
        
        ''' <summary>
        ''' Leaves Body as Nothing; the serialization infrastructure needs this form to create the
        ''' object before it assigns Body.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the reference without copying it, so changes made to the body object after
        ''' construction but before the call still appear in the sent message.
        ''' </summary>
        Public Sub New(ByVal Body As bssv.confirmPaymentDetailFkeyRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for confirmPaymentDetailFkey. DebuggerStepThrough makes the debugger step over
    ''' its constructors, and EditorBrowsable Advanced keeps it out of default IntelliSense lists
    ''' even though it is Public.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class confirmPaymentDetailFkeyResponse
        
        ''' <summary>
        ''' The reply's body element must carry this exact Name and Namespace to bind to this field;
        ''' as with the other responses, the real result sits one level down in the body's single
        ''' string field.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="confirmPaymentDetailFkeyResponse", Namespace:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.confirmPaymentDetailFkeyResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.confirmPaymentDetailFkeyResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for confirmPaymentFkey; its Body is the confirmPaymentFkeyRequestBody
    ''' declared below, which supplies the fkey list and the credentials.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class confirmPaymentFkeyRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="confirmPaymentFkey", Namespace:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.confirmPaymentFkeyRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.confirmPaymentFkeyRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Argument set for confirmPaymentFkey, serialized as a data contract in the tempuri.org
    ''' namespace. Elements follow the Order values: with lstFkey "K1", userName "u" and userPass
    ''' Nothing, the XML holds lstFkey then userName, and userPass is left out entirely because
    ''' EmitDefaultValue is false.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class confirmPaymentFkeyRequestBody
        
        ''' <summary>
        ''' lstFkey travels as one string; any list layout inside it is agreed between caller and
        ''' service and is not checked by this class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public lstFkey As String
        
        ''' <summary>
        ''' Element names come from the field names because no Name is given, so renaming userName
        ''' here also renames the XML element the service reads.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public userPass As String
        
        ''' <summary>
        ''' Leaves all three fields Nothing, so a body built this way and sent unchanged carries
        ''' none of its elements.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The parameters are positional Strings, so swapping userName and userPass at a call site
        ''' still compiles under Option Strict but sends each value in the other's element.
        ''' </summary>
        Public Sub New(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String)
            MyBase.New
            Me.lstFkey = lstFkey
            Me.userName = userName
            Me.userPass = userPass
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for confirmPaymentFkey, unwrapped like its request.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class confirmPaymentFkeyResponse
        
        ''' <summary>
        ''' Binds to the confirmPaymentFkeyResponse element; the body type it points to carries the
        ''' single result string.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="confirmPaymentFkeyResponse", Namespace:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.confirmPaymentFkeyResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.confirmPaymentFkeyResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds the service's answer for confirmPaymentFkey as one string; any structure inside that
    ''' string has to be parsed by the caller.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class confirmPaymentFkeyResponseBody
        
        ''' <summary>
        ''' The DataMember is optional by default, so a reply that lacks this element deserializes
        ''' with the field left as Nothing; callers should test for Nothing before reading it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public confirmPaymentFkeyResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal confirmPaymentFkeyResult As String)
            MyBase.New
            Me.confirmPaymentFkeyResult = confirmPaymentFkeyResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for confirmPayment; the same unwrapped pattern as the other requests, with
    ''' the body element named confirmPayment.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class confirmPaymentRequest
        
        ''' <summary>
        ''' The element name confirmPayment is what the service dispatches on for this operation, so
        ''' it must stay distinct from the other operation names in this namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="confirmPayment", Namespace:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.confirmPaymentRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.confirmPaymentRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for confirmPayment.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class confirmPaymentResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="confirmPaymentResponse", Namespace:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.confirmPaymentResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.confirmPaymentResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Result body for confirmPayment with one optional string member.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class confirmPaymentResponseBody
        
        ''' <summary>
        ''' Order 0 is the only position here; adding members later means giving them higher Order
        ''' values so this one stays first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public confirmPaymentResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal confirmPaymentResult As String)
            MyBase.New
            Me.confirmPaymentResult = confirmPaymentResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for confirmPaymentDetail, unwrapped so its body is the element
    ''' confirmPaymentDetail directly under the SOAP body.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class confirmPaymentDetailRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="confirmPaymentDetail", Namespace:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.confirmPaymentDetailRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.confirmPaymentDetailRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for confirmPaymentDetail.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class confirmPaymentDetailResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="confirmPaymentDetailResponse", Namespace:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.confirmPaymentDetailResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.confirmPaymentDetailResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Result body for confirmPaymentDetail; same single optional string shape as the other result
    ''' bodies.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class confirmPaymentDetailResponseBody
        
        ''' <summary>
        ''' Nothing here means the element was absent from the reply, which is different from an
        ''' empty string sent by the service.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public confirmPaymentDetailResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal confirmPaymentDetailResult As String)
            MyBase.New
            Me.confirmPaymentDetailResult = confirmPaymentDetailResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for deliverInvFkey, following the same Body pattern as confirmPaymentFkey.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class deliverInvFkeyRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="deliverInvFkey", Namespace:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.deliverInvFkeyRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.deliverInvFkeyRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for deliverInvFkey.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class deliverInvFkeyResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="deliverInvFkeyResponse", Namespace:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.deliverInvFkeyResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.deliverInvFkeyResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Result body for deliverInvFkey, holding one optional string.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class deliverInvFkeyResponseBody
        
        ''' <summary>
        ''' When this body is serialized, a Nothing value is omitted rather than written as a nil
        ''' element, because EmitDefaultValue is false.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public deliverInvFkeyResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal deliverInvFkeyResult As String)
            MyBase.New
            Me.deliverInvFkeyResult = deliverInvFkeyResult
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class deliverInvRequest
        
        ''' <summary>
        ''' Body element deliverInv under the SOAP body; the wrapper carries no DebuggerStepThrough
        ''' or EditorBrowsable attribute, so the debugger steps into it and it shows in normal
        ''' IntelliSense.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="deliverInv", Namespace:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.deliverInvRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.deliverInvRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Argument set for deliverInv: a token string plus the credential pair, in Order 0 to 2.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class deliverInvRequestBody
        
        ''' <summary>
        ''' lstInvToken is one string; how several tokens are combined inside it is up to the caller
        ''' and service.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public lstInvToken As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public userName As String
        
        ''' <summary>
        ''' This credential element is named userPass, whereas the getInvByID, getInvByMonth and
        ''' GetInvbyFkey bodies use pass; each body must keep the name its own operation expects.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public userPass As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns fields in the same sequence as their Order values; the three String parameters
        ''' are easy to pass in the wrong order.
        ''' </summary>
        Public Sub New(ByVal lstInvToken As String, ByVal userName As String, ByVal userPass As String)
            MyBase.New
            Me.lstInvToken = lstInvToken
            Me.userName = userName
            Me.userPass = userPass
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for deliverInv.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class deliverInvResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="deliverInvResponse", Namespace:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.deliverInvResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.deliverInvResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Result body for deliverInv with a single optional string.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class deliverInvResponseBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public deliverInvResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal deliverInvResult As String)
            MyBase.New
            Me.deliverInvResult = deliverInvResult
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class getInvByIDRequest
        
        ''' <summary>
        ''' Request wrapper for getInvByID; its body type is declared right below, and neither class
        ''' carries the debugger or editor attributes the other types have.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getInvByID", Namespace:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.getInvByIDRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.getInvByIDRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://tempuri.org/")>  _
    Partial Public Class getInvByIDRequestBody
        
        ''' <summary>
        ''' Typed as Object, so the serializer records the runtime type of the value: passing
        ''' Integer 42 writes the element with an xsi:type for int, and a type the serializer does
        ''' not know about fails at send time rather than compile time.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public paymentId As Object
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public userName As String
        
        ''' <summary>
        ''' The element is named pass here, not userPass as in the confirm and deliver bodies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public pass As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' paymentId accepts any value without a compile-time check even under Option Strict; a
        ''' Nothing paymentId is left out of the message entirely.
        ''' </summary>
        Public Sub New(ByVal paymentId As Object, ByVal userName As String, ByVal pass As String)
            MyBase.New
            Me.paymentId = paymentId
            Me.userName = userName
            Me.pass = pass
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class getInvByIDResponse
        
        ''' <summary>
        ''' Reply wrapper for getInvByID.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getInvByIDResponse", Namespace:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.getInvByIDResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.getInvByIDResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://tempuri.org/")>  _
    Partial Public Class getInvByIDResponseBody
        
        ''' <summary>
        ''' The invoice data comes back as one string; it is Nothing if the reply omits the element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public getInvByIDResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal getInvByIDResult As String)
            MyBase.New
            Me.getInvByIDResult = getInvByIDResult
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class getInvByMonthRequest
        
        ''' <summary>
        ''' Request wrapper for getInvByMonth, unwrapped with body element getInvByMonth.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getInvByMonth", Namespace:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.getInvByMonthRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.getInvByMonthRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://tempuri.org/")>  _
    Partial Public Class getInvByMonthRequestBody
        
        ''' <summary>
        ''' month and year are Object, so the serializer writes their runtime types: month 3 and
        ''' year 2020 as Integer go out as xsi:type int, while the same values passed as Strings go
        ''' out as strings, and the service sees a different type.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public month As Object
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public year As Object
        
        ''' <summary>
        ''' userName follows month and year in Order 2 and pass follows in Order 3, so the
        ''' credentials come after the period in the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public pass As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Four positional parameters; because month and year are Object, passing them swapped or
        ''' as the wrong type is not caught by the compiler.
        ''' </summary>
        Public Sub New(ByVal month As Object, ByVal year As Object, ByVal userName As String, ByVal pass As String)
            MyBase.New
            Me.month = month
            Me.year = year
            Me.userName = userName
            Me.pass = pass
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class getInvByMonthResponse
        
        ''' <summary>
        ''' Reply wrapper for getInvByMonth.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getInvByMonthResponse", Namespace:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.getInvByMonthResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.getInvByMonthResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://tempuri.org/")>  _
    Partial Public Class getInvByMonthResponseBody
        
        ''' <summary>
        ''' The result for the whole month arrives as one string that the caller must parse.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public getInvByMonthResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal getInvByMonthResult As String)
            MyBase.New
            Me.getInvByMonthResult = getInvByMonthResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for unConfirmPayment; its Body references unConfirmPaymentRequestBody.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class unConfirmPaymentRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="unConfirmPayment", Namespace:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.unConfirmPaymentRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.unConfirmPaymentRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for unConfirmPayment.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class unConfirmPaymentResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="unConfirmPaymentResponse", Namespace:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.unConfirmPaymentResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.unConfirmPaymentResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Result body for unConfirmPayment with one optional string.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class unConfirmPaymentResponseBody
        
        ''' <summary>
        ''' As with the other results, test for Nothing before use, since an absent element leaves
        ''' this field unset.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public unConfirmPaymentResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal unConfirmPaymentResult As String)
            MyBase.New
            Me.unConfirmPaymentResult = unConfirmPaymentResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Argument set for GetInvbyFkey: the fkey plus credentials, in Order 0 to 2.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class GetInvbyFkeyRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public fkey As String
        
        ''' <summary>
        ''' Spelled username in lower case, unlike userName in the other bodies; XML element names
        ''' are case-sensitive, so this body writes a differently named element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public pass As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Positional String parameters fkey, username and pass, assigned in wire order.
        ''' </summary>
        Public Sub New(ByVal fkey As String, ByVal username As String, ByVal pass As String)
            MyBase.New
            Me.fkey = fkey
            Me.username = username
            Me.pass = pass
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for GetInvbyFkey; its element name starts with a capital G, matching the
    ''' operation's own casing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetInvbyFkeyResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetInvbyFkeyResponse", Namespace:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.GetInvbyFkeyResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.GetInvbyFkeyResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Result body for GetInvbyFkey with one optional string.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class GetInvbyFkeyResponseBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetInvbyFkeyResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetInvbyFkeyResult As String)
            MyBase.New
            Me.GetInvbyFkeyResult = GetInvbyFkeyResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for reportMonth; its Body references reportMonthRequestBody.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class reportMonthRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="reportMonth", Namespace:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.reportMonthRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.reportMonthRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for reportMonth.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class reportMonthResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="reportMonthResponse", Namespace:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.reportMonthResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.reportMonthResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Result body for reportMonth, returning the report as one string.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class reportMonthResponseBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public reportMonthResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given string; Nothing here means no element is written when this body is
        ''' serialized.
        ''' </summary>
        Public Sub New(ByVal reportMonthResult As String)
            MyBase.New
            Me.reportMonthResult = reportMonthResult
        End Sub
    End Class
    
End Namespace
