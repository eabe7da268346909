Public Class frmDonation
    Inherits Form
End Class
