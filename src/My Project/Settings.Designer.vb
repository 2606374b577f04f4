Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Default_File() As String
            Get
                Return CType(Me("Default_File"), String)
            End Get
            Set(ByVal value As String)
                Me("Default_File") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property RegKey() As String
            Get
                Return CType(Me("RegKey"), String)
            End Get
            Set(ByVal value As String)
                Me("RegKey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property Auto_Open() As Boolean
            Get
                Return CType(Me("Auto_Open"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Auto_Open") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property Show_Column_Icons() As Boolean
            Get
                Return CType(Me("Show_Column_Icons"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Show_Column_Icons") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property Print_Lines() As Boolean
            Get
                Return CType(Me("Print_Lines"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Print_Lines") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property Print_Inactive() As Boolean
            Get
                Return CType(Me("Print_Inactive"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Print_Inactive") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property Bold_Headers() As Boolean
            Get
                Return CType(Me("Bold_Headers"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Bold_Headers") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property DefaultSpot() As System.Drawing.Point
            Get
                Return CType(Me("DefaultSpot"), System.Drawing.Point)
            End Get
            Set(ByVal value As System.Drawing.Point)
                Me("DefaultSpot") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.VisualDatabaseCreator.My.MySettings
            Get
                Return Global.VisualDatabaseCreator.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
