''' <summary>
''' A centred dialog with one button that opens the web site through Help and one that closes the
''' form. Whatever route closes it, FormClosed restores the main window's logo. Each handler reports
''' its exceptions to UtlErr with its own method name, so none of them escape the form.
''' </summary>
Public Class frmDonation

    Private Sub frmDonation_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            frmMDI.utlCenterForm(Me, True)
        Catch ex As Exception
            Call UtlErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub btnWebSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWebSite.Click
        Try
            ' Only opens the site in the browser; nothing is paid here.
            Dim hlp As New Help
            ' A new Help object is made for each click. If opening the browser fails, the error is
            ' reported and the dialog stays open.
            hlp.InvokeGarvaTiaWebSite()
        Catch ex As Exception
            Call UtlErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            Call KeyExit()
        Catch ex As Exception
            Call UtlErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub frmDonation_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            frmMDI.ReestablishMDILogo()
        Catch ex As Exception
            Call UtlErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Public, so the form can also be closed from outside the same way as with Close; that route
    ''' still runs FormClosed.
    ''' </summary>
    Public Sub KeyExit()
        Try
            Me.Close()
        Catch ex As Exception
            Call UtlErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

End Class
