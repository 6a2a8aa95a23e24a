Namespace My

    ''' <summary>
    ''' The program keeps its options in the SiteInfo XML, not here; this class holds no setting and
    ''' serves only the My.Settings.Save() calls made on exit.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Analyzer_60_0.My.MySettings
            Get
                Return Global.Analyzer_60_0.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
