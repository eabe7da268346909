''' <summary>
''' A Windows Forms form class whose Load event handler is empty.
''' </summary>
Public Class frmItemInfoPopup

    Private Sub frmItemInfoPopup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub
End Class
