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

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"">" & vbCrLf & "  <string>127.0.0.1</string>" & vbCrLf & "</ArrayOfString>")> _
        Public Property servername() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("servername"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set(value As Global.System.Collections.Specialized.StringCollection)
                Me("servername") = value
            End Set
        End Property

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
