Namespace My

    ''' <summary>
    ''' Application settings. The web-service and geocoder addresses point at stubs/Server on
    ''' localhost by default.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.0.0.0")>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8765/BelrilinVerifier.asmx")>
        Public ReadOnly Property BelbeVan_com_bridafen_www_BelrilinVerifier() As String
            Get
                Return CType(Me("BelbeVan_com_bridafen_www_BelrilinVerifier"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8765/BelrilinVerifier.asmx")>
        Public ReadOnly Property BelbeVan_com_gallarasoftware_www_BelrilinVerifier() As String
            Get
                Return CType(Me("BelbeVan_com_gallarasoftware_www_BelrilinVerifier"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8765/maps/geo")>
        Public ReadOnly Property GeocoderURL() As String
            Get
                Return CType(Me("GeocoderURL"), String)
            End Get
        End Property
    End Class
End Namespace
