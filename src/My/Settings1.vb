Namespace My

    Partial Friend NotInheritable Class Settings1

        ''' <summary>
        ''' Mono's settings provider writes an empty value for each user setting that has not been
        ''' set since the program started, so each one is set to its own value before it saves.
        ''' </summary>
        Public Overrides Sub Save()
            For Each setting As Global.System.Configuration.SettingsProperty In Properties
                If setting.Attributes.ContainsKey(GetType(Global.System.Configuration.UserScopedSettingAttribute)) Then
                    Me(setting.Name) = Me(setting.Name)
                End If
            Next
            MyBase.Save()
        End Sub
    End Class
End Namespace
