Namespace My

    ''' <summary>
    ''' The user settings that the forms bind to and the modules read through My.Settings.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' One shared instance for the whole program. ApplicationSettingsBase.Synchronized wraps it
        ''' so its members can be used from more than one thread. The cast back to MySettings is
        ''' needed because Synchronized returns the base type.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        ''' <summary>
        ''' Returns that same instance on every call, so values set through Default, My.Settings or
        ''' a form binding are one set, and one Save writes them all.
        ''' </summary>
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ' Mono writes a setting that still holds its default as an empty value, which loads back as
        ' an empty string, so every setting is written as it stands.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As Global.System.Configuration.SettingsPropertyValue In PropertyValues
                ' Assigning a value to itself marks it as changed and no longer using its default,
                ' so the provider writes it out; for example, HotKeyBossKey left at H is saved as
                ' H rather than as an empty value.
                value.PropertyValue = value.PropertyValue
            Next
        End Sub

        ''' <summary>
        ''' Full paths of the programs on the hide list, joined with commas; the empty default means
        ''' an empty list.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MyHideList() As String
            Get
                ' The indexer looks the value up by this exact name, so renaming the property
                ' without the string breaks the lookup.
                Return CType(Me("MyHideList"), String)
            End Get
            Set(ByVal value As String)
                Me("MyHideList") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property Balloons() As Boolean
            Get
                Return CType(Me("Balloons"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Balloons") = value
            End Set
        End Property

        ''' <summary>
        ''' Read by MyHideList on Hide: when True, panic mode also hides the main window and its
        ''' tray icon.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property HideMySelf() As Boolean
            Get
                Return CType(Me("HideMySelf"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("HideMySelf") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property MinimiseToSystemTray() As Boolean
            Get
                Return CType(Me("MinimiseToSystemTray"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("MinimiseToSystemTray") = value
            End Set
        End Property

        ''' <summary>
        ''' The exit test sets this True and expects panic mode to mute the sound and the program's
        ''' exit to unmute it.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property MuteSystemSound() As Boolean
            Get
                Return CType(Me("MuteSystemSound"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("MuteSystemSound") = value
            End Set
        End Property

        ''' <summary>
        ''' A key name paired with HotKeyBossKeyMod: with the defaults CTRL + ALT and H, pressing
        ''' ctrl+alt+h starts panic mode. Names such as Enter or Up Arrow are also taken.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("H")> _
        Public Property HotKeyBossKey() As String
            Get
                Return CType(Me("HotKeyBossKey"), String)
            End Get
            Set(ByVal value As String)
                Me("HotKeyBossKey") = value
            End Set
        End Property

        ''' <summary>
        ''' Modifier text as the settings form writes it, such as CTRL + SHIFT; the rule tests
        ''' expect an empty value to act as CTRL + ALT.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("CTRL + ALT")> _
        Public Property HotKeyBossKeyMod() As String
            Get
                Return CType(Me("HotKeyBossKeyMod"), String)
            End Get
            Set(ByVal value As String)
                Me("HotKeyBossKeyMod") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("L")> _
        Public Property HotKeyAddToHideList() As String
            Get
                Return CType(Me("HotKeyAddToHideList"), String)
            End Get
            Set(ByVal value As String)
                Me("HotKeyAddToHideList") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("CTRL + ALT")> _
        Public Property HotKeyAddToHideListMod() As String
            Get
                Return CType(Me("HotKeyAddToHideListMod"), String)
            End Get
            Set(ByVal value As String)
                Me("HotKeyAddToHideListMod") = value
            End Set
        End Property

        ''' <summary>
        ''' The tests press this default plus key as the numpad plus, KP_Add.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("+")> _
        Public Property HotKeyAddToShowList() As String
            Get
                Return CType(Me("HotKeyAddToShowList"), String)
            End Get
            Set(ByVal value As String)
                Me("HotKeyAddToShowList") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("CTRL + ALT")> _
        Public Property HotKeyAddToShowListMod() As String
            Get
                Return CType(Me("HotKeyAddToShowListMod"), String)
            End Get
            Set(ByVal value As String)
                Me("HotKeyAddToShowListMod") = value
            End Set
        End Property
    End Class

    Friend Module MySettingsProperty

        ''' <summary>
        ''' Lets code inside the program write My.Settings for the shared Default instance.
        ''' </summary>
        Friend ReadOnly Property Settings() As Global.BossKey_NET.My.MySettings
            Get
                Return Global.BossKey_NET.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
