' The project's settings, kept in the user's settings file like any application setting.
Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>The program that the ribbon's RunExternalProgram starts.</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property XGZX() As String
            Get
                Return CType(Me("XGZX"), String)
            End Get
            Set(value As String)
                Me("XGZX") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.EXCEL必备工具箱.My.MySettings
            Get
                Return Global.EXCEL必备工具箱.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
