Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono's settings provider saves a setting not assigned since it was loaded as an empty
        ''' value; assigning each its own value first makes every save (Preferences OK and the
        ''' save at exit) write them all.
        ''' </summary>
        Public Overrides Sub Save()
            For Each mValue As Global.System.Configuration.SettingsPropertyValue In Me.PropertyValues
                mValue.PropertyValue = mValue.PropertyValue
            Next
            MyBase.Save()
        End Sub

    End Class

End Namespace
