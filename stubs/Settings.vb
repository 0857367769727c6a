' STAND-IN for one behaviour of Mono's settings provider: when the program saves My.Settings on
' closing, Mono writes every user setting that still holds its default value as an empty value, so
' the next start reads empty texts (sender block, letter texts) instead of the defaults. Before each
' save this assigns every user setting its own value, which makes the provider write it out.
Namespace My

    Partial Friend NotInheritable Class MySettings

        Private Sub VorgabewerteMitspeichern(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each eigenschaft As Global.System.Configuration.SettingsProperty In Me.Properties
                If eigenschaft.Attributes.ContainsKey(GetType(Global.System.Configuration.UserScopedSettingAttribute)) Then
                    Me(eigenschaft.Name) = Me(eigenschaft.Name)
                End If
            Next
        End Sub

    End Class

End Namespace
