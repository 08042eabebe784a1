' Defines the SOAP message shapes for three service operations: confirming and unconfirming
' payments for a string of keys, and a reset call that takes only credentials. Each operation has
' a request class and a response class. Each of these is an unwrapped message contract, and its
' single Body field becomes the only element in the SOAP body. That body is a data contract whose
' public fields are serialized in the sequence their Order values give. Callers fill a body object
' and wrap it in its message class, and System.ServiceModel turns it into XML in the tempuri.org
' namespace, while replies come back as one result string.
Namespace bssv
    
    ''' <summary>
    ''' Request message for confirmPaymentFkeyVNP. With IsWrapped false no extra wrapper element is
    ''' added, so the Body member's own element sits directly inside the SOAP body.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class confirmPaymentFkeyVNPRequest
        
        ''' <summary>
        ''' The Name and Namespace here fix the element on the wire. Renaming the field leaves the
        ''' XML unchanged, but changing these values changes what the service receives.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="confirmPaymentFkeyVNP", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.confirmPaymentFkeyVNPRequestBody
        
        ''' <summary>
        ''' Leaves Body as Nothing, so no operation arguments go on the wire until Body is assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps a reference to the given body rather than a copy, so changes made to that object
        ''' before sending still reach the message.
        ''' </summary>
        Public Sub New(ByVal Body As bssv.confirmPaymentFkeyVNPRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Arguments of confirmPaymentFkeyVNP. The Order values 0 to 3 make the XML sequence lstFkey,
    ''' isEmail, userName, userPass, whatever the alphabetical order of the names.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class confirmPaymentFkeyVNPRequestBody
        
        ''' <summary>
        ''' lstFkey carries all keys in one string. With EmitDefaultValue false, a Nothing value is
        ''' left out of the XML entirely instead of being sent as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public lstFkey As String
        
        ''' <summary>
        ''' Unlike the string fields, isEmail keeps the default EmitDefaultValue, so False is still
        ''' written. For example, lstFkey "K1", isEmail False and userName Nothing produce lstFkey
        ''' and isEmail elements but no userName element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public isEmail As Boolean
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public userPass As String
        
        ''' <summary>
        ''' All fields start at their defaults, Nothing strings and isEmail False, so a body sent
        ''' without setting isEmail still carries false.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameter order matches the Order values, so positional arguments line up with the XML
        ''' sequence.
        ''' </summary>
        Public Sub New(ByVal lstFkey As String, ByVal isEmail As Boolean, ByVal userName As String, ByVal userPass As String)
            MyBase.New
            Me.lstFkey = lstFkey
            Me.isEmail = isEmail
            Me.userName = userName
            Me.userPass = userPass
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for confirmPaymentFkeyVNP, unwrapped the same way, so its single body element
    ''' is confirmPaymentFkeyVNPResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class confirmPaymentFkeyVNPResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="confirmPaymentFkeyVNPResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.confirmPaymentFkeyVNPResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.confirmPaymentFkeyVNPResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class confirmPaymentFkeyVNPResponseBody
        
        ''' <summary>
        ''' The whole outcome of the call comes back as this one string. If the reply has no such
        ''' element, the field stays Nothing after reading.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public confirmPaymentFkeyVNPResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal confirmPaymentFkeyVNPResult As String)
            MyBase.New
            Me.confirmPaymentFkeyVNPResult = confirmPaymentFkeyVNPResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for UnConfirmPaymentFkey, with body element UnConfirmPaymentFkey in
    ''' tempuri.org.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class UnConfirmPaymentFkeyRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UnConfirmPaymentFkey", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.UnConfirmPaymentFkeyRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.UnConfirmPaymentFkeyRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Arguments of UnConfirmPaymentFkey, ordered lstFkey, userName, userPass. There is no isEmail
    ''' field, so this XML differs from the confirm request even for the same keys.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class UnConfirmPaymentFkeyRequestBody
        
        ''' <summary>
        ''' A Nothing key string is omitted from the XML, just as in the confirm request body.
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
        
        ''' <summary>
        ''' Positional order lstFkey, userName, userPass matches the Order values 0 to 2.
        ''' </summary>
        Public Sub New(ByVal lstFkey As String, ByVal userName As String, ByVal userPass As String)
            MyBase.New
            Me.lstFkey = lstFkey
            Me.userName = userName
            Me.userPass = userPass
        End Sub
    End Class
    
    ''' <summary>
    ''' Result body for UnConfirmPaymentFkey, holding one string in the tempuri.org namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class UnConfirmPaymentFkeyResponseBody
        
        ''' <summary>
        ''' Stays Nothing when the reply carries no result element, and is omitted on writing when
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public UnConfirmPaymentFkeyResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal UnConfirmPaymentFkeyResult As String)
            MyBase.New
            Me.UnConfirmPaymentFkeyResult = UnConfirmPaymentFkeyResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Unwrapped reply message whose single body element is named UnConfirmPaymentFkeyVNPResponse
    ''' and typed as the VNP response body.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class UnConfirmPaymentFkeyVNPResponse
        
        ''' <summary>
        ''' Reading an unwrapped reply locates the body by this element name and namespace, so they
        ''' must match what the service sends.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UnConfirmPaymentFkeyVNPResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.UnConfirmPaymentFkeyVNPResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.UnConfirmPaymentFkeyVNPResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for ResetTem, whose body element is ResetTem.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class ResetTemRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ResetTem", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.ResetTemRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.ResetTemRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Arguments of ResetTem are only credentials, username at Order 0 and password at Order 1.
    ''' These lower-case names are what appear in the XML, unlike userName and userPass in the
    ''' payment bodies.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ResetTemRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Passing Nothing for either credential leaves that element out of the message.
        ''' </summary>
        Public Sub New(ByVal username As String, ByVal password As String)
            MyBase.New
            Me.username = username
            Me.password = password
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for ResetTem, carrying a ResetTemResponse element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class ResetTemResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ResetTemResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As bssv.ResetTemResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As bssv.ResetTemResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ResetTemResponseBody
        
        ''' <summary>
        ''' Single string result of ResetTem, left as Nothing when the element is absent from the
        ''' reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public ResetTemResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the result directly, so a reply object can be built without going through the
        ''' serializer.
        ''' </summary>
        Public Sub New(ByVal ResetTemResult As String)
            MyBase.New
            Me.ResetTemResult = ResetTemResult
        End Sub
    End Class
End Namespace
