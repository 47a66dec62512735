'------------------------------------------------------------------------------
' The settings class that Settings.settings describes, written by hand in the form the
' settings designer gives.
'------------------------------------------------------------------------------

Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("C:\ProgramData\Telsatra\CadChecker\options.cco")>
        Public Property ConfigFile() As String
            Get
                Return CType(Me("ConfigFile"), String)
            End Get
            Set(value As String)
                Me("ConfigFile") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("C:\ProgramData\Telsatra\CadChecker\Reports")>
        Public Property ReportFolderLocation() As String
            Get
                Return CType(Me("ReportFolderLocation"), String)
            End Get
            Set(value As String)
                Me("ReportFolderLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("100")>
        Public Property MaxErrors() As Integer
            Get
                Return CType(Me("MaxErrors"), Integer)
            End Get
            Set(value As Integer)
                Me("MaxErrors") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property CheckXRefs() As Boolean
            Get
                Return CType(Me("CheckXRefs"), Boolean)
            End Get
            Set(value As Boolean)
                Me("CheckXRefs") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property TextScaleCheck() As String
            Get
                Return CType(Me("TextScaleCheck"), String)
            End Get
            Set(value As String)
                Me("TextScaleCheck") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property Password() As String
            Get
                Return CType(Me("Password"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.CADChecker.Core.My.MySettings
            Get
                Return Global.CADChecker.Core.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
