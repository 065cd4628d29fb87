Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>Under Mono the provider reads the userSettings of DRANENIX.exe.config, then lets the per-user files,
        ''' even absent ones, put the defaults back over them; this takes the values DRANENIX.exe.config holds again (on
        ''' Windows the section read here includes the per-user files, so they keep the last word).</summary>
        Private Sub MySettings_SettingsLoaded(sender As Object, e As Global.System.Configuration.SettingsLoadedEventArgs) Handles MyBase.SettingsLoaded
            Dim section = TryCast(Global.System.Configuration.ConfigurationManager.GetSection("userSettings/DRANENIX.My.MySettings"), Global.System.Configuration.ClientSettingsSection)
            If section Is Nothing Then Exit Sub
            For Each setting As Global.System.Configuration.SettingElement In section.Settings
                If PropertyValues(setting.Name) IsNot Nothing Then PropertyValues(setting.Name).SerializedValue = setting.Value.ValueXml.InnerText
            Next
        End Sub

    End Class
End Namespace
