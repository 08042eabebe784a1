'------------------------------------------------------------------------------
' My.Settings: the connection, login and web-service settings the program reads.
' The web-service defaults point at this machine (the e-invoice and licence-server stand-ins).
'------------------------------------------------------------------------------
Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "11.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        Private servers As Global.System.Collections.Specialized.StringCollection

        ' The servers used, the last one current. Saved as one line each in servernames, since Mono saves
        ' a StringCollection setting empty.
        Public Property servername() As Global.System.Collections.Specialized.StringCollection
            Get
                If servers Is Nothing Then
                    servers = New Global.System.Collections.Specialized.StringCollection
                    servers.AddRange(servernames.Split(New String() {vbLf}, Global.System.StringSplitOptions.RemoveEmptyEntries))
                End If
                Return servers
            End Get
            Set(value As Global.System.Collections.Specialized.StringCollection)
                servers = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1")> _
        Public Property servernames() As String
            Get
                Return CType(Me("servernames"), String)
            End Get
            Set(value As String)
                Me("servernames") = value
            End Set
        End Property

        Protected Overrides Sub OnSettingsSaving(sender As Object, e As Global.System.ComponentModel.CancelEventArgs)
            If servers IsNot Nothing Then Me("servernames") = String.Join(vbLf, servers.Cast(Of String)().ToArray())
            MyBase.OnSettingsSaving(sender, e)
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property databasename() As String
            Get
                Return CType(Me("databasename"), String)
            End Get
            Set(value As String)
                Me("databasename") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property usenameconnect() As String
            Get
                Return CType(Me("usenameconnect"), String)
            End Get
            Set(value As String)
                Me("usenameconnect") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property pasconect() As String
            Get
                Return CType(Me("pasconect"), String)
            End Get
            Set(value As String)
                Me("pasconect") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property rememberconnect() As Boolean
            Get
                Return CType(Me("rememberconnect"), Boolean)
            End Get
            Set(value As Boolean)
                Me("rememberconnect") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property usename() As String
            Get
                Return CType(Me("usename"), String)
            End Get
            Set(value As String)
                Me("usename") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Pass() As String
            Get
                Return CType(Me("Pass"), String)
            End Get
            Set(value As String)
                Me("Pass") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property remember() As Boolean
            Get
                Return CType(Me("remember"), Boolean)
            End Get
            Set(value As Boolean)
                Me("remember") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8090/publishservice.asmx")> _
        Public ReadOnly Property Valdetia_sales_obtavio_publish_PublishService() As String
            Get
                Return CType(Me("Valdetia_sales_obtavio_publish_PublishService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8090/businessservice.asmx")> _
        Public ReadOnly Property Valdetia_sales_tamlai_business_BusinessService() As String
            Get
                Return CType(Me("Valdetia_sales_tamlai_business_BusinessService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8090/portalservice.asmx")> _
        Public ReadOnly Property Valdetia_sales_tamlai_protalcal_PortalService() As String
            Get
                Return CType(Me("Valdetia_sales_tamlai_protalcal_PortalService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8090/licence.asmx")> _
        Public ReadOnly Property wsvnhanai_WebService() As String
            Get
                Return CType(Me("wsvnhanai_WebService"), String)
            End Get
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.My.MySettings
            Get
                Return Global.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
