Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace protalcal
    
    ''' <summary>
    ''' Client for the portal's SOAP service. Each operation has three parts: a blocking method that
    ''' returns one String, two ...Async overloads that start the call and return at once, and a
    ''' private callback that raises the matching ...Completed event. Requests are document/literal
    ''' and wrapped. The Visual Basic method name becomes the request element name, and each
    ''' parameter name becomes a child element name, so renaming either changes what the service
    ''' receives.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4161.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="PortalServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class PortalService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each ...OperationCompleted field holds the callback for one operation. It is created on
        ''' the first async call of that operation and reused for every later one on the same
        ''' instance.
        ''' </summary>
        Private listInvByCusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnSearchInvOperationCompleted once set; only the userState overload of
        ''' SearchInvAsync assigns or reads it.
        ''' </summary>
        Private SearchInvOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OngetCatalogViewOperationCompleted once set; only the four-argument
        ''' getCatalogViewAsync assigns or reads it.
        ''' </summary>
        Private getCatalogViewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OngetInvViewOperationCompleted once set; only the userState overload of
        ''' getInvViewAsync assigns or reads it.
        ''' </summary>
        Private getInvViewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OngetInvViewNoPayOperationCompleted once set; only the userState overload of
        ''' getInvViewNoPayAsync touches it.
        ''' </summary>
        Private getInvViewNoPayOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnconvertForStoreOperationCompleted once set; only the userState overload of
        ''' convertForStoreAsync touches it.
        ''' </summary>
        Private convertForStoreOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnconvertForVerifyOperationCompleted once set; only the userState overload of
        ''' convertForVerifyAsync touches it.
        ''' </summary>
        Private convertForVerifyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OndownloadInvOperationCompleted once set; only the userState overload of
        ''' downloadInvAsync touches it.
        ''' </summary>
        Private downloadInvOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OndownloadInvErrorOperationCompleted once set; only the userState overload of
        ''' downloadInvErrorAsync touches it.
        ''' </summary>
        Private downloadInvErrorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OndownloadInvNoPayOperationCompleted once set; only the userState overload of
        ''' downloadInvNoPayAsync touches it.
        ''' </summary>
        Private downloadInvNoPayOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OndownloadInvNoPayErrorOperationCompleted once set; only the userState
        ''' overload of downloadInvNoPayErrorAsync touches it.
        ''' </summary>
        Private downloadInvNoPayErrorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OndownloadInvPDFOperationCompleted once set; only the userState overload of
        ''' downloadInvPDFAsync touches it.
        ''' </summary>
        Private downloadInvPDFOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OndownloadInvPDFNoPayOperationCompleted once set; only the userState overload
        ''' of downloadInvPDFNoPayAsync touches it.
        ''' </summary>
        Private downloadInvPDFNoPayOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnlistInvByCusFkeyOperationCompleted once set; only the six-argument
        ''' listInvByCusFkeyAsync touches it.
        ''' </summary>
        Private listInvByCusFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnlistInvByCusFkeyVNPOperationCompleted once set; only the six-argument
        ''' listInvByCusFkeyVNPAsync touches it.
        ''' </summary>
        Private listInvByCusFkeyVNPOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OngetcatalogViewFkeyOperationCompleted once set. The lower-case spelling
        ''' matches the operation it serves.
        ''' </summary>
        Private getcatalogViewFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OndownloadInvPDFFkeyOperationCompleted once set; only the userState overload
        ''' of downloadInvPDFFkeyAsync touches it.
        ''' </summary>
        Private downloadInvPDFFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OndownloadInvPDFFkeyNoPayOperationCompleted once set; only the userState
        ''' overload of downloadInvPDFFkeyNoPayAsync touches it.
        ''' </summary>
        Private downloadInvPDFFkeyNoPayOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OndownloadNewInvPDFFkeyOperationCompleted once set; only the userState
        ''' overload of downloadNewInvPDFFkeyAsync touches it.
        ''' </summary>
        Private downloadNewInvPDFFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OngetInvViewFkeyByStaffOperationCompleted once set; only the userState
        ''' overload of getInvViewFkeyByStaffAsync touches it.
        ''' </summary>
        Private getInvViewFkeyByStaffOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OngetInvViewFkeyOperationCompleted once set; only the userState overload of
        ''' getInvViewFkeyAsync touches it.
        ''' </summary>
        Private getInvViewFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OngetInvViewFkeyNoPayOperationCompleted once set; only the userState overload
        ''' of getInvViewFkeyNoPayAsync touches it.
        ''' </summary>
        Private getInvViewFkeyNoPayOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OngetNewInvViewFkeyOperationCompleted once set; only the userState overload of
        ''' getNewInvViewFkeyAsync touches it.
        ''' </summary>
        Private getNewInvViewFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnconvertForStoreFkeyOperationCompleted once set; only the userState overload
        ''' of convertForStoreFkeyAsync touches it.
        ''' </summary>
        Private convertForStoreFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnconvertForVerifyFkeyOperationCompleted once set; only the userState overload
        ''' of convertForVerifyFkeyAsync touches it.
        ''' </summary>
        Private convertForVerifyFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OndownloadInvFkeyOperationCompleted once set; only the userState overload of
        ''' downloadInvFkeyAsync touches it.
        ''' </summary>
        Private downloadInvFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OndownloadInvFkeyNoPayOperationCompleted once set; only the userState overload
        ''' of downloadInvFkeyNoPayAsync touches it.
        ''' </summary>
        Private downloadInvFkeyNoPayOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OndownloadInvErrorFkeyOperationCompleted once set; only the userState overload
        ''' of downloadInvErrorFkeyAsync touches it.
        ''' </summary>
        Private downloadInvErrorFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OndownloadInvErrorPDFOperationCompleted once set; only the userState overload
        ''' of downloadInvErrorPDFAsync touches it.
        ''' </summary>
        Private downloadInvErrorPDFOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OndownloadInvPDFNoPayErrorOperationCompleted once set; only the userState
        ''' overload of downloadInvPDFNoPayErrorAsync touches it.
        ''' </summary>
        Private downloadInvPDFNoPayErrorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OndownloadInvPDFFkeyErrorOperationCompleted once set; only the userState
        ''' overload of downloadInvPDFFkeyErrorAsync touches it.
        ''' </summary>
        Private downloadInvPDFFkeyErrorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OndownloadInvPDFFkeyNoPayErrorOperationCompleted once set; only the userState
        ''' overload of downloadInvPDFFkeyNoPayErrorAsync touches it.
        ''' </summary>
        Private downloadInvPDFFkeyNoPayErrorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnGetInvErrorViewFkeyOperationCompleted once set. The capital G matches the
        ''' operation name.
        ''' </summary>
        Private GetInvErrorViewFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OngetDigestOperationCompleted once set; only the five-argument getDigestAsync
        ''' touches it.
        ''' </summary>
        Private getDigestOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnConfirmSigantureOperationCompleted once set. The spelling matches the
        ''' operation it serves and must move with it.
        ''' </summary>
        Private ConfirmSigantureOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OngetCusOperationCompleted once set; only the four-argument getCusAsync
        ''' touches it.
        ''' </summary>
        Private getCusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OngetStaffOperationCompleted once set; only the four-argument getStaffAsync
        ''' touches it.
        ''' </summary>
        Private getStaffOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnlistInvFromNoToNoOperationCompleted once set; only the seven-argument
        ''' listInvFromNoToNoAsync touches it.
        ''' </summary>
        Private listInvFromNoToNoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OngetInvViewFkeyNoPayPatternOperationCompleted once set; only the
        ''' five-argument getInvViewFkeyNoPayPatternAsync touches it.
        ''' </summary>
        Private getInvViewFkeyNoPayPatternOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnconvertForStoreFkeyPatternOperationCompleted once set; only the
        ''' five-argument convertForStoreFkeyPatternAsync touches it.
        ''' </summary>
        Private convertForStoreFkeyPatternOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnconvertForVerifyFkeyPatternOperationCompleted once set; only the
        ''' five-argument convertForVerifyFkeyPatternAsync touches it.
        ''' </summary>
        Private convertForVerifyFkeyPatternOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnloginportalOperationCompleted once set; only the six-argument
        ''' loginportalAsync touches it.
        ''' </summary>
        Private loginportalOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnforgetpassOperationCompleted once set; only the five-argument
        ''' forgetpassAsync touches it.
        ''' </summary>
        Private forgetpassOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnchangepasswordOperationCompleted once set; only the seven-argument
        ''' changepasswordAsync touches it.
        ''' </summary>
        Private changepasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnlistCompanyOperationCompleted once set; only the five-argument
        ''' listCompanyAsync touches it.
        ''' </summary>
        Private listCompanyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnlistPatternByComOperationCompleted once set; only the four-argument
        ''' listPatternByComAsync touches it.
        ''' </summary>
        Private listPatternByComOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnconvertForVerifyBase64HtmlByFkeyOperationCompleted once set; only the
        ''' userState overload of its Async method touches it.
        ''' </summary>
        Private convertForVerifyBase64HtmlByFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnconvertForStoreBase64HtmlByFkeyOperationCompleted once set; only the
        ''' userState overload of its Async method touches it.
        ''' </summary>
        Private convertForStoreBase64HtmlByFkeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnGetInvViewByDateOperationCompleted once set; only the seven-argument
        ''' GetInvViewByDateAsync touches it.
        ''' </summary>
        Private GetInvViewByDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has assigned UseDefaultCredentials, or when the endpoint was not
        ''' local at construction. While it is False, the Url setter may turn default credentials
        ''' off on its own.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from application settings. Default credentials are switched on
        ''' automatically only when that endpoint is local.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs before anything below. That is why MyBase.Url is still
            ' unset when the settings value is assigned on the next line.
            MyBase.New
            ' This assignment goes through the shadowing Url setter. MyBase.Url is still unset
            ' here, so the setter's check is false and it only stores the value.
            Me.Url = My.MySettings.Default.Valdetia_sales_tamlai_protalcal_PortalService
            ' For a local endpoint, the current Windows user's credentials are sent automatically.
            ' For any other endpoint, the base class default is kept and the flag is set to True,
            ' so later Url changes never alter UseDefaultCredentials.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowing property, so this both switches credentials on and
                ' sets the explicit flag to True as a side effect.
                Me.UseDefaultCredentials = true
                ' Must stay after the line above. Assigning UseDefaultCredentials through this
                ' class's property marks it as explicit, and this line clears that mark. That lets
                ' a later move to a non-local URL switch the credentials off again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Example: settings point at a remote host on port 443. The local check is False
                ' and this branch runs. A later change to localhost on port 8080 then leaves
                ' UseDefaultCredentials at whatever the base class holds.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared Shadows, not Overrides, so the credential check runs only when the instance is
        ''' reached through a PortalService reference. Setting Url through a SoapHttpClientProtocol
        ''' or WebClientProtocol reference skips it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads straight from the base, so this class keeps no copy of the URL that could
                ' fall out of step.
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are turned off only when all three conditions hold: the
                ' current URL is local, the caller never chose the credential setting, and the new
                ' URL is not local. Without this, credentials switched on automatically for a
                ' local service would still be sent after the client is pointed at another host.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Example: the current URL is localhost on port 8080, the flag is False, and
                    ' the new URL names another host. All three tests pass, so credentials go off
                    ' before the URL changes. Pointing instead at localhost on port 9000 keeps
                    ' them on.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Must come after the check, which reads the old URL from MyBase.Url. Assigning
                ' first would compare the new URL with itself.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows, like Url. Any assignment, True or False, marks the choice as explicit, and from
        ''' then on the Url setter leaves it alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' No state of its own; the value always comes from the base class.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The value is stored first, so the base class holds the caller's choice even
                ' though the flag below only records that a choice was made.
                MyBase.UseDefaultCredentials = value
                ' Once True, nothing in this class sets the flag back, apart from the
                ' constructor's reset right after its own assignment.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event fires only for the async form of its operation; the blocking method never
        ''' raises it. Its arguments carry Results, Error, Cancelled and UserState from the finished
        ''' call.
        ''' </summary>
        Public Event listInvByCusCompleted As listInvByCusCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnSearchInvOperationCompleted, with SearchInvCompletedEventArgs.
        ''' </summary>
        Public Event SearchInvCompleted As SearchInvCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OngetCatalogViewOperationCompleted, with
        ''' getCatalogViewCompletedEventArgs.
        ''' </summary>
        Public Event getCatalogViewCompleted As getCatalogViewCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OngetInvViewOperationCompleted, with getInvViewCompletedEventArgs.
        ''' </summary>
        Public Event getInvViewCompleted As getInvViewCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OngetInvViewNoPayOperationCompleted, with
        ''' getInvViewNoPayCompletedEventArgs.
        ''' </summary>
        Public Event getInvViewNoPayCompleted As getInvViewNoPayCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconvertForStoreOperationCompleted, with
        ''' convertForStoreCompletedEventArgs.
        ''' </summary>
        Public Event convertForStoreCompleted As convertForStoreCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconvertForVerifyOperationCompleted, with
        ''' convertForVerifyCompletedEventArgs.
        ''' </summary>
        Public Event convertForVerifyCompleted As convertForVerifyCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OndownloadInvOperationCompleted, with downloadInvCompletedEventArgs.
        ''' </summary>
        Public Event downloadInvCompleted As downloadInvCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OndownloadInvErrorOperationCompleted, with
        ''' downloadInvErrorCompletedEventArgs.
        ''' </summary>
        Public Event downloadInvErrorCompleted As downloadInvErrorCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OndownloadInvNoPayOperationCompleted, with
        ''' downloadInvNoPayCompletedEventArgs.
        ''' </summary>
        Public Event downloadInvNoPayCompleted As downloadInvNoPayCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OndownloadInvNoPayErrorOperationCompleted, with
        ''' downloadInvNoPayErrorCompletedEventArgs.
        ''' </summary>
        Public Event downloadInvNoPayErrorCompleted As downloadInvNoPayErrorCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OndownloadInvPDFOperationCompleted, with
        ''' downloadInvPDFCompletedEventArgs.
        ''' </summary>
        Public Event downloadInvPDFCompleted As downloadInvPDFCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OndownloadInvPDFNoPayOperationCompleted, with
        ''' downloadInvPDFNoPayCompletedEventArgs.
        ''' </summary>
        Public Event downloadInvPDFNoPayCompleted As downloadInvPDFNoPayCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnlistInvByCusFkeyOperationCompleted, with
        ''' listInvByCusFkeyCompletedEventArgs.
        ''' </summary>
        Public Event listInvByCusFkeyCompleted As listInvByCusFkeyCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnlistInvByCusFkeyVNPOperationCompleted, with
        ''' listInvByCusFkeyVNPCompletedEventArgs.
        ''' </summary>
        Public Event listInvByCusFkeyVNPCompleted As listInvByCusFkeyVNPCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OngetcatalogViewFkeyOperationCompleted. It is a different event from
        ''' getCatalogViewCompleted despite the near-identical name.
        ''' </summary>
        Public Event getcatalogViewFkeyCompleted As getcatalogViewFkeyCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OndownloadInvPDFFkeyOperationCompleted, with
        ''' downloadInvPDFFkeyCompletedEventArgs.
        ''' </summary>
        Public Event downloadInvPDFFkeyCompleted As downloadInvPDFFkeyCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OndownloadInvPDFFkeyNoPayOperationCompleted, with
        ''' downloadInvPDFFkeyNoPayCompletedEventArgs.
        ''' </summary>
        Public Event downloadInvPDFFkeyNoPayCompleted As downloadInvPDFFkeyNoPayCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OndownloadNewInvPDFFkeyOperationCompleted, with
        ''' downloadNewInvPDFFkeyCompletedEventArgs.
        ''' </summary>
        Public Event downloadNewInvPDFFkeyCompleted As downloadNewInvPDFFkeyCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OngetInvViewFkeyByStaffOperationCompleted, with
        ''' getInvViewFkeyByStaffCompletedEventArgs.
        ''' </summary>
        Public Event getInvViewFkeyByStaffCompleted As getInvViewFkeyByStaffCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OngetInvViewFkeyOperationCompleted, with
        ''' getInvViewFkeyCompletedEventArgs.
        ''' </summary>
        Public Event getInvViewFkeyCompleted As getInvViewFkeyCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OngetInvViewFkeyNoPayOperationCompleted, with
        ''' getInvViewFkeyNoPayCompletedEventArgs.
        ''' </summary>
        Public Event getInvViewFkeyNoPayCompleted As getInvViewFkeyNoPayCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OngetNewInvViewFkeyOperationCompleted, with
        ''' getNewInvViewFkeyCompletedEventArgs.
        ''' </summary>
        Public Event getNewInvViewFkeyCompleted As getNewInvViewFkeyCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconvertForStoreFkeyOperationCompleted, with
        ''' convertForStoreFkeyCompletedEventArgs.
        ''' </summary>
        Public Event convertForStoreFkeyCompleted As convertForStoreFkeyCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconvertForVerifyFkeyOperationCompleted, with
        ''' convertForVerifyFkeyCompletedEventArgs.
        ''' </summary>
        Public Event convertForVerifyFkeyCompleted As convertForVerifyFkeyCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OndownloadInvFkeyOperationCompleted, with
        ''' downloadInvFkeyCompletedEventArgs.
        ''' </summary>
        Public Event downloadInvFkeyCompleted As downloadInvFkeyCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OndownloadInvFkeyNoPayOperationCompleted, with
        ''' downloadInvFkeyNoPayCompletedEventArgs.
        ''' </summary>
        Public Event downloadInvFkeyNoPayCompleted As downloadInvFkeyNoPayCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OndownloadInvErrorFkeyOperationCompleted, with
        ''' downloadInvErrorFkeyCompletedEventArgs.
        ''' </summary>
        Public Event downloadInvErrorFkeyCompleted As downloadInvErrorFkeyCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OndownloadInvErrorPDFOperationCompleted, with
        ''' downloadInvErrorPDFCompletedEventArgs.
        ''' </summary>
        Public Event downloadInvErrorPDFCompleted As downloadInvErrorPDFCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OndownloadInvPDFNoPayErrorOperationCompleted, with
        ''' downloadInvPDFNoPayErrorCompletedEventArgs.
        ''' </summary>
        Public Event downloadInvPDFNoPayErrorCompleted As downloadInvPDFNoPayErrorCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OndownloadInvPDFFkeyErrorOperationCompleted, with
        ''' downloadInvPDFFkeyErrorCompletedEventArgs.
        ''' </summary>
        Public Event downloadInvPDFFkeyErrorCompleted As downloadInvPDFFkeyErrorCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OndownloadInvPDFFkeyNoPayErrorOperationCompleted, with
        ''' downloadInvPDFFkeyNoPayErrorCompletedEventArgs.
        ''' </summary>
        Public Event downloadInvPDFFkeyNoPayErrorCompleted As downloadInvPDFFkeyNoPayErrorCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnGetInvErrorViewFkeyOperationCompleted, with
        ''' GetInvErrorViewFkeyCompletedEventArgs.
        ''' </summary>
        Public Event GetInvErrorViewFkeyCompleted As GetInvErrorViewFkeyCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OngetDigestOperationCompleted, with getDigestCompletedEventArgs.
        ''' </summary>
        Public Event getDigestCompleted As getDigestCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnConfirmSigantureOperationCompleted, with
        ''' ConfirmSigantureCompletedEventArgs.
        ''' </summary>
        Public Event ConfirmSigantureCompleted As ConfirmSigantureCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OngetCusOperationCompleted, with getCusCompletedEventArgs.
        ''' </summary>
        Public Event getCusCompleted As getCusCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OngetStaffOperationCompleted, with getStaffCompletedEventArgs.
        ''' </summary>
        Public Event getStaffCompleted As getStaffCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnlistInvFromNoToNoOperationCompleted, with
        ''' listInvFromNoToNoCompletedEventArgs.
        ''' </summary>
        Public Event listInvFromNoToNoCompleted As listInvFromNoToNoCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OngetInvViewFkeyNoPayPatternOperationCompleted, with
        ''' getInvViewFkeyNoPayPatternCompletedEventArgs.
        ''' </summary>
        Public Event getInvViewFkeyNoPayPatternCompleted As getInvViewFkeyNoPayPatternCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconvertForStoreFkeyPatternOperationCompleted, with
        ''' convertForStoreFkeyPatternCompletedEventArgs.
        ''' </summary>
        Public Event convertForStoreFkeyPatternCompleted As convertForStoreFkeyPatternCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconvertForVerifyFkeyPatternOperationCompleted, with
        ''' convertForVerifyFkeyPatternCompletedEventArgs.
        ''' </summary>
        Public Event convertForVerifyFkeyPatternCompleted As convertForVerifyFkeyPatternCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnloginportalOperationCompleted, with loginportalCompletedEventArgs.
        ''' </summary>
        Public Event loginportalCompleted As loginportalCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnforgetpassOperationCompleted, with forgetpassCompletedEventArgs.
        ''' </summary>
        Public Event forgetpassCompleted As forgetpassCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnchangepasswordOperationCompleted, with
        ''' changepasswordCompletedEventArgs.
        ''' </summary>
        Public Event changepasswordCompleted As changepasswordCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnlistCompanyOperationCompleted, with listCompanyCompletedEventArgs.
        ''' </summary>
        Public Event listCompanyCompleted As listCompanyCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnlistPatternByComOperationCompleted, with
        ''' listPatternByComCompletedEventArgs.
        ''' </summary>
        Public Event listPatternByComCompleted As listPatternByComCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconvertForVerifyBase64HtmlByFkeyOperationCompleted, with the matching
        ''' event args type.
        ''' </summary>
        Public Event convertForVerifyBase64HtmlByFkeyCompleted As convertForVerifyBase64HtmlByFkeyCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnconvertForStoreBase64HtmlByFkeyOperationCompleted, with the matching
        ''' event args type.
        ''' </summary>
        Public Event convertForStoreBase64HtmlByFkeyCompleted As convertForStoreBase64HtmlByFkeyCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnGetInvViewByDateOperationCompleted, with
        ''' GetInvViewByDateCompletedEventArgs.
        ''' </summary>
        Public Event GetInvViewByDateCompleted As GetInvViewByDateCompletedEventHandler
        
        ''' <summary>
        ''' The first attribute argument is sent as the SOAPAction header and must match what the
        ''' service expects. The string passed to Invoke must equal this method's own name, because
        ''' the base class finds the method's SOAP metadata by that name. The object array must list
        ''' the arguments in the same order as the parameters. The return value of the reply is
        ''' results(0). A SOAP fault is thrown as SoapException and a transport failure as
        ''' WebException, so those errors are never returned as the String. The user name and
        ''' password travel as ordinary elements in the request body on every call; this class keeps
        ''' no session.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/listInvByCus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function listInvByCus(ByVal cusCode As String, ByVal fromDate As String, ByVal toDate As String, ByVal userName As String, ByVal userPass As String) As String
            ' Packs the five arguments in declaration order: cusCode, fromDate, toDate, userName,
            ' userPass. The base class pairs array slot i with parameter i, so slot 0 becomes the
            ' cusCode element and slot 4 the userPass element. The calling thread blocks here
            ' until the reply arrives or the Timeout inherited from the base class runs out.
            Dim results() As Object = Me.Invoke("listInvByCus", New Object() {cusCode, fromDate, toDate, userName, userPass})
            ' The operation has one String return value, so the value needed is in slot 0. CType
            ' of Nothing to String yields Nothing, so a Nothing in that slot reaches the caller as
            ' Nothing rather than as an exception.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The short overload passes Nothing as userState. The base class requires a distinct
        ''' userState for each outstanding operation, so two such calls pending at once on one
        ''' instance are rejected.
        ''' </summary>
        Public Overloads Sub listInvByCusAsync(ByVal cusCode As String, ByVal fromDate As String, ByVal toDate As String, ByVal userName As String, ByVal userPass As String)
            ' The trailing Nothing selects the six-argument overload below. The five values pass
            ' through unchanged and in the same order. Because every short overload in this class
            ' passes the same Nothing, a pending short-form call of any operation on this instance
            ' blocks this one.
            Me.listInvByCusAsync(cusCode, fromDate, toDate, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns at once. InvokeAsync captures the caller's synchronization
        ''' context, so a call started from a Windows Forms UI thread gets its completion callback
        ''' on that thread. The userState object identifies this call to CancelAsync.
        ''' </summary>
        Public Overloads Sub listInvByCusAsync(ByVal cusCode As String, ByVal fromDate As String, ByVal toDate As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            ' Created lazily and only once per instance. Every later call of this operation reuses
            ' the same delegate.
            If (Me.listInvByCusOperationCompleted Is Nothing) Then
                ' AddressOf binds the handler to this instance, so each PortalService object gets
                ' its own delegate and its own events.
                Me.listInvByCusOperationCompleted = AddressOf Me.OnlistInvByCusOperationCompleted
            End If
            ' Same name string and same array order as the blocking listInvByCus. The base class
            ' uses that name to find the serialisation metadata, then calls the cached delegate
            ' once the call ends.
            Me.InvokeAsync("listInvByCus", New Object() {cusCode, fromDate, toDate, userName, userPass}, Me.listInvByCusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the async call ends, whether it succeeded, failed or was cancelled. With no
        ''' handler attached, the result and any error are discarded without notice.
        ''' listInvByCusCompletedEvent is the hidden field Visual Basic declares for the event.
        ''' </summary>
        Private Sub OnlistInvByCusOperationCompleted(ByVal arg As Object)
            ' VB's RaiseEvent already does nothing when no handler is attached. Testing the hidden
            ' field first also skips the cast and the allocation of the args object.
            If (Not (Me.listInvByCusCompletedEvent) Is Nothing) Then
                ' The base class hands the callback an InvokeCompletedEventArgs, so this cast
                ' succeeds for calls started by listInvByCusAsync. Any other object would raise
                ' InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the whole output array, not just the String. The four values reach
                ' the args constructor in the order results, error, cancelled, user state. A fault
                ' or a cancellation sets Error or Cancelled here instead of throwing into the
                ' caller.
                RaiseEvent listInvByCusCompleted(Me, New listInvByCusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The four Nullable(Of Integer) filters, page among them, are marked IsNullable. Passing
        ''' Nothing for one of them sends an element marked xsi:nil rather than leaving the element
        ''' out. Dates and the invoice number are plain strings, so no format is checked on this
        ''' side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SearchInv", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SearchInv(ByVal cusCode As String, ByVal pattern As String, ByVal serial As String, ByVal fromDate As String, ByVal toDate As String, ByVal invNumber As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal invStatus As System.Nullable(Of Integer), <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal page As System.Nullable(Of Integer), <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal cussignStatus As System.Nullable(Of Integer), <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal payment As System.Nullable(Of Integer), ByVal userName As String, ByVal userPass As String) As String
            ' Twelve values: six strings, the four Nullable(Of Integer) filters, then userName and
            ' userPass. invStatus, page, cussignStatus and payment share one type, so swapping two
            ' of them still compiles but sends each value under the other's element name.
            Dim results() As Object = Me.Invoke("SearchInv", New Object() {cusCode, pattern, serial, fromDate, toDate, invNumber, invStatus, page, cussignStatus, payment, userName, userPass})
            ' Slot 0 holds the String reply. Nothing converts to Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The async overloads carry no XmlElement attributes. The nil handling still applies
        ''' because InvokeAsync serialises from the blocking method's metadata, looked up by the
        ''' name "SearchInv".
        ''' </summary>
        Public Overloads Sub SearchInvAsync(ByVal cusCode As String, ByVal pattern As String, ByVal serial As String, ByVal fromDate As String, ByVal toDate As String, ByVal invNumber As String, ByVal invStatus As System.Nullable(Of Integer), ByVal page As System.Nullable(Of Integer), ByVal cussignStatus As System.Nullable(Of Integer), ByVal payment As System.Nullable(Of Integer), ByVal userName As String, ByVal userPass As String)
            ' Passes all twelve values on and adds Nothing as userState.
            Me.SearchInvAsync(cusCode, pattern, serial, fromDate, toDate, invNumber, invStatus, page, cussignStatus, payment, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes the same twelve values as SearchInv, plus userState. That object identifies this
        ''' call to CancelAsync and comes back in the event args.
        ''' </summary>
        Public Overloads Sub SearchInvAsync(ByVal cusCode As String, ByVal pattern As String, ByVal serial As String, ByVal fromDate As String, ByVal toDate As String, ByVal invNumber As String, ByVal invStatus As System.Nullable(Of Integer), ByVal page As System.Nullable(Of Integer), ByVal cussignStatus As System.Nullable(Of Integer), ByVal payment As System.Nullable(Of Integer), ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            ' The first SearchInvAsync on an instance finds the field empty. Every later one skips
            ' the assignment.
            If (Me.SearchInvOperationCompleted Is Nothing) Then
                Me.SearchInvOperationCompleted = AddressOf Me.OnSearchInvOperationCompleted
            End If
            ' The Nullable values are boxed into the Object array. A Nullable with no value boxes
            ' to Nothing, and the metadata taken from SearchInv turns that into a nil element.
            Me.InvokeAsync("SearchInv", New Object() {cusCode, pattern, serial, fromDate, toDate, invNumber, invStatus, page, cussignStatus, payment, userName, userPass}, Me.SearchInvOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives what the base class posts when a SearchInv async call ends, on the context
        ''' captured when the call started.
        ''' </summary>
        Private Sub OnSearchInvOperationCompleted(ByVal arg As Object)
            If (Not (Me.SearchInvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds SearchInvCompletedEventArgs from the four parts of invokeArgs and raises
                ' the event with this client as the sender.
                RaiseEvent SearchInvCompleted(Me, New SearchInvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an invoice token, not an fkey. The element is named invToken, as in the other
        ''' token-based operations up to downloadInvNoPayError.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getCatalogView", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getCatalogView(ByVal invToken As String, ByVal userName As String, ByVal userPass As String) As String
            ' Three values in order: invToken, userName, userPass. The token is sent exactly as
            ' given; nothing here trims or validates it.
            Dim results() As Object = Me.Invoke("getCatalogView", New Object() {invToken, userName, userPass})
            ' Returns slot 0 of the reply as a String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getCatalogViewAsync(ByVal invToken As String, ByVal userName As String, ByVal userPass As String)
            ' Adds Nothing as userState and forwards the three values.
            Me.getCatalogViewAsync(invToken, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState overload. Passing a distinct object lets two getCatalogView calls be
        ''' outstanding at once and tells their completions apart.
        ''' </summary>
        Public Overloads Sub getCatalogViewAsync(ByVal invToken As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.getCatalogViewOperationCompleted Is Nothing) Then
                Me.getCatalogViewOperationCompleted = AddressOf Me.OngetCatalogViewOperationCompleted
            End If
            ' The array must list invToken, userName, userPass in the same order as the blocking
            ' getCatalogView, because both are serialised from that method's metadata.
            Me.InvokeAsync("getCatalogView", New Object() {invToken, userName, userPass}, Me.getCatalogViewOperationCompleted, userState)
        End Sub
        
        Private Sub OngetCatalogViewOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is attached, so the reply and any error are then
            ' dropped.
            If (Not (Me.getCatalogViewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler runs on the context captured by InvokeAsync. It reads the outcome
                ' from getCatalogViewCompletedEventArgs, not from a return value.
                RaiseEvent getCatalogViewCompleted(Me, New getCatalogViewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Token-based view of one invoice, keyed by invToken.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getInvView", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getInvView(ByVal invToken As String, ByVal userName As String, ByVal userPass As String) As String
            ' Sends invToken, userName and userPass, in that order, as children of the getInvView
            ' request element.
            Dim results() As Object = Me.Invoke("getInvView", New Object() {invToken, userName, userPass})
            ' A SOAP fault never gets this far; Invoke throws before this line.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getInvViewAsync(ByVal invToken As String, ByVal userName As String, ByVal userPass As String)
            ' Short form: Nothing becomes the userState, so only one such call may be pending at a
            ' time.
            Me.getInvViewAsync(invToken, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts getInvView without blocking. Completion arrives through getInvViewCompleted.
        ''' </summary>
        Public Overloads Sub getInvViewAsync(ByVal invToken As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.getInvViewOperationCompleted Is Nothing) Then
                Me.getInvViewOperationCompleted = AddressOf Me.OngetInvViewOperationCompleted
            End If
            ' Reuses the cached delegate. The base class calls it exactly once when the call
            ' finishes, fails or is cancelled.
            Me.InvokeAsync("getInvView", New Object() {invToken, userName, userPass}, Me.getInvViewOperationCompleted, userState)
        End Sub
        
        Private Sub OngetInvViewOperationCompleted(ByVal arg As Object)
            ' Returns quietly when nobody listens to getInvViewCompleted.
            If (Not (Me.getInvViewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies Results, Error, Cancelled and UserState into getInvViewCompletedEventArgs
                ' before raising the event.
                RaiseEvent getInvViewCompleted(Me, New getInvViewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as getInvView. Only the operation name differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getInvViewNoPay", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getInvViewNoPay(ByVal invToken As String, ByVal userName As String, ByVal userPass As String) As String
            ' Same three-value array as getInvView. Only the name string, and with it the
            ' SOAPAction and request element, differs.
            Dim results() As Object = Me.Invoke("getInvViewNoPay", New Object() {invToken, userName, userPass})
            ' Returns the first and only output value as a String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getInvViewNoPayAsync(ByVal invToken As String, ByVal userName As String, ByVal userPass As String)
            ' Forwards with Nothing as userState.
            Me.getInvViewNoPayAsync(invToken, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Pass a unique userState if several getInvViewNoPay calls may overlap on this instance.
        ''' </summary>
        Public Overloads Sub getInvViewNoPayAsync(ByVal invToken As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.getInvViewNoPayOperationCompleted Is Nothing) Then
                Me.getInvViewNoPayOperationCompleted = AddressOf Me.OngetInvViewNoPayOperationCompleted
            End If
            ' The name string must stay getInvViewNoPay exactly. A near match such as getInvView
            ' would silently call the other operation.
            Me.InvokeAsync("getInvViewNoPay", New Object() {invToken, userName, userPass}, Me.getInvViewNoPayOperationCompleted, userState)
        End Sub
        
        Private Sub OngetInvViewNoPayOperationCompleted(ByVal arg As Object)
            ' Nothing happens here without a getInvViewNoPayCompleted handler.
            If (Not (Me.getInvViewNoPayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the finished call's four outcome values in
                ' getInvViewNoPayCompletedEventArgs and raises the event.
                RaiseEvent getInvViewNoPayCompleted(Me, New getInvViewNoPayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Token-based conversion call. Its only inputs are the invToken and the credentials.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/convertForStore", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function convertForStore(ByVal invToken As String, ByVal userName As String, ByVal userPass As String) As String
            ' invToken, userName, userPass become the three child elements of the convertForStore
            ' request.
            Dim results() As Object = Me.Invoke("convertForStore", New Object() {invToken, userName, userPass})
            ' The converted result comes back as one String; any decoding is left to the caller.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub convertForStoreAsync(ByVal invToken As String, ByVal userName As String, ByVal userPass As String)
            ' Short form; Nothing is the userState.
            Me.convertForStoreAsync(invToken, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once. The result arrives via convertForStoreCompleted.
        ''' </summary>
        Public Overloads Sub convertForStoreAsync(ByVal invToken As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.convertForStoreOperationCompleted Is Nothing) Then
                Me.convertForStoreOperationCompleted = AddressOf Me.OnconvertForStoreOperationCompleted
            End If
            ' Same name and array order as the blocking convertForStore; the two must stay in
            ' step.
            Me.InvokeAsync("convertForStore", New Object() {invToken, userName, userPass}, Me.convertForStoreOperationCompleted, userState)
        End Sub
        
        Private Sub OnconvertForStoreOperationCompleted(ByVal arg As Object)
            ' Without a handler the reply is discarded here.
            If (Not (Me.convertForStoreCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises convertForStoreCompleted with this client as the sender.
                RaiseEvent convertForStoreCompleted(Me, New convertForStoreCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as convertForStore, sent under a different operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/convertForVerify", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function convertForVerify(ByVal invToken As String, ByVal userName As String, ByVal userPass As String) As String
            ' Same three-value array as convertForStore, sent under the convertForVerify name.
            Dim results() As Object = Me.Invoke("convertForVerify", New Object() {invToken, userName, userPass})
            ' Slot 0 of the reply, cast to String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub convertForVerifyAsync(ByVal invToken As String, ByVal userName As String, ByVal userPass As String)
            ' Forwards with Nothing as userState.
            Me.convertForVerifyAsync(invToken, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState here goes with the call to CancelAsync and to the completion event.
        ''' </summary>
        Public Overloads Sub convertForVerifyAsync(ByVal invToken As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.convertForVerifyOperationCompleted Is Nothing) Then
                Me.convertForVerifyOperationCompleted = AddressOf Me.OnconvertForVerifyOperationCompleted
            End If
            ' The name string is the only thing that makes this a convertForVerify request rather
            ' than a convertForStore one.
            Me.InvokeAsync("convertForVerify", New Object() {invToken, userName, userPass}, Me.convertForVerifyOperationCompleted, userState)
        End Sub
        
        Private Sub OnconvertForVerifyOperationCompleted(ByVal arg As Object)
            ' Returns early when no one has subscribed to convertForVerifyCompleted.
            If (Not (Me.convertForVerifyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds convertForVerifyCompletedEventArgs from invokeArgs and raises the event.
                RaiseEvent convertForVerifyCompleted(Me, New convertForVerifyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the download result as one String. Any decoding of the content happens in the
        ''' caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/downloadInv", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function downloadInv(ByVal invToken As String, ByVal userName As String, ByVal userPass As String) As String
            ' Three values in order: invToken, userName, userPass.
            Dim results() As Object = Me.Invoke("downloadInv", New Object() {invToken, userName, userPass})
            ' A transport failure raises WebException inside Invoke, so reaching this line means a
            ' reply was parsed.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub downloadInvAsync(ByVal invToken As String, ByVal userName As String, ByVal userPass As String)
            ' Short form with Nothing as userState.
            Me.downloadInvAsync(invToken, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' The non-blocking form of downloadInv. The caller keeps running while the download is in
        ''' flight.
        ''' </summary>
        Public Overloads Sub downloadInvAsync(ByVal invToken As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.downloadInvOperationCompleted Is Nothing) Then
                Me.downloadInvOperationCompleted = AddressOf Me.OndownloadInvOperationCompleted
            End If
            ' Passes the cached delegate, so the same handler serves every downloadInv async call
            ' on this instance.
            Me.InvokeAsync("downloadInv", New Object() {invToken, userName, userPass}, Me.downloadInvOperationCompleted, userState)
        End Sub
        
        Private Sub OndownloadInvOperationCompleted(ByVal arg As Object)
            ' The handler check keeps a finished download from building event args nobody reads.
            If (Not (Me.downloadInvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The downloaded String reaches the handler inside the Results array held by
                ' downloadInvCompletedEventArgs.
                RaiseEvent downloadInvCompleted(Me, New downloadInvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as downloadInv. Only the operation name differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/downloadInvError", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function downloadInvError(ByVal invToken As String, ByVal userName As String, ByVal userPass As String) As String
            ' Same three values as downloadInv, sent as the downloadInvError operation.
            Dim results() As Object = Me.Invoke("downloadInvError", New Object() {invToken, userName, userPass})
            ' Returns the reply as a String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub downloadInvErrorAsync(ByVal invToken As String, ByVal userName As String, ByVal userPass As String)
            ' Forwards with Nothing as userState.
            Me.downloadInvErrorAsync(invToken, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Give each overlapping call its own userState so the base class accepts it.
        ''' </summary>
        Public Overloads Sub downloadInvErrorAsync(ByVal invToken As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.downloadInvErrorOperationCompleted Is Nothing) Then
                Me.downloadInvErrorOperationCompleted = AddressOf Me.OndownloadInvErrorOperationCompleted
            End If
            ' The name string must match the blocking method downloadInvError exactly.
            Me.InvokeAsync("downloadInvError", New Object() {invToken, userName, userPass}, Me.downloadInvErrorOperationCompleted, userState)
        End Sub
        
        Private Sub OndownloadInvErrorOperationCompleted(ByVal arg As Object)
            ' Returns quietly with no downloadInvErrorCompleted handler.
            If (Not (Me.downloadInvErrorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises downloadInvErrorCompleted with the four outcome values of the call.
                RaiseEvent downloadInvErrorCompleted(Me, New downloadInvErrorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as downloadInv, under the NoPay operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/downloadInvNoPay", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function downloadInvNoPay(ByVal invToken As String, ByVal userName As String, ByVal userPass As String) As String
            ' invToken, userName, userPass, sent under the downloadInvNoPay name.
            Dim results() As Object = Me.Invoke("downloadInvNoPay", New Object() {invToken, userName, userPass})
            ' Returns slot 0 of the reply.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub downloadInvNoPayAsync(ByVal invToken As String, ByVal userName As String, ByVal userPass As String)
            ' Nothing becomes the userState for this short form.
            Me.downloadInvNoPayAsync(invToken, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts downloadInvNoPay without waiting for the reply.
        ''' </summary>
        Public Overloads Sub downloadInvNoPayAsync(ByVal invToken As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.downloadInvNoPayOperationCompleted Is Nothing) Then
                Me.downloadInvNoPayOperationCompleted = AddressOf Me.OndownloadInvNoPayOperationCompleted
            End If
            ' Array order must match the blocking method's parameter order.
            Me.InvokeAsync("downloadInvNoPay", New Object() {invToken, userName, userPass}, Me.downloadInvNoPayOperationCompleted, userState)
        End Sub
        
        Private Sub OndownloadInvNoPayOperationCompleted(ByVal arg As Object)
            ' Skips the cast and event when no handler is attached.
            If (Not (Me.downloadInvNoPayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises downloadInvNoPayCompleted.
                RaiseEvent downloadInvNoPayCompleted(Me, New downloadInvNoPayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as downloadInv, under the NoPayError operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/downloadInvNoPayError", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function downloadInvNoPayError(ByVal invToken As String, ByVal userName As String, ByVal userPass As String) As String
            ' Three values, sent as the downloadInvNoPayError request.
            Dim results() As Object = Me.Invoke("downloadInvNoPayError", New Object() {invToken, userName, userPass})
            ' Returns the reply as a String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub downloadInvNoPayErrorAsync(ByVal invToken As String, ByVal userName As String, ByVal userPass As String)
            ' Forwards with Nothing as userState.
            Me.downloadInvNoPayErrorAsync(invToken, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Distinct userState values allow overlapping calls of this operation.
        ''' </summary>
        Public Overloads Sub downloadInvNoPayErrorAsync(ByVal invToken As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.downloadInvNoPayErrorOperationCompleted Is Nothing) Then
                Me.downloadInvNoPayErrorOperationCompleted = AddressOf Me.OndownloadInvNoPayErrorOperationCompleted
            End If
            ' Same name string and value order as downloadInvNoPayError above.
            Me.InvokeAsync("downloadInvNoPayError", New Object() {invToken, userName, userPass}, Me.downloadInvNoPayErrorOperationCompleted, userState)
        End Sub
        
        Private Sub OndownloadInvNoPayErrorOperationCompleted(ByVal arg As Object)
            ' No handler, no event: the result is dropped.
            If (Not (Me.downloadInvNoPayErrorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises downloadInvNoPayErrorCompleted with this client as sender.
                RaiseEvent downloadInvNoPayErrorCompleted(Me, New downloadInvNoPayErrorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The first element here is named token, not invToken. It must keep that name for the
        ''' service to bind it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/downloadInvPDF", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function downloadInvPDF(ByVal token As String, ByVal userName As String, ByVal userPass As String) As String
            ' Three values: token, userName, userPass. The local variable name decides the element
            ' name, so this one is sent as token.
            Dim results() As Object = Me.Invoke("downloadInvPDF", New Object() {token, userName, userPass})
            ' The PDF result comes back as a single String and is returned as is.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub downloadInvPDFAsync(ByVal token As String, ByVal userName As String, ByVal userPass As String)
            ' Short form with Nothing as userState.
            Me.downloadInvPDFAsync(token, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes token, not invToken, matching the blocking downloadInvPDF.
        ''' </summary>
        Public Overloads Sub downloadInvPDFAsync(ByVal token As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.downloadInvPDFOperationCompleted Is Nothing) Then
                Me.downloadInvPDFOperationCompleted = AddressOf Me.OndownloadInvPDFOperationCompleted
            End If
            ' Keep token first in the array, matching the blocking method.
            Me.InvokeAsync("downloadInvPDF", New Object() {token, userName, userPass}, Me.downloadInvPDFOperationCompleted, userState)
        End Sub
        
        Private Sub OndownloadInvPDFOperationCompleted(ByVal arg As Object)
            ' Does nothing when downloadInvPDFCompleted has no handler.
            If (Not (Me.downloadInvPDFCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises downloadInvPDFCompleted with the four outcome values.
                RaiseEvent downloadInvPDFCompleted(Me, New downloadInvPDFCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like downloadInvPDF, the first element is named token.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/downloadInvPDFNoPay", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function downloadInvPDFNoPay(ByVal token As String, ByVal userName As String, ByVal userPass As String) As String
            ' token, userName, userPass, sent under the downloadInvPDFNoPay name.
            Dim results() As Object = Me.Invoke("downloadInvPDFNoPay", New Object() {token, userName, userPass})
            ' Returns slot 0 of the reply.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub downloadInvPDFNoPayAsync(ByVal token As String, ByVal userName As String, ByVal userPass As String)
            ' Forwards with Nothing as userState.
            Me.downloadInvPDFNoPayAsync(token, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState ties this call to CancelAsync and the completion event.
        ''' </summary>
        Public Overloads Sub downloadInvPDFNoPayAsync(ByVal token As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.downloadInvPDFNoPayOperationCompleted Is Nothing) Then
                Me.downloadInvPDFNoPayOperationCompleted = AddressOf Me.OndownloadInvPDFNoPayOperationCompleted
            End If
            ' Same name string and order as the blocking downloadInvPDFNoPay.
            Me.InvokeAsync("downloadInvPDFNoPay", New Object() {token, userName, userPass}, Me.downloadInvPDFNoPayOperationCompleted, userState)
        End Sub
        
        Private Sub OndownloadInvPDFNoPayOperationCompleted(ByVal arg As Object)
            ' Returns early when no handler listens.
            If (Not (Me.downloadInvPDFNoPayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises downloadInvPDFNoPayCompleted.
                RaiseEvent downloadInvPDFNoPayCompleted(Me, New downloadInvPDFNoPayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as listInvByCus, but the first element is named key rather than cusCode or
        ''' fkey.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/listInvByCusFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function listInvByCusFkey(ByVal key As String, ByVal fromDate As String, ByVal toDate As String, ByVal userName As String, ByVal userPass As String) As String
            ' Five values: key, fromDate, toDate, userName, userPass. The dates are strings and
            ' are sent untouched.
            Dim results() As Object = Me.Invoke("listInvByCusFkey", New Object() {key, fromDate, toDate, userName, userPass})
            ' Returns the listing as one String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub listInvByCusFkeyAsync(ByVal key As String, ByVal fromDate As String, ByVal toDate As String, ByVal userName As String, ByVal userPass As String)
            ' Forwards the five values with Nothing as userState.
            Me.listInvByCusFkeyAsync(key, fromDate, toDate, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' The six-argument form; userState identifies the call.
        ''' </summary>
        Public Overloads Sub listInvByCusFkeyAsync(ByVal key As String, ByVal fromDate As String, ByVal toDate As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.listInvByCusFkeyOperationCompleted Is Nothing) Then
                Me.listInvByCusFkeyOperationCompleted = AddressOf Me.OnlistInvByCusFkeyOperationCompleted
            End If
            ' The array must keep key first and the credentials last, as in the blocking method.
            Me.InvokeAsync("listInvByCusFkey", New Object() {key, fromDate, toDate, userName, userPass}, Me.listInvByCusFkeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnlistInvByCusFkeyOperationCompleted(ByVal arg As Object)
            ' Without a handler nothing is raised.
            If (Not (Me.listInvByCusFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises listInvByCusFkeyCompleted with this client as sender.
                RaiseEvent listInvByCusFkeyCompleted(Me, New listInvByCusFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as listInvByCusFkey. Only the operation name differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/listInvByCusFkeyVNP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function listInvByCusFkeyVNP(ByVal key As String, ByVal fromDate As String, ByVal toDate As String, ByVal userName As String, ByVal userPass As String) As String
            ' Same five-value array as listInvByCusFkey, under the VNP operation name.
            Dim results() As Object = Me.Invoke("listInvByCusFkeyVNP", New Object() {key, fromDate, toDate, userName, userPass})
            ' Returns slot 0 of the reply.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub listInvByCusFkeyVNPAsync(ByVal key As String, ByVal fromDate As String, ByVal toDate As String, ByVal userName As String, ByVal userPass As String)
            ' Short form; Nothing is the userState.
            Me.listInvByCusFkeyVNPAsync(key, fromDate, toDate, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts listInvByCusFkeyVNP without blocking.
        ''' </summary>
        Public Overloads Sub listInvByCusFkeyVNPAsync(ByVal key As String, ByVal fromDate As String, ByVal toDate As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.listInvByCusFkeyVNPOperationCompleted Is Nothing) Then
                Me.listInvByCusFkeyVNPOperationCompleted = AddressOf Me.OnlistInvByCusFkeyVNPOperationCompleted
            End If
            ' Name string and order must track listInvByCusFkeyVNP exactly.
            Me.InvokeAsync("listInvByCusFkeyVNP", New Object() {key, fromDate, toDate, userName, userPass}, Me.listInvByCusFkeyVNPOperationCompleted, userState)
        End Sub
        
        Private Sub OnlistInvByCusFkeyVNPOperationCompleted(ByVal arg As Object)
            ' Returns quietly without a handler.
            If (Not (Me.listInvByCusFkeyVNPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises listInvByCusFkeyVNPCompleted.
                RaiseEvent listInvByCusFkeyVNPCompleted(Me, New listInvByCusFkeyVNPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation name begins with a lower-case getcatalog, unlike getCatalogView. The name
        ''' is case-sensitive on the wire, so both spellings must stay as they are.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getcatalogViewFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getcatalogViewFkey(ByVal fkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' Three values: fkey, userName, userPass. The name string keeps the lower-case catalog
            ' spelling of this operation.
            Dim results() As Object = Me.Invoke("getcatalogViewFkey", New Object() {fkey, userName, userPass})
            ' Returns the reply String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getcatalogViewFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String)
            ' Forwards with Nothing as userState.
            Me.getcatalogViewFkeyAsync(fkey, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Calls getcatalogViewFkey, not getCatalogView; the two differ only in case and key type.
        ''' </summary>
        Public Overloads Sub getcatalogViewFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.getcatalogViewFkeyOperationCompleted Is Nothing) Then
                Me.getcatalogViewFkeyOperationCompleted = AddressOf Me.OngetcatalogViewFkeyOperationCompleted
            End If
            ' Changing the case of this name string would send a request for a different
            ' operation, or one the service does not know.
            Me.InvokeAsync("getcatalogViewFkey", New Object() {fkey, userName, userPass}, Me.getcatalogViewFkeyOperationCompleted, userState)
        End Sub
        
        Private Sub OngetcatalogViewFkeyOperationCompleted(ByVal arg As Object)
            ' Skips work when no handler is attached.
            If (Not (Me.getcatalogViewFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises getcatalogViewFkeyCompleted.
                RaiseEvent getcatalogViewFkeyCompleted(Me, New getcatalogViewFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Keyed by fkey instead of a token. From here on most operations use an fkey element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/downloadInvPDFFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function downloadInvPDFFkey(ByVal fkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' fkey, userName, userPass become the children of the downloadInvPDFFkey request.
            Dim results() As Object = Me.Invoke("downloadInvPDFFkey", New Object() {fkey, userName, userPass})
            ' Returns the PDF reply as a String, unconverted.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub downloadInvPDFFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String)
            ' Short form; Nothing as userState.
            Me.downloadInvPDFFkeyAsync(fkey, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking form of downloadInvPDFFkey.
        ''' </summary>
        Public Overloads Sub downloadInvPDFFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.downloadInvPDFFkeyOperationCompleted Is Nothing) Then
                Me.downloadInvPDFFkeyOperationCompleted = AddressOf Me.OndownloadInvPDFFkeyOperationCompleted
            End If
            ' Same name and order as the blocking method.
            Me.InvokeAsync("downloadInvPDFFkey", New Object() {fkey, userName, userPass}, Me.downloadInvPDFFkeyOperationCompleted, userState)
        End Sub
        
        Private Sub OndownloadInvPDFFkeyOperationCompleted(ByVal arg As Object)
            ' Returns early when no handler listens.
            If (Not (Me.downloadInvPDFFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises downloadInvPDFFkeyCompleted.
                RaiseEvent downloadInvPDFFkeyCompleted(Me, New downloadInvPDFFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as downloadInvPDFFkey, under the NoPay operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/downloadInvPDFFkeyNoPay", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function downloadInvPDFFkeyNoPay(ByVal fkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' Same three values as downloadInvPDFFkey, under the NoPay name.
            Dim results() As Object = Me.Invoke("downloadInvPDFFkeyNoPay", New Object() {fkey, userName, userPass})
            ' Returns slot 0 of the reply.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub downloadInvPDFFkeyNoPayAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String)
            ' Forwards with Nothing as userState.
            Me.downloadInvPDFFkeyNoPayAsync(fkey, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState ties the call to CancelAsync and to the event.
        ''' </summary>
        Public Overloads Sub downloadInvPDFFkeyNoPayAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.downloadInvPDFFkeyNoPayOperationCompleted Is Nothing) Then
                Me.downloadInvPDFFkeyNoPayOperationCompleted = AddressOf Me.OndownloadInvPDFFkeyNoPayOperationCompleted
            End If
            ' Name string must match downloadInvPDFFkeyNoPay exactly.
            Me.InvokeAsync("downloadInvPDFFkeyNoPay", New Object() {fkey, userName, userPass}, Me.downloadInvPDFFkeyNoPayOperationCompleted, userState)
        End Sub
        
        Private Sub OndownloadInvPDFFkeyNoPayOperationCompleted(ByVal arg As Object)
            ' Nothing to do without a handler.
            If (Not (Me.downloadInvPDFFkeyNoPayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises downloadInvPDFFkeyNoPayCompleted.
                RaiseEvent downloadInvPDFFkeyNoPayCompleted(Me, New downloadInvPDFFkeyNoPayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as downloadInvPDFFkey, under its own operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/downloadNewInvPDFFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function downloadNewInvPDFFkey(ByVal fkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' fkey, userName, userPass, sent under the downloadNewInvPDFFkey name.
            Dim results() As Object = Me.Invoke("downloadNewInvPDFFkey", New Object() {fkey, userName, userPass})
            ' Returns the reply String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub downloadNewInvPDFFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String)
            ' Short form; Nothing as userState.
            Me.downloadNewInvPDFFkeyAsync(fkey, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts downloadNewInvPDFFkey without waiting.
        ''' </summary>
        Public Overloads Sub downloadNewInvPDFFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.downloadNewInvPDFFkeyOperationCompleted Is Nothing) Then
                Me.downloadNewInvPDFFkeyOperationCompleted = AddressOf Me.OndownloadNewInvPDFFkeyOperationCompleted
            End If
            ' Keep the array in the blocking method's order.
            Me.InvokeAsync("downloadNewInvPDFFkey", New Object() {fkey, userName, userPass}, Me.downloadNewInvPDFFkeyOperationCompleted, userState)
        End Sub
        
        Private Sub OndownloadNewInvPDFFkeyOperationCompleted(ByVal arg As Object)
            ' Skips the event when no handler is attached.
            If (Not (Me.downloadNewInvPDFFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises downloadNewInvPDFFkeyCompleted.
                RaiseEvent downloadNewInvPDFFkeyCompleted(Me, New downloadNewInvPDFFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as getInvViewFkey. The operation name alone selects the staff variant.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getInvViewFkeyByStaff", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getInvViewFkeyByStaff(ByVal fkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' Three values: fkey, userName, userPass.
            Dim results() As Object = Me.Invoke("getInvViewFkeyByStaff", New Object() {fkey, userName, userPass})
            ' Returns slot 0 as a String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getInvViewFkeyByStaffAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String)
            ' Forwards with Nothing as userState.
            Me.getInvViewFkeyByStaffAsync(fkey, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Distinct userState values let several staff lookups overlap.
        ''' </summary>
        Public Overloads Sub getInvViewFkeyByStaffAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.getInvViewFkeyByStaffOperationCompleted Is Nothing) Then
                Me.getInvViewFkeyByStaffOperationCompleted = AddressOf Me.OngetInvViewFkeyByStaffOperationCompleted
            End If
            ' Same name and order as getInvViewFkeyByStaff.
            Me.InvokeAsync("getInvViewFkeyByStaff", New Object() {fkey, userName, userPass}, Me.getInvViewFkeyByStaffOperationCompleted, userState)
        End Sub
        
        Private Sub OngetInvViewFkeyByStaffOperationCompleted(ByVal arg As Object)
            ' Returns quietly with no handler.
            If (Not (Me.getInvViewFkeyByStaffCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises getInvViewFkeyByStaffCompleted.
                RaiseEvent getInvViewFkeyByStaffCompleted(Me, New getInvViewFkeyByStaffCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' View of one invoice keyed by fkey.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getInvViewFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getInvViewFkey(ByVal fkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' fkey, userName, userPass become the children of the getInvViewFkey request.
            Dim results() As Object = Me.Invoke("getInvViewFkey", New Object() {fkey, userName, userPass})
            ' Returns the view as one String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getInvViewFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String)
            ' Short form; Nothing is the userState.
            Me.getInvViewFkeyAsync(fkey, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking getInvViewFkey; the view arrives through getInvViewFkeyCompleted.
        ''' </summary>
        Public Overloads Sub getInvViewFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.getInvViewFkeyOperationCompleted Is Nothing) Then
                Me.getInvViewFkeyOperationCompleted = AddressOf Me.OngetInvViewFkeyOperationCompleted
            End If
            ' Reuses the cached delegate and the blocking method's metadata.
            Me.InvokeAsync("getInvViewFkey", New Object() {fkey, userName, userPass}, Me.getInvViewFkeyOperationCompleted, userState)
        End Sub
        
        Private Sub OngetInvViewFkeyOperationCompleted(ByVal arg As Object)
            ' No handler, no event.
            If (Not (Me.getInvViewFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises getInvViewFkeyCompleted with the four outcome values.
                RaiseEvent getInvViewFkeyCompleted(Me, New getInvViewFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as getInvViewFkey, under the NoPay operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getInvViewFkeyNoPay", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getInvViewFkeyNoPay(ByVal fkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' Same three values as getInvViewFkey, under the NoPay name.
            Dim results() As Object = Me.Invoke("getInvViewFkeyNoPay", New Object() {fkey, userName, userPass})
            ' Returns slot 0 of the reply.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getInvViewFkeyNoPayAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String)
            ' Forwards with Nothing as userState.
            Me.getInvViewFkeyNoPayAsync(fkey, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies this call.
        ''' </summary>
        Public Overloads Sub getInvViewFkeyNoPayAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.getInvViewFkeyNoPayOperationCompleted Is Nothing) Then
                Me.getInvViewFkeyNoPayOperationCompleted = AddressOf Me.OngetInvViewFkeyNoPayOperationCompleted
            End If
            ' Name string must match getInvViewFkeyNoPay exactly.
            Me.InvokeAsync("getInvViewFkeyNoPay", New Object() {fkey, userName, userPass}, Me.getInvViewFkeyNoPayOperationCompleted, userState)
        End Sub
        
        Private Sub OngetInvViewFkeyNoPayOperationCompleted(ByVal arg As Object)
            ' Returns early without a handler.
            If (Not (Me.getInvViewFkeyNoPayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises getInvViewFkeyNoPayCompleted.
                RaiseEvent getInvViewFkeyNoPayCompleted(Me, New getInvViewFkeyNoPayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as getInvViewFkey, under its own operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getNewInvViewFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getNewInvViewFkey(ByVal fkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' fkey, userName, userPass, sent under the getNewInvViewFkey name.
            Dim results() As Object = Me.Invoke("getNewInvViewFkey", New Object() {fkey, userName, userPass})
            ' Returns the reply String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getNewInvViewFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String)
            ' Short form; Nothing as userState.
            Me.getNewInvViewFkeyAsync(fkey, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts getNewInvViewFkey without blocking.
        ''' </summary>
        Public Overloads Sub getNewInvViewFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.getNewInvViewFkeyOperationCompleted Is Nothing) Then
                Me.getNewInvViewFkeyOperationCompleted = AddressOf Me.OngetNewInvViewFkeyOperationCompleted
            End If
            ' Same name and order as the blocking method.
            Me.InvokeAsync("getNewInvViewFkey", New Object() {fkey, userName, userPass}, Me.getNewInvViewFkeyOperationCompleted, userState)
        End Sub
        
        Private Sub OngetNewInvViewFkeyOperationCompleted(ByVal arg As Object)
            ' Skips work without a handler.
            If (Not (Me.getNewInvViewFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises getNewInvViewFkeyCompleted.
                RaiseEvent getNewInvViewFkeyCompleted(Me, New getNewInvViewFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fkey counterpart of convertForStore.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/convertForStoreFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function convertForStoreFkey(ByVal fkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' fkey, userName, userPass, in that order.
            Dim results() As Object = Me.Invoke("convertForStoreFkey", New Object() {fkey, userName, userPass})
            ' Returns the converted result as a String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub convertForStoreFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String)
            ' Forwards with Nothing as userState.
            Me.convertForStoreFkeyAsync(fkey, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState ties the call to CancelAsync.
        ''' </summary>
        Public Overloads Sub convertForStoreFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.convertForStoreFkeyOperationCompleted Is Nothing) Then
                Me.convertForStoreFkeyOperationCompleted = AddressOf Me.OnconvertForStoreFkeyOperationCompleted
            End If
            ' Same name and order as convertForStoreFkey.
            Me.InvokeAsync("convertForStoreFkey", New Object() {fkey, userName, userPass}, Me.convertForStoreFkeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnconvertForStoreFkeyOperationCompleted(ByVal arg As Object)
            ' Nothing happens without a handler.
            If (Not (Me.convertForStoreFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises convertForStoreFkeyCompleted.
                RaiseEvent convertForStoreFkeyCompleted(Me, New convertForStoreFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fkey counterpart of convertForVerify.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/convertForVerifyFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function convertForVerifyFkey(ByVal fkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' fkey, userName, userPass, under the convertForVerifyFkey name.
            Dim results() As Object = Me.Invoke("convertForVerifyFkey", New Object() {fkey, userName, userPass})
            ' Returns slot 0 of the reply.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub convertForVerifyFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String)
            ' Short form; Nothing as userState.
            Me.convertForVerifyFkeyAsync(fkey, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts convertForVerifyFkey without waiting.
        ''' </summary>
        Public Overloads Sub convertForVerifyFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.convertForVerifyFkeyOperationCompleted Is Nothing) Then
                Me.convertForVerifyFkeyOperationCompleted = AddressOf Me.OnconvertForVerifyFkeyOperationCompleted
            End If
            ' Name string must match the blocking method exactly.
            Me.InvokeAsync("convertForVerifyFkey", New Object() {fkey, userName, userPass}, Me.convertForVerifyFkeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnconvertForVerifyFkeyOperationCompleted(ByVal arg As Object)
            ' Returns early without a handler.
            If (Not (Me.convertForVerifyFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises convertForVerifyFkeyCompleted.
                RaiseEvent convertForVerifyFkeyCompleted(Me, New convertForVerifyFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fkey counterpart of downloadInv. It returns a single String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/downloadInvFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function downloadInvFkey(ByVal fkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' fkey, userName, userPass as the children of the downloadInvFkey request.
            Dim results() As Object = Me.Invoke("downloadInvFkey", New Object() {fkey, userName, userPass})
            ' Returns the download as one String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub downloadInvFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String)
            ' Forwards with Nothing as userState.
            Me.downloadInvFkeyAsync(fkey, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking form of downloadInvFkey.
        ''' </summary>
        Public Overloads Sub downloadInvFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.downloadInvFkeyOperationCompleted Is Nothing) Then
                Me.downloadInvFkeyOperationCompleted = AddressOf Me.OndownloadInvFkeyOperationCompleted
            End If
            ' Same name and order as the blocking method.
            Me.InvokeAsync("downloadInvFkey", New Object() {fkey, userName, userPass}, Me.downloadInvFkeyOperationCompleted, userState)
        End Sub
        
        Private Sub OndownloadInvFkeyOperationCompleted(ByVal arg As Object)
            ' No handler, no event.
            If (Not (Me.downloadInvFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises downloadInvFkeyCompleted.
                RaiseEvent downloadInvFkeyCompleted(Me, New downloadInvFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as downloadInvFkey, under the NoPay operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/downloadInvFkeyNoPay", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function downloadInvFkeyNoPay(ByVal fkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' Same three values, sent under the downloadInvFkeyNoPay name.
            Dim results() As Object = Me.Invoke("downloadInvFkeyNoPay", New Object() {fkey, userName, userPass})
            ' Returns slot 0 of the reply.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub downloadInvFkeyNoPayAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String)
            ' Short form; Nothing as userState.
            Me.downloadInvFkeyNoPayAsync(fkey, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies the call.
        ''' </summary>
        Public Overloads Sub downloadInvFkeyNoPayAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.downloadInvFkeyNoPayOperationCompleted Is Nothing) Then
                Me.downloadInvFkeyNoPayOperationCompleted = AddressOf Me.OndownloadInvFkeyNoPayOperationCompleted
            End If
            ' Name string must stay downloadInvFkeyNoPay.
            Me.InvokeAsync("downloadInvFkeyNoPay", New Object() {fkey, userName, userPass}, Me.downloadInvFkeyNoPayOperationCompleted, userState)
        End Sub
        
        Private Sub OndownloadInvFkeyNoPayOperationCompleted(ByVal arg As Object)
            ' Skips work without a handler.
            If (Not (Me.downloadInvFkeyNoPayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises downloadInvFkeyNoPayCompleted.
                RaiseEvent downloadInvFkeyNoPayCompleted(Me, New downloadInvFkeyNoPayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as downloadInvFkey, under the ErrorFkey operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/downloadInvErrorFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function downloadInvErrorFkey(ByVal fkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' fkey, userName, userPass, sent under the downloadInvErrorFkey name.
            Dim results() As Object = Me.Invoke("downloadInvErrorFkey", New Object() {fkey, userName, userPass})
            ' Returns the reply String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub downloadInvErrorFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String)
            ' Forwards with Nothing as userState.
            Me.downloadInvErrorFkeyAsync(fkey, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts downloadInvErrorFkey without blocking.
        ''' </summary>
        Public Overloads Sub downloadInvErrorFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.downloadInvErrorFkeyOperationCompleted Is Nothing) Then
                Me.downloadInvErrorFkeyOperationCompleted = AddressOf Me.OndownloadInvErrorFkeyOperationCompleted
            End If
            ' Same name and order as the blocking method.
            Me.InvokeAsync("downloadInvErrorFkey", New Object() {fkey, userName, userPass}, Me.downloadInvErrorFkeyOperationCompleted, userState)
        End Sub
        
        Private Sub OndownloadInvErrorFkeyOperationCompleted(ByVal arg As Object)
            ' Returns early without a handler.
            If (Not (Me.downloadInvErrorFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises downloadInvErrorFkeyCompleted.
                RaiseEvent downloadInvErrorFkeyCompleted(Me, New downloadInvErrorFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike its neighbours, this operation takes a token element rather than an fkey.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/downloadInvErrorPDF", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function downloadInvErrorPDF(ByVal token As String, ByVal userName As String, ByVal userPass As String) As String
            ' token, userName, userPass. The first element is named token because the parameter
            ' is.
            Dim results() As Object = Me.Invoke("downloadInvErrorPDF", New Object() {token, userName, userPass})
            ' Returns slot 0 of the reply.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub downloadInvErrorPDFAsync(ByVal token As String, ByVal userName As String, ByVal userPass As String)
            ' Short form; Nothing as userState.
            Me.downloadInvErrorPDFAsync(token, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Keeps the token parameter name of the blocking downloadInvErrorPDF.
        ''' </summary>
        Public Overloads Sub downloadInvErrorPDFAsync(ByVal token As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.downloadInvErrorPDFOperationCompleted Is Nothing) Then
                Me.downloadInvErrorPDFOperationCompleted = AddressOf Me.OndownloadInvErrorPDFOperationCompleted
            End If
            ' Array order must match the blocking method.
            Me.InvokeAsync("downloadInvErrorPDF", New Object() {token, userName, userPass}, Me.downloadInvErrorPDFOperationCompleted, userState)
        End Sub
        
        Private Sub OndownloadInvErrorPDFOperationCompleted(ByVal arg As Object)
            ' No handler, no event.
            If (Not (Me.downloadInvErrorPDFCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises downloadInvErrorPDFCompleted.
                RaiseEvent downloadInvErrorPDFCompleted(Me, New downloadInvErrorPDFCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a token element, like downloadInvPDF.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/downloadInvPDFNoPayError", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function downloadInvPDFNoPayError(ByVal token As String, ByVal userName As String, ByVal userPass As String) As String
            ' token, userName, userPass, under the downloadInvPDFNoPayError name.
            Dim results() As Object = Me.Invoke("downloadInvPDFNoPayError", New Object() {token, userName, userPass})
            ' Returns the reply String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub downloadInvPDFNoPayErrorAsync(ByVal token As String, ByVal userName As String, ByVal userPass As String)
            ' Forwards with Nothing as userState.
            Me.downloadInvPDFNoPayErrorAsync(token, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies the call.
        ''' </summary>
        Public Overloads Sub downloadInvPDFNoPayErrorAsync(ByVal token As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.downloadInvPDFNoPayErrorOperationCompleted Is Nothing) Then
                Me.downloadInvPDFNoPayErrorOperationCompleted = AddressOf Me.OndownloadInvPDFNoPayErrorOperationCompleted
            End If
            ' Same name and order as the blocking method.
            Me.InvokeAsync("downloadInvPDFNoPayError", New Object() {token, userName, userPass}, Me.downloadInvPDFNoPayErrorOperationCompleted, userState)
        End Sub
        
        Private Sub OndownloadInvPDFNoPayErrorOperationCompleted(ByVal arg As Object)
            ' Skips work without a handler.
            If (Not (Me.downloadInvPDFNoPayErrorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises downloadInvPDFNoPayErrorCompleted.
                RaiseEvent downloadInvPDFNoPayErrorCompleted(Me, New downloadInvPDFNoPayErrorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Keyed by fkey, matching downloadInvPDFFkey.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/downloadInvPDFFkeyError", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function downloadInvPDFFkeyError(ByVal fkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' fkey, userName, userPass, under the downloadInvPDFFkeyError name.
            Dim results() As Object = Me.Invoke("downloadInvPDFFkeyError", New Object() {fkey, userName, userPass})
            ' Returns slot 0 of the reply.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub downloadInvPDFFkeyErrorAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String)
            ' Short form; Nothing as userState.
            Me.downloadInvPDFFkeyErrorAsync(fkey, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts downloadInvPDFFkeyError without waiting.
        ''' </summary>
        Public Overloads Sub downloadInvPDFFkeyErrorAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.downloadInvPDFFkeyErrorOperationCompleted Is Nothing) Then
                Me.downloadInvPDFFkeyErrorOperationCompleted = AddressOf Me.OndownloadInvPDFFkeyErrorOperationCompleted
            End If
            ' Name string must match the blocking method exactly.
            Me.InvokeAsync("downloadInvPDFFkeyError", New Object() {fkey, userName, userPass}, Me.downloadInvPDFFkeyErrorOperationCompleted, userState)
        End Sub
        
        Private Sub OndownloadInvPDFFkeyErrorOperationCompleted(ByVal arg As Object)
            ' Returns early without a handler.
            If (Not (Me.downloadInvPDFFkeyErrorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises downloadInvPDFFkeyErrorCompleted.
                RaiseEvent downloadInvPDFFkeyErrorCompleted(Me, New downloadInvPDFFkeyErrorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Keyed by fkey. Only the operation name separates it from downloadInvPDFFkeyError.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/downloadInvPDFFkeyNoPayError", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function downloadInvPDFFkeyNoPayError(ByVal fkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' fkey, userName, userPass, under the downloadInvPDFFkeyNoPayError name.
            Dim results() As Object = Me.Invoke("downloadInvPDFFkeyNoPayError", New Object() {fkey, userName, userPass})
            ' Returns the reply String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub downloadInvPDFFkeyNoPayErrorAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String)
            ' Forwards with Nothing as userState.
            Me.downloadInvPDFFkeyNoPayErrorAsync(fkey, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies the call.
        ''' </summary>
        Public Overloads Sub downloadInvPDFFkeyNoPayErrorAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.downloadInvPDFFkeyNoPayErrorOperationCompleted Is Nothing) Then
                Me.downloadInvPDFFkeyNoPayErrorOperationCompleted = AddressOf Me.OndownloadInvPDFFkeyNoPayErrorOperationCompleted
            End If
            ' Same name and order as the blocking method.
            Me.InvokeAsync("downloadInvPDFFkeyNoPayError", New Object() {fkey, userName, userPass}, Me.downloadInvPDFFkeyNoPayErrorOperationCompleted, userState)
        End Sub
        
        Private Sub OndownloadInvPDFFkeyNoPayErrorOperationCompleted(ByVal arg As Object)
            ' No handler, no event.
            If (Not (Me.downloadInvPDFFkeyNoPayErrorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises downloadInvPDFFkeyNoPayErrorCompleted.
                RaiseEvent downloadInvPDFFkeyNoPayErrorCompleted(Me, New downloadInvPDFFkeyNoPayErrorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation name starts with a capital G, unlike getInvViewFkey. The service matches
        ''' names exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInvErrorViewFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInvErrorViewFkey(ByVal fkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' fkey, userName, userPass. The name string starts with a capital G.
            Dim results() As Object = Me.Invoke("GetInvErrorViewFkey", New Object() {fkey, userName, userPass})
            ' Returns slot 0 of the reply.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetInvErrorViewFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String)
            ' Short form; Nothing as userState.
            Me.GetInvErrorViewFkeyAsync(fkey, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking GetInvErrorViewFkey.
        ''' </summary>
        Public Overloads Sub GetInvErrorViewFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.GetInvErrorViewFkeyOperationCompleted Is Nothing) Then
                Me.GetInvErrorViewFkeyOperationCompleted = AddressOf Me.OnGetInvErrorViewFkeyOperationCompleted
            End If
            ' The capital G must survive here too, since this string selects the metadata.
            Me.InvokeAsync("GetInvErrorViewFkey", New Object() {fkey, userName, userPass}, Me.GetInvErrorViewFkeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInvErrorViewFkeyOperationCompleted(ByVal arg As Object)
            ' Returns early without a handler.
            If (Not (Me.GetInvErrorViewFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetInvErrorViewFkeyCompleted.
                RaiseEvent GetInvErrorViewFkeyCompleted(Me, New GetInvErrorViewFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' cusCode comes before invToken. Swapping the two String arguments still compiles, but
        ''' sends each value under the other element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getDigest", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getDigest(ByVal cusCode As String, ByVal invToken As String, ByVal userName As String, ByVal userPass As String) As String
            ' Four values: cusCode, invToken, userName, userPass. Slot 0 is cusCode and slot 1
            ' invToken.
            Dim results() As Object = Me.Invoke("getDigest", New Object() {cusCode, invToken, userName, userPass})
            ' Returns the digest reply as a String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getDigestAsync(ByVal cusCode As String, ByVal invToken As String, ByVal userName As String, ByVal userPass As String)
            ' Forwards the four values with Nothing as userState.
            Me.getDigestAsync(cusCode, invToken, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' The five-argument form; userState identifies the call.
        ''' </summary>
        Public Overloads Sub getDigestAsync(ByVal cusCode As String, ByVal invToken As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.getDigestOperationCompleted Is Nothing) Then
                Me.getDigestOperationCompleted = AddressOf Me.OngetDigestOperationCompleted
            End If
            ' Keep cusCode before invToken, as in the blocking getDigest.
            Me.InvokeAsync("getDigest", New Object() {cusCode, invToken, userName, userPass}, Me.getDigestOperationCompleted, userState)
        End Sub
        
        Private Sub OngetDigestOperationCompleted(ByVal arg As Object)
            ' Skips work without a handler.
            If (Not (Me.getDigestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises getDigestCompleted.
                RaiseEvent getDigestCompleted(Me, New getDigestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' signValue comes first, then invToken. The operation name is spelled as it stands and
        ''' must match the service exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ConfirmSiganture", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConfirmSiganture(ByVal signValue As String, ByVal invToken As String, ByVal userName As String, ByVal userPass As String) As String
            ' Four values: signValue, invToken, userName, userPass. signValue is sent as given,
            ' with no encoding applied here.
            Dim results() As Object = Me.Invoke("ConfirmSiganture", New Object() {signValue, invToken, userName, userPass})
            ' Returns the service's answer as a String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ConfirmSigantureAsync(ByVal signValue As String, ByVal invToken As String, ByVal userName As String, ByVal userPass As String)
            ' Forwards with Nothing as userState.
            Me.ConfirmSigantureAsync(signValue, invToken, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies the call.
        ''' </summary>
        Public Overloads Sub ConfirmSigantureAsync(ByVal signValue As String, ByVal invToken As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.ConfirmSigantureOperationCompleted Is Nothing) Then
                Me.ConfirmSigantureOperationCompleted = AddressOf Me.OnConfirmSigantureOperationCompleted
            End If
            ' The name string keeps the spelling of the blocking method; correcting it here alone
            ' would break the metadata lookup.
            Me.InvokeAsync("ConfirmSiganture", New Object() {signValue, invToken, userName, userPass}, Me.ConfirmSigantureOperationCompleted, userState)
        End Sub
        
        Private Sub OnConfirmSigantureOperationCompleted(ByVal arg As Object)
            ' Returns early without a handler.
            If (Not (Me.ConfirmSigantureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises ConfirmSigantureCompleted.
                RaiseEvent ConfirmSigantureCompleted(Me, New ConfirmSigantureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Lookup by cusCode. It returns the reply as one String for the caller to parse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getCus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getCus(ByVal cusCode As String, ByVal userName As String, ByVal userPass As String) As String
            ' Three values: cusCode, userName, userPass.
            Dim results() As Object = Me.Invoke("getCus", New Object() {cusCode, userName, userPass})
            ' Returns slot 0 of the reply.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getCusAsync(ByVal cusCode As String, ByVal userName As String, ByVal userPass As String)
            ' Short form; Nothing as userState.
            Me.getCusAsync(cusCode, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts getCus without blocking.
        ''' </summary>
        Public Overloads Sub getCusAsync(ByVal cusCode As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.getCusOperationCompleted Is Nothing) Then
                Me.getCusOperationCompleted = AddressOf Me.OngetCusOperationCompleted
            End If
            ' Same name and order as the blocking method.
            Me.InvokeAsync("getCus", New Object() {cusCode, userName, userPass}, Me.getCusOperationCompleted, userState)
        End Sub
        
        Private Sub OngetCusOperationCompleted(ByVal arg As Object)
            ' No handler, no event.
            If (Not (Me.getCusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises getCusCompleted.
                RaiseEvent getCusCompleted(Me, New getCusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Lookup by accountName, followed by the usual credential pair.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getStaff", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getStaff(ByVal accountName As String, ByVal userName As String, ByVal userPass As String) As String
            ' Three values: accountName, userName, userPass.
            Dim results() As Object = Me.Invoke("getStaff", New Object() {accountName, userName, userPass})
            ' Returns the reply String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getStaffAsync(ByVal accountName As String, ByVal userName As String, ByVal userPass As String)
            ' Forwards with Nothing as userState.
            Me.getStaffAsync(accountName, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies the call.
        ''' </summary>
        Public Overloads Sub getStaffAsync(ByVal accountName As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.getStaffOperationCompleted Is Nothing) Then
                Me.getStaffOperationCompleted = AddressOf Me.OngetStaffOperationCompleted
            End If
            ' Same name and order as getStaff.
            Me.InvokeAsync("getStaff", New Object() {accountName, userName, userPass}, Me.getStaffOperationCompleted, userState)
        End Sub
        
        Private Sub OngetStaffOperationCompleted(ByVal arg As Object)
            ' Skips work without a handler.
            If (Not (Me.getStaffCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises getStaffCompleted.
                RaiseEvent getStaffCompleted(Me, New getStaffCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The range bounds, pattern and serial are all strings, so no numeric check or ordering of
        ''' invFromNo against invToNo happens on this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/listInvFromNoToNo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function listInvFromNoToNo(ByVal invFromNo As String, ByVal invToNo As String, ByVal invPattern As String, ByVal invSerial As String, ByVal userName As String, ByVal userPass As String) As String
            ' Six values: invFromNo, invToNo, invPattern, invSerial, userName, userPass. Swapping
            ' the two bounds still compiles and sends them reversed.
            Dim results() As Object = Me.Invoke("listInvFromNoToNo", New Object() {invFromNo, invToNo, invPattern, invSerial, userName, userPass})
            ' Returns the listing as one String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub listInvFromNoToNoAsync(ByVal invFromNo As String, ByVal invToNo As String, ByVal invPattern As String, ByVal invSerial As String, ByVal userName As String, ByVal userPass As String)
            ' Forwards all six values with Nothing as userState.
            Me.listInvFromNoToNoAsync(invFromNo, invToNo, invPattern, invSerial, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' The seven-argument form; userState identifies the call.
        ''' </summary>
        Public Overloads Sub listInvFromNoToNoAsync(ByVal invFromNo As String, ByVal invToNo As String, ByVal invPattern As String, ByVal invSerial As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.listInvFromNoToNoOperationCompleted Is Nothing) Then
                Me.listInvFromNoToNoOperationCompleted = AddressOf Me.OnlistInvFromNoToNoOperationCompleted
            End If
            ' Keep the array in the blocking method's order.
            Me.InvokeAsync("listInvFromNoToNo", New Object() {invFromNo, invToNo, invPattern, invSerial, userName, userPass}, Me.listInvFromNoToNoOperationCompleted, userState)
        End Sub
        
        Private Sub OnlistInvFromNoToNoOperationCompleted(ByVal arg As Object)
            ' Returns early without a handler.
            If (Not (Me.listInvFromNoToNoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises listInvFromNoToNoCompleted.
                RaiseEvent listInvFromNoToNoCompleted(Me, New listInvFromNoToNoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' pattern is the last argument, after the credentials. Positional callers must not move it
        ''' ahead of userName.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getInvViewFkeyNoPayPattern", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getInvViewFkeyNoPayPattern(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal pattern As String) As String
            ' Four values: fkey, userName, userPass, pattern. pattern is slot 3.
            Dim results() As Object = Me.Invoke("getInvViewFkeyNoPayPattern", New Object() {fkey, userName, userPass, pattern})
            ' Returns slot 0 of the reply.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getInvViewFkeyNoPayPatternAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal pattern As String)
            ' Forwards with pattern still last and Nothing as userState.
            Me.getInvViewFkeyNoPayPatternAsync(fkey, userName, userPass, pattern, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState follows pattern as the fifth argument.
        ''' </summary>
        Public Overloads Sub getInvViewFkeyNoPayPatternAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal pattern As String, ByVal userState As Object)
            If (Me.getInvViewFkeyNoPayPatternOperationCompleted Is Nothing) Then
                Me.getInvViewFkeyNoPayPatternOperationCompleted = AddressOf Me.OngetInvViewFkeyNoPayPatternOperationCompleted
            End If
            ' pattern stays last in the array, matching the blocking method.
            Me.InvokeAsync("getInvViewFkeyNoPayPattern", New Object() {fkey, userName, userPass, pattern}, Me.getInvViewFkeyNoPayPatternOperationCompleted, userState)
        End Sub
        
        Private Sub OngetInvViewFkeyNoPayPatternOperationCompleted(ByVal arg As Object)
            ' No handler, no event.
            If (Not (Me.getInvViewFkeyNoPayPatternCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises getInvViewFkeyNoPayPatternCompleted.
                RaiseEvent getInvViewFkeyNoPayPatternCompleted(Me, New getInvViewFkeyNoPayPatternCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same argument order as getInvViewFkeyNoPayPattern, with pattern last.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/convertForStoreFkeyPattern", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function convertForStoreFkeyPattern(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal pattern As String) As String
            ' fkey, userName, userPass, pattern, sent under the convertForStoreFkeyPattern name.
            Dim results() As Object = Me.Invoke("convertForStoreFkeyPattern", New Object() {fkey, userName, userPass, pattern})
            ' Returns the converted result as a String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub convertForStoreFkeyPatternAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal pattern As String)
            ' Short form; Nothing as userState.
            Me.convertForStoreFkeyPatternAsync(fkey, userName, userPass, pattern, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts convertForStoreFkeyPattern without blocking.
        ''' </summary>
        Public Overloads Sub convertForStoreFkeyPatternAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal pattern As String, ByVal userState As Object)
            If (Me.convertForStoreFkeyPatternOperationCompleted Is Nothing) Then
                Me.convertForStoreFkeyPatternOperationCompleted = AddressOf Me.OnconvertForStoreFkeyPatternOperationCompleted
            End If
            ' Same name and order as the blocking method.
            Me.InvokeAsync("convertForStoreFkeyPattern", New Object() {fkey, userName, userPass, pattern}, Me.convertForStoreFkeyPatternOperationCompleted, userState)
        End Sub
        
        Private Sub OnconvertForStoreFkeyPatternOperationCompleted(ByVal arg As Object)
            ' Skips work without a handler.
            If (Not (Me.convertForStoreFkeyPatternCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises convertForStoreFkeyPatternCompleted.
                RaiseEvent convertForStoreFkeyPatternCompleted(Me, New convertForStoreFkeyPatternCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same argument order as getInvViewFkeyNoPayPattern, with pattern last.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/convertForVerifyFkeyPattern", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function convertForVerifyFkeyPattern(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal pattern As String) As String
            ' fkey, userName, userPass, pattern, sent under the convertForVerifyFkeyPattern name.
            Dim results() As Object = Me.Invoke("convertForVerifyFkeyPattern", New Object() {fkey, userName, userPass, pattern})
            ' Returns slot 0 of the reply.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub convertForVerifyFkeyPatternAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal pattern As String)
            ' Forwards with Nothing as userState.
            Me.convertForVerifyFkeyPatternAsync(fkey, userName, userPass, pattern, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies the call.
        ''' </summary>
        Public Overloads Sub convertForVerifyFkeyPatternAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal pattern As String, ByVal userState As Object)
            If (Me.convertForVerifyFkeyPatternOperationCompleted Is Nothing) Then
                Me.convertForVerifyFkeyPatternOperationCompleted = AddressOf Me.OnconvertForVerifyFkeyPatternOperationCompleted
            End If
            ' Name string must match the blocking method exactly.
            Me.InvokeAsync("convertForVerifyFkeyPattern", New Object() {fkey, userName, userPass, pattern}, Me.convertForVerifyFkeyPatternOperationCompleted, userState)
        End Sub
        
        Private Sub OnconvertForVerifyFkeyPatternOperationCompleted(ByVal arg As Object)
            ' Returns early without a handler.
            If (Not (Me.convertForVerifyFkeyPatternCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises convertForVerifyFkeyPatternCompleted.
                RaiseEvent convertForVerifyFkeyPatternCompleted(Me, New convertForVerifyFkeyPatternCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two credential pairs are sent. Account and ACpass come first; then userName and pass,
        ''' where the second element is named pass, not userPass; then comid. All five are adjacent
        ''' strings, so argument order alone decides which value lands in which element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/loginportal", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function loginportal(ByVal Account As String, ByVal ACpass As String, ByVal userName As String, ByVal pass As String, ByVal comid As String) As String
            ' Five values in slot order: Account, ACpass, userName, pass, comid.
            Dim results() As Object = Me.Invoke("loginportal", New Object() {Account, ACpass, userName, pass, comid})
            ' Returns the login reply as a String; this class keeps nothing from it for later
            ' calls.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub loginportalAsync(ByVal Account As String, ByVal ACpass As String, ByVal userName As String, ByVal pass As String, ByVal comid As String)
            ' Forwards the five values with Nothing as userState.
            Me.loginportalAsync(Account, ACpass, userName, pass, comid, Nothing)
        End Sub
        
        ''' <summary>
        ''' The six-argument form; userState identifies the call.
        ''' </summary>
        Public Overloads Sub loginportalAsync(ByVal Account As String, ByVal ACpass As String, ByVal userName As String, ByVal pass As String, ByVal comid As String, ByVal userState As Object)
            If (Me.loginportalOperationCompleted Is Nothing) Then
                Me.loginportalOperationCompleted = AddressOf Me.OnloginportalOperationCompleted
            End If
            ' Keep both credential pairs in the blocking method's order.
            Me.InvokeAsync("loginportal", New Object() {Account, ACpass, userName, pass, comid}, Me.loginportalOperationCompleted, userState)
        End Sub
        
        Private Sub OnloginportalOperationCompleted(ByVal arg As Object)
            ' No handler, no event.
            If (Not (Me.loginportalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises loginportalCompleted.
                RaiseEvent loginportalCompleted(Me, New loginportalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends Account, then userName and pass, then comid. No old or new password is passed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/forgetpass", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function forgetpass(ByVal Account As String, ByVal userName As String, ByVal pass As String, ByVal comid As String) As String
            ' Four values: Account, userName, pass, comid.
            Dim results() As Object = Me.Invoke("forgetpass", New Object() {Account, userName, pass, comid})
            ' Returns the reply String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub forgetpassAsync(ByVal Account As String, ByVal userName As String, ByVal pass As String, ByVal comid As String)
            ' Short form; Nothing as userState.
            Me.forgetpassAsync(Account, userName, pass, comid, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts forgetpass without blocking.
        ''' </summary>
        Public Overloads Sub forgetpassAsync(ByVal Account As String, ByVal userName As String, ByVal pass As String, ByVal comid As String, ByVal userState As Object)
            If (Me.forgetpassOperationCompleted Is Nothing) Then
                Me.forgetpassOperationCompleted = AddressOf Me.OnforgetpassOperationCompleted
            End If
            ' Same name and order as the blocking method.
            Me.InvokeAsync("forgetpass", New Object() {Account, userName, pass, comid}, Me.forgetpassOperationCompleted, userState)
        End Sub
        
        Private Sub OnforgetpassOperationCompleted(ByVal arg As Object)
            ' Skips work without a handler.
            If (Not (Me.forgetpassCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises forgetpassCompleted.
                RaiseEvent forgetpassCompleted(Me, New forgetpassCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' oldpassword and newpassword sit next to each other as strings. Swapping them compiles,
        ''' but sends the values under each other's names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/changepassword", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function changepassword(ByVal Account As String, ByVal oldpassword As String, ByVal newpassword As String, ByVal userName As String, ByVal pass As String, ByVal comid As String) As String
            ' Six values: Account, oldpassword, newpassword, userName, pass, comid.
            Dim results() As Object = Me.Invoke("changepassword", New Object() {Account, oldpassword, newpassword, userName, pass, comid})
            ' Returns the service's reply as a String; the outcome must be read from it.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub changepasswordAsync(ByVal Account As String, ByVal oldpassword As String, ByVal newpassword As String, ByVal userName As String, ByVal pass As String, ByVal comid As String)
            ' Forwards the six values with Nothing as userState.
            Me.changepasswordAsync(Account, oldpassword, newpassword, userName, pass, comid, Nothing)
        End Sub
        
        ''' <summary>
        ''' The seven-argument form; userState identifies the call.
        ''' </summary>
        Public Overloads Sub changepasswordAsync(ByVal Account As String, ByVal oldpassword As String, ByVal newpassword As String, ByVal userName As String, ByVal pass As String, ByVal comid As String, ByVal userState As Object)
            If (Me.changepasswordOperationCompleted Is Nothing) Then
                Me.changepasswordOperationCompleted = AddressOf Me.OnchangepasswordOperationCompleted
            End If
            ' Keep oldpassword before newpassword, as in the blocking method.
            Me.InvokeAsync("changepassword", New Object() {Account, oldpassword, newpassword, userName, pass, comid}, Me.changepasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnchangepasswordOperationCompleted(ByVal arg As Object)
            ' Returns early without a handler.
            If (Not (Me.changepasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises changepasswordCompleted.
                RaiseEvent changepasswordCompleted(Me, New changepasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The credentials come first here, followed by comid and comtaxcode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/listCompany", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function listCompany(ByVal userName As String, ByVal pass As String, ByVal comid As String, ByVal comtaxcode As String) As String
            ' Four values: userName, pass, comid, comtaxcode.
            Dim results() As Object = Me.Invoke("listCompany", New Object() {userName, pass, comid, comtaxcode})
            ' Returns the list as one String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub listCompanyAsync(ByVal userName As String, ByVal pass As String, ByVal comid As String, ByVal comtaxcode As String)
            ' Short form; Nothing as userState.
            Me.listCompanyAsync(userName, pass, comid, comtaxcode, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies the call.
        ''' </summary>
        Public Overloads Sub listCompanyAsync(ByVal userName As String, ByVal pass As String, ByVal comid As String, ByVal comtaxcode As String, ByVal userState As Object)
            If (Me.listCompanyOperationCompleted Is Nothing) Then
                Me.listCompanyOperationCompleted = AddressOf Me.OnlistCompanyOperationCompleted
            End If
            ' Same name and order as listCompany.
            Me.InvokeAsync("listCompany", New Object() {userName, pass, comid, comtaxcode}, Me.listCompanyOperationCompleted, userState)
        End Sub
        
        Private Sub OnlistCompanyOperationCompleted(ByVal arg As Object)
            ' No handler, no event.
            If (Not (Me.listCompanyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises listCompanyCompleted.
                RaiseEvent listCompanyCompleted(Me, New listCompanyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Credentials and comid only. The element names are userName, pass and comid.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/listPatternByCom", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function listPatternByCom(ByVal userName As String, ByVal pass As String, ByVal comid As String) As String
            ' Three values: userName, pass, comid.
            Dim results() As Object = Me.Invoke("listPatternByCom", New Object() {userName, pass, comid})
            ' Returns slot 0 of the reply.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub listPatternByComAsync(ByVal userName As String, ByVal pass As String, ByVal comid As String)
            ' Forwards with Nothing as userState.
            Me.listPatternByComAsync(userName, pass, comid, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts listPatternByCom without blocking.
        ''' </summary>
        Public Overloads Sub listPatternByComAsync(ByVal userName As String, ByVal pass As String, ByVal comid As String, ByVal userState As Object)
            If (Me.listPatternByComOperationCompleted Is Nothing) Then
                Me.listPatternByComOperationCompleted = AddressOf Me.OnlistPatternByComOperationCompleted
            End If
            ' Same name and order as the blocking method.
            Me.InvokeAsync("listPatternByCom", New Object() {userName, pass, comid}, Me.listPatternByComOperationCompleted, userState)
        End Sub
        
        Private Sub OnlistPatternByComOperationCompleted(ByVal arg As Object)
            ' Skips work without a handler.
            If (Not (Me.listPatternByComCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises listPatternByComCompleted.
                RaiseEvent listPatternByComCompleted(Me, New listPatternByComCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fkey-based conversion whose operation name includes Base64Html. The reply is returned as
        ''' the raw String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/convertForVerifyBase64HtmlByFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function convertForVerifyBase64HtmlByFkey(ByVal fkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' fkey, userName, userPass, sent under the convertForVerifyBase64HtmlByFkey name.
            Dim results() As Object = Me.Invoke("convertForVerifyBase64HtmlByFkey", New Object() {fkey, userName, userPass})
            ' The String is returned undecoded; any decoding is the caller's job.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub convertForVerifyBase64HtmlByFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String)
            ' Short form; Nothing as userState.
            Me.convertForVerifyBase64HtmlByFkeyAsync(fkey, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies the call.
        ''' </summary>
        Public Overloads Sub convertForVerifyBase64HtmlByFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.convertForVerifyBase64HtmlByFkeyOperationCompleted Is Nothing) Then
                Me.convertForVerifyBase64HtmlByFkeyOperationCompleted = AddressOf Me.OnconvertForVerifyBase64HtmlByFkeyOperationCompleted
            End If
            ' Name string must match the blocking method exactly.
            Me.InvokeAsync("convertForVerifyBase64HtmlByFkey", New Object() {fkey, userName, userPass}, Me.convertForVerifyBase64HtmlByFkeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnconvertForVerifyBase64HtmlByFkeyOperationCompleted(ByVal arg As Object)
            ' Returns early without a handler.
            If (Not (Me.convertForVerifyBase64HtmlByFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises convertForVerifyBase64HtmlByFkeyCompleted.
                RaiseEvent convertForVerifyBase64HtmlByFkeyCompleted(Me, New convertForVerifyBase64HtmlByFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as convertForVerifyBase64HtmlByFkey, under the Store operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/convertForStoreBase64HtmlByFkey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function convertForStoreBase64HtmlByFkey(ByVal fkey As String, ByVal userName As String, ByVal userPass As String) As String
            ' fkey, userName, userPass, sent under the Store variant's name.
            Dim results() As Object = Me.Invoke("convertForStoreBase64HtmlByFkey", New Object() {fkey, userName, userPass})
            ' Returns the raw reply String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub convertForStoreBase64HtmlByFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String)
            ' Forwards with Nothing as userState.
            Me.convertForStoreBase64HtmlByFkeyAsync(fkey, userName, userPass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts convertForStoreBase64HtmlByFkey without blocking.
        ''' </summary>
        Public Overloads Sub convertForStoreBase64HtmlByFkeyAsync(ByVal fkey As String, ByVal userName As String, ByVal userPass As String, ByVal userState As Object)
            If (Me.convertForStoreBase64HtmlByFkeyOperationCompleted Is Nothing) Then
                Me.convertForStoreBase64HtmlByFkeyOperationCompleted = AddressOf Me.OnconvertForStoreBase64HtmlByFkeyOperationCompleted
            End If
            ' Same name and order as the blocking method.
            Me.InvokeAsync("convertForStoreBase64HtmlByFkey", New Object() {fkey, userName, userPass}, Me.convertForStoreBase64HtmlByFkeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnconvertForStoreBase64HtmlByFkeyOperationCompleted(ByVal arg As Object)
            ' No handler, no event.
            If (Not (Me.convertForStoreBase64HtmlByFkeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises convertForStoreBase64HtmlByFkeyCompleted.
                RaiseEvent convertForStoreBase64HtmlByFkeyCompleted(Me, New convertForStoreBase64HtmlByFkeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The credentials come first and the date range last, the reverse of listInvByCus.
        ''' fromDate and toDate are plain strings, so their format is not checked here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInvViewByDate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInvViewByDate(ByVal userName As String, ByVal userPass As String, ByVal pattern As String, ByVal serial As String, ByVal fromDate As String, ByVal toDate As String) As String
            ' Six values: userName, userPass, pattern, serial, fromDate, toDate. Slot 0 is
            ' userName here.
            Dim results() As Object = Me.Invoke("GetInvViewByDate", New Object() {userName, userPass, pattern, serial, fromDate, toDate})
            ' Returns the view list as one String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetInvViewByDateAsync(ByVal userName As String, ByVal userPass As String, ByVal pattern As String, ByVal serial As String, ByVal fromDate As String, ByVal toDate As String)
            ' Forwards the six values with Nothing as userState.
            Me.GetInvViewByDateAsync(userName, userPass, pattern, serial, fromDate, toDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' The seven-argument form; userState identifies the call.
        ''' </summary>
        Public Overloads Sub GetInvViewByDateAsync(ByVal userName As String, ByVal userPass As String, ByVal pattern As String, ByVal serial As String, ByVal fromDate As String, ByVal toDate As String, ByVal userState As Object)
            If (Me.GetInvViewByDateOperationCompleted Is Nothing) Then
                Me.GetInvViewByDateOperationCompleted = AddressOf Me.OnGetInvViewByDateOperationCompleted
            End If
            ' Keep the credentials first, as in the blocking GetInvViewByDate.
            Me.InvokeAsync("GetInvViewByDate", New Object() {userName, userPass, pattern, serial, fromDate, toDate}, Me.GetInvViewByDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInvViewByDateOperationCompleted(ByVal arg As Object)
            ' Skips work without a handler.
            If (Not (Me.GetInvViewByDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetInvViewByDateCompleted.
                RaiseEvent GetInvViewByDateCompleted(Me, New GetInvViewByDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending async call that was started with this same userState object. The
        ''' matching ...Completed handler then sees Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' The base CancelAsync is protected, so this public Shadows member is how outside code
            ' cancels. It must be given the very object passed as userState when the call started.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' An endpoint counts as local only when its host name is localhost, compared ignoring
        ''' case, and its port is 1024 or above. For example, localhost on port 8080 counts as
        ''' local. The same host on the default port 80 does not, and neither does a numeric
        ''' loopback address, since only the host name is compared.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or an empty URL returns False before parsing, so an unset URL never counts
            ' as local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' An unset URL returns here, so the constructor and the Url setter never parse it.
                Return false
            End If
            ' System.Uri throws UriFormatException for a relative or malformed string. That
            ' exception propagates out of the constructor or the Url setter that called this
            ' check.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The port test runs first. Example: localhost with no port on http reports 80, which
            ' fails; localhost:1024 is the lowest port that passes.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Both tests held: localhost, in any letter case, on a port of 1024 or more.
                Return true
            End If
            ' Covers every other host, and localhost on any port below 1024.
            Return false
        End Function
    End Class
    
End Namespace
