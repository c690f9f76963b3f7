' The settings that MyDatabaseContext's parameterless constructor reads.
Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=C:\Projects\MelneRex\MelneRex\Resources\MyDatabase.sdf")>
        Public ReadOnly Property C__Projects_MelneRex_MelneRex_Resources_MyDatabase_SDFConnectionString() As String
            Get
                Return CType(Me("C__Projects_MelneRex_MelneRex_Resources_MyDatabase_SDFConnectionString"), String)
            End Get
        End Property
    End Class
End Namespace
