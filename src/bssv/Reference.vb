' Defines the request and reply message shapes a client in namespace bssv exchanges with a
' service, one request/response pair per operation. A caller fills a *RequestBody, either through
' its field-setting constructor or by assigning fields, and wraps it in the matching *Request. The
' service-model runtime then writes that body as the only element of the SOAP body, under the name
' set on the Body field. Replies come back the same way: the runtime builds a *Response holding a
' *ResponseBody, and the caller reads its single String result. No type shares state with or calls
' another, and the wire format is fixed entirely by the attributes, field names and Order values,
' so those must keep matching what the service expects.
Option Strict On
Option Explicit On


Namespace bssv
    
    ''' <summary>
    ''' Request envelope for the replaceInv operation. IsWrapped false means the runtime writes no
    ''' element for this class itself. Body becomes the sole child of the SOAP body, so the outgoing
    ''' element name comes from the attribute on Body, not from this class name. The same envelope
    ''' shape repeats for every *Request and *Response class in this namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class replaceInvRequest
        
        ''' <summary>
        ''' The element is written as replaceInv in the namespace shared by every contract here.
        ''' Renaming this VB field changes nothing on the wire, but changing Name or Namespace
        ''' changes the element the service receives. Order 0 only matters when a message has
        ''' several body members, and each envelope here has exactly one.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="replaceInv", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.replaceInvRequestBody
        
        ''' <summary>
        ''' Body stays Nothing until it is assigned, which suits code that sets the envelope up in
        ''' steps.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Body is a class, so this stores a reference to the caller's object. Fields changed on
        ''' that object after construction but before the call are what get serialized.
        ''' </summary>
        Public Sub New(ByVal Body As bssv.replaceInvRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Fields of this contract become child elements of the replaceInv element, written in
    ''' ascending Order. No DataMember sets Name, so each element is named exactly as its field.
    ''' Renaming a field, even only changing its case, changes the XML the service receives.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class replaceInvRequestBody
        
        ''' <summary>
        ''' With EmitDefaultValue false, a Nothing value writes no element at all. An empty string
        ''' is not the default, so it is sent as an empty element. This distinction holds for every
        ''' String member marked this way in this namespace.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Account As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ACpass As String
        
        ''' <summary>
        ''' Declared as a plain String, so any XML text placed here is escaped and carried as
        ''' character data inside one element, not embedded as child elements.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public xmlInvData As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public pass As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public fkey As String
        
        ''' <summary>
        ''' Unlike the String members, convert keeps the default EmitDefaultValue. A Nothing value
        ''' is still written, as an empty element flagged nil, so the service always sees a convert
        ''' element. For example, passing 1 sends the text 1, while passing Nothing sends the
        ''' nil-flagged element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public convert As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Every field starts as Nothing. A body sent without any assignment therefore carries only
        ''' the nil convert element, since all six strings are suppressed.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Arguments map to fields by position, and six of the seven are String. Swapping, say,
        ''' username and pass still compiles under Option Strict, yet each value then goes out under
        ''' the other's element name. Keep the argument order aligned with Order 0 through 6.
        ''' </summary>
        Public Sub New(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal convert As System.Nullable(Of Integer))
            MyBase.New
            Me.Account = Account
            Me.ACpass = ACpass
            Me.xmlInvData = xmlInvData
            Me.username = username
            Me.pass = pass
            Me.fkey = fkey
            Me.convert = convert
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply envelope for replaceInv. The runtime creates it and binds Body from the reply element
    ''' named below, so a caller normally reads Body.replaceInvResult rather than constructing this
    ''' type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class replaceInvResponse
        
        ''' <summary>
        ''' The reply element is matched by this name and the shared namespace, so both must agree
        ''' with what the service sends.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="replaceInvResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.replaceInvResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.replaceInvResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds the whole replaceInv result as a single string. Any structure inside it is left for
    ''' the caller to interpret.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class replaceInvResponseBody
        
        ''' <summary>
        ''' When the reply has no replaceInvResult element, this field keeps its default Nothing.
        ''' Callers should test for Nothing before calling string methods on it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public replaceInvResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Lets a response body be built directly, without going through the runtime's
        ''' deserialization.
        ''' </summary>
        Public Sub New(ByVal replaceInvResult As String)
            MyBase.New
            Me.replaceInvResult = replaceInvResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request envelope for ReplaceInvoiceAction. It follows the same unwrapped pattern, so its
    ''' ReplaceInvoiceAction body element is the only thing placed in the SOAP body.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class ReplaceInvoiceActionRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ReplaceInvoiceAction", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.ReplaceInvoiceActionRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.ReplaceInvoiceActionRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries the same first six fields as replaceInvRequestBody, then Attachfile at Order 6. This
    ''' shifts convert to Order 7 and adds pattern and serial at 8 and 9. Element order follows
    ''' Order, not declaration order, so reordering these fields in source alone changes nothing,
    ''' while editing the numbers does.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class ReplaceInvoiceActionRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Account As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ACpass As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public xmlInvData As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public pass As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public fkey As String
        
        ''' <summary>
        ''' The element name is Attachfile, with a lower-case f, because it follows this field's
        ''' spelling. Other bodies here use AttachFile. Changing the case to match them would change
        ''' the element this operation sends.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Attachfile As String
        
        ''' <summary>
        ''' Written even when Nothing, as a nil element, so it appears between the attachment and
        ''' pattern elements whether or not the strings around it are set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=7)>  _
        Public convert As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' pattern and serial come after convert. Each is omitted when Nothing, so a caller that
        ''' sets neither sends a body ending at the convert element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public pattern As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public serial As String
        
        ''' <summary>
        ''' All ten fields start as Nothing. Only convert is then emitted, as a nil element.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Ten positional arguments, nine of them String. Order errors between the string arguments
        ''' are invisible to the compiler and only show up in what the service receives. The
        ''' assignment order below mirrors Order 0 through 9.
        ''' </summary>
        Public Sub New(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal Attachfile As String, ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String)
            MyBase.New
            Me.Account = Account
            Me.ACpass = ACpass
            Me.xmlInvData = xmlInvData
            Me.username = username
            Me.pass = pass
            Me.fkey = fkey
            Me.Attachfile = Attachfile
            Me.convert = convert
            Me.pattern = pattern
            Me.serial = serial
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply envelope for ReplaceInvoiceAction. The runtime fills Body from the
    ''' ReplaceInvoiceActionResponse element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class ReplaceInvoiceActionResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ReplaceInvoiceActionResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.ReplaceInvoiceActionResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.ReplaceInvoiceActionResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' A single-string result, like every response body here. If the reply lacks the
    ''' ReplaceInvoiceActionResult element, the field stays Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class ReplaceInvoiceActionResponseBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public ReplaceInvoiceActionResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal ReplaceInvoiceActionResult As String)
            MyBase.New
            Me.ReplaceInvoiceActionResult = ReplaceInvoiceActionResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request envelope whose body element is named ReplaceInvoie, exactly as given in the
    ''' attribute below. The class name, the attribute Name and the service's operation must stay
    ''' consistent with each other for the message to bind.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class ReplaceInvoieRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ReplaceInvoie", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.ReplaceInvoieRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.ReplaceInvoieRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Same field set and order as ReplaceInvoiceActionRequestBody up to convert, without pattern
    ''' or serial. Here the attachment field is spelled AttachFile, with a capital F, and that
    ''' spelling is the element name sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class ReplaceInvoieRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Account As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ACpass As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public xmlInvData As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public pass As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public fkey As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public AttachFile As String
        
        ''' <summary>
        ''' convert is the last element at Order 7, and it is always present because Nothing is
        ''' written as nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=7)>  _
        Public convert As System.Nullable(Of Integer)
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Eight positional arguments, seven of them String. Keep them in Order sequence so each
        ''' value lands under its intended element.
        ''' </summary>
        Public Sub New(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal AttachFile As String, ByVal convert As System.Nullable(Of Integer))
            MyBase.New
            Me.Account = Account
            Me.ACpass = ACpass
            Me.xmlInvData = xmlInvData
            Me.username = username
            Me.pass = pass
            Me.fkey = fkey
            Me.AttachFile = AttachFile
            Me.convert = convert
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply envelope for ReplaceInvoie. Body is bound from the ReplaceInvoieResponse element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class ReplaceInvoieResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ReplaceInvoieResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.ReplaceInvoieResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.ReplaceInvoieResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' ReplaceInvoieResult is Nothing when the reply omits it, so callers should check before using
    ''' it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class ReplaceInvoieResponseBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public ReplaceInvoieResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal ReplaceInvoieResult As String)
            MyBase.New
            Me.ReplaceInvoieResult = ReplaceInvoieResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request envelope for adjustInv. Its body element adjustInv is the sole SOAP body content.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class adjustInvRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="adjustInv", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.adjustInvRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.adjustInvRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Field names, types and Order values are identical to replaceInvRequestBody, so both
    ''' operations serialize the same child elements and differ only in the enclosing element name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class adjustInvRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Account As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ACpass As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public xmlInvData As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public pass As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public fkey As String
        
        ''' <summary>
        ''' convert again keeps the default EmitDefaultValue. A Nothing value is sent as nil rather
        ''' than dropped.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public convert As System.Nullable(Of Integer)
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Six String arguments precede the nullable convert. Mixing up two of the strings still
        ''' compiles and silently moves values between elements.
        ''' </summary>
        Public Sub New(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal convert As System.Nullable(Of Integer))
            MyBase.New
            Me.Account = Account
            Me.ACpass = ACpass
            Me.xmlInvData = xmlInvData
            Me.username = username
            Me.pass = pass
            Me.fkey = fkey
            Me.convert = convert
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply envelope for adjustInv. The runtime binds Body from the adjustInvResponse element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class adjustInvResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="adjustInvResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.adjustInvResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.adjustInvResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' The one result string stays Nothing when the reply has no adjustInvResult element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class adjustInvResponseBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public adjustInvResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal adjustInvResult As String)
            MyBase.New
            Me.adjustInvResult = adjustInvResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request envelope for AdjustInvoiceAction, with the AdjustInvoiceAction body element as the
    ''' only SOAP body content.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class AdjustInvoiceActionRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AdjustInvoiceAction", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.AdjustInvoiceActionRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.AdjustInvoiceActionRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Has the same ten members and Order values as ReplaceInvoiceActionRequestBody, except that
    ''' the attachment field is AttachFile with a capital F. Code copied between the two bodies must
    ''' keep each spelling, because it is the element name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class AdjustInvoiceActionRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Account As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ACpass As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public xmlInvData As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public pass As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public fkey As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public AttachFile As String
        
        ''' <summary>
        ''' At Order 7, convert sits between AttachFile and pattern. It is emitted as nil when
        ''' Nothing, so the service always receives it in that position.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=7)>  _
        Public convert As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public pattern As String
        
        ''' <summary>
        ''' serial is the last element at Order 9 and is omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public serial As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Ten positional arguments, nine of them String, assigned in Order sequence. Swapped
        ''' strings compile and go out under the wrong element names.
        ''' </summary>
        Public Sub New(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal AttachFile As String, ByVal convert As System.Nullable(Of Integer), ByVal pattern As String, ByVal serial As String)
            MyBase.New
            Me.Account = Account
            Me.ACpass = ACpass
            Me.xmlInvData = xmlInvData
            Me.username = username
            Me.pass = pass
            Me.fkey = fkey
            Me.AttachFile = AttachFile
            Me.convert = convert
            Me.pattern = pattern
            Me.serial = serial
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply envelope for AdjustInvoiceAction. Body comes from the AdjustInvoiceActionResponse
    ''' element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class AdjustInvoiceActionResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AdjustInvoiceActionResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.AdjustInvoiceActionResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.AdjustInvoiceActionResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' AdjustInvoiceActionResult is Nothing when the reply carries no such element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class AdjustInvoiceActionResponseBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public AdjustInvoiceActionResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal AdjustInvoiceActionResult As String)
            MyBase.New
            Me.AdjustInvoiceActionResult = AdjustInvoiceActionResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request envelope for AdjustInvoice. Its AdjustInvoice element becomes the entire SOAP body.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class AdjustInvoiceRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AdjustInvoice", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.AdjustInvoiceRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.AdjustInvoiceRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Same eight members and Order values as ReplaceInvoieRequestBody, with AttachFile at 6 and
    ''' convert last at 7.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class AdjustInvoiceRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Account As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ACpass As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public xmlInvData As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public pass As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public fkey As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public AttachFile As String
        
        ''' <summary>
        ''' Always emitted, with nil when Nothing, because EmitDefaultValue is left at its default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=7)>  _
        Public convert As System.Nullable(Of Integer)
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Seven String arguments and then convert. Their positions must follow Order 0 through 7
        ''' so each value reaches the matching element.
        ''' </summary>
        Public Sub New(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal pass As String, ByVal fkey As String, ByVal AttachFile As String, ByVal convert As System.Nullable(Of Integer))
            MyBase.New
            Me.Account = Account
            Me.ACpass = ACpass
            Me.xmlInvData = xmlInvData
            Me.username = username
            Me.pass = pass
            Me.fkey = fkey
            Me.AttachFile = AttachFile
            Me.convert = convert
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply envelope for AdjustInvoice. Body is bound from the AdjustInvoiceResponse element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class AdjustInvoiceResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AdjustInvoiceResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.AdjustInvoiceResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.AdjustInvoiceResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' AdjustInvoiceResult keeps Nothing if the reply omits it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class AdjustInvoiceResponseBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public AdjustInvoiceResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal AdjustInvoiceResult As String)
            MyBase.New
            Me.AdjustInvoiceResult = AdjustInvoiceResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request envelope for cancelInv. Its cancelInv element is the only SOAP body content.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class cancelInvRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="cancelInv", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.cancelInvRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.cancelInvRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Only five String members, with no convert, so a body left at its defaults sends an empty
    ''' cancelInv element. fkey comes at Order 2, before the user fields, unlike in the other
    ''' bodies. The user fields are named userName and userPass rather than username and pass, so
    ''' the element names differ from the other operations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class cancelInvRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Account As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ACpass As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public fkey As String
        
        ''' <summary>
        ''' Spelled userName with a capital N, which is the exact element name. Copying the username
        ''' field from another body would change what this operation sends.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public userPass As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Argument order here is Account, ACpass, fkey, userName, userPass, matching Order 0 to 4.
        ''' This differs from the other bodies, where fkey comes after the user fields, so code
        ''' reused from them must be reordered.
        ''' </summary>
        Public Sub New(ByVal Account As String, ByVal ACpass As String, ByVal fkey As String, ByVal userName As String, ByVal userPass As String)
            MyBase.New
            Me.Account = Account
            Me.ACpass = ACpass
            Me.fkey = fkey
            Me.userName = userName
            Me.userPass = userPass
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply envelope for cancelInv. Body is bound from the cancelInvResponse element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class cancelInvResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="cancelInvResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.cancelInvResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.cancelInvResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' cancelInvResult stays Nothing when the reply carries no such element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class cancelInvResponseBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public cancelInvResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal cancelInvResult As String)
            MyBase.New
            Me.cancelInvResult = cancelInvResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request envelope for poolingInv. Its body element poolingInv is the sole SOAP body content.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class poolingInvRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="poolingInv", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.poolingInvRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.poolingInvRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Differs from every other body here: it has no Account or ACpass, uses userName and passWord
    ''' as element names, and sends its payload as bytes rather than as a string. Its four members
    ''' are written in Order 0 to 3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class poolingInvRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public passWord As String
        
        ''' <summary>
        ''' A byte array is serialized as base64 text, so 3 bytes become 4 characters and 4 bytes
        ''' become 8. Nothing omits the element, while a zero-length array is sent as an empty
        ''' element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public invData() As Byte
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public pattern As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The array is stored by reference. Changes to its contents after construction but before
        ''' the call are what get encoded.
        ''' </summary>
        Public Sub New(ByVal userName As String, ByVal passWord As String, ByVal invData() As Byte, ByVal pattern As String)
            MyBase.New
            Me.userName = userName
            Me.passWord = passWord
            Me.invData = invData
            Me.pattern = pattern
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply envelope for poolingInv. The runtime binds Body from the poolingInvResponse element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class poolingInvResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="poolingInvResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.poolingInvResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.poolingInvResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' The result comes back as a string even though the request sent bytes. It is Nothing when the
    ''' reply omits poolingInvResult.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class poolingInvResponseBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public poolingInvResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal poolingInvResult As String)
            MyBase.New
            Me.poolingInvResult = poolingInvResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request envelope for GetInvbyFkey. As with the others, IsWrapped false makes the
    ''' GetInvbyFkey element, named on Body below, the only SOAP body content.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetInvbyFkeyRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetInvbyFkey", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.GetInvbyFkeyRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body by reference, so the object's state at call time is what gets
        ''' serialized.
        ''' </summary>
        Public Sub New(ByVal Body As bssv.GetInvbyFkeyRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
End Namespace
