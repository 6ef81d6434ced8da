Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono saves a setting that was only read from its default as an empty value. Assigning
        ''' each value to itself before saving makes the value itself be written.
        ''' </summary>
        Protected Overrides Sub OnSettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
            For Each value As System.Configuration.SettingsPropertyValue In PropertyValues.Cast(Of System.Configuration.SettingsPropertyValue)().ToList()
                Me(value.Name) = value.PropertyValue
            Next
            MyBase.OnSettingsSaving(sender, e)
        End Sub

    End Class

End Namespace
