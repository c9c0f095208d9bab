Namespace My

    ''' <summary>
    ''' Application-scoped, read-only settings fetched through the base-class indexer, with each one
    ''' falling back to its declared default.
    ''' </summary>
    Friend Class MySettings
        Inherits ApplicationSettingsBase

        <ApplicationScopedSetting, DefaultSettingValue("127.0.0.1")>
        Public ReadOnly Property ipaddress As String
            Get
                Return Me("ipaddress")
            End Get
        End Property

        ''' <summary>
        ''' Stored as a string, so the default 8080 must be converted to a number before it can be
        ''' used as one.
        ''' </summary>
        <ApplicationScopedSetting, DefaultSettingValue("8080")>
        Public ReadOnly Property port As String
            Get
                Return Me("port")
            End Get
        End Property
    End Class

    Friend Module MySettingsProperty
        ''' <summary>
        ''' A single shared instance, created when the module is first used, that the ReadOnly field
        ''' keeps fixed.
        ''' </summary>
        Friend ReadOnly Settings As New MySettings
    End Module
End Namespace
