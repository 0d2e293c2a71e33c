Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono の設定プロバイダは、既定値のままの設定を空の値で user.config に書いてしまい、次に読む時にそれが既定値に代わる。
        ''' 保存の前に全ての値を入れ直して、既定値のままの設定もその値で書かせる。
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            ' Setting PropertyValue marks each value as changed, so the provider writes it out at
            ' save even when it still holds its default.
            For Each objValue As System.Configuration.SettingsPropertyValue In Me.PropertyValues
                objValue.PropertyValue = objValue.PropertyValue
            Next
        End Sub

    End Class

End Namespace
