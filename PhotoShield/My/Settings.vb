Namespace My

    'This class allows you to handle specific events on the settings class:
    ' The SettingChanging event is raised before a setting's value is changed.
    ' The PropertyChanged event is raised after a setting's value is changed.
    ' The SettingsLoaded event is raised after the setting values are loaded.
    ' The SettingsSaving event is raised before the setting values are saved.
    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Under Mono the settings provider writes an empty value for every user setting that
        ''' still holds its default: the next start then reads "" for a string and Color.Empty for
        ''' a colour, and a collection changed in place (AutoStart(i) = "1") is not saved at all.
        ''' Assigning each value to itself marks it as set, so every setting is written as it is.
        ''' The .NET Framework saves them the same way with or without this.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As System.Configuration.SettingsPropertyValue In Me.PropertyValues
                If Not value.Property.Attributes.Contains(GetType(System.Configuration.ApplicationScopedSettingAttribute)) Then
                    value.PropertyValue = value.PropertyValue
                End If
            Next
        End Sub

    End Class

End Namespace
