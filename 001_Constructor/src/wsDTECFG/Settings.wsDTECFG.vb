' The address this service client starts with (the code sets Url from the program's data before
' calling): the stand-in on this machine unless App.config's applicationSettings say otherwise.
Namespace My

    Partial Friend NotInheritable Class MySettings

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:5080/wsDTECFG/Service.asmx")>
        Public ReadOnly Property Constructor_wsDTECFG_PriririxDTECFG() As String
            Get
                Return CType(Me("Constructor_wsDTECFG_PriririxDTECFG"), String)
            End Get
        End Property
    End Class

End Namespace
