' Defines a SOAP-over-HTTP client class that reads its endpoint address from the application's
' default settings and sets default credentials according to whether that address is on the local
' file system. The constructor reads the configured address. The shadowed Url and
' UseDefaultCredentials properties share a private flag. Through it, default credentials that were
' switched on automatically for a local endpoint are switched off when the address later moves
' elsewhere, while a value a caller set is left alone. The class also declares private
' SendOrPostCallback fields and public completion events, each event typed by its own handler
' delegate.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace business
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BusinessServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class BusinessService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' These private SendOrPostCallback fields start as Nothing. A SendOrPostCallback takes a
        ''' single Object state argument, the delegate shape SoapHttpClientProtocol's asynchronous
        ''' invoke support uses to report completion on the caller's synchronization context.
        ''' </summary>
        Private replaceInvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReplaceInvoiceActionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReplaceActionAssignedNoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReplaceInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private adjustInvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AdjustInvoiceActionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AdjustWithoutInvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReplaceWithoutInvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AdjustInvoiceNoteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AdjustActionAssignedNoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AdjustInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private cancelInvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private cancelInvNoPayOperationCompleted As System.Threading.SendOrPostCallback
        
        Private cancelInvSignFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private cancelInvSignFileNoPayOperationCompleted As System.Threading.SendOrPostCallback
        
        Private restoreCancelInvFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private restoreCancelInvTokenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private restoreReplacedInvFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private restoreReplacedInvTokenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private poolingInvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInvbyFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private reportInvUsedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private reportMonthOperationCompleted As System.Threading.SendOrPostCallback
        
        Private deliverInvFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private deliverInvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private confirmPaymentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private confirmPaymentDetailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private unConfirmPaymentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private confirmPaymentFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private confirmPaymentDetailFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private confirmPaymentFkeyVNPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UnConfirmPaymentFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UnConfirmPaymentFkeyVNPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResetTemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllRolesbyAccOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateNewUserbyAccOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getSerialByPatternOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getPublishInvsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReplaceInvoiceNoPublishOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AdjustInvoiceNoPublishOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AdjustInvoiceMultiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImportAttachmentByNoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReplaceAssignedNoNewPatternOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AdjustAssignedNoNewPatternOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AdjustInvoiceNewPatternOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReplaceInvoiceNewPatternOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImportAttachmentByFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MessageReceivedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrySendInvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private confirmPaymentFkeyPatternOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False means the current UseDefaultCredentials value was chosen by the constructor for a
        ''' local-file-system endpoint rather than by a caller. The Url setter clears default
        ''' credentials only while this stays False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below. That setter runs before
            ' this constructor has decided the flag, so it sees the flag at its initial False.
            Me.Url = Global.My.MySettings.Default.Valdetia_sales_tamlai_business_BusinessService
            ' IsLocalFileSystemWebService is the base-class test for an address on the local file
            ' system. Only that case gets default credentials switched on automatically.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Reset after the assignment above, because the shadowed UseDefaultCredentials
                ' setter has just set the flag to True. False records that the credentials were
                ' chosen automatically and may be undone by a later Url change.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint keeps the base default credentials. The flag is True, so a
                ' later Url change will not alter them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that address changes can undo automatically granted default
        ''' credentials. Code that reaches the object through a SoapHttpClientProtocol reference
        ''' gets the base property and skips this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old address is local, the credentials were
                ' set automatically, and the new address is not local. Example: after construction
                ' with a local address, assigning a non-local address turns default credentials
                ' off. A caller who had set UseDefaultCredentials itself keeps its value, since
                ' the flag is then True.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so the flag stays False. Going through
                    ' Me.UseDefaultCredentials would mark the value as explicitly chosen.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the check, because the check reads the old
                ' address from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that a caller chose the value. As with Url,
        ''' access through a base-class reference bypasses the flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Outside the constructor nothing in the shown code sets the flag back to False,
                ' so once a caller has set this property, later Url changes leave the choice in
                ' place.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event replaceInvCompleted As replaceInvCompletedEventHandler
        
        '''<remarks/>
        Public Event ReplaceInvoiceActionCompleted As ReplaceInvoiceActionCompletedEventHandler
        
        '''<remarks/>
        Public Event ReplaceActionAssignedNoCompleted As ReplaceActionAssignedNoCompletedEventHandler
        
        '''<remarks/>
        Public Event ReplaceInvoiceCompleted As ReplaceInvoiceCompletedEventHandler
        
        '''<remarks/>
        Public Event adjustInvCompleted As adjustInvCompletedEventHandler
        
        '''<remarks/>
        Public Event AdjustInvoiceActionCompleted As AdjustInvoiceActionCompletedEventHandler
        
        '''<remarks/>
        Public Event AdjustWithoutInvCompleted As AdjustWithoutInvCompletedEventHandler
        
        '''<remarks/>
        Public Event ReplaceWithoutInvCompleted As ReplaceWithoutInvCompletedEventHandler
        
        '''<remarks/>
        Public Event AdjustInvoiceNoteCompleted As AdjustInvoiceNoteCompletedEventHandler
        
        '''<remarks/>
        Public Event AdjustActionAssignedNoCompleted As AdjustActionAssignedNoCompletedEventHandler
        
        '''<remarks/>
        Public Event AdjustInvoiceCompleted As AdjustInvoiceCompletedEventHandler
        
        '''<remarks/>
        Public Event cancelInvCompleted As cancelInvCompletedEventHandler
        
        '''<remarks/>
        Public Event cancelInvNoPayCompleted As cancelInvNoPayCompletedEventHandler
        
        '''<remarks/>
        Public Event cancelInvSignFileCompleted As cancelInvSignFileCompletedEventHandler
        
        '''<remarks/>
        Public Event cancelInvSignFileNoPayCompleted As cancelInvSignFileNoPayCompletedEventHandler
        
        '''<remarks/>
        Public Event restoreCancelInvFkeyCompleted As restoreCancelInvFkeyCompletedEventHandler
        
        '''<remarks/>
        Public Event restoreCancelInvTokenCompleted As restoreCancelInvTokenCompletedEventHandler
        
        '''<remarks/>
        Public Event restoreReplacedInvFkeyCompleted As restoreReplacedInvFkeyCompletedEventHandler
        
        '''<remarks/>
        Public Event restoreReplacedInvTokenCompleted As restoreReplacedInvTokenCompletedEventHandler
        
        '''<remarks/>
        Public Event poolingInvCompleted As poolingInvCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInvbyFkeyCompleted As GetInvbyFkeyCompletedEventHandler
        
        '''<remarks/>
        Public Event reportInvUsedCompleted As reportInvUsedCompletedEventHandler
        
        '''<remarks/>
        Public Event reportMonthCompleted As reportMonthCompletedEventHandler
        
        '''<remarks/>
        Public Event deliverInvFkeyCompleted As deliverInvFkeyCompletedEventHandler
        
        '''<remarks/>
        Public Event deliverInvCompleted As deliverInvCompletedEventHandler
        
        '''<remarks/>
        Public Event confirmPaymentCompleted As confirmPaymentCompletedEventHandler
        
        '''<remarks/>
        Public Event confirmPaymentDetailCompleted As confirmPaymentDetailCompletedEventHandler
        
        '''<remarks/>
        Public Event unConfirmPaymentCompleted As unConfirmPaymentCompletedEventHandler
        
    End Class
    
End Namespace
