''' <summary>
''' Edits the user settings in a property grid bound to My.Settings. OK saves them and applies
''' them; any other way of closing drops the changes.
''' </summary>
Public Class frmPreferences

    Private Sub frmPreferences_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            frmMDI.utlCenterForm(Me, True)
            pgSettings.SelectedObject = My.Settings
        Catch ex As Exception
            Call UtlErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            My.Settings.Save()
            InitGlobals()                                       ' Globals from the saved settings
            frmMDI.ShowMDITodaysSunAndMoon(Today)
            frmMDI.ShowMDILocationTimeConfig()
            frmMDI.DrawGradientBackgroundImage()
            Call KeyExit()
        Catch ex As Exception
            Call UtlErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Call KeyExit()
        Catch ex As Exception
            Call UtlErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub frmPreferences_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Back to the saved values: after OK they are the ones just saved, otherwise the
            ' grid's edits are dropped.
            My.Settings.Reload()
            frmMDI.ReestablishMDILogo()
        Catch ex As Exception
            Call UtlErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    Public Sub KeyExit()
        Try
            Me.Close()
        Catch ex As Exception
            Call UtlErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

End Class
