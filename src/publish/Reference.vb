' Client-side proxy for a SOAP web service bound as "PublishServiceSoap", built on
' SoapHttpClientProtocol, which carries the HTTP and SOAP transport. The constructor reads the
' endpoint address from application settings and turns on default Windows credentials only when
' that address is a local file-system path. Url and UseDefaultCredentials hide the base properties
' so they can share one flag that records whether the credential choice was automatic or made by
' the caller. A later move from a local path to a remote address drops the automatic credentials
' but leaves any caller-made choice alone. The class also holds a SendOrPostCallback field and a
' public Completed event for each of many operation names, covering invoice import, publishing,
' deletion, customer and certificate updates, sign-in and synchronisation.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace publish
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="PublishServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class PublishService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these fields is a SendOrPostCallback, a delegate that takes a single Object
        ''' state argument; its name is an operation name followed by OperationCompleted, and the
        ''' first group shares its base names with the Completed events declared further down.
        ''' </summary>
        Private ImportAndPublishInvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImportAndPublishAssignedNoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImportInvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImportInvByPatternOperationCompleted As System.Threading.SendOrPostCallback
        
        Private deleteInvoiceByFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInvDataByFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private deleteInvoiceByIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private publishInvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PublishInvFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PublishInvByDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateCusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private setCusCertOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCertInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private syncInfomationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SignInOperationCompleted As System.Threading.SendOrPostCallback
        
        Private resetPasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AppClientSyncInfoSystemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getCurrentNoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private syncClientInvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private updateInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private syncDecisionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private syncPublishOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPublishInvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private syncInvCancelOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getDateTimeServerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private syncClientInvoiceCancelOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConvertForVerifyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private sendEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private syncCertOperationCompleted As System.Threading.SendOrPostCallback
        
        Private syncInvoicev2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private syncInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSingleInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PaymentForVerifyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private sendEmailAgainOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getHashInvWithTokenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private publishInvWithTokenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AdjustReplaceInvWithTokenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelInvoiceWithTokenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private rolBackWithTokenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private importCertWithTokenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getStatusInvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getHashInvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInvoiceByFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInvoiceByFkeysOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInForPublishComOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendAgainEmailServOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDataInvHsmOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImportAndPublishInvSignServiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMCCQThueByInvTokensOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMCCQThueByFkeysOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMCCQThueByInvTokensNoXMLSignOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMCCQThueByFkeysNoXMLSignOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendInvToCQTByFkeysOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendInvToCQTByInvTokensOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendInvNoticeErrorsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetHashInvNoticeErrorsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetHashInvNoticeErrorsWithSmartCAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendInvNoticeErrorsWithSmartCAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendInvNoticeErrorsWidthTokenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private HandleInvoiceErrorsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReceivedInvoiceErrorsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetHashInvSmartCAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PublishInvSmartCAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateCertificateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteCertificateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCertificatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegisterPublishOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReceivedRegisterPublishOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegisterPublishInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelPublishInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionDetailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStepDetailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetResultsTransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor itself switched default credentials on for a local
        ''' file-system URL. It becomes true when the constructor finds a non-local URL or when a
        ''' caller assigns UseDefaultCredentials. The Url setter reads it to decide whether it may
        ''' undo the automatic choice.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Field initialisers leave useDefaultCredentialsSetExplicitly at the Boolean default of
        ''' False, so the first Url assignment below runs the setter's credential check before the
        ''' constructor records its own decision.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The address comes from the generated My.MySettings default instance, so the endpoint
            ' is changed through that setting. Assigning through Me.Url goes through the shadowing
            ' setter rather than straight to the base property.
            Me.Url = Global.My.MySettings.Default.Valdetia_sales_obtavio_publish_PublishService
            ' IsLocalFileSystemWebService comes from the base protocol class. For a local path the
            ' proxy turns default credentials on by itself and marks that choice as not explicit,
            ' so a later switch to a remote Url can turn them off again.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other address the choice is marked explicit at once. From then on the
                ' Url setter never changes UseDefaultCredentials, which keeps whatever value the
                ' base class already holds.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base Url only for code typed as PublishService. Code that holds the
        ''' object as SoapHttpClientProtocol or a base type sets MyBase.Url directly and skips the
        ''' credential check below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Worked case: built with a local path, so UseDefaultCredentials is true and the
                ' flag is false. Setting Url to a remote http address meets all three conditions,
                ' so default credentials are switched off. If the caller had assigned
                ' UseDefaultCredentials in between, the flag is true and they stay as set. Moving
                ' from one local path to another fails the last condition and leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is stored only after the check, because the check compares the
                ' current MyBase.Url with the incoming value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Every assignment marks the credential choice as explicit, even one that repeats the
        ''' current value. After that, no Url change alters it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Public completion events, each typed by its own handler delegate named after the event.
        ''' Subscribers attach through AddHandler or a WithEvents field with Handles.
        ''' </summary>
        Public Event ImportAndPublishInvCompleted As ImportAndPublishInvCompletedEventHandler
        
        Public Event ImportAndPublishAssignedNoCompleted As ImportAndPublishAssignedNoCompletedEventHandler
        
        Public Event ImportInvCompleted As ImportInvCompletedEventHandler
        
        Public Event ImportInvByPatternCompleted As ImportInvByPatternCompletedEventHandler
        
        Public Event deleteInvoiceByFkeyCompleted As deleteInvoiceByFkeyCompletedEventHandler
        
        Public Event GetInvDataByFkeyCompleted As GetInvDataByFkeyCompletedEventHandler
        
        Public Event deleteInvoiceByIDCompleted As deleteInvoiceByIDCompletedEventHandler
        
        Public Event publishInvCompleted As publishInvCompletedEventHandler
        
        Public Event PublishInvFkeyCompleted As PublishInvFkeyCompletedEventHandler
        
        Public Event PublishInvByDateCompleted As PublishInvByDateCompletedEventHandler
        
        Public Event UpdateCusCompleted As UpdateCusCompletedEventHandler
        
        Public Event setCusCertCompleted As setCusCertCompletedEventHandler
        
        Public Event GetCertInfoCompleted As GetCertInfoCompletedEventHandler
        
        Public Event syncInfomationCompleted As syncInfomationCompletedEventHandler
        
        Public Event SignInCompleted As SignInCompletedEventHandler
        
        Public Event resetPasswordCompleted As resetPasswordCompletedEventHandler
        
        Public Event AppClientSyncInfoSystemCompleted As AppClientSyncInfoSystemCompletedEventHandler
        
        Public Event getCurrentNoCompleted As getCurrentNoCompletedEventHandler
        
        Public Event syncClientInvCompleted As syncClientInvCompletedEventHandler
        
        Public Event updateInvoiceCompleted As updateInvoiceCompletedEventHandler
        
        Public Event syncDecisionCompleted As syncDecisionCompletedEventHandler
        
        Public Event syncPublishCompleted As syncPublishCompletedEventHandler
        
        Public Event GetPublishInvCompleted As GetPublishInvCompletedEventHandler
        
        Public Event syncInvCancelCompleted As syncInvCancelCompletedEventHandler
        
        Public Event getDateTimeServerCompleted As getDateTimeServerCompletedEventHandler
        
        ''' <summary>
        ''' This is the last event declared here. Later callback fields, such as those for the
        ''' WithToken, SmartCA and certificate operations, have no matching event in this class
        ''' body.
        ''' </summary>
        Public Event syncClientInvoiceCancelCompleted As syncClientInvoiceCancelCompletedEventHandler
        
    End Class
    
End Namespace
