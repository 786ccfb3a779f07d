Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono's settings provider writes a setting that still holds its default as an empty
        ''' value, which the next start cannot read back; assigning each one first saves its
        ''' real value.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each eigenschaft As System.Configuration.SettingsProperty In Me.Properties
                Me(eigenschaft.Name) = Me(eigenschaft.Name)
            Next
        End Sub

    End Class

End Namespace
