Namespace My

    ' Settings the forms read. The two font names hold their own keys as text, since the texts are
    ' not known; the time card setting names the table whose next ID a new time card takes.
    Partial Friend NotInheritable Class MySettings

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("FontKiewCURE")>
        Public ReadOnly Property FontKiewCURE() As String
            Get
                Return CType(Me("FontKiewCURE"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("FontText")>
        Public ReadOnly Property FontText() As String
            Get
                Return CType(Me("FontText"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("PR_TimeCard")>
        Public ReadOnly Property PR_TimeCardIDSetting() As String
            Get
                Return CType(Me("PR_TimeCardIDSetting"), String)
            End Get
        End Property
    End Class
End Namespace
