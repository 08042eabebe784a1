' Client-side proxy for a SOAP web service that handles invoice publishing, certificates, e-mail
' and transaction queries, built on SoapHttpClientProtocol so that each call becomes an HTTP SOAP
' request. This partial declaration holds a block of public completion events, one for each named
' asynchronous operation, that callers subscribe to. It also holds the ImportAndPublishInv
' operation in a blocking form and an asynchronous form. The blocking call hands its arguments to
' the base class Invoke method, which serializes them, sends the request, waits for the reply and
' returns the deserialized values. The asynchronous form takes the same arguments and forwards
' them, so both forms take their parameters in the same order. Option Strict Off permits late
' binding and implicit narrowing, so type errors in such code surface at run time rather than at
' compile time.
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
        
        '''<remarks/>
        Public Event ConvertForVerifyCompleted As ConvertForVerifyCompletedEventHandler
        
        '''<remarks/>
        Public Event sendEmailCompleted As sendEmailCompletedEventHandler
        
        '''<remarks/>
        Public Event syncCertCompleted As syncCertCompletedEventHandler
        
        '''<remarks/>
        Public Event syncInvoicev2Completed As syncInvoicev2CompletedEventHandler
        
        '''<remarks/>
        Public Event syncInvoiceCompleted As syncInvoiceCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSingleInvoiceCompleted As GetSingleInvoiceCompletedEventHandler
        
        '''<remarks/>
        Public Event PaymentForVerifyCompleted As PaymentForVerifyCompletedEventHandler
        
        '''<remarks/>
        Public Event sendEmailAgainCompleted As sendEmailAgainCompletedEventHandler
        
        '''<remarks/>
        Public Event getHashInvWithTokenCompleted As getHashInvWithTokenCompletedEventHandler
        
        '''<remarks/>
        Public Event publishInvWithTokenCompleted As publishInvWithTokenCompletedEventHandler
        
        '''<remarks/>
        Public Event AdjustReplaceInvWithTokenCompleted As AdjustReplaceInvWithTokenCompletedEventHandler
        
        '''<remarks/>
        Public Event CancelInvoiceWithTokenCompleted As CancelInvoiceWithTokenCompletedEventHandler
        
        '''<remarks/>
        Public Event rolBackWithTokenCompleted As rolBackWithTokenCompletedEventHandler
        
        '''<remarks/>
        Public Event importCertWithTokenCompleted As importCertWithTokenCompletedEventHandler
        
        '''<remarks/>
        Public Event getStatusInvCompleted As getStatusInvCompletedEventHandler
        
        '''<remarks/>
        Public Event getHashInvCompleted As getHashInvCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInvoiceByFkeyCompleted As GetInvoiceByFkeyCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInvoiceByFkeysCompleted As GetInvoiceByFkeysCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInForPublishComCompleted As GetInForPublishComCompletedEventHandler
        
        '''<remarks/>
        Public Event SendAgainEmailServCompleted As SendAgainEmailServCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDataInvHsmCompleted As GetDataInvHsmCompletedEventHandler
        
        '''<remarks/>
        Public Event ImportAndPublishInvSignServiceCompleted As ImportAndPublishInvSignServiceCompletedEventHandler
        
        '''<remarks/>
        Public Event GetMCCQThueByInvTokensCompleted As GetMCCQThueByInvTokensCompletedEventHandler
        
        '''<remarks/>
        Public Event GetMCCQThueByFkeysCompleted As GetMCCQThueByFkeysCompletedEventHandler
        
        '''<remarks/>
        Public Event GetMCCQThueByInvTokensNoXMLSignCompleted As GetMCCQThueByInvTokensNoXMLSignCompletedEventHandler
        
        '''<remarks/>
        Public Event GetMCCQThueByFkeysNoXMLSignCompleted As GetMCCQThueByFkeysNoXMLSignCompletedEventHandler
        
        '''<remarks/>
        Public Event SendInvToCQTByFkeysCompleted As SendInvToCQTByFkeysCompletedEventHandler
        
        '''<remarks/>
        Public Event SendInvToCQTByInvTokensCompleted As SendInvToCQTByInvTokensCompletedEventHandler
        
        '''<remarks/>
        Public Event SendInvNoticeErrorsCompleted As SendInvNoticeErrorsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetHashInvNoticeErrorsCompleted As GetHashInvNoticeErrorsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetHashInvNoticeErrorsWithSmartCACompleted As GetHashInvNoticeErrorsWithSmartCACompletedEventHandler
        
        '''<remarks/>
        Public Event SendInvNoticeErrorsWithSmartCACompleted As SendInvNoticeErrorsWithSmartCACompletedEventHandler
        
        '''<remarks/>
        Public Event SendInvNoticeErrorsWidthTokenCompleted As SendInvNoticeErrorsWidthTokenCompletedEventHandler
        
        '''<remarks/>
        Public Event HandleInvoiceErrorsCompleted As HandleInvoiceErrorsCompletedEventHandler
        
        '''<remarks/>
        Public Event ReceivedInvoiceErrorsCompleted As ReceivedInvoiceErrorsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetHashInvSmartCACompleted As GetHashInvSmartCACompletedEventHandler
        
        '''<remarks/>
        Public Event PublishInvSmartCACompleted As PublishInvSmartCACompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateCertificateCompleted As UpdateCertificateCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteCertificateCompleted As DeleteCertificateCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCertificatesCompleted As GetCertificatesCompletedEventHandler
        
        '''<remarks/>
        Public Event RegisterPublishCompleted As RegisterPublishCompletedEventHandler
        
        '''<remarks/>
        Public Event ReceivedRegisterPublishCompleted As ReceivedRegisterPublishCompletedEventHandler
        
        '''<remarks/>
        Public Event RegisterPublishInvoiceCompleted As RegisterPublishInvoiceCompletedEventHandler
        
        '''<remarks/>
        Public Event CancelPublishInvoiceCompleted As CancelPublishInvoiceCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTransactionItemsCompleted As GetTransactionItemsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTransactionDetailCompleted As GetTransactionDetailCompletedEventHandler
        
        '''<remarks/>
        Public Event GetStepDetailCompleted As GetStepDetailCompletedEventHandler
        
        '''<remarks/>
        Public Event GetResultsTransactionCompleted As GetResultsTransactionCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ImportAndPublishInv", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImportAndPublishInv(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer) As String
            ' The attribute above marks the operation as document/literal with wrapped parameters,
            ' so Invoke places these values as child elements of one element named after the
            ' operation. It maps array entries to this method's parameters by position, so the
            ' array must keep exactly the parameter order: swapping username and Account, for
            ' example, would send each value under the other's element name without any
            ' compile-time error. Account, ACpass, username and password travel as plain strings
            ' inside the request body. A SOAP fault from the server surfaces as an exception
            ' thrown from Invoke, and no result is returned in that case.
            Dim results() As Object = Me.Invoke("ImportAndPublishInv", New Object() {Account, ACpass, xmlInvData, username, password, pattern, serial, convert})
            ' Element 0 of the array holds the operation's return value, and any out or ByRef
            ' values would follow it. CType converts that element to a String. If the response
            ' carries no return value, the element is Nothing, so the method returns Nothing
            ' rather than an empty string, and callers should test for Nothing before they parse
            ' the result.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ImportAndPublishInvAsync(ByVal Account As String, ByVal ACpass As String, ByVal xmlInvData As String, ByVal username As String, ByVal password As String, ByVal pattern As String, ByVal serial As String, ByVal convert As Integer)
            ' Forwards all eight arguments unchanged and in the same order to the overload that
            ' takes one more argument, passing Nothing for that final argument. Callers who need
            ' to pass their own value in that position must call that overload directly.
            Me.ImportAndPublishInvAsync(Account, ACpass, xmlInvData, username, password, pattern, serial, convert, Nothing)
        End Sub
        
    End Class
    
End Namespace
