Namespace My

    ''' <summary>
    ''' The library's settings (My.Settings): backup file extentions and the last-resort SQL login
    ''' password, which the machine's settings file gives (it is empty until a setting names it).
    ''' The program's own backups are "name.MBK.Bak" (plain); a zipped backup is "name.HBK.Bak".
    ''' The restore list shows every "*.Bak" file (the case the program writes, for case-sensitive
    ''' file systems) and tells the two apart by their last 8 characters.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute(".Bak")>
        Public ReadOnly Property BackupFileExtentionPublic() As String
            Get
                Return CType(Me("BackupFileExtentionPublic"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute(".HBK.Bak")>
        Public ReadOnly Property BackupFileExtentionZiped() As String
            Get
                Return CType(Me("BackupFileExtentionZiped"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute(".MBK.Bak")>
        Public ReadOnly Property BackupFileExtentionUnZiped() As String
            Get
                Return CType(Me("BackupFileExtentionUnZiped"), String)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Sa_SqlUserPass() As String
            Get
                Return CType(Me("Sa_SqlUserPass"), String)
            End Get
            Set(value As String)
                Me("Sa_SqlUserPass") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.PelvaVel.My.MySettings
            Get
                Return Global.PelvaVel.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
