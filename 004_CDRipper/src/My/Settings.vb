Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono 6.8 writes a setting that still holds its default as an empty value, so the next start would read ""
        ' (e.g. the file name action): every value is set again before a save so that it is written. This file is
        ' linked into every part of the suite that saves its settings, each part's own My.MySettings.
        Private Sub MySettings_SettingsSaving(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each Value As System.Configuration.SettingsPropertyValue In PropertyValues
                Value.PropertyValue = Value.PropertyValue
            Next
        End Sub

    End Class

End Namespace
