Namespace My
    ''' <summary>The project's application settings, read from the host's configuration file.</summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Public Shared ReadOnly Property [Default] As MySettings = CType(Synchronized(New MySettings()), MySettings)

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=localhost;Initial Catalog=AdventureWorksT;Integrated Security=True")>
        Public ReadOnly Property AdventureWorksTConnectionString() As String
            Get
                Return CType(Me("AdventureWorksTConnectionString"), String)
            End Get
        End Property
    End Class

    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As MySettings
            Get
                Return MySettings.Default
            End Get
        End Property
    End Module
End Namespace
