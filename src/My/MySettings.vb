Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono writes a setting that was not assigned in this run as an empty value on Save, so
        ' the next start would read "" for it: each setting is given its value first.
        Public Overrides Sub Save()
            For Each value As Global.System.Configuration.SettingsPropertyValue In Me.PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
            MyBase.Save()
        End Sub
    End Class
End Namespace
