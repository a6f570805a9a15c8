' The program's settings (My.Settings): the connection to the database server, kept encrypted as
' FormLeeConeccion stores it, and the local working folder. User scope, saved by My.Settings.Save;
' the values shipped point at the database stand-in on this machine (127.0.0.1).
Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ' Mono saves a setting still at its shipped value empty (its serialized value is never made), which the next
        ' start reads as no connection stored: each value is set again before saving, so it is written as it reads.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each v As Global.System.Configuration.SettingsPropertyValue In PropertyValues
                v.PropertyValue = v.PropertyValue
            Next
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("PPP57-52-PPP48-53-PPP53-53-PPP54-52-PPP56-52-PPP54-52-PPP56-52-PPP54-52-PPP57-52-PPP52-52-PPP57-52-PPP50-53-PPP49-53-PPP49-53-PPP")>
        Public Property TORVEREX_DireccionBD() As String
            Get
                Return CType(Me("TORVEREX_DireccionBD"), String)
            End Get
            Set(ByVal value As String)
                Me("TORVEREX_DireccionBD") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("PPP56-54-PPP57-54-PPP55-55-PPP57-55-PPP53-57-PPP54-54-PPP56-54-PPP")>
        Public Property TORVEREX_NombreBD() As String
            Get
                Return CType(Me("TORVEREX_NombreBD"), String)
            End Get
            Set(ByVal value As String)
                Me("TORVEREX_NombreBD") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("PPP48-48-49-PPP49-48-49-PPP57-48-49-PPP49-49-49-PPP")>
        Public Property TORVEREX_UsuarioBD() As String
            Get
                Return CType(Me("TORVEREX_UsuarioBD"), String)
            End Get
            Set(ByVal value As String)
                Me("TORVEREX_UsuarioBD") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("PPP48-48-49-PPP49-48-49-PPP57-48-49-PPP49-49-49-PPP")>
        Public Property TORVEREX_ClaveBD() As String
            Get
                Return CType(Me("TORVEREX_ClaveBD"), String)
            End Get
            Set(ByVal value As String)
                Me("TORVEREX_ClaveBD") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property TORVEREX_DirectorioLocal() As String
            Get
                Return CType(Me("TORVEREX_DirectorioLocal"), String)
            End Get
            Set(ByVal value As String)
                Me("TORVEREX_DirectorioLocal") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.Constructor.My.MySettings
            Get
                Return Global.Constructor.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
