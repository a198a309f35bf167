Namespace My

    Partial Public NotInheritable Class MySettings

        ''' <summary>
        ''' Mono's settings provider writes a setting that still holds its default value as an empty
        ''' value, which the next start then reads instead of the default (an empty lingua leaves
        ''' every text blank). Each setting is given its own value again before a save, so that
        ''' its value is written out.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each valore As System.Configuration.SettingsPropertyValue In PropertyValues
                valore.PropertyValue = valore.PropertyValue
            Next
        End Sub

    End Class

End Namespace
