''' <summary>
''' A small centred dialog that shows the version from gVERSION and closes on OK. However the form
''' closes, FormClosed asks frmMDI to restore its logo, and every handler passes its exceptions to
''' UtlErr along with its own method name.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            frmMDI.utlCenterForm(Me, True)
            lblVersion.Text = "Version " & gVERSION
        Catch ex As Exception
            Call UtlErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Call KeyExit()
        Catch ex As Exception
            Call UtlErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub frmAbout_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            frmMDI.ReestablishMDILogo()
        Catch ex As Exception
            Call UtlErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Public, so other code can close the box the same way OK does. Any close ends in FormClosed,
    ''' which puts the logo back.
    ''' </summary>
    Public Sub KeyExit()
        Try
            Me.Close()
        Catch ex As Exception
            Call UtlErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

End Class
