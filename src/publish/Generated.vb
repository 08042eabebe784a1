' Generated types of the PublishService proxy's asynchronous methods (the *CompletedEventHandler
' delegates and *CompletedEventArgs classes), written as the web-reference generator writes them.

Namespace publish
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub AdjustReplaceInvWithTokenCompletedEventHandler(ByVal sender As Object, ByVal e As AdjustReplaceInvWithTokenCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AdjustReplaceInvWithTokenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the whole out-value array given to the constructor. Only element 0 is ever read,
        ''' so any further elements are kept but never surfaced.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to code in the same assembly. Handlers of the delegate
        ''' declared just above receive a finished instance as e and can only read it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' VB requires the base constructor to run first. It records exception as Error,
            ' cancelled as Cancelled and userState as UserState, and the Result getter checks
            ' these later.
            MyBase.New(exception, cancelled, userState)
            ' The array reference itself is stored, not a copy. If its creator changed element 0
            ' afterward, Result would return the changed value.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws TargetInvocationException wrapping Error when Error is set, otherwise
                ' InvalidOperationException when Cancelled is True. The next line runs only when
                ' neither holds.
                Me.RaiseExceptionIfNecessary
                ' CType from Object to String follows VB's conversion rules: a String comes back
                ' unchanged, Nothing stays Nothing, and a boxed Integer 42 would become "42".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub AppClientSyncInfoSystemCompletedEventHandler(ByVal sender As Object, ByVal e As AppClientSyncInfoSystemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AppClientSyncInfoSystemCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Private, and read only by Result. It may be Nothing when the operation failed; that does
        ''' no harm because the getter checks the outcome before indexing.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' After the leading results array, the parameters follow the AsyncCompletedEventArgs
        ''' order: error, cancellation flag, then the caller's state object.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No validation here. A Nothing or empty array is accepted and fails only once Result
            ' indexes it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' This check must come before the indexing. With a failed call and results
                ' Nothing, the reader gets the wrapped error instead of a NullReferenceException.
                Me.RaiseExceptionIfNecessary
                ' Each read repeats the check and the conversion, and nothing is cached. Reading
                ' Result twice converts twice and gives the same value while the array is
                ' unchanged.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub CancelInvoiceWithTokenCompletedEventHandler(ByVal sender As Object, ByVal e As CancelInvoiceWithTokenCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CancelInvoiceWithTokenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is the only slot this class treats as the operation's String result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The userState passed here comes back unchanged through UserState. This lets a handler
        ''' tell apart several outstanding calls that share one handler.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passing exception through is what makes Error non-null, and cancelled likewise feeds
            ' Cancelled. Both drive the guard in the getter below.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Error is tested before Cancelled. When both are set, the reader sees
                ' TargetInvocationException, with the original exception as its InnerException.
                Me.RaiseExceptionIfNecessary
                ' If results has no elements this throws IndexOutOfRangeException; if results is
                ' Nothing it throws NullReferenceException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub CancelPublishInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As CancelPublishInvoiceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub ConvertForVerifyCompletedEventHandler(ByVal sender As Object, ByVal e As ConvertForVerifyCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConvertForVerifyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Typed as Object() so the same storage fits any return type. The typed view comes only
        ''' from the CType in Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Builds a snapshot that cannot be changed from outside: there is no setter, and the field
        ''' is set once here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored as-is, so the array remains shared with whoever built it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A handler that wants no exception should test e.Error and e.Cancelled first.
                ' Reading Result with either set always throws.
                Me.RaiseExceptionIfNecessary
                ' Example: results = {"abc"} returns "abc", while results = {Nothing} returns
                ' Nothing, so callers must allow for a null String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub DeleteCertificateCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteCertificateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub deleteInvoiceByFkeyCompletedEventHandler(ByVal sender As Object, ByVal e As deleteInvoiceByFkeyCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub deleteInvoiceByIDCompletedEventHandler(ByVal sender As Object, ByVal e As deleteInvoiceByIDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub GetCertificatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetCertificatesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub GetCertInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetCertInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCertInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as the other String-returning completion classes here: one value at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' All four arguments are required and positional; none has a default value.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The field is set after MyBase.New, keeping the order VB requires. The base
            ' constructor never reads it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' This is the protected member inherited from AsyncCompletedEventArgs. Calling it
                ' is what ties Result's availability to the operation's outcome.
                Me.RaiseExceptionIfNecessary
                ' A non-String element such as a boxed Boolean True converts to "True" under VB's
                ' rules rather than failing the cast.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub getCurrentNoCompletedEventHandler(ByVal sender As Object, ByVal e As getCurrentNoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getCurrentNoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Never reassigned after construction, so Result reads the same slot for the whole life of
        ''' the instance.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Cancelled = True with exception Nothing yields an instance whose Result always throws
        ''' InvalidOperationException.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored after the base call. A Nothing argument is kept as Nothing.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' When Error is Nothing and Cancelled is False, this call returns without effect
                ' and the value is read.
                Me.RaiseExceptionIfNecessary
                ' A boxed Integer 7 here would read as "7". The handler receives the value's text
                ' form, not its runtime type.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub GetDataInvHsmCompletedEventHandler(ByVal sender As Object, ByVal e As GetDataInvHsmCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDataInvHsmCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only the first slot matters to Result. An array like {"x", "y"} yields "x" and leaves
        ''' "y" unused.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The delegate declared just above takes this exact type as e, pairing one handler
        ''' signature with one result type.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The constructor neither copies nor inspects the array; it only keeps the reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' On failure, every read of Result throws the wrapped error again, not only the
                ' first read.
                Me.RaiseExceptionIfNecessary
                ' Indexing at 0 needs at least one element. The guard above keeps a failed call's
                ' missing array from ever being indexed.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub getDateTimeServerCompletedEventHandler(ByVal sender As Object, ByVal e As getDateTimeServerCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getDateTimeServerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Private array. The class offers no way to reach elements other than 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend access means other assemblies can receive and read these objects but cannot
        ''' create them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' exception is Nothing for a successful completion. Error is then Nothing, and the
            ' getter's first test passes.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The guard lives inside this getter only. A handler can still read Error,
                ' Cancelled and UserState freely; only Result enforces the outcome.
                Me.RaiseExceptionIfNecessary
                ' The value is plain text. Any parsing into another type is left to whoever reads
                ' Result.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub getHashInvCompletedEventHandler(ByVal sender As Object, ByVal e As getHashInvCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getHashInvCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This array is the only per-operation state the class adds to its base.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Every completion class in this file has this same signature, so instances differ only in
        ''' what their array carries.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Assigning Nothing is allowed, and the failure is deferred: no exception occurs until
            ' Result touches the array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' With Error set, a Try around the Result read catches TargetInvocationException,
                ' whose InnerException is the original failure.
                Me.RaiseExceptionIfNecessary
                ' When element 0 is already a String, CType performs no conversion and returns the
                ' same reference.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub GetHashInvNoticeErrorsCompletedEventHandler(ByVal sender As Object, ByVal e As GetHashInvNoticeErrorsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub GetHashInvNoticeErrorsWithSmartCACompletedEventHandler(ByVal sender As Object, ByVal e As GetHashInvNoticeErrorsWithSmartCACompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub GetHashInvSmartCACompletedEventHandler(ByVal sender As Object, ByVal e As GetHashInvSmartCACompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub getHashInvWithTokenCompletedEventHandler(ByVal sender As Object, ByVal e As getHashInvWithTokenCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getHashInvWithTokenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds what the operation produced. For this class, element 0 is expected to be
        ''' convertible to String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' results comes first, followed by the three values the base class keeps.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' cancelled goes straight to the base, so this class keeps no cancellation flag of its
            ' own.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Placed before the indexing so that failure or cancellation overrides whatever
                ' the array holds, even a value that looks valid.
                Me.RaiseExceptionIfNecessary
                ' results = {123} would yield "123", because VB's Object-to-String conversion
                ' formats numbers instead of rejecting them.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub GetInForPublishComCompletedEventHandler(ByVal sender As Object, ByVal e As GetInForPublishComCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetInForPublishComCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The single field. Together with the base's Error, Cancelled and UserState, it is the
        ''' entire state of an instance.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only results is set here; the rest of the state lives in the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Only the reference is stored, so nothing stops two instances from sharing the same
            ' array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Both possible exceptions come from the base class. The getter adds no checks of
                ' its own beyond indexing.
                Me.RaiseExceptionIfNecessary
                ' Reads position 0 only. The length is never checked, so an empty array fails here
                ' with IndexOutOfRangeException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub GetInvDataByFkeyCompletedEventHandler(ByVal sender As Object, ByVal e As GetInvDataByFkeyCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub GetInvoiceByFkeyCompletedEventHandler(ByVal sender As Object, ByVal e As GetInvoiceByFkeyCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetInvoiceByFkeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The returned String is taken from this array's first slot on each read of Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' An instance with a value but Cancelled = True still throws from Result, so cancellation
        ''' hides any value in the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base stores userState without inspecting it, and it may be Nothing.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' With results = {"A", "B"} this returns "A"; with results = {Nothing} it returns
                ' Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub GetInvoiceByFkeysCompletedEventHandler(ByVal sender As Object, ByVal e As GetInvoiceByFkeysCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetInvoiceByFkeysCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' One slot per output value; this class uses only the first.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' exception, cancelled and userState pass through unchanged; only results is kept locally.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept for later reads rather than converted now, so a conversion failure surfaces at
            ' Result, not at construction.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A handler that reads Result without checking the outcome will see these
                ' exceptions thrown inside its own code.
                Me.RaiseExceptionIfNecessary
                ' CType here differs from DirectCast: non-String values are converted by VB's
                ' rules rather than rejected.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub GetMCCQThueByFkeysCompletedEventHandler(ByVal sender As Object, ByVal e As GetMCCQThueByFkeysCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub GetMCCQThueByFkeysNoXMLSignCompletedEventHandler(ByVal sender As Object, ByVal e As GetMCCQThueByFkeysNoXMLSignCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub GetMCCQThueByInvTokensCompletedEventHandler(ByVal sender As Object, ByVal e As GetMCCQThueByInvTokensCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub GetMCCQThueByInvTokensNoXMLSignCompletedEventHandler(ByVal sender As Object, ByVal e As GetMCCQThueByInvTokensNoXMLSignCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub GetPublishInvCompletedEventHandler(ByVal sender As Object, ByVal e As GetPublishInvCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetPublishInvCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result reads this field on every access.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Even with exception set and a non-empty array, Result throws. The array is kept but
        ''' cannot be reached.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The last step of construction; after it, the instance's state does not change.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The guard is the getter's first step, ahead of any array access.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element passes through as Nothing, so handlers should allow for a null
                ' String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub GetResultsTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As GetResultsTransactionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub GetSingleInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As GetSingleInvoiceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSingleInvoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Like the other fields here, private and unchanged after construction.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Leaves the outcome bookkeeping to AsyncCompletedEventArgs and keeps only the value
        ''' array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Held by reference, so this instance sees whatever the array contains at the moment
            ' Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Cancelled alone, with no exception, produces InvalidOperationException here.
                Me.RaiseExceptionIfNecessary
                ' Example: a boxed Long 10 in element 0 comes back as "10".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub getStatusInvCompletedEventHandler(ByVal sender As Object, ByVal e As getStatusInvCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getStatusInvCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 carries the String this completion reports.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' After the local results, the parameter names mirror the base constructor's exception,
        ''' cancelled and userState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passes the three outcome values on untouched; the base owns them from here.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' When neither an error nor a cancellation is recorded, this call returns normally
                ' and the getter goes on to index 0.
                Me.RaiseExceptionIfNecessary
                ' The text is neither parsed nor trimmed; it reaches the reader exactly as
                ' converted from element 0.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub GetStepDetailCompletedEventHandler(ByVal sender As Object, ByVal e As GetStepDetailCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub GetTransactionDetailCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionDetailCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub GetTransactionItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub HandleInvoiceErrorsCompletedEventHandler(ByVal sender As Object, ByVal e As HandleInvoiceErrorsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub ImportAndPublishAssignedNoCompletedEventHandler(ByVal sender As Object, ByVal e As ImportAndPublishAssignedNoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub ImportAndPublishInvCompletedEventHandler(ByVal sender As Object, ByVal e As ImportAndPublishInvCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub ImportAndPublishInvSignServiceCompletedEventHandler(ByVal sender As Object, ByVal e As ImportAndPublishInvSignServiceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ImportAndPublishInvSignServiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the operation's outputs in the order given. Only the first is exposed.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor: consumers outside the assembly only read instances.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored after the base call, which VB requires to be the constructor's first
            ' statement.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Error takes precedence over Cancelled when both are set.
                Me.RaiseExceptionIfNecessary
                ' If element 0 cannot be converted to String, InvalidCastException propagates out
                ' of Result.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub importCertWithTokenCompletedEventHandler(ByVal sender As Object, ByVal e As importCertWithTokenCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class importCertWithTokenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Nothing is validated here. Any shape of array is accepted, and only Result interprets
        ''' it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The object built here is what handlers of the delegate above receive as e.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored by reference, so later reads follow the array's current contents.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' To inspect a failure without triggering an exception, read Error instead of
                ' Result.
                Me.RaiseExceptionIfNecessary
                ' Uses VB conversion semantics: a Char array in element 0 would be joined into a
                ' String rather than rejected.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub ImportInvCompletedEventHandler(ByVal sender As Object, ByVal e As ImportInvCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub ImportInvByPatternCompletedEventHandler(ByVal sender As Object, ByVal e As ImportInvByPatternCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub PaymentForVerifyCompletedEventHandler(ByVal sender As Object, ByVal e As PaymentForVerifyCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PaymentForVerifyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The single output slot is index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Takes outputs and outcome together, so one object answers both whether the call worked
        ''' and what it returned.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the reference without copying the array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Ensures Result never returns a value from a failed or cancelled operation.
                Me.RaiseExceptionIfNecessary
                ' The value is converted again on each access. A handler that needs it several
                ' times can keep it in a local.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub publishInvCompletedEventHandler(ByVal sender As Object, ByVal e As publishInvCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class publishInvCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Private holder for the operation's outputs.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The outcome arguments go to the base; results stays in this class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Any exception passed in has already become Error, and RaiseExceptionIfNecessary will
            ' wrap it.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A cancelled or failed call throws on every read of Result, not only the first.
                Me.RaiseExceptionIfNecessary
                ' results = {"ok"} yields "ok"; an empty results array throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub PublishInvByDateCompletedEventHandler(ByVal sender As Object, ByVal e As PublishInvByDateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PublishInvByDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Kept unchanged for the lifetime of the object.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' A results argument is required even when the call failed. Nothing is acceptable then,
        ''' because Result never reaches the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No defensive copy is made.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws before the array is touched.
                Me.RaiseExceptionIfNecessary
                ' The String reaches the handler with no further processing; any interpretation is
                ' up to the caller.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub PublishInvFkeyCompletedEventHandler(ByVal sender As Object, ByVal e As PublishInvFkeyCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PublishInvFkeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only element 0 is consumed.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base keeps userState for UserState; this class never inspects it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The final assignment; from outside, the instance is read-only after this.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Makes the value available only on success, meaning Error is Nothing and
                ' Cancelled is False.
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing when element 0 is Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub PublishInvSmartCACompletedEventHandler(ByVal sender As Object, ByVal e As PublishInvSmartCACompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub publishInvWithTokenCompletedEventHandler(ByVal sender As Object, ByVal e As publishInvWithTokenCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class publishInvWithTokenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array of outputs; the getter reads slot 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Four positional parameters, with results first.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Forwarding all three outcome values keeps Error, Cancelled and UserState consistent
            ' with the base's own checks.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The exception raised is TargetInvocationException, not the original type. A
                ' Catch aimed at the original type must look at InnerException instead.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is converted to String by VB's rules, so a non-String value arrives as
                ' text.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub ReceivedInvoiceErrorsCompletedEventHandler(ByVal sender As Object, ByVal e As ReceivedInvoiceErrorsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub ReceivedRegisterPublishCompletedEventHandler(ByVal sender As Object, ByVal e As ReceivedRegisterPublishCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub RegisterPublishCompletedEventHandler(ByVal sender As Object, ByVal e As RegisterPublishCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub RegisterPublishInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As RegisterPublishInvoiceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub resetPasswordCompletedEventHandler(ByVal sender As Object, ByVal e As resetPasswordCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class resetPasswordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the operation's return payload.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so construction stays inside the assembly.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The reference is kept, and Nothing is accepted.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The guard comes first, so a failure is reported as the wrapped error rather than
                ' as an array error.
                Me.RaiseExceptionIfNecessary
                ' A String element is returned as the same reference.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub rolBackWithTokenCompletedEventHandler(ByVal sender As Object, ByVal e As rolBackWithTokenCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class rolBackWithTokenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The field is read only through Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' A successful completion passes exception Nothing and cancelled False, which lets Result
        ''' return a value.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Saved for the getter below.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' With Cancelled True and no Error, the reader gets InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' Example: results = {"1"} returns "1" as text, not as a number.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub SendAgainEmailServCompletedEventHandler(ByVal sender As Object, ByVal e As SendAgainEmailServCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendAgainEmailServCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the outputs, of which element 0 is the String result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' All four arguments are stored, three of them in the base.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Not copied; shared with the array's creator.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Error is checked before Cancelled, and either one prevents the value from being
                ' read.
                Me.RaiseExceptionIfNecessary
                ' results = {Nothing} yields Nothing, not an exception.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub sendEmailCompletedEventHandler(ByVal sender As Object, ByVal e As sendEmailCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sendEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The single field this class adds to AsyncCompletedEventArgs.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The parameter order is fixed: results, exception, cancelled, userState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is kept as given, including Nothing.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Prevents a value from a failed or cancelled call reaching the handler.
                Me.RaiseExceptionIfNecessary
                ' A boxed Integer 0 in element 0 would read as "0".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub sendEmailAgainCompletedEventHandler(ByVal sender As Object, ByVal e As sendEmailAgainCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sendEmailAgainCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The first element is the only one Result reads.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Constructed only within the assembly, because the constructor is Friend.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Held by reference; later changes to the array would show through Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws TargetInvocationException or InvalidOperationException according to the
                ' recorded outcome; otherwise it returns quietly.
                Me.RaiseExceptionIfNecessary
                ' Repeats the conversion on each access; no value is cached in the instance.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub SendInvNoticeErrorsCompletedEventHandler(ByVal sender As Object, ByVal e As SendInvNoticeErrorsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub SendInvNoticeErrorsWidthTokenCompletedEventHandler(ByVal sender As Object, ByVal e As SendInvNoticeErrorsWidthTokenCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub SendInvNoticeErrorsWithSmartCACompletedEventHandler(ByVal sender As Object, ByVal e As SendInvNoticeErrorsWithSmartCACompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub SendInvToCQTByFkeysCompletedEventHandler(ByVal sender As Object, ByVal e As SendInvToCQTByFkeysCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub SendInvToCQTByInvTokensCompletedEventHandler(ByVal sender As Object, ByVal e As SendInvToCQTByInvTokensCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub setCusCertCompletedEventHandler(ByVal sender As Object, ByVal e As setCusCertCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class setCusCertCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' For this class, element 0 is read as an Integer, not a String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor as the String-returning classes; only the getter's target type differs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored unconverted, so a type mismatch shows up only when Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' The guard matters more here: a missing value would otherwise read as 0,
                ' indistinguishable from a real zero, so failure must throw first.
                Me.RaiseExceptionIfNecessary
                ' CType from Object to Integer uses VB conversion. A boxed Integer 5 returns 5,
                ' Nothing returns 0, a String "12" is parsed to 12, and "abc" throws
                ' InvalidCastException.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub SignInCompletedEventHandler(ByVal sender As Object, ByVal e As SignInCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SignInCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the outputs; slot 0 is the String result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Outcome values go to the base constructor, and the array is kept here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The reference is kept without inspection.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result after a failure throws, so handlers should check Error first.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as text; a Nothing element yields Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub syncCertCompletedEventHandler(ByVal sender As Object, ByVal e As syncCertCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class syncCertCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Single-slot output array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend access: only same-assembly code creates these.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored as given; the array is neither copied nor validated.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' When both Error and Cancelled are set, Error wins.
                Me.RaiseExceptionIfNecessary
                ' A boxed Boolean False here would read as "False".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub syncClientInvCompletedEventHandler(ByVal sender As Object, ByVal e As syncClientInvCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class syncClientInvCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Output storage; only index 0 is consulted.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Takes the same four arguments as every completion class in this file.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Nothing is accepted and causes no error until Result is read on a successful
            ' outcome.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' On a failed or cancelled outcome, this throws before the array is touched.
                Me.RaiseExceptionIfNecessary
                ' With an empty array and a successful outcome, this throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub syncClientInvoiceCancelCompletedEventHandler(ByVal sender As Object, ByVal e As syncClientInvoiceCancelCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class syncClientInvoiceCancelCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array holding this operation's outputs.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The caller's state object passes to the base unchanged.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The failure surfaces as TargetInvocationException; its InnerException is the
                ' exception passed in.
                Me.RaiseExceptionIfNecessary
                ' Converted with VB semantics, so numbers and Booleans become their text form.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub syncDecisionCompletedEventHandler(ByVal sender As Object, ByVal e As syncDecisionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class syncDecisionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Read only by Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base keeps the outcome; this class keeps the value.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The final state of the instance is set here.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Cancellation without an error raises InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' results = {"y"} yields "y".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub syncInfomationCompletedEventHandler(ByVal sender As Object, ByVal e As syncInfomationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class syncInfomationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' One output slot is used, index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend: consumers outside the assembly cannot create instances.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Shares the array with its creator rather than copying it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Leaves Result usable only when the call neither failed nor was cancelled.
                Me.RaiseExceptionIfNecessary
                ' A non-convertible object in element 0 makes the conversion throw
                ' InvalidCastException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub syncInvCancelCompletedEventHandler(ByVal sender As Object, ByVal e As syncInvCancelCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class syncInvCancelCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outputs of the operation, read at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Arguments are stored unchanged, three of them in the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No copy is made, and Nothing is accepted.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The check runs on every read of Result.
                Me.RaiseExceptionIfNecessary
                ' Nothing in element 0 returns Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub syncInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As syncInvoiceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class syncInvoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the returned values; Result uses the first.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor shape as its neighbours.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored for the getter.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws rather than return a value when the outcome was a failure or a
                ' cancellation.
                Me.RaiseExceptionIfNecessary
                ' A boxed Long 99 would read as "99".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub syncInvoicev2CompletedEventHandler(ByVal sender As Object, ByVal e As syncInvoicev2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class syncInvoicev2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array whose first slot holds the result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend access keeps creation inside the assembly.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The reference is kept as passed in.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Error is checked before Cancelled, so an error always determines which exception
                ' is thrown.
                Me.RaiseExceptionIfNecessary
                ' Converted to String by VB's rules on each read.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub syncPublishCompletedEventHandler(ByVal sender As Object, ByVal e As syncPublishCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class syncPublishCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Output array; only element 0 is exposed.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The outcome arguments are forwarded to the base.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The stored reference is shared with the caller.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Failure or cancellation stops the read here.
                Me.RaiseExceptionIfNecessary
                ' An empty array fails with IndexOutOfRangeException, and a Nothing array with
                ' NullReferenceException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub UpdateCertificateCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateCertificateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub UpdateCusCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateCusCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateCusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is read as an Integer in this class.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor as the String-returning classes; only the getter's type differs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept unconverted until Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' Without this guard, a failed call whose element 0 is Nothing would read as 0.
                ' Throwing first keeps failures distinct from a real zero.
                Me.RaiseExceptionIfNecessary
                ' VB's CInt rules apply: a boxed Double 2.5 becomes 2 and 3.5 becomes 4 (rounding
                ' half to even), and a Long outside the Integer range throws OverflowException.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0")>  _
    Public Delegate Sub updateInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As updateInvoiceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class updateInvoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The first slot holds the String result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The last completion class in this file, with the same constructor signature as the
        ''' others.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored by reference without validation.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws TargetInvocationException when Error is set, or InvalidOperationException
                ' when Cancelled is True.
                Me.RaiseExceptionIfNecessary
                ' results = {"done"} yields "done", and results = {Nothing} yields Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
