' Declares the completion delegate and event arguments for an asynchronous web service call named
' ReplaceInvoie. The event arguments keep the raw results array along with the error, cancellation
' flag and user state passed to the base class, and Result unwraps the first result as a string.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace business
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ReplaceInvoieCompletedEventHandler(ByVal sender As Object, ByVal e As ReplaceInvoieCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ReplaceInvoieCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' This throws if the call ended with an error or was cancelled, so Result can only
                ' be read after a successful completion.
                Me.RaiseExceptionIfNecessary
                ' The call's return value is expected at index 0 of the results array.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
