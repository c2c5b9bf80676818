Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono stores a setting that still holds its default value as blank, so every setting is
        ''' given its own value again before the save; a blank then fails to load on the next start.
        ''' </summary>
        Public Overrides Sub Save()
            For Each setting As Global.System.Configuration.SettingsPropertyValue In PropertyValues
                setting.PropertyValue = setting.PropertyValue
            Next
            MyBase.Save()
        End Sub
    End Class
End Namespace
