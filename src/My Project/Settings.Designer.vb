Namespace My
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Public Shared ReadOnly Property [Default]() As MySettings = CType(Synchronized(New MySettings()), MySettings)

        ''' <summary>
        ''' Mono saves a setting still at its default as an empty value, so each value is set again
        ''' before it is saved.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(sender As Object, e As Global.System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each Value As Global.System.Configuration.SettingsPropertyValue In PropertyValues
                Value.PropertyValue = Value.PropertyValue
            Next
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Player")>
        Public Property PName() As String
            Get
                Return CType(Me("PName"), String)
            End Get
            Set(value As String)
                Me("PName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("250")>
        Public Property Speed() As Integer
            Get
                Return CType(Me("Speed"), Integer)
            End Get
            Set(value As Integer)
                Me("Speed") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property Animation() As Boolean
            Get
                Return CType(Me("Animation"), Boolean)
            End Get
            Set(value As Boolean)
                Me("Animation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property Sound() As Boolean
            Get
                Return CType(Me("Sound"), Boolean)
            End Get
            Set(value As Boolean)
                Me("Sound") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1000")>
        Public Property TargetScore() As Integer
            Get
                Return CType(Me("TargetScore"), Integer)
            End Get
            Set(value As Integer)
                Me("TargetScore") = value
            End Set
        End Property

        ' The registration flag: read only, and nothing in the program sets it.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public ReadOnly Property Registered() As Boolean
            Get
                Return CType(Me("Registered"), Boolean)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property TheCardBack() As Integer
            Get
                Return CType(Me("TheCardBack"), Integer)
            End Get
            Set(value As Integer)
                Me("TheCardBack") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property NumGamesWonP() As Integer
            Get
                Return CType(Me("NumGamesWonP"), Integer)
            End Get
            Set(value As Integer)
                Me("NumGamesWonP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property NumGamesWonW() As Integer
            Get
                Return CType(Me("NumGamesWonW"), Integer)
            End Get
            Set(value As Integer)
                Me("NumGamesWonW") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.BeziqueVIII.My.MySettings
            Get
                Return Global.BeziqueVIII.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
